' Loads a saved format template into the editing controls and asks whether to save unsaved changes
' when the form closes. On load, a non-empty EditTemplate identifier is passed to LoadDetails,
' which fills the fields and column mappings. An empty identifier or any load error disables
' editing instead. SaveRequired is reset after loading, and an optional sample file is then loaded
' through the sample-file button handler.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form

#Region " Public Properties "

    'The selected template to edit - if any.
    Public Property EditTemplate() As Guid
        Get
            Return _EditTemplate
        End Get
        Set(ByVal value As Guid)
            _EditTemplate = value
        End Set
    End Property

    'Sample file to load database fields to assign
    Public Property SampleFile() As String
        Get
            Return _SampleFile
        End Get
        Set(ByVal value As String)
            _SampleFile = value
        End Set
    End Property

#End Region

#Region " Form Loading and Closing events "

    Private Sub frmEditTemplate_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Yes saves before closing, Cancel keeps the form open, and No closes without saving.
        If SaveRequired = True Then
            Dim answer As MsgBoxResult = MsgBox("Save changes to this template?", MsgBoxStyle.YesNoCancel, "Save Changes?")
            If answer = MsgBoxResult.Yes Then
                SaveChanges()
            ElseIf answer = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If

    End Sub
    Private Sub frmEditTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An empty setting is set to the user's Documents folder and saved, so this only happens
        ' until a value is stored.
        If My.Settings.InitialDirectory.Length = 0 Then
            My.Settings.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            My.Settings.Save()
        End If

        If EditTemplate <> Guid.Empty Then
            'Load the template details.
            LoadDetails()
        Else
            'Error - invalid template to load
            MsgBox("Failed to load specified format template: Template not found")
            disableform()
        End If
        ' Reset after LoadDetails so the freshly loaded values are not treated as unsaved changes
        ' when closing.
        SaveRequired = False

        ' Checked for Nothing first because reading Length on a Nothing string would throw.
        If Not IsNothing(SampleFile) Then
            If SampleFile.Length > 0 Then
                'Load the sample file column names
                tbSampleFileName.Text = SampleFile
                cbColNames.Checked = True
                ' The button handler is called directly with Nothing arguments, so it must not
                ' depend on sender or e.
                btnLoadSampleFile_Click(Nothing, Nothing)
            End If
        End If

        FormLoading = False
    End Sub
    ''' <summary>
    ''' Leaves the loaded values visible but blocks editing, saving and undo.
    ''' </summary>
    Private Sub disableform()
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        btnSave.Enabled = False
        tsbUndo.Enabled = False
    End Sub

#End Region

#Region " Load Template Details "

    Private Sub LoadDetails()

        Try

            FormLoading = True
            Dim asi As New clTemplateDetails(EditTemplate)
            ' A template without a name leaves the controls unchanged and raises no error.
            If Not IsNothing(asi.Name) Then
                If asi.Name.Length > 0 Then
                    tbName.Text = asi.Name
                    tbDesc.Text = asi.Desc
                    cbFileFormat.Text = asi.Format.ToString
                    cbColNames.Checked = CBool(asi.SkipFirstRow)
                    cb_AddSpaces.Checked = asi.AddSpaceToEIDs
                    tbRowDelimiter.Text = asi.RowDelimiter
                    tbTextQualifier.Text = asi.TextQualifier
                    tbLinesToSkip.Text = asi.SkipAdditionalRows.ToString

                    If asi.SheetName.Length > 0 Then
                        cbSheetName.Text = asi.SheetName
                    Else
                        cbSheetName.Text = "Sheet1"
                    End If

                    'Load the column mappings
                    ColumnMaps = asi.ColumnMappings
                    LoadColumnMappings()
                End If
            End If
        Catch ex As Exception
            ' Any exception while reading the template or filling the controls ends here and
            ' disables the form.
            MsgBox("Failed to load specified format template: " & ex.Message)
            disableform()

        End Try
        ' Runs after both a successful load and a caught error.
        FormLoading = False
    End Sub

#End Region


End Class
