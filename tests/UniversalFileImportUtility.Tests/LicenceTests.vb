Imports System.Text.RegularExpressions
Imports UniversalFileImportUtility

Public Class LicenceTests
    ''' <summary>
    ''' Opens the licence form, reads its code, and presses Button1, which must close or hide the
    ''' form.
    ''' </summary>
    Private Function ShownCode() As String
        Dim licence As New frmLicence
        licence.Show()
        Dim code As String = CType(Part(licence, "tbUserCode"), TextBox).Text
        Run(licence, "Button1_Click", licence, EventArgs.Empty)
        Assert.True(licence.IsDisposed OrElse Not licence.Visible)
        Return code
    End Function

    <Fact>
    Public Sub LicenceScreenShowsTheSameMachineCodeEachTime()
        Dim code As String = ShownCode()
        Assert.Matches(New Regex("^[0-9A-F]{4}-[0-9A-F]{4}$"), code)
        ' A second, separate form must show the same code, so the code is stable from one read to
        ' the next.
        Assert.Equal(code, ShownCode())
    End Sub
End Class
