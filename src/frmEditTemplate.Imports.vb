Imports System.Data.OleDb
Imports System.Int32
Imports RTB = RichTextBoxPrintCtrl.RichTextBoxPrintCtrl

Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form
End Class
