' Lets the user edit a script as rows of a two-column grid, EditCharAI, with a hex command byte in
' column 0 and a hex or text argument in column 1. HeaderGrid runs alongside it, row for row, and
' its row headers hold each row's byte offset. Every row insert or delete is done on both grids so
' that their indices stay paired. Cell events normalise the hex, fill in argument widths and add
' rows. ReNumber_HeaderGrid then recomputes the offsets and repoints jump arguments, and
' Rewrite_CharAI is called after the edit. The handlers pass state through the form fields
' EditStartValue, EnterEdit, EnterCell and gTempRow.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------
    '--------------------------------------------------------------------------

    Private Sub EditCharAI_CellValueChanged(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles EditCharAI.CellValueChanged

        Dim i As Int16 'column
        Dim j As Int16 'row
        With EditCharAI
            If .SelectedCells.Count = 0 And Not (.RowCount = 0 And sender Is Nothing) Then Exit Sub
            If .SelectedCells(0).Value IsNot Nothing Then
                ' Lowercase text is uppercased, except on rows whose command is 93 or A0. Writing
                ' the new value raises this event again, so the handler exits here and the second
                ' pass does the remaining checks on the uppercased text.
                If Not .SelectedCells(0).Value.ToString = .SelectedCells(0).Value.ToString.ToUpper And .Item(0, .SelectedCells(0).RowIndex).Value <> "93" And .Item(0, .SelectedCells(0).RowIndex).Value <> "A0" Then
                    .SelectedCells(0).Value = .SelectedCells(0).Value.ToString.ToUpper
                    Exit Sub
                End If
                'only for if this sub is called by the user via cell event
                'otherwise called from other parts of the program
                If Not (sender Is Nothing Or e Is Nothing) AndAlso (Not .SelectedCells(0).RowIndex = e.RowIndex Or Not .SelectedCells(0).ColumnIndex = e.ColumnIndex) Then Exit Sub
                ' The cell comes from the selection, not from e, so a call with Nothing arguments
                ' still finds the cell to work on.
                j = .SelectedCells(0).RowIndex
                i = .SelectedCells(0).ColumnIndex
                ' The hex checks run only for a real cell event. A programmatic call, with sender
                ' Nothing, stops here.
                If Not sender Is Nothing Then
                    ' Column -1 is the row header, which has no value to check.
                    If e.ColumnIndex = -1 Then Exit Sub
                    If .Item(i, j).Value Is Nothing Then Exit Sub
                    If e.ColumnIndex = 0 And .RowCount > 1 Then 'command hex
                        ' Like demands exactly two hex digits. A single digit such as "A" becomes
                        ' "0A", and anything else is cleared; either write raises the event again.
                        If Not .Item(i, j).Value.ToString Like "[0-9a-fA-F][0-9a-fA-F]" Then
                            If .Item(i, j).Value.ToString Like "[0-9a-fA-F]" Then
                                .Item(i, j).Value = "0" & .Item(i, j).Value.ToString
                            Else
                                sender.item(i, j).value = Nothing
                            End If
                            Exit Sub
                        End If
                        ' An unchanged command keeps its argument.
                        If .Item(0, j).Value = EditStartValue Then Exit Sub
                        Dim tempval As Byte = Convert.ToByte(CStr(.Item(0, j).Value), 16)
                        ' Masking with E0 is zero for 00 through 1F, so "1A" And E0 = 0 gives a
                        ' "0000" argument. Command 60 gets "00", 62 gets "000000", and any other
                        ' command leaves its argument untouched.
                        If (tempval And &HE0) = 0 Or tempval = &H61 Or tempval = &H70 Or tempval = &H71 Or tempval = &H72 Then 'no arguments or convo script
                            .Item(1, j).Value = "0000"
                        ElseIf tempval = &H60 Then
                            .Item(1, j).Value = "00"
                        ElseIf tempval = &H62 Then
                            .Item(1, j).Value = "000000"
                        End If
                    End If
                    If e.ColumnIndex = 1 Then
                        If Not (.Item(i, j).Value Is Nothing Or .Item(i, j).Value = "") Then 'modified from this
                            'bad code! may not work properly with change of structure to include convo script
                            If .Item(0, j).Value Is Nothing Then .Item(1, j).Value = Nothing : Exit Sub
                            ' Pads the argument to the command's width, so "5" under 60 becomes
                            ' "05". Text that is not hex or does not fit that width is emptied, and
                            ' the empty branch below then writes the command's zero argument.
                            Dim Padded As String = Nothing
                            Try
                                ' The command is read as a number so that Case Is < &H20 can cover
                                ' 00 through 1F as a range.
                                Select Case Convert.ToInt16(CStr(.Item(0, j).Value), 16)
                                    Case &H60
                                        Padded = Form1.Lead0Hex(Convert.ToByte(CStr(.Item(i, j).Value), 16), 2)
                                    Case Is < &H20, &H61, &H72, &H71, &H70
                                        ' Commands 00 to 1F, 61 and 70 to 72 take a 16-bit
                                        ' argument, parsed as UInt16 and shown as four digits. A
                                        ' value above FFFF throws, and the catch empties the cell.
                                        Padded = Form1.Lead0Hex(Convert.ToUInt16(CStr(.Item(i, j).Value), 16), 4)
                                    Case &H62
                                        Padded = Form1.Lead0Hex(Convert.ToUInt32(CStr(.Item(i, j).Value), 16), 6)
                                    Case &H93, &HA0
                                        ' Text rows keep their text.
                                        Padded = .Item(i, j).Value
                                End Select
                            Catch ex As Exception
                                Padded = ""
                            End Try
                            ' Mono raises this event for an unchanged value too, so only a change is
                            ' written back; otherwise each write would raise it again without end.
                            If .Item(i, j).Value <> Padded Then .Item(i, j).Value = Padded
                        Else
                            ' The argument is empty here, so it is replaced by the command's zero
                            ' argument. For example, 62 gets "000000", and a command outside these
                            ' groups gets an empty string.
                            Dim tempval As Byte = Convert.ToByte(CStr(.Item(0, j).Value), 16)
                            If (tempval And &HE0) = 0 Or tempval = &H61 Or tempval = &H70 Or tempval = &H71 Or tempval = &H72 Then 'no arguments  or convo script
                                .Item(1, j).Value = "0000"
                            ElseIf tempval = &H60 Then
                                .Item(1, j).Value = "00"
                            ElseIf tempval = &H62 Then
                                .Item(1, j).Value = "000000"
                            Else
                                .Item(1, j).Value = ""
                            End If
                        End If
                        'to this
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' An empty row goes in above the selected row in both grids, which keeps HeaderGrid's labels
    ''' paired with the script rows.
    ''' </summary>
    Private Sub EditCharAI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditCharAI.DoubleClick
        HeaderGrid.Rows.Insert(EditCharAI.SelectedCells(0).RowIndex)
        EditCharAI.Rows.Insert(EditCharAI.SelectedCells(0).RowIndex, 1)
    End Sub

    Private Sub EditCharAI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditCharAI.KeyUp
        With EditCharAI
            If e.KeyCode = Windows.Forms.Keys.F5 Then
                ' F5 reruns the section list's selection handler, with Nothing arguments.
                AISectionList_SelectedIndexChanged(Nothing, Nothing)
            End If
            If e.KeyCode = Windows.Forms.Keys.Delete Then
                ' The closing 73 on the last row cannot be deleted while other rows exist. It is
                ' also read-only, and the KeyPress handler re-adds it.
                If (.SelectedCells(0).Value = "73" And .SelectedCells(0).RowIndex = .RowCount - 1 And .SelectedCells(0).ColumnIndex = 0 And .RowCount > 1) Then
                    MsgBox("Do not delete this. It is necessary for the script.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                ElseIf .SelectedCells(0).ColumnIndex = 0 Then
                    ' Rows without an offset label are blank rows, which ReNumber_HeaderGrid
                    ' leaves unlabeled. They are removed without renumbering, since they add no
                    ' bytes.
                    If HeaderGrid.Rows(.SelectedCells(0).RowIndex).HeaderCell.Value Is Nothing Then
                        HeaderGrid.Rows.RemoveAt(.SelectedCells(0).RowIndex)
                        .Rows.RemoveAt(.SelectedCells(0).RowIndex)
                    Else
                        HeaderGrid.Rows.RemoveAt(.SelectedCells(0).RowIndex)
                        .Rows.RemoveAt(.SelectedCells(0).RowIndex)
                        ' Renumbering needs at least one row, because ReNumber_HeaderGrid scans
                        ' from row 0 for a command.
                        If .RowCount > 0 Then ReNumber_HeaderGrid(.SelectedCells(0).RowIndex)
                        Rewrite_CharAI()
                    End If
                    HeaderGrid.Refresh()
                Else
                    ' Blanking an argument raises CellValueChanged, whose empty-argument branch
                    ' writes the command's zero argument. A 60 row therefore ends up with "00",
                    ' not with an empty cell.
                    .SelectedCells(0).Value = ""
                End If
            End If
        End With
    End Sub

    Private Sub EditCharAI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EditCharAI.KeyPress
        Dim TempRow As Int16
        With EditCharAI
            If e.KeyChar = Chr(Keys.Enter) Then 'insert function in line above (enter key)
                ' The cell recorded by KeyDown is restored, so the insert happens relative to the
                ' cell where Enter was pressed.
                If EnterCell IsNot Nothing Then .CurrentCell = EnterCell : EnterCell = Nothing
                ' The handler exits only when neither a character nor a section is selected.
                If CharacterAINameList.SelectedIndex < 0 And AISectionList.SelectedIndex < 0 Then Exit Sub
                ' An empty grid gets two rows in each grid, and the second is labeled 0x000. The
                ' check further down turns that last row into the 73 terminator.
                If .RowCount = 0 Then
                    .Rows.Add()
                    HeaderGrid.Rows.Add()
                    .Rows.Add()
                    HeaderGrid.Rows.Add()
                    HeaderGrid.Rows(1).HeaderCell.Value = "0x000"
                Else
                    If .SelectedCells(0).ColumnIndex = 1 And EnterEdit Then
                        EnterEdit = False
                    End If
                    TempRow = .SelectedCells(0).RowIndex
                    ' The placement depends on the row. A middle row gets the new row below it,
                    ' while the last row (the 73) and row 0 get the new row above. A one-row grid
                    ' takes the last-row branch.
                    If TempRow <> .RowCount - 1 And TempRow > 0 Then
                        HeaderGrid.Rows.Insert(TempRow + 1)
                        .Rows.Insert(TempRow + 1)
                        ' The new row's command cell is selected only if the current row already
                        ' has a command.
                        If .Item(0, TempRow).Value IsNot Nothing Then .Item(0, TempRow + 1).Selected = True
                    ElseIf TempRow = .RowCount - 1 Then 'this code is necessary to prevent the insertion
                        'below the last section terminating script command (0x73)
                        HeaderGrid.Rows.Insert(TempRow)
                        .Rows.Insert(TempRow)
                        .Item(0, TempRow).Selected = True
                    ElseIf TempRow = 0 Then
                        HeaderGrid.Rows.Insert(0)
                        .Rows.Insert(0)
                        .Item(0, 0).Selected = True
                    End If
                End If
                ' The grid must always end in a read-only 73 row. Whatever the insert did, the
                ' last row is forced back to that state.
                If .Rows(.RowCount - 1).Cells(0).Value <> "73" Then
                    .Rows(.RowCount - 1).Cells(0).Value = "73"
                    .Rows(.RowCount - 1).Cells(0).ReadOnly = True
                End If
                HeaderGrid.Refresh()
            End If
        End With
    End Sub

    Private Sub EditCharAI_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles EditCharAI.CellBeginEdit
        ' EditStartValue is read by CellValueChanged, which leaves the argument alone when the
        ' command text did not change.
        EditStartValue = EditCharAI(e.ColumnIndex, e.RowIndex).Value
    End Sub

    Private Sub EditCharAI_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EditCharAI.CellEndEdit
        With EditCharAI
            ' The row goes into gTempRow so that SelectionChanged can keep moving the selection
            ' back to this row's argument while EnterEdit is set.
            gTempRow = e.RowIndex
            Dim tempval As Byte = Convert.ToByte(CStr(.Item(0, gTempRow).Value), 16)
            ' These are the commands with a fixed-width hex argument: 00 to 03, 10 to 13, 60 to 62
            ' and 70 to 72.
            If tempval = &H0 OrElse tempval = &H1 OrElse tempval = &H2 OrElse tempval = &H3 OrElse tempval = &H10 OrElse tempval = &H11 OrElse tempval = &H12 OrElse tempval = &H13 OrElse tempval = &H60 OrElse tempval = &H61 OrElse tempval = &H62 OrElse tempval = &H70 OrElse tempval = &H71 OrElse tempval = &H72 Then
                ' After a command is entered, selection moves to its argument. After that argument
                ' is entered, a new row is inserted below and its command cell is selected, so
                ' typing runs command, argument, command.
                If e.ColumnIndex = 0 Then 'Auto add dialogue edit box on enter key and move it to the dialogue edit part.
                    EnterEdit = True
                    .Item(1, gTempRow).Selected = True
                ElseIf e.ColumnIndex = 1 And EnterEdit Then
                    EnterEdit = False
                    HeaderGrid.Rows.Insert(gTempRow + 1)
                    .Rows.Insert(gTempRow + 1, 1)
                    .Item(0, gTempRow + 1).Selected = True
                End If
                ' An empty argument gets its zero form. For 01 to 03, 60, 61 and 62, the next
                ' row's background is also reset to white.
                If e.ColumnIndex = 1 And .Item(1, gTempRow).Value = "" Then
                    Dim aByte As Byte = Convert.ToByte(CStr(.Item(0, gTempRow).Value), 16)
                    If aByte = 0 OrElse (aByte >= &H10 AndAlso aByte <= &H1F) OrElse aByte = &H70 OrElse aByte = &H71 OrElse aByte = &H72 Then
                        .Item(1, gTempRow).Value = "0000"
                    ElseIf aByte = &H1 OrElse aByte = &H2 OrElse aByte = &H3 OrElse aByte = &H61 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        .Item(1, gTempRow).Value = "0000"
                    ElseIf aByte = &H60 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        .Item(1, gTempRow).Value = "00"
                    ElseIf aByte = &H62 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        .Item(1, gTempRow).Value = "000000"
                    End If
                    ReNumber_HeaderGrid(gTempRow)
                ElseIf e.ColumnIndex = 1 And .Item(1, gTempRow).Value <> "" Then
                    Dim aByte As Byte = Convert.ToByte(CStr(.Item(0, gTempRow).Value), 16)
                    If aByte = &H1 OrElse aByte = &H2 OrElse aByte = &H3 OrElse aByte = &H61 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        ' The value is padded with zeros on the left and then cut to its last four
                        ' digits. For example, "5" becomes "000" & "5" = "0005".
                        .Item(1, gTempRow).Value = Strings.Right(StrDup(4 - .Item(1, gTempRow).Value.ToString.Length, "0") & .Item(1, gTempRow).Value, 4)
                    ElseIf aByte = &H60 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        .Item(1, gTempRow).Value = Strings.Right(StrDup(2 - .Item(1, gTempRow).Value.ToString.Length, "0") & .Item(1, gTempRow).Value, 2)
                    ElseIf aByte = &H62 Then
                        .Rows(gTempRow + 1).DefaultCellStyle.BackColor = Color.White
                        .Item(1, gTempRow).Value = Strings.Right(StrDup(6 - .Item(1, gTempRow).Value.ToString.Length, "0") & .Item(1, gTempRow).Value, 6)
                    ElseIf aByte = &H0 OrElse (aByte >= &H10 AndAlso aByte <= &H1F) OrElse aByte = &H70 OrElse aByte = &H71 OrElse aByte = &H72 Then
                        .Item(1, gTempRow).Value = Strings.Right(StrDup(4 - .Item(1, gTempRow).Value.ToString.Length, "0") & .Item(1, gTempRow).Value, 4)
                    End If
                End If
            ElseIf tempval = &H93 OrElse tempval = &HA0 Then
                'Auto add dialogue edit box on enter key and move it to the dialogue edit part.
                If e.ColumnIndex = 0 Then
                    EnterEdit = True
                    .Item(1, gTempRow).Selected = True
                ElseIf e.ColumnIndex = 1 And EnterEdit Then
                    EnterEdit = False
                    HeaderGrid.Rows.Insert(gTempRow + 1)
                    .Rows.Insert(gTempRow + 1, 1)
                    .Item(0, gTempRow + 1).Selected = True
                End If
                If e.ColumnIndex = 1 And .Item(1, gTempRow).Value = "" Then
                    Dim aByte As Byte = Convert.ToByte(CStr(.Item(0, gTempRow).Value), 16)
                    If aByte = &HA0 Then
                        .Item(1, gTempRow).Value = "00"
                    End If
                    ReNumber_HeaderGrid(gTempRow)
                End If
            ElseIf tempval <> &H73 Then
                'if not a script terminator
                HeaderGrid.Rows.Insert(gTempRow + 1)
                .Rows.Insert(gTempRow + 1, 1)
            End If
            ' Offsets and jump targets are recomputed after every finished edit, and
            ' Rewrite_CharAI follows.
            ReNumber_HeaderGrid(.SelectedCells(0).RowIndex)
            Rewrite_CharAI()
        End With
    End Sub

    Private Sub EditCharAI_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditCharAI.SelectionChanged
        ' Setting Selected raises SelectionChanged again. EnterEdit is cleared during the write so
        ' that the nested call does not repeat it.
        If EnterEdit Then
            EnterEdit = False
            EditCharAI.Item(1, gTempRow).Selected = True
            EnterEdit = True
        End If
        ' HeaderGrid's selection follows EditCharAI only when the row counts match, which they may
        ' not do partway through paired inserts.
        If EditCharAI.RowCount = HeaderGrid.RowCount And EditCharAI.SelectedCells.Count > 0 Then HeaderGrid.Item(0, EditCharAI.SelectedCells(0).RowIndex).Selected = True
    End Sub

    Private Sub EditCharAI_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles EditCharAI.Scroll
        ' Keeps the label column scrolled level with the script rows.
        HeaderGrid.FirstDisplayedScrollingRowIndex = EditCharAI.FirstDisplayedScrollingRowIndex
    End Sub

    Private Sub EditCharAI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditCharAI.KeyDown
        'prevent enter key from editing cell
        If e.KeyCode = Keys.Enter Then e.Handled = True : EnterCell = EditCharAI.CurrentCell
    End Sub

    Private Sub RemoveScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveScript.Click
        EditCharAI.Rows.Clear()
        HeaderGrid.Rows.Clear()
        CharacterAITranslated.Text = ""
        ' The stored script for the selected character and section is set to Nothing.
        ' Rewrite_CharAI then runs on the now-empty grids.
        Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) = Nothing
        Rewrite_CharAI()
        RemoveScript.Enabled = False
    End Sub

    Private Sub ReNumber_HeaderGrid(ByVal Index As Integer)
        ' The Index argument is overwritten straight away, so the whole grid is always renumbered
        ' from its first command row.
        Dim Start As Int16 = 0
        ' Replace collects (jump row, target row) pairs. It always keeps one spare empty slot at
        ' the end, which is trimmed once matching is done.
        Dim Replace(0)() As Int16
        Index = 0
        ' Leading blank rows are skipped, and the first row with a command is labeled 0x000.
        Do Until EditCharAI(0, Index).Value IsNot Nothing
            Index += 1
        Loop
        HeaderGrid.Rows(Index).HeaderCell.Value = "0x000"
        Index += 1
        'one problem with this code is that it could have the potential to replace these arguments
        'with incorrect text if a line before the command is deleted, but it's very unlikely this will ever happen
        Dim JumpRow As Int16, TargetRow As Int16, LabelRow As Int16, PairIndex As Int16
        With EditCharAI
            ' The handler is detached while the grid is rewritten, so that these writes do not run
            ' the validation in CellValueChanged. Autosizing is also off until the end.
            RemoveHandler .CellValueChanged, AddressOf EditCharAI_CellValueChanged
            .SuspendLayout()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ' The first pass uses the labels from before renumbering. Each 70, 71 or 72 row is
            ' matched to the row whose old offset equals its argument, so the link survives the
            ' renumbering below.
            For JumpRow = 0 To .RowCount - 1
                If .Item(0, JumpRow).Value = "70" Or .Item(0, JumpRow).Value = "71" Or .Item(0, JumpRow).Value = "72" Then
                    For TargetRow = 0 To .RowCount - 1
                        ' AndAlso skips unlabeled rows before their header is parsed.
                        If HeaderGrid.Rows(TargetRow).HeaderCell.Value IsNot Nothing _
                        AndAlso Convert.ToUInt16(CStr(.Item(1, JumpRow).Value), 16) = Convert.ToUInt16(HeaderGrid.Rows(TargetRow).HeaderCell.Value.ToString.Substring(2), 16) Then
                            ' This fills the spare slot with a two-element pair. The ReDim
                            ' Preserve below then adds a new spare slot.
                            ReDim Replace(Replace.Length - 1)(1)
                            Replace(Replace.Length - 1)(0) = JumpRow
                            Replace(Replace.Length - 1)(1) = TargetRow
                            'if there a more than one conversation or dialogue script with the same ID
                            'then this code only replaces the time with the name of the
                            'first one
                            ReDim Preserve Replace(Replace.Length)
                            Exit For
                        End If
                    Next TargetRow
                End If
            Next JumpRow
            ' The spare slot is dropped here. With no matches the array drops from length 1 to 0,
            ' and the rewrite below is skipped.
            ReDim Preserve Replace(Replace.Length - 2)
            For LabelRow = Index To .RowCount - 1
                ' A blank row adds no bytes, so the next row gets the same offset as the row
                ' before it.
                If .Item(0, LabelRow - 1).Value IsNot Nothing Then
                    Start += 1
                    If .Item(0, LabelRow - 1).Value = "93" Then
                        If .Item(1, LabelRow - 1).Value IsNot Nothing Then
                            ' A 93 row adds the length of what CreateRawHexString returns for its
                            ' text. An empty 93 adds one byte.
                            Start += CreateRawHexString(.Item(1, LabelRow - 1).Value.ToString).Length
                        Else
                            Start += 1
                        End If
                    ElseIf .Item(0, LabelRow - 1).Value = "A0" Then
                        If .Item(1, LabelRow - 1).Value IsNot Nothing Then
                            ' InStr is 1-based, so Substring at that value takes the text after
                            ' the first space. For "05 hello", that is "hello": 5 + 1 + 1 = 7
                            ' bytes after the command byte. Without a space, the whole text is
                            ' counted.
                            Start += (.Item(1, LabelRow - 1).Value.ToString.Substring(InStr(.Item(1, LabelRow - 1).Value.ToString, " ")).Trim.Length + 1) + 1
                        Else
                            .Item(1, LabelRow - 1).Value = "00"
                            Start += 2
                        End If
                    Else
                        ' Any other argument is hex, so it counts two digits per byte. For
                        ' example, "0000" adds 2.
                        If .Item(1, LabelRow - 1).Value IsNot Nothing Then Start += .Item(1, LabelRow - 1).Value.ToString.Length / 2
                    End If
                End If
                ' The label on row LabelRow is the byte offset just after row LabelRow-1: one byte per
                ' command plus its argument. For example, 60 "05" then 62 "000000" starting at
                ' 0x000 gives 0x002 and then 0x006.
                HeaderGrid.Rows(LabelRow).HeaderCell.Value = "0x" & Form1.Lead0Hex(Start, 3)
                ' A row with neither a command nor an argument loses its label. Delete relies on
                ' this to remove blank rows without renumbering.
                If .Item(0, LabelRow - 1).Value Is Nothing And .Item(1, LabelRow - 1).Value Is Nothing Then HeaderGrid.Rows(LabelRow - 1).HeaderCell.Value = Nothing
            Next LabelRow
            If Replace.Length > 0 Then
                For PairIndex = 0 To Replace.Length - 1
                    ' Each jump argument is rewritten to the target's new three-digit offset with
                    ' a leading "0". For example, a target that moves from 0x006 to 0x008 turns
                    ' the argument "0006" into "0008".
                    If .Item(1, Replace(PairIndex)(0)).Value <> "0" & HeaderGrid.Rows(Replace(PairIndex)(1)).HeaderCell.Value.ToString.Substring(2) Then
                        .Item(1, Replace(PairIndex)(0)).Value = "0" & HeaderGrid.Rows(Replace(PairIndex)(1)).HeaderCell.Value.ToString.Substring(2)
                    End If
                Next PairIndex
            End If
            ' Autosizing and the CellValueChanged handler come back only after all the writes are
            ' done.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ResumeLayout()
            AddHandler .CellValueChanged, AddressOf EditCharAI_CellValueChanged
        End With
    End Sub

End Class
