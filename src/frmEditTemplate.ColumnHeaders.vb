Imports Microsoft.Office.Interop
Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highlights the clicked column and pops up the field menu near the mouse. The chosen menu
    ''' item is applied later to CurrentSelColumn, not to e.ColumnIndex.
    ''' </summary>
    Private Sub dgvSampleFile_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvSampleFile.ColumnHeaderMouseClick
        ' Clearing first means only the cells of the newly clicked column stay highlighted. The
        ' loop sets each cell one by one, so the work grows with the number of sample rows.
        dgvSampleFile.ClearSelection()
        ' The loop walks every row in Rows, including the blank new-row line when the grid allows
        ' adding rows, so that cell is highlighted too. e.ColumnIndex is the grid's own index of
        ' the clicked column and indexes each row's Cells directly.
        For Each rowItem As DataGridViewRow In dgvSampleFile.Rows
            ' The menu handlers in this file go by CurrentSelColumn, not by the selected cells.
            ' The highlight only shows the user which column the chosen field will land on.
            rowItem.Cells(e.ColumnIndex).Selected = True
        Next
        ' This is recorded before the menu is shown, because the menu item handlers run after this
        ' method has returned and have no other way to know which column was clicked.
        CurrentSelColumn = e.ColumnIndex
        ' Cursor.Position is in screen coordinates. Subtracting the form's Location gives the
        ' cursor position relative to the form's outer top-left corner.
        Dim ptLocation As System.Drawing.Point = Me.Location
        ' The cursor is read from Cursor.Position, not from e.X and e.Y, because the event gives
        ' those relative to the clicked header cell. A screen position is needed so it can be set
        ' against the form's own screen Location.
        Dim ptMouseAbs As Point = Cursor.Position
        ' This is a plain subtraction, not a PointToClient call. For a top-level form, Location
        ' marks the outer frame corner, so the result still includes the title bar height and the
        ' left border width. For example, a cursor 8 pixels inside the frame's left edge gives X =
        ' 8, even though the client area starts further right.
        Dim ptMouseRelToForm As Point = New Point(ptMouseAbs.X - ptLocation.X, ptMouseAbs.Y - ptLocation.Y)
        ' dgvSampleFile.Location is relative to the form's client area, not to the screen.
        Dim ptSheetAbs As Point = dgvSampleFile.Location

        ' ContextMenuStrip.Show(Me, point) expects a point in the form's client coordinates, so
        ' the grid offset is removed and fixed offsets are added. For example, with the form at
        ' (100, 50), the cursor at (400, 300) and the grid at (10, 40), the result is
        ' (400-100-10+25, 300-50-40+65) = (315, 275). Moving the grid inside a container, or
        ' changing the form's border, moves where the menu appears.
        Dim ptScreen As Point = New Point(ptMouseRelToForm.X - ptSheetAbs.X + 25, ptMouseRelToForm.Y - ptSheetAbs.Y + 65)

        ' Passing Me makes the menu read ptScreen as a point in the form's client area and convert
        ' it to the screen itself. Show returns at once. If the menu is closed without a choice,
        ' no item handler runs, the headers stay as they were, and CurrentSelColumn still holds
        ' the clicked index.
        ContextMenuStrip1.Show(Me, ptScreen)
    End Sub

    ''' <summary>
    ''' Assigns the clicked field to the current column and keeps the rule that a field maps to at
    ''' most one column. The field is identified only by the menu item's Text. Two menu items with
    ''' identical text therefore count as the same field, and a new assignment of either one frees
    ''' the other.
    ''' </summary>
    Private Sub MenuItemClick(ByVal Sender As Object)
        ' SaveRequired is form-level state that this method only ever sets to True and never
        ' clears. One menu choice keeps the template marked as changed regardless of what follows.
        SaveRequired = True
        ' Sender is converted implicitly here. Anything other than a ToolStripMenuItem raises an
        ' InvalidCastException before any header is changed, but SaveRequired has already been set
        ' by then.
        Dim mnu As ToolStripMenuItem = Sender
        ' Any column that already carries this field is reset to "Col" followed by its index, for
        ' example column 3 becomes "Col3". This runs before the new header is written. In the
        ' other order, the loop would find the column just assigned and reset it as well.
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            ' The match uses the VB string = operator. Under the default Option Compare Binary it
            ' is exact and case-sensitive, so a header "abc" is not freed when an item with Text
            ' "ABC" is chosen. The test runs over every column, including ones still showing
            ' sample-file text or a generic header, and any of them whose text equals the menu
            ' text is reset as well.
            If col.HeaderText = mnu.Text Then
                ' The index comes from the column itself and is joined with no space, so a freed
                ' column reads, for example, "Col3". The None handler writes "Col " with a space,
                ' giving "Col 3" for the same column, so the two ways of unmapping leave different
                ' header text.
                col.HeaderText = "Col" + col.Index.ToString
            End If
        Next
        ' If the current column already had this field, the loop above resets it and this line
        ' puts the same text back. The header ends up unchanged, but SaveRequired is still True.
        ' Whatever field the current column held before is dropped, and that field is left
        ' unmapped.
        dgvSampleFile.Columns(CurrentSelColumn).HeaderText = mnu.Text
    End Sub

    ''' <summary>
    ''' Unmaps the current column by giving it a generic header. Index of the column at
    ''' CurrentSelColumn equals CurrentSelColumn itself.
    ''' </summary>
    Private Sub NoneToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        ' As in MenuItemClick, the flag is set even when the column already has a generic header
        ' and nothing visibly changes.
        SaveRequired = True
        ' Unlike MenuItemClick, no other column is scanned here; only the current column's header
        ' changes. The field it held, if any, is left unmapped. With CurrentSelColumn = 4 the
        ' header becomes "Col 4".
        dgvSampleFile.Columns(CurrentSelColumn).HeaderText = "Col " + dgvSampleFile.Columns(CurrentSelColumn).Index.ToString
    End Sub

    ''' <summary>
    ''' Every field handler from here on only forwards its sender. The target field name comes from
    ''' the clicked item's Text, not from the handler's name. Renaming a menu item's text therefore
    ''' changes the header written into templates, and a handler is wired only for the items listed
    ''' in its Handles clause.
    ''' </summary>
    Private Sub DefaultIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DefaultIDToolStripMenuItem.Click
        ' The EventArgs are dropped because MenuItemClick needs only the sender. The clicked item
        ' supplies the field name through its Text, and the target column comes from
        ' CurrentSelColumn, which was stored when the header was clicked.
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' A header holds a single text, so a column carries at most one field. If this item and the
    ''' RegoDate item have different Text, choosing RegoDate for the column that shows this item's
    ''' text replaces it and leaves this field unmapped.
    ''' </summary>
    Private Sub RegoStatusMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegoStatusMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub RegoDateMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegoDateMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The Owner and Breeder items are separate choices. When their texts differ, picking Breeder
    ''' for the column that shows Owner's text overwrites it, and Owner must then be mapped again on
    ''' some other column.
    ''' </summary>
    Private Sub OwnerMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OwnerMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BreederMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BreederMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' A sample file's own header can already equal this item's Text. In that case, choosing this
    ''' item for another column resets the matching sample column to "Col" plus its index, exactly
    ''' as if that column had been mapped by hand earlier.
    ''' </summary>
    Private Sub AnimalTagToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnimalTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The identifier items from here to AlternativeID each write their own Text. One sample column
    ''' therefore cannot carry two of these identifiers at once, because the second choice
    ''' overwrites the first header.
    ''' </summary>
    Private Sub AnimalElectIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnimalElectIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SocietyIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SocietyIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub NLISIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NLISIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AlternativeIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlternativeIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The header records only a field name. Nothing in this file reads the sample cells, so a
    ''' column is accepted for this field whatever values it holds.
    ''' </summary>
    Private Sub BreedCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BreedCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TailTagToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TailTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TattooToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        MenuItemClick(sender)
    End Sub

    Private Sub SexToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SexToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The date-type items, such as this one, RegoDate, FateDate, SaleDate and PurchaseDate, are
    ''' mapped the same way as text fields. No format check is made on the sample column when the
    ''' header is set.
    ''' </summary>
    Private Sub DOBToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DOBToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If this item's Text differs from the DOB item's, a template may map both, for example DOB on
    ''' column 4 and this field on column 5. Neither choice frees the other, because the match in
    ''' MenuItemClick is on Text only.
    ''' </summary>
    Private Sub BirthYearToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BirthYearToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub FateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub FateDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FateDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ColourToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ConcievedByAIToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConcievedByAIToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ImplantedByToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImplantedByToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ClassificationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClassificationToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If the dam and sire tag items have different Text, choosing one for a column that already
    ''' shows the other replaces the mapping rather than adding a second one. The replaced field is
    ''' then left unmapped.
    ''' </summary>
    Private Sub DamTagToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DamTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SireTagToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SireTagToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub GradeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GradeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' GroupCode1 to GroupCode4 are four separate items, with the handlers for 3 and 4 further
    ''' down. When their texts differ they can sit on different columns at once, for example
    ''' GroupCode1 on column 2 and GroupCode2 on column 6.
    ''' </summary>
    Private Sub GroupCode1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupCode1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub GroupCode2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupCode2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub HornStatusToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HornStatusToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PrefixToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrefixToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SuffixToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SuffixToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BloodtypingNumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BloodtypingNumberToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub NoteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NoteToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' This item's name carries no field word, so the header it writes is known only from its Text
    ''' set on the menu item. The handler behaves the same as every other field handler here.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub EyePigmentRightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EyePigmentRightToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub LeftEarTattooToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LeftEarTattooToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub RightEarTattooToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RightEarTattooToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ByIVFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ByIVFToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ImplantDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImplantDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub MobToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MobToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub GroupCode3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupCode3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub GroupCode4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupCode4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub LotNoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LotNoToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If the sale items from here to PaymentRecieved have distinct Text, each can hold its own
    ''' column. A sale date on column 3 and an amount on column 8, for example, stay mapped side by
    ''' side.
    ''' </summary>
    Private Sub SaleDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaleDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BuyerCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuyerCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AmountToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AmountToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AgentContactCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgentContactCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TransporterContactCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransporterContactCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VehicleRegistrationNoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VehicleRegistrationNoToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SaleVenueToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaleVenueToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PaymentRecievedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PaymentRecievedToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TransferStatusToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransferStatusToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The header written is whatever this item's Text is, including any punctuation or spacing in
    ''' it. Choosing it again for the same column resets and rewrites that header, leaving it as it
    ''' was.
    ''' </summary>
    Private Sub HGPFreeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HGPFreeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VendorDecNoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VendorDecNoToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PurchaseDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PurchaseDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PurchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PurchToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AmountPaidToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AmountPaidToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' SexToolStripMenuItem1 is a separate control from SexToolStripMenuItem and has its own
    ''' handler. If both items show the same Text, choosing this one for column 5 resets whichever
    ''' column held the other, say column 2, to "Col2", because MenuItemClick matches by Text alone.
    ''' </summary>
    Private Sub SexToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SexToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BirthdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BirthdateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub WeightAtPurchaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WeightAtPurchaseToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The items ending in 1 from here to VendorDecNo repeat names from the sale group above.
    ''' Whether they count as separate fields from those items depends only on whether their Text
    ''' differs.
    ''' </summary>
    Private Sub AgentContactCodeToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AgentContactCodeToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TransporterContactCodeToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TransporterContactCodeToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VehicleRegistrationNoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles VehicleRegistrationNoToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VenueToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VenueToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PaymentMadeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PaymentMadeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TransferStatusToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TransferStatusToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub HGPFreeToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles HGPFreeToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VendorDecNoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles VendorDecNoToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Choosing this item for a column that already holds another identifier replaces that
    ''' identifier's header. The earlier field is not moved anywhere and stays unmapped until it is
    ''' chosen again.
    ''' </summary>
    Private Sub OldAnimalIDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OldAnimalIDToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If this item and DateToolStripMenuItem1 show the same Text, they compete for one header.
    ''' Mapping either to column 6 frees the column that holds the other.
    ''' </summary>
    Private Sub DateOfNoteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateOfNoteToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Line1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Line1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TitleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TitleToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The name items that follow, such as title, first, last, trading name and names, each write
    ''' their own Text. A single sample column holding a full name can therefore be mapped to only
    ''' one of them.
    ''' </summary>
    Private Sub FirstNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FirstNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub LastNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LastNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub MiddToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MiddToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PostCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PostCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ClientCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClientCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ClientNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        MenuItemClick(sender)
    End Sub

    Private Sub TradingNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TradingNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub NamesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NamesToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' AddressLine1 and AddressLine2 are two items. If their texts differ, a file with a two-part
    ''' address needs two columns, for example column 7 for the first line and column 8 for the
    ''' second.
    ''' </summary>
    Private Sub AddressLine1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddressLine1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AddressLine2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddressLine2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TownToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TownToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub StateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub CountryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CountryToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PhoneHomeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PhoneHomeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PhoneBusinessToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PhoneBusinessToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub FaxToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FaxToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PhoneMobileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PhoneMobileToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SalutationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalutationToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' ClientTypeCode1 and ClientTypeCode2 map independently when their Text values differ.
    ''' Choosing ClientTypeCode1 for a column showing ClientTypeCode2's text leaves ClientTypeCode2
    ''' unmapped.
    ''' </summary>
    Private Sub ClientTypeCode1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClientTypeCode1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ClientTypeCode2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClientTypeCode2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub SocietyMembershipNoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SocietyMembershipNoToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub CommentToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CommentToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub AccreditationNumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AccreditationNumberToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub VendorTagNumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VendorTagNumberToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub QACompliantToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QACompliantToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub QASystemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QASystemToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PartnersNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PartnersNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub EmailToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The contact type items from here to COntactType5 are told apart only by their Text in
    ''' MenuItemClick. The case and spelling of their control names have no effect on the header
    ''' written.
    ''' </summary>
    Private Sub ContactType2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContactType2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ContactTyupe3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContactTyupe3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub COntactType4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles COntactType4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub COntactType5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles COntactType5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub DirectionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DirectionsToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub PropertyNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PropertyNameToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub DateToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles DateToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If this item's Text equals that of NoteToolStripMenuItem, the two behave as one field.
    ''' Choosing this one for column 9 resets the column holding the other to "Col" plus its index.
    ''' </summary>
    Private Sub NoteToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles NoteToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The movement date and moved-to location items are separate choices. Both can be mapped in
    ''' one template, each on its own column, when their texts differ.
    ''' </summary>
    Private Sub MovementDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovementDateToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub MovedToLocationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovedToLocationToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Trait fields come in numbered sets of code, date and value. Each set is a separate field, so
    ''' the same kind of value from two sets can sit in two different columns.
    ''' </summary>
    Private Sub TraitCode1ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TraitCode1ToolStripMenuItem1.Click
        ' For example, mapping TraitCode1's item to column 2 and later to column 5 resets column 2
        ' to "Col2" and writes the text on column 5. Meanwhile TraitCode2's item, if its Text
        ' differs, can stay on column 3 throughout.
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' A trait date and its trait code are separate items. Putting TraitDate1 on the column that
    ''' holds TraitCode1 replaces the code's header and leaves TraitCode1 unmapped.
    ''' </summary>
    Private Sub TraitDate1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitDate1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitValue1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitValue1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitCode2ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TraitCode2ToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitDate2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitDate2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitValue2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitValue2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitCode3ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TraitCode3ToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitDate3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitDate3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitValue3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitValue3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitCode4ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TraitCode4ToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitDate4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitDate4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitValue4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitValue4ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The set numbered 5 works like sets 1 to 4. Its code, date and value each need their own
    ''' column, and the number in the item's Text is what keeps it apart from the other sets.
    ''' </summary>
    Private Sub TraitCode5ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TraitCode5ToolStripMenuItem1.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitDate5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitDate5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TraitValue5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TraitValue5ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub ObsCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ObsCodeToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Choosing this item for a column that still shows its sample-file header replaces that text.
    ''' The only record of the mapping is then the header itself.
    ''' </summary>
    Private Sub PerformanceGroupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' Treatment fields come in numbered sets of treatment, date, dose, cost, batch and comment. As
    ''' with traits, each entry is its own field and can be mapped to one column only.
    ''' </summary>
    Private Sub Treatment1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Treatment1ToolStripMenuItem.Click
        ' For example, Dose1 on column 7 and Dose2 on column 12 can coexist when their texts
        ' differ. Choosing Dose1 again for column 9 resets column 7 to "Col7" and writes the Dose1
        ' text on column 9.
        MenuItemClick(sender)
    End Sub

    Private Sub TreatmentDate1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TreatmentDate1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Dose1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Dose1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TotalCost1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TotalCost1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BatchNumber1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BatchNumber1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' If this item's Text equals that of CommentToolStripMenuItem1 or another comment item, those
    ''' items count as one field. Choosing any of them frees the column that holds the others.
    ''' </summary>
    Private Sub Comment1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Comment1ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Treatment2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Treatment2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TreatmentDate2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TreatmentDate2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Dose2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Dose2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TotalCost2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TotalCost2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BatchNumber2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BatchNumber2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Comment2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Comment2ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' The third treatment set follows the same rule as the first two. Each of its six items takes
    ''' one column, and choosing an item again moves its header rather than copying it.
    ''' </summary>
    Private Sub Treatment3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Treatment3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TreatmentDate3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TreatmentDate3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub Dose3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Dose3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub TotalCost3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TotalCost3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    Private Sub BatchNumber3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BatchNumber3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub

    ''' <summary>
    ''' This is the last field handler in this file. Like the rest, it writes the item's Text on
    ''' CurrentSelColumn after freeing any other column that shows the same text.
    ''' </summary>
    Private Sub Comment3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Comment3ToolStripMenuItem.Click
        MenuItemClick(sender)
    End Sub
End Class
