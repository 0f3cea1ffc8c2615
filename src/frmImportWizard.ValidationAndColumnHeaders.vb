#Region "Imports"
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Data.DataTable
Imports RichTextBoxPrintCtrl
Imports System.Drawing.Printing
#End Region

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

#Region "Validation"
    ''' <summary>
    ''' Checks that the field types assigned to the sample columns form complete sets, and collects
    ''' one warning paragraph for each gap. With no warnings it returns True and shows nothing.
    ''' Otherwise the warnings appear in a modal frmValidation, and the return value is taken from
    ''' ValResult once that dialog closes. No single check blocks the import on its own.
    ''' </summary>
    Private Function MappingValidated() As Boolean
        ' The result starts as True, so a mapping with no warnings passes without asking the user.
        Dim result As Boolean = True : Dim strResponse As String = ""
        ' Holds one entry for every grid column, visible or hidden. LoadColumnMappings only hides
        ' unmapped columns and never removes them, so hidden "Col " headers are listed here too.
        Dim arrColumnNames As New ArrayList
        ' Only header texts are gathered, so a column still named like "Col3" matches no field
        ' type and is ignored. ArrayList.Contains compares with String.Equals, so every name below
        ' must match the menu text exactly, including case and spacing.
        For Each col As DataGridViewColumn In dgvSampleFile.Columns : arrColumnNames.Add(col.HeaderText) : Next

        ' Either identifier satisfies the rule; only a sale date with neither Animal Tag nor EID
        ' is reported.
        If arrColumnNames.Contains("Sale Date") And (arrColumnNames.Contains("Animal Tag") = False And arrColumnNames.Contains("Elect ID (EID)") = False) Then
            ' Example: the headers Sale Date and Elect ID (EID) add nothing, but Sale Date on its
            ' own adds this paragraph. The two vbNewLine values leave a blank line before the next
            ' warning.
            strResponse += "Animal Sales Data - A Sale Date column was specified but an Animal Identifier was not, to add Sales you will need (Animal Tag or EID; Sale Date) columns" & vbNewLine & vbNewLine
        End If
        ' Same identifier rule as sales: Animal Tag or EID, either one is enough.
        If arrColumnNames.Contains("Purchase Date") And (arrColumnNames.Contains("Animal Tag") = False And arrColumnNames.Contains("Elect ID (EID)") = False) Then
            ' Purchases use the same test as sales, so a file with Sale Date and Purchase Date but
            ' no identifier gets two separate paragraphs, one for each date column.
            strResponse += "Animal Purchase Data - A Purchase Date column was specified but an Animal Identifier was not, to add Purchases you will need (Animal Tag or EID; Purchase Date) columns" & vbNewLine & vbNewLine
        End If
        ' Animal and contact notes share the single Date of Note column, so one date column serves
        ' both note types.
        If arrColumnNames.Contains("Animal Note") And arrColumnNames.Contains("Date of Note") = False Then
            ' Only Date of Note is tested here. The message also names Animal Tag, but a missing
            ' Animal Tag on its own adds nothing.
            strResponse += "Animal Diary - An Animal Note column was specified but 'Date of Note' was not, to add Notes you will need (Animal Tag; Animal Note; Date of Note) columns" & vbNewLine & vbNewLine
        End If
        ' Contact notes are tested separately from animal notes, so a file with both note columns
        ' and no Date of Note gets two paragraphs.
        If arrColumnNames.Contains("Contact Note") And arrColumnNames.Contains("Date of Note") = False Then
            ' As with animal notes, only the date column is compared. Client Code, which the
            ' message names, is not looked for.
            strResponse += "Contact Diary - A Contact Note column was specified but 'Date of Note' was not, to add Notes you will need (Client Code; Contact Note; Date of Note) columns" & vbNewLine & vbNewLine
        End If
        ' Location and date are checked in both directions here and below, so either one on its
        ' own produces a warning.
        If arrColumnNames.Contains("Moved To Location") And arrColumnNames.Contains("Movement Date") = False Then
            ' Example: Moved To Location without Movement Date adds this paragraph. The reverse
            ' check below then stays silent, because Moved To Location is present.
            strResponse += "Movements - A Moved To Location column was specified but 'Movement Date' was not, to add Movements you will need (Animal Tag or EID; Moved To Location; Movement Date) columns" & vbNewLine & vbNewLine
        End If
        ' This mirrors the check above. With both columns present neither check fires, and with
        ' only one present exactly one of the two adds text.
        If arrColumnNames.Contains("Movement Date") And arrColumnNames.Contains("Moved To Location") = False Then
            ' No animal identifier is tested for movements, even though the message lists one;
            ' only the location and date pair is compared.
            strResponse += "Movements - A Movement Date column was specified but 'Moved to Location' was not, to add Movements you will need (Animal Tag or EID; Moved To Location; Movement Date) columns" & vbNewLine & vbNewLine
        End If

        ' Treatment 1 always needs its own date; the checkbox only affects Treatments 2 to 5.
        If arrColumnNames.Contains("Treatment 1") And arrColumnNames.Contains("Treatment Date 1") = False Then
            ' The identifier named in the procedures messages is never tested; only the treatment
            ' columns and their date columns are compared against each other.
            strResponse += "Procedures - A Treatment 1 column was specified but 'Treatment Date 1' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If
        ' This reverse check means a lone Treatment Date 1 column is reported too. When both
        ' Treatment 1 and Treatment Date 1 are present, neither paragraph is added.
        If arrColumnNames.Contains("Treatment Date 1") And arrColumnNames.Contains("Treatment 1") = False Then
            strResponse += "Procedures - A Treatment Date 1 column was specified but 'Treatment 1' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If
        ' With the shared date in use, Treatment 2 only needs Treatment Date 1, and a Treatment
        ' Date 2 column is not required.
        If cbUseTreatment1Dets.Checked = True Then
            ' Example: with the checkbox ticked, the headers Treatment 1, Treatment Date 1 and
            ' Treatment 2 add nothing. Removing Treatment Date 1 adds this paragraph and also the
            ' Treatment 1 paragraph above.
            If arrColumnNames.Contains("Treatment 2") And arrColumnNames.Contains("Treatment Date 1") = False Then
                strResponse += "Procedures - A Treatment 2 column was specified and the Use Treatment 1 Date was checked but 'Treatment Date 1' was not specified, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
            End If
        Else
            ' With the checkbox clear, each treatment needs its own numbered date. Treatment Date
            ' 1 does not satisfy Treatment 2 here.
            If arrColumnNames.Contains("Treatment 2") And arrColumnNames.Contains("Treatment Date 2") = False Then
                ' When Treatment Date 1 exists, the warning also suggests the shared-date checkbox
                ' as an alternative to adding Treatment Date 2.
                If arrColumnNames.Contains("Treatment Date 1") = True Then
                    ' This branch differs from the next one only in wording. Either way, exactly
                    ' one paragraph is added for the missing Treatment Date 2.
                    strResponse += "Procedures - A Treatment 2 column was specified but 'Treatment Date 2' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns; Treatment Date 1 was specified so you could also check the Use Treatment Date 1 for all Treatments checkbox." & vbNewLine & vbNewLine
                Else
                    strResponse += "Procedures - A Treatment 2 column was specified but 'Treatment Date 2' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
                End If
            End If
        End If
        ' This reverse check runs whatever the checkbox state, so a Treatment Date 2 without
        ' Treatment 2 is reported even when dates are shared.
        If arrColumnNames.Contains("Treatment Date 2") And arrColumnNames.Contains("Treatment 2") = False Then
            ' Example: with the checkbox ticked, the headers Treatment 1, Treatment Date 1 and
            ' Treatment Date 2 add this paragraph, because the second date column has no Treatment
            ' 2 beside it.
            strResponse += "Procedures - A Treatment Date 2 column was specified but 'Treatment 2' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If
        ' Treatments 3 to 5 repeat the pattern of Treatment 2, with only the number changed.
        If cbUseTreatment1Dets.Checked = True Then
            ' Each treatment number is tested on its own. Treatment 3 can therefore pass without
            ' any Treatment 2 column, as long as Treatment Date 1 exists.
            If arrColumnNames.Contains("Treatment 3") And arrColumnNames.Contains("Treatment Date 1") = False Then
                strResponse += "Procedures - A Treatment 3 column was specified and the Use Treatment 1 Date was checked but 'Treatment Date 1' was not specified, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
            End If
        Else
            ' With the checkbox clear, Treatment 3 is compared only with Treatment Date 3. Neither
            ' Treatment Date 1 nor Treatment Date 2 counts for it.
            If arrColumnNames.Contains("Treatment 3") And arrColumnNames.Contains("Treatment Date 3") = False Then
                If arrColumnNames.Contains("Treatment Date 1") = True Then
                    strResponse += "Procedures - A Treatment 3 column was specified but 'Treatment Date 3' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns; Treatment Date 1 was specified so you could also check the Use Treatment Date 1 for all Treatments checkbox." & vbNewLine & vbNewLine
                Else
                    strResponse += "Procedures - A Treatment 3 column was specified but 'Treatment Date 3' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
                End If
            End If
        End If
        ' Like the Treatment Date 2 check, this runs outside the checkbox test, so an orphan
        ' Treatment Date 3 is reported in either mode.
        If arrColumnNames.Contains("Treatment Date 3") And arrColumnNames.Contains("Treatment 3") = False Then
            strResponse += "Procedures - A Treatment Date 3 column was specified but 'Treatment 3' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If
        ' Gaps in the numbering are allowed. Treatment 4 with Treatment Date 4 passes even when
        ' Treatments 2 and 3 are absent, since no lower number is checked.
        If cbUseTreatment1Dets.Checked = True Then
            If arrColumnNames.Contains("Treatment 4") And arrColumnNames.Contains("Treatment Date 1") = False Then
                strResponse += "Procedures - A Treatment 4 column was specified and the Use Treatment 1 Date was checked but 'Treatment Date 1' was not specified, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
            End If
        Else
            ' Example: with the checkbox clear, Treatment 4 and Treatment Date 1 but no Treatment
            ' Date 4 takes the first branch below, which adds the checkbox suggestion.
            If arrColumnNames.Contains("Treatment 4") And arrColumnNames.Contains("Treatment Date 4") = False Then
                If arrColumnNames.Contains("Treatment Date 1") = True Then
                    strResponse += "Procedures - A Treatment 4 column was specified but 'Treatment Date 4' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns; Treatment Date 1 was specified so you could also check the Use Treatment Date 1 for all Treatments checkbox." & vbNewLine & vbNewLine
                Else
                    strResponse += "Procedures - A Treatment 4 column was specified but 'Treatment Date 4' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
                End If
            End If
        End If
        ' The reverse check for the fourth pair. A date column alone is reported whatever the
        ' state of cbUseTreatment1Dets.
        If arrColumnNames.Contains("Treatment Date 4") And arrColumnNames.Contains("Treatment 4") = False Then
            strResponse += "Procedures - A Treatment Date 4 column was specified but 'Treatment 4' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If
        ' This is the last treatment number tested. Any Treatment 6 column or higher would match
        ' none of these names and pass unchecked.
        If cbUseTreatment1Dets.Checked = True Then
            If arrColumnNames.Contains("Treatment 5") And arrColumnNames.Contains("Treatment Date 1") = False Then
                strResponse += "Procedures - A Treatment 5 column was specified and the Use Treatment 1 Date was checked but 'Treatment Date 1' was not specified, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
            End If
        Else
            ' With the checkbox clear, Treatment 5 is compared only with Treatment Date 5.
            If arrColumnNames.Contains("Treatment 5") And arrColumnNames.Contains("Treatment Date 5") = False Then
                If arrColumnNames.Contains("Treatment Date 1") = True Then
                    strResponse += "Procedures - A Treatment 5 column was specified but 'Treatment Date 5' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns; Treatment Date 1 was specified so you could also check the Use Treatment Date 1 for all Treatments checkbox." & vbNewLine & vbNewLine
                Else
                    strResponse += "Procedures - A Treatment 5 column was specified but 'Treatment Date 5' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
                End If
            End If
        End If
        ' This is the last treatment check. After it, strResponse holds every procedures paragraph
        ' in ascending treatment order.
        If arrColumnNames.Contains("Treatment Date 5") And arrColumnNames.Contains("Treatment 5") = False Then
            strResponse += "Procedures - A Treatment Date 5 column was specified but 'Treatment 5' was not, to add Treatments you will need (Animal Tag or EID; Treatment; Treatment Date) columns" & vbNewLine & vbNewLine
        End If

        ' Trait 1 needs code, date and value together. Each of the three is checked against the
        ' other two, so one missing column can produce two warnings: Code 1 and Date 1 without
        ' Value 1 gives both the Code 1 and the Date 1 message.
        If arrColumnNames.Contains("Trait Code 1") And (arrColumnNames.Contains("Trait Date 1") = False Or arrColumnNames.Contains("Trait Value 1") = False) Then
            ' The Or inside the brackets means one missing partner is enough. Trait Code 1 with
            ' Trait Value 1 but no Trait Date 1 still adds this paragraph.
            strResponse += "Traits - A Trait Code 1 column was specified but 'Trait Date 1 or Value 1' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
        End If
        ' Example: Trait Date 1 and Trait Value 1 without Trait Code 1 add this paragraph and also
        ' the Trait Value 1 paragraph below, since both lack the code.
        If arrColumnNames.Contains("Trait Date 1") And (arrColumnNames.Contains("Trait Code 1") = False Or arrColumnNames.Contains("Trait Value 1") = False) Then
            strResponse += "Traits - A Trait Date 1 column was specified but 'Trait Code 1 or Value 1' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
        End If
        ' Example: if only Trait Value 1 is present, just this paragraph is added. The code and
        ' date checks above fire only when their own column exists.
        If arrColumnNames.Contains("Trait Value 1") And (arrColumnNames.Contains("Trait Code 1") = False Or arrColumnNames.Contains("Trait Date 1") = False) Then
            strResponse += "Traits - A Trait Value 1 column was specified but 'Trait Date 1 or Code 1' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
        End If
        ' A missing Obs Code is only a notice; the set is complete, and the message says the rows
        ' will be imported with the obs code 'IMP'.
        If arrColumnNames.Contains("Trait Code 1") And arrColumnNames.Contains("Trait Date 1") And arrColumnNames.Contains("Trait Value 1") And arrColumnNames.Contains("Obs Code") = False Then
            ' This notice is added to strResponse like any warning. A file whose only gap is Obs
            ' Code still opens frmValidation, and its result then depends on ValResult.
            strResponse += "Traits - All required information to enter Trait 1 is present, however an Obs Code is not specified, if you continue Trait 1 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
        End If

        ' With shared trait details, Trait 2 needs its code and value plus Trait Date 1. A Trait
        ' Date 2 column is not checked in this branch at all.
        If cbUseTrait1Dets.Checked = True Then
            ' In the shared branch, code and value must pair up with each other. The date half of
            ' the rule is tested separately below, against Trait Date 1.
            If arrColumnNames.Contains("Trait Value 2") And arrColumnNames.Contains("Trait Code 2") = False Then
                strResponse += "Traits - A Trait Value 2 column was specified but 'Trait Code 2' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' Mirrors the previous check, so a lone Trait Code 2 or a lone Trait Value 2 each adds
            ' one pairing paragraph.
            If arrColumnNames.Contains("Trait Code 2") And arrColumnNames.Contains("Trait Value 2") = False Then
                strResponse += "Traits - A Trait Code 2 column was specified but 'Trait Value 2' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' Raised once when either the value or the code column is present, so a code and value
            ' together without Trait Date 1 give one message, not two.
            If arrColumnNames.Contains("Trait Value 2") Or arrColumnNames.Contains("Trait Code 2") Then
                ' Example: Trait Code 2 and Trait Value 2 without Trait Date 1 give just this
                ' paragraph. Trait Code 2 on its own gives this one and the Trait Code 2 paragraph
                ' above.
                If arrColumnNames.Contains("Trait Date 1") = False Then
                    strResponse += "Traits - A Trait Value 2 and/or Trait Code 2 column was specified and Use Trait 1 Details was checked but 'Trait Date 1' was not specified, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
                End If
            End If
            ' Trait Date 1 stands in for Trait Date 2 when deciding whether the set is complete
            ' enough for the Obs Code notice.
            If arrColumnNames.Contains("Trait Code 2") And arrColumnNames.Contains("Trait Date 1") And arrColumnNames.Contains("Trait Value 2") And arrColumnNames.Contains("Obs Code") = False Then
                ' A Trait Date 2 column present while the checkbox is ticked changes nothing in
                ' this branch, because only Trait Date 1 is tested.
                strResponse += "Traits - All required information to enter Trait 2 is present, however an Obs Code is not specified, if you continue Trait 2 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        Else
            ' Without shared details, Trait 2 follows the same three-way rule as Trait 1, using
            ' its own date column.
            If arrColumnNames.Contains("Trait Code 2") And (arrColumnNames.Contains("Trait Date 2") = False Or arrColumnNames.Contains("Trait Value 2") = False) Then
                ' Example: with the checkbox clear, Trait Code 2, Trait Date 2 and Trait Value 2
                ' with no Obs Code add only the notice at the end of this branch.
                strResponse += "Traits - A Trait Code 2 column was specified but 'Trait Date 2 or Value 2' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Date 2") And (arrColumnNames.Contains("Trait Code 2") = False Or arrColumnNames.Contains("Trait Value 2") = False) Then
                strResponse += "Traits - A Trait Date 2 column was specified but 'Trait Code 2 or Value 2' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Value 2") And (arrColumnNames.Contains("Trait Code 2") = False Or arrColumnNames.Contains("Trait Date 2") = False) Then
                strResponse += "Traits - A Trait Value 2 column was specified but 'Trait Date 2 or Code 2' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' Trait 1 and Trait 2 notices are separate, so two complete trait sets without Obs
            ' Code produce two notices.
            If arrColumnNames.Contains("Trait Code 2") And arrColumnNames.Contains("Trait Date 2") And arrColumnNames.Contains("Trait Value 2") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 2 is present, however an Obs Code is not specified, if you continue Trait 2 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        End If

        ' Traits 3 to 5 repeat the Trait 2 logic, with only the number changed.
        If cbUseTrait1Dets.Checked = True Then
            ' The same pairing rule as Trait 2, applied to the third code and value columns only.
            If arrColumnNames.Contains("Trait Value 3") And arrColumnNames.Contains("Trait Code 3") = False Then
                strResponse += "Traits - A Trait Value 3 column was specified but 'Trait Code 3' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Code 3") And arrColumnNames.Contains("Trait Value 3") = False Then
                strResponse += "Traits - A Trait Code 3 column was specified but 'Trait Value 3' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' The And/Or conditions here use VB's non-short-circuit operators. Contains has no
            ' side effects, so the outcome matches AndAlso and OrElse.
            If arrColumnNames.Contains("Trait Value 3") Or arrColumnNames.Contains("Trait Code 3") Then
                If arrColumnNames.Contains("Trait Date 1") = False Then
                    strResponse += "Traits - A Trait Value 3 and/or Trait Code 3 column was specified and Use Trait 1 Details was checked but 'Trait Date 1' was not specified, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
                End If
            End If
            ' Completeness again relies on Trait Date 1. The notice fires once code 3 and value 3
            ' are present with the shared date and no Obs Code.
            If arrColumnNames.Contains("Trait Code 3") And arrColumnNames.Contains("Trait Date 1") And arrColumnNames.Contains("Trait Value 3") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 3 is present, however an Obs Code is not specified, if you continue Trait 2 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        Else
            ' With the checkbox clear, Trait 3 needs its own code, date and value. The shared
            ' Trait Date 1 does not count toward it.
            If arrColumnNames.Contains("Trait Code 3") And (arrColumnNames.Contains("Trait Date 3") = False Or arrColumnNames.Contains("Trait Value 3") = False) Then
                strResponse += "Traits - A Trait Code 3 column was specified but 'Trait Date 3 or Value 3' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Date 3") And (arrColumnNames.Contains("Trait Code 3") = False Or arrColumnNames.Contains("Trait Value 3") = False) Then
                strResponse += "Traits - A Trait Date 3 column was specified but 'Trait Code 3 or Value 3' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Value 3") And (arrColumnNames.Contains("Trait Code 3") = False Or arrColumnNames.Contains("Trait Date 3") = False) Then
                strResponse += "Traits - A Trait Value 3 column was specified but 'Trait Date 3 or Code 3' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' Example: the headers Trait Code 3, Trait Date 3 and Trait Value 3 give only this
            ' notice, provided Obs Code is absent.
            If arrColumnNames.Contains("Trait Code 3") And arrColumnNames.Contains("Trait Date 3") And arrColumnNames.Contains("Trait Value 3") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 3 is present, however an Obs Code is not specified, if you continue Trait 3 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        End If

        ' Trait numbers are independent. Trait 4 can be complete while Traits 2 and 3 are absent,
        ' and no warning results from the gap.
        If cbUseTrait1Dets.Checked = True Then
            If arrColumnNames.Contains("Trait Value 4") And arrColumnNames.Contains("Trait Code 4") = False Then
                strResponse += "Traits - A Trait Value 4 column was specified but 'Trait Code 4' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Code 4") And arrColumnNames.Contains("Trait Value 4") = False Then
                strResponse += "Traits - A Trait Code 4 column was specified but 'Trait Value 4' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' One paragraph covers both the code and the value for the fourth trait when Trait
            ' Date 1 is missing.
            If arrColumnNames.Contains("Trait Value 4") Or arrColumnNames.Contains("Trait Code 4") Then
                If arrColumnNames.Contains("Trait Date 1") = False Then
                    strResponse += "Traits - A Trait Value 4 and/or Trait Code 4 column was specified and Use Trait 1 Details was checked but 'Trait Date 1' was not specified, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
                End If
            End If
            If arrColumnNames.Contains("Trait Code 4") And arrColumnNames.Contains("Trait Date 1") And arrColumnNames.Contains("Trait Value 4") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 4 is present, however an Obs Code is not specified, if you continue Trait 2 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        Else
            ' With the checkbox clear, Trait 4 follows the three-way rule against Trait Date 4.
            If arrColumnNames.Contains("Trait Code 4") And (arrColumnNames.Contains("Trait Date 4") = False Or arrColumnNames.Contains("Trait Value 4") = False) Then
                strResponse += "Traits - A Trait Code 4 column was specified but 'Trait Date 4 or Value 4' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Date 4") And (arrColumnNames.Contains("Trait Code 4") = False Or arrColumnNames.Contains("Trait Value 4") = False) Then
                strResponse += "Traits - A Trait Date 4 column was specified but 'Trait Code 4 or Value 4' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Value 4") And (arrColumnNames.Contains("Trait Code 4") = False Or arrColumnNames.Contains("Trait Date 4") = False) Then
                strResponse += "Traits - A Trait Value 4 column was specified but 'Trait Date 4 or Code 4' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Code 4") And arrColumnNames.Contains("Trait Date 4") And arrColumnNames.Contains("Trait Value 4") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 4 is present, however an Obs Code is not specified, if you continue Trait 4 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        End If

        ' This is the last trait number checked. Headers such as Trait Code 6 match none of these
        ' names and are never reported.
        If cbUseTrait1Dets.Checked = True Then
            If arrColumnNames.Contains("Trait Value 5") And arrColumnNames.Contains("Trait Code 5") = False Then
                strResponse += "Traits - A Trait Value 5 column was specified but 'Trait Code 5' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Code 5") And arrColumnNames.Contains("Trait Value 5") = False Then
                strResponse += "Traits - A Trait Code 5 column was specified but 'Trait Value 5' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' Example: Trait Value 5 alone, with the checkbox ticked and no Trait Date 1, adds
            ' this paragraph and the Trait Value 5 pairing paragraph above.
            If arrColumnNames.Contains("Trait Value 5") Or arrColumnNames.Contains("Trait Code 5") Then
                If arrColumnNames.Contains("Trait Date 1") = False Then
                    strResponse += "Traits - A Trait Value 5 and/or Trait Code 5 column was specified and Use Trait 1 Details was checked but 'Trait Date 1' was not specified, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
                End If
            End If
            If arrColumnNames.Contains("Trait Code 5") And arrColumnNames.Contains("Trait Date 1") And arrColumnNames.Contains("Trait Value 5") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 5 is present, however an Obs Code is not specified, if you continue Trait 2 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If

        Else
            ' With the checkbox clear, Trait 5 needs Trait Date 5. The fifth set follows the same
            ' three checks as the first.
            If arrColumnNames.Contains("Trait Code 5") And (arrColumnNames.Contains("Trait Date 5") = False Or arrColumnNames.Contains("Trait Value 5") = False) Then
                strResponse += "Traits - A Trait Code 5 column was specified but 'Trait Date 5 or Value 5' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Date 5") And (arrColumnNames.Contains("Trait Code 5") = False Or arrColumnNames.Contains("Trait Value 5") = False) Then
                strResponse += "Traits - A Trait Date 5 column was specified but 'Trait Code 5 or Value 5' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Trait Value 5") And (arrColumnNames.Contains("Trait Code 5") = False Or arrColumnNames.Contains("Trait Date 5") = False) Then
                strResponse += "Traits - A Trait Value 5 column was specified but 'Trait Date 5 or Code 5' was not, to add Traits you will need (Animal Tag or EID; Trait Code; Trait Date; Trait Value; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
            End If
            ' This is the last trait notice. After it, strResponse lists all trait paragraphs
            ' grouped by trait number.
            If arrColumnNames.Contains("Trait Code 5") And arrColumnNames.Contains("Trait Date 5") And arrColumnNames.Contains("Trait Value 5") And arrColumnNames.Contains("Obs Code") = False Then
                strResponse += "Traits - All required information to enter Trait 5 is present, however an Obs Code is not specified, if you continue Trait 5 will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
            End If
        End If

        ' Weight and Weigh Date are required in both directions; Obs Code is optional and defaults
        ' as it does for traits.
        If arrColumnNames.Contains("Weight") And arrColumnNames.Contains("Weigh Date") = False Then
            ' Weights are checked once, with no numbered sets and no checkbox, unlike treatments
            ' and traits.
            strResponse += "Weights - A Weights column was specified but 'Weigh Date' was not, to add Weights you will need (Animal Tag or EID; Weigh Date; Weight; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
        End If
        ' The reverse check, so a Weigh Date column with no Weight column is reported as well.
        If arrColumnNames.Contains("Weigh Date") And arrColumnNames.Contains("Weight") = False Then
            strResponse += "Weights - A Weigh Date column was specified but 'Weight' was not, to add Weights you will need (Animal Tag or EID; Weigh Date; Weight; -Recommended- Obs Code) columns" & vbNewLine & vbNewLine
        End If
        ' The Obs Code notice appears only when both weight columns are present, never alongside
        ' the missing-column warnings above.
        If arrColumnNames.Contains("Weight") And arrColumnNames.Contains("Weigh Date") And arrColumnNames.Contains("Obs Code") = False Then
            ' One Obs Code column serves both traits and weights. A file with a complete Trait 1
            ' set and a complete weight set, but no Obs Code, gets two notices.
            strResponse += "Weights - All required information to enter Weights is present, however an Obs Code is not specified, if you continue Weights will be imported with an obs code of 'IMP' " & vbNewLine & vbNewLine
        End If

        ' Any one mating column switches on the whole set, and each of the four missing columns is
        ' reported separately. If only Mating Date is present, three warnings result: sire, dam
        ' and type.
        If arrColumnNames.Contains("Mating Date") Or arrColumnNames.Contains("Mated Sire Tag") Or arrColumnNames.Contains("Mated Dam Tag") Or arrColumnNames.Contains("Mating Type") Then
            ' Example: if Mated Sire Tag and Mated Dam Tag are present, the Mating Date and Mating
            ' Type paragraphs are added. With all four present, nothing is added.
            If arrColumnNames.Contains("Mating Date") = False Then
                strResponse += "Matings - Mating Records were found, but Mating Date was not specified: to add Matings you will need (Mating Dam Tag, Mating Sire Tag; Mating Date; Mating Type) columns" & vbNewLine & vbNewLine
            End If
            ' Each missing mating column is tested on its own rather than in an Else chain, so the
            ' paragraphs accumulate.
            If arrColumnNames.Contains("Mated Sire Tag") = False Then
                strResponse += "Matings - Mating Records were found, but Mated Sire Tag was not specified: to add Matings you will need (Mating Dam Tag, Mating Sire Tag; Mating Date; Mating Type) columns" & vbNewLine & vbNewLine
            End If
            If arrColumnNames.Contains("Mated Dam Tag") = False Then
                strResponse += "Matings - Mating Records were found, but Mated Dam Tag was not specified: to add Matings you will need (Mating Dam Tag, Mating Sire Tag; Mating Date; Mating Type) columns" & vbNewLine & vbNewLine
            End If
            ' Mating Type is required like the other three mating columns. None of them has a
            ' checkbox or default that relaxes the rule.
            If arrColumnNames.Contains("Mating Type") = False Then
                strResponse += "Matings - Mating Records were found, but Mating Type was not specified: to add Matings you will need (Mating Dam Tag, Mating Sire Tag; Mating Date; Mating Type) columns" & vbNewLine & vbNewLine
            End If
        End If

        ' An empty response means every set is either complete or absent, and the dialog is
        ' skipped.
        If strResponse.Length > 0 Then ' report to user
            ' A new frmValidation is created for each validation run and disposed after it closes,
            ' so warnings from an earlier run do not carry over.
            Dim f2 As New frmValidation
            ' Each warning already ends in two line breaks, so the paragraphs arrive separated
            ' with no further joining.
            f2.ValWarnings = "Errors occured durring validation:" & vbNewLine & vbNewLine & strResponse
            ' ShowDialog blocks until the validation form closes, so ValResult is read only after
            ' the user has dealt with the warnings.
            f2.ShowDialog()
            ' ValResult is not read through f2, so disposing the form before reading it leaves the
            ' value intact.
            f2.Dispose()
            ' Whatever ValResult holds becomes the return value. A warning stops the import only
            ' if the dialog leaves ValResult False.
            result = ValResult
        End If

        ' A True here means either there were no warnings at all, or ValResult was True after the
        ' dialog closed.
        Return result
    End Function
