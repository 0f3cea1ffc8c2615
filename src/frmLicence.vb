''' <summary>
''' When the form loads, it shows in tbUserCode the value that SBLic.GetHDDSerial returns for "C".
''' The link opens a contact page through iexplore.exe, and Button1 closes the form.
''' </summary>
Public Class frmLicence

#Region " Methods  "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub frmLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sbl As New SBLic
        tbUserCode.Text = sbl.GetHDDSerial("C")

    End Sub
#End Region

#Region " Event Handlers  "


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim sPath As String = "iexplore.exe"
        Dim sURL As String = "http://brightgum.example/contactus"
        Process.Start(sPath, sURL)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

#End Region


End Class
