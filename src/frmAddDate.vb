''' <summary>
''' Collects a date type and a date, storing them in the shared DateColtoAdd and DateToAdd values
''' for the caller to read once the form closes; an empty pair means nothing was chosen.
''' </summary>
Public Class frmAddDate

    'Cancels the add date function
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing both values tells the caller the add was cancelled.
        DateColtoAdd = ""
        DateToAdd = ""
        Me.Close()
    End Sub

    'Sets the parameters for the add date function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cbDateCol.Text.Length > 0 Then
            If dtpRecordDate.Value.ToShortDateString.Length > 0 Then
                DateColtoAdd = cbDateCol.Text
                DateToAdd = dtpRecordDate.Value.ToShortDateString
                Me.Close()
            Else
                MsgBox("Invalid Date, please select a date using the Date Picker and try again")
            End If
        Else
            MsgBox("Must select the type of Date you wish to add")
        End If
    End Sub
End Class
