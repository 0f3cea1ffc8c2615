''' <summary>
''' Dialog that collects one new code and its type for the import file, and hands both back through
''' the shared CodeToAdd and TypeofCodeToAdd values rather than a return value. Load hides the value
''' label and text box until a type is picked. Picking a type relabels the input and swaps between
''' the free-text box and the Contact Active dropdown. OK stores both values and closes only when
''' the input shown for that type has text, while Cancel empties CodeToAdd before closing.
''' </summary>
Public Class frmAddObsCode

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' TypeofCodeToAdd is not reset here, so it may still hold the type from an earlier OK.
        CodeToAdd = ""
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Only the control shown for the chosen type counts, so text left from an earlier choice
        ' does not.
        If (ComboBox1.Text = "Contact Active" And cmbContactActive.Text.Length > 0) Or (ComboBox1.Text <> "Contact Active" And TextBox1.Text.Length > 0) Then
            ' The type is stored as the exact combo text, for example "Contact Active".
            TypeofCodeToAdd = ComboBox1.Text
            If ComboBox1.Text = "Contact Active" Then
                CodeToAdd = cmbContactActive.Text
            Else
                CodeToAdd = TextBox1.Text
            End If
            Me.Close()
        Else
            ' The dialog stays open so the user can fix the entry and press OK again.
            MsgBox("Choose the type of Code and enter the new code value then click OK to add it to the import file.")
            Exit Sub
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Tests run in order and the first match wins; for example, any type beginning "Obs" gets
        ' the "Obs Code:" label.
        If ComboBox1.Text.StartsWith("Obs") Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Obs Code:"
            cmbContactActive.Visible = False
            Exit Sub
        End If

        If ComboBox1.Text.StartsWith("Trait") Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Trait Code:"
            cmbContactActive.Visible = False
            Exit Sub
        End If

        ' The trailing space matters: a type such as "Dosage" does not match here.
        If ComboBox1.Text.StartsWith("Dose ") Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Procedure Dose:"
            cmbContactActive.Visible = False
            Exit Sub
        End If

        If ComboBox1.Text.StartsWith("Treat") Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Procedure Code:"
            cmbContactActive.Visible = False
            Exit Sub
        End If

        If ComboBox1.Text.StartsWith("Per") Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Performance Group:"
            cmbContactActive.Visible = False
            Exit Sub
        End If

        ' This is the only type that uses the dropdown, matching the branch in OK that reads
        ' cmbContactActive.
        If ComboBox1.Text = "Contact Active" Then
            Label2.Visible = True
            TextBox1.Visible = False
            Label2.Text = "Active?:"
            cmbContactActive.Visible = True
            Exit Sub
        ElseIf ComboBox1.Text = "Moved To Location" Then
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Moved To Location:"
            cmbContactActive.Visible = False
        Else
            Label2.Visible = True
            TextBox1.Visible = True
            Label2.Text = "Worksheet Name:"
            cmbContactActive.Visible = False
        End If
    End Sub

    Private Sub frmAddObsCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label2.Visible = False
        TextBox1.Visible = False
    End Sub

End Class
