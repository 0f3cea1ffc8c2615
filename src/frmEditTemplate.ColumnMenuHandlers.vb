Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form

#Region "Column menu handlers"

    ''' <summary>
    ''' Every column choice passes its menu item as sender to one shared routine, so a new column
    ''' option needs only a handler like these that passes sender on unchanged.
    ''' </summary>
    Private Sub Treatment4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Handles ties this method to one menu item, which must be declared WithEvents on the form.
    ''' Naming another item in the same Handles list, after a comma, would route its Click here as
    ''' well without a new method.
    ''' </summary>
    Private Sub TreatmentDate4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Dose4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TotalCost4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BatchNumber4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Comment4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub
    ''' <summary>
    ''' The numbered-5 handlers repeat the numbered-4 ones item for item. Nothing in these methods
    ''' tells the two sets apart except the menu item object passed on as sender.
    ''' </summary>
    Private Sub Treatment5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TreatmentDate5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Dose5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TotalCost5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BatchNumber5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Comment5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WeighDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeighDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WeightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeightToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ObsCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObsCodeToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PerformanceGroupToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WorksheetNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorksheetNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub
    Private Sub MatingDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub DamTagToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DamTagToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SireTagToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SireTagToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub MatingDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuItemClick(sender)
    End Sub

    Private Sub MatingEndDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingEndDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub MatingTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingTypeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub EmbryoIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbryoIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub NumberInBirthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberInBirthToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub DonorDamTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonorDamTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SireCertificateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SireCertificateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PerformanceGroupToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem2.Click
        MenuItemClick(sender)
    End Sub

    Private Sub OutcomeCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutcomeCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub CalvingEaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalvingEaseToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub CommentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AIProgramCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIProgramCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AIBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIBatchToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub StrawsUsedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrawsUsedToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub CorrectionCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrectionCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PregTestDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PregTestDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WetDryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WetDryToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ConditionScoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConditionScoreToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WhoTestedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhoTestedToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WeeksPregnentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeeksPregnentToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub
#End Region

    ''' <summary>
    ''' TextChanged fires on every keystroke, so typing a two-digit count such as 12 reloads the
    ''' sample file twice: first skipping 1 line, then 12.
    ''' </summary>
    Private Sub tbLinesToSkip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLinesToSkip.TextChanged
        ' Without this guard, filling the box during load would count as a user edit and trigger a
        ' reload.
        If FormLoading = False Then
            SaveRequired = True
            ' Called with Nothing for both sender and e, so the load routine must not depend on
            ' either argument when reached this way.
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A different sheet means different sample rows, so the sample is reloaded at once, the same
    ''' way as for a new skip count.
    ''' </summary>
    Private Sub cbSheetName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSheetName.SelectedIndexChanged
        ' Same guard as the skip count: a sheet chosen while the form is loading is not a user
        ' edit.
        If FormLoading = False Then
            ' Marking the change first makes the reload below save the new sheet name and read it
            ' back through LoadDetails, which shows Sheet1 in place of a blank name. LoadDetails
            ' writes this box with FormLoading raised, so that write does not fire this handler
            ' again.
            SaveRequired = True
            ' LoadExcelFile queries the sheet named in cbSheetName.Text, with any "]" removed. If
            ' the file has no sheet by that name, the sheet-not-found message is shown and the
            ' grid keeps its previous contents, because the error is caught before the new table
            ' is bound. The reload does nothing when the sample file name is empty or the file no
            ' longer exists.
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

End Class
