''' <summary>
''' Asks for a new template's name and description, rejecting a name equal to column 1 of any row
''' from clTemplateDetails.GetHeaders, and passes accepted values to the caller through shared
''' NewTemplateName and NewTemplateDesc. Any close not started by a successful OK asks for
''' confirmation and, if confirmed, blanks both values.
''' </summary>
Public Class frmAddNew

    ''' <summary>
    ''' Set only by a successful OK so the closing handler skips its confirmation prompt.
    ''' </summary>
    Dim formclose As Boolean = False

    'Cancels the add new template
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    'Creats the new template and sets the details of it
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim boolok As Boolean = True

        Dim ctd As New clTemplateDetails
        Dim dtNameCheck As New DataTable

        dtNameCheck = ctd.GetHeaders()

        For Each dr As DataRow In dtNameCheck.Rows
            If dr(1).ToString = tbName.Text Then
                boolok = False
            End If
        Next

        If boolok Then
            NewTemplateName = tbName.Text
            NewTemplateDesc = tbDesc.Text
            formclose = True
            Me.Close()
        Else
            MsgBox("The name '" & tbName.Text & "' is already in use, please choose another name to continue")
            tbName.SelectAll()
        End If


    End Sub

    Private Sub frmAddNew_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Not formclose Then
            Dim result = MsgBox("Are you sure you want to cancel?", MsgBoxStyle.YesNoCancel, "Cancel Add New?")
            If result <> MsgBoxResult.Yes Then
                ' Any answer but Yes, including Cancel, keeps the form open.
                e.Cancel = True
            Else
                NewTemplateName = ""
                NewTemplateDesc = ""
            End If
        End If

    End Sub
End Class