#End Region

#Region "Column Headers"
    ''' <summary>
    ''' Sets the selected column's header to the clicked menu item's text. A field type may sit on
    ''' one column only: any column already holding that text is reset to "Col" plus its index
    ''' (index 3 becomes "Col3") before the selected column takes it. The clearing loop must run
    ''' first; assigning first would let the loop reset the column just set.
    ''' </summary>
    Private Sub MenuItemClick(Sender)
        ' The flag is set before the headers change, so every menu assignment marks the mapping as
        ' needing a save, even when the column already held that text.
        SaveRequired = True
        ' Sender must be a ToolStripMenuItem; anything else fails this conversion with an
        ' InvalidCastException at run time.
        Dim MI As ToolStripMenuItem = Sender
        ' Scans every column, whatever its Visible state, so the field type is removed from hidden
        ' columns as well as shown ones.
        For Each column As DataGridViewColumn In dgvSampleFile.Columns
            ' If the selected column already holds this text, it is reset here too and then given
            ' it back on the next line.
            If column.HeaderText = MI.Text Then column.HeaderText = "Col" & column.Index.ToString
        Next
        ' The menu item text becomes the field type, so it must match the names MappingValidated
        ' looks for exactly.
        dgvSampleFile.Columns(CurrentSelColumn).HeaderText = MI.Text
    End Sub

    ''' <summary>
    ''' Clears the field type of the selected column only; other columns keep their headers.
    ''' </summary>
    Private Sub NoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        ' The Index of Columns(CurrentSelColumn) is CurrentSelColumn itself, so for example
        ' selected column 3 gets "Col 3". That starts with "Col ", like the unmapped headers
        ' LoadColumnMappings hides.
        dgvSampleFile.Columns(CurrentSelColumn).HeaderText = "Col " & dgvSampleFile.Columns(CurrentSelColumn).Index.ToString
    End Sub

    ''' <summary>
    ''' Each handler below forwards the clicked item to MenuItemClick, so the item's Text is what
    ''' ends up in the header and what validation compares against.
    ''' </summary>
    Private Sub DefaultIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultIDToolStripMenuItem.Click
        ' Sender arrives typed as Object and is passed on unchanged. MenuItemClick does the
        ' conversion to ToolStripMenuItem and reads its Text.
        MenuItemClick(sender)
    End Sub

    Private Sub RegoStatusMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegoStatusMenuItem.Click
        ' Registration status and date are separate items. Choosing one for a column that holds
        ' the other simply overwrites that column's header.
        MenuItemClick(sender)
    End Sub

    Private Sub RegoDateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegoDateMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub OwnerMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OwnerMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BreederMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreederMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Validation accepts this column as an animal identifier only if the item's Text is exactly
    ''' "Animal Tag".
    ''' </summary>
    Private Sub AnimalTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The sales, purchase and movement checks recognise this column only if the item's Text is
    ''' exactly "Elect ID (EID)".
    ''' </summary>
    Private Sub AnimalElectIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalElectIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SocietyIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocietyIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub NLISIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NLISIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AlternativeIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlternativeIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BreedCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreedCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TailTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TailTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TattooToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuItemClick(sender)
    End Sub

    Private Sub SexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SexToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Date of birth and birth year are separate items, so one column can hold only one of them.
    ''' The later choice replaces the earlier one.
    ''' </summary>
    Private Sub DOBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOBToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BirthYearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BirthYearToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' MappingValidated tests no header containing "Fate", so fate columns never produce a
    ''' validation warning.
    ''' </summary>
    Private Sub FateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub FateDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FateDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ConcievedByAIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcievedByAIToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ImplantedByToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImplantedByToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ClassificationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassificationToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Assigning this item clears the same text from any other column first, so only one column can
    ''' carry this tag field.
    ''' </summary>
    Private Sub DamTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DamTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SireTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SireTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub GradeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Group codes 1 and 2 have different texts, so both can be mapped at once. MenuItemClick
    ''' clears only columns whose header equals the clicked text.
    ''' </summary>
    Private Sub GroupCode1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCode1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Like every handler here, this goes through MenuItemClick, so CurrentSelColumn must already
    ''' point at the column the user chose.
    ''' </summary>
    Private Sub GroupCode2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCode2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

#End Region

End Class
