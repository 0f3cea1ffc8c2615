' Declares a designer-generated form's menu items, sheet-name combo box and label as WithEvents
' fields, plus private working state: two data tables, a template identifier, a save flag, a
' column index and a text buffer.
Imports System.IO.StreamReader
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these items with Handles clauses, and assigning a new item
    ''' to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents AnimalWorksheetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorksheetNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PregTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PregTestDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WetDryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConditionScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoTestedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeeksPregnentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbSheetName As System.Windows.Forms.ComboBox
    Friend WithEvents lblSheetName As System.Windows.Forms.Label
    Friend WithEvents ByIVFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImplantDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressLine1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressLine2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LotNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim makes these fields private; dt is created with the form, so it is never
    ''' Nothing, while ProcTable stays Nothing until assigned.
    ''' </summary>
    Dim dt As New DataTable
    Dim SelectedTemplate As Guid
    ''' <summary>
    ''' SaveRequired starts False and CurrentSelColumn starts at zero until code sets them.
    ''' </summary>
    Dim SaveRequired As Boolean
    Dim CurrentSelColumn As Integer
    Dim ProcTable As DataTable
    Dim TextToFile As String

End Class
