''' <summary>
''' Main window that, on load, makes sure the two data files in the program's Data folder exist,
''' then opens the template maintenance or import wizard dialogs when their buttons are clicked.
''' </summary>
Public Class frmMain

    Private Sub btnTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemplates.Click

        Dim Temp_Form As New frmTemplateMaintenance()
        ' ShowDialog blocks until the dialog closes, so this window waits and only one child
        ' window is open at a time.
        Temp_Form.ShowDialog()

    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'If Templates.xml does not exist then create a blank file
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Data\Templates.xml") = False Then
            ' The existence check means existing template data is never overwritten; a newly
            ' created file holds no text at all.
            My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\Data\Templates.xml", "", False)
        End If

        'If ColumnMappings.xml does not exist then create a blank file
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Data\ColumnMappings.xml") = False Then
            My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\Data\ColumnMappings.xml", "", False)
        End If

    End Sub


    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim Temp_Form As New frmImportWizard()
        Temp_Form.ShowDialog()

    End Sub
End Class
