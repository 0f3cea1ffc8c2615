''' <summary>
''' Shows the ValWarnings text and, before closing, records in ValResult whether the user chose to
''' go back (False) or continue (True).
''' </summary>
Public Class frmValidation
    Private _ValWarnings As String
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ValResult = False
        Me.Close()
    End Sub
    Private Sub btnCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCont.Click
        ValResult = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies ValWarnings once on load, so it must be set before the form is shown.
    ''' </summary>
    Private Sub frmValidation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.Text = ValWarnings
    End Sub
    Property ValWarnings() As String
        Set(ByVal value As String)
            _ValWarnings = value
        End Set
        Get
            Return _ValWarnings
        End Get
    End Property
End Class
