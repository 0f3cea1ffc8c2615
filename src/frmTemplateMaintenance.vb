''' <summary>
''' Lists template headers in a read-only grid; add, edit and remove each reload the list
''' afterwards.
''' </summary>
Public Class frmTemplateMaintenance

    'Create a dataset to bind to the datagridview
    Dim TDS As New DataSet
    Dim TDT As New DataTable

    Private Sub frmTemplateMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load the data into the grid
        FillDT()

        'Fix up the display of the table
        Try
            ' Hidden but kept in the grid, because edit and double-click read the template's GUID
            ' from it.
            dgvTemplates.Columns("FT_GUID").Visible = False

            ' Looks columns up by name; if loading failed or the names differ, the catch leaves
            ' the grid in its default layout.
            dgvTemplates.Columns("FT_Name").HeaderText = "Template Name"
            dgvTemplates.Columns("FT_Desc").HeaderText = "Description"
            dgvTemplates.Columns("FT_Name").DisplayIndex = 0
            dgvTemplates.Columns("FT_Desc").DisplayIndex = 1

            dgvTemplates.Columns("FT_Name").ReadOnly = True
            dgvTemplates.Columns("FT_Desc").ReadOnly = True

            dgvTemplates.Columns("FT_Name").Width = "150"
            dgvTemplates.Columns("FT_Desc").Width = "200"

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FillDT()

        'Create the data gateway
        Try
            Dim TD As New clTemplateDetails
            Dim L_DT As New DataTable

            'Load the data into the table
            L_DT = TD.GetHeaders()
            TD = Nothing

            'Assign this data to the gridview on our dialog
            dgvTemplates.DataSource = L_DT

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A header row gives RowIndex -1 and is ignored.
    ''' </summary>
    Private Sub dgvTemplates_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTemplates.CellDoubleClick

        'shouldn't throw this exception on the cellclick event, but it does so I better catch it
        Try
            If e.RowIndex > -1 Then

                If dgvTemplates.CurrentRow.Index > -1 Then

                    'Get our GUID for the template we want to edit
                    Dim L_GUID As System.Guid = New System.Guid(dgvTemplates.CurrentRow.Cells("FT_GUID").Value.ToString())

                    Dim Temp_Form As New frmEditTemplate()
                    Temp_Form.EditTemplate = L_GUID
                    Temp_Form.ShowDialog()

                    ' Rebinds the grid so changes saved in the edit form show up.
                    FillDT()

                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tsbAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddNew.Click

        'This inserts a new template details into the DB and then opens the edit template form to populate the data :)

        'Get the name and description from the user
        NewTemplateName = ""
        NewTemplateDesc = ""
        Dim TF As New frmAddNew()
        TF.ShowDialog()

        If NewTemplateName <> "" Then

            Try
                Dim T As clTemplateDetails
                Dim L_GUID As System.Guid
                L_GUID = System.Guid.NewGuid() ' get a new GUID
                ' The constructor call creates the template as delimited, with comma and
                ' double-quote defaults. The object is dropped at once and only the GUID is kept
                ' for the edit form.
                T = New clTemplateDetails(L_GUID, NewTemplateName, NewTemplateDesc, clTemplateDetails.FileFormat.Delimited, ",", Chr(34), False, False, 0, "", Nothing)
                T = Nothing

                'OK, We've created the template, any columns exist? No, there aren't any, lets show the edit form for this one!
                Dim Temp_Form As New frmEditTemplate()
                Temp_Form.EditTemplate = L_GUID
                Temp_Form.ShowDialog()
                FillDT()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        'shouldn't throw this exception on the cellclick event, but it does so I better catch it
        Try

            ' On an empty grid CurrentRow is Nothing; the exception is caught and the click does
            ' nothing.
            If dgvTemplates.CurrentRow.Index > -1 Then

                'Get our GUID for the template we want to edit
                Dim L_GUID As System.Guid = New System.Guid(dgvTemplates.CurrentRow.Cells("FT_GUID").Value.ToString())

                Dim Temp_Form As New frmEditTemplate()
                Temp_Form.EditTemplate = L_GUID
                Temp_Form.ShowDialog()

                FillDT()

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click

        'Delete the selected record from the DB
        If dgvTemplates.CurrentRow IsNot Nothing AndAlso dgvTemplates.CurrentRow.Index > -1 Then

            ' Cells(0) and Cells(1) use the bound column order (GUID, then name), not the display
            ' order set on load. Only Yes deletes.
            Dim L_Result As MsgBoxResult = MsgBox("Are you sure you want to remove '" + dgvTemplates.CurrentRow.Cells(1).Value + "'?", MsgBoxStyle.YesNoCancel, "Confirm Delete")

            If L_Result = MsgBoxResult.Yes Then

                Dim TD As New clTemplateDetails
                TD.RemoveTemplate(New System.Guid(dgvTemplates.CurrentRow.Cells(0).Value.ToString()))
                TD = Nothing
                FillDT()

            End If

        End If

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

End Class
