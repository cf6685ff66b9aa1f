' Turns clipboard text into a byte array of script commands, keeps the two script grids sized to
' their splitter panels, and runs two checks that shade rows of the EditCharAI grid. The attack
' check reads the commands just before each "92" row and looks them up in Form1's per-enemy tables
' for the enemy selected in CharacterAINameList. The unused-code search collects jump targets from
' rows "70"–"72" and matches them against the offsets in HeaderGrid's row headers, which must line
' up row for row with EditCharAI. removenonunique serves only the unused-code search.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads one command per clipboard line, as a two-digit hex opcode then its operand, and
    ''' returns the encoded bytes. On any failure it returns the one-element array {255}, so a
    ''' caller can tell failure from a result.
    ''' </summary>
    Private Function getfromclipboard() As Byte()
        Dim temp As Integer
        Dim ClipboardCode As Byte = CByte(0)
        ' Between lines the array always keeps one spare slot at its end, which receives the next
        ' opcode.
        Dim ReturnByteArr(0) As Byte
        Dim CreatedStringArr() As Byte
        Dim CreatedMultiString As String
        Dim splitclipboardtext() As String
        Dim clipboardtext As String

        Dim I As Integer
        Dim MultiStringLen As Integer
        Try
            clipboardtext = My.Computer.Clipboard.GetText(TextDataFormat.Text)
            If clipboardtext = "" Then
                Throw New Exception("Clipboard does not contain text")
            End If
            ' Each piece is trimmed next, so stray line-break characters or spaces around a line
            ' don't reach the hex parsing.
            splitclipboardtext = clipboardtext.Split(ControlChars.CrLf)
            For I = 0 To splitclipboardtext.Length - 1
                splitclipboardtext(I) = splitclipboardtext(I).Trim
                ' A blank line ends parsing, and anything after it is ignored.
                If splitclipboardtext(I) = "" Then
                    Exit For
                End If
                ' A line shorter than two characters makes Substring throw, which lands in the
                ' error path.
                ClipboardCode = Convert.ToByte(splitclipboardtext(I).Substring(0, 2), 16)
                ReturnByteArr(ReturnByteArr.Length - 1) = ClipboardCode
                Select Case ClipboardCode
                    Case &H0, &H1, &H2, &H3, &H10, &H11, &H12, &H13, &H61, &H70, &H71, &H72
                        ' The operand is read from the right end of the line and stored low byte
                        ' first. Example: "01 0010" gives temp = &H10 and appends 10 00 after the
                        ' opcode 01.
                        temp = Convert.ToUInt16(Microsoft.VisualBasic.Right(splitclipboardtext(I), 4), 16)
                        ' ReDim takes an upper bound, so Length + 1 grows the array by two slots,
                        ' and Length + 0 below grows it by one.
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 1)
                        ReturnByteArr(ReturnByteArr.Length - 2) = CByte(temp And &HFF)          'lo byte
                        ReturnByteArr(ReturnByteArr.Length - 1) = CByte(temp >> 8)   'hi byte
                    Case &H60
                        temp = Convert.ToByte(Microsoft.VisualBasic.Right(splitclipboardtext(I), 2), 16)
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 0)
                        ReturnByteArr(ReturnByteArr.Length - 1) = CByte(temp)
                    Case &H62
                        ' The last six hex digits give a 24-bit value, stored as three bytes, low
                        ' byte first.
                        temp = Convert.ToUInt32(Microsoft.VisualBasic.Right(splitclipboardtext(I), 6), 16)
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 2)
                        ReturnByteArr(ReturnByteArr.Length - 3) = CByte(temp And &HFF) 'lo byte
                        ReturnByteArr(ReturnByteArr.Length - 2) = CByte((temp >> 8) And &HFF)
                        ReturnByteArr(ReturnByteArr.Length - 1) = CByte(temp >> 16) 'hi byte
                    Case &H93 'multiline string command "00 " character-space
                        CreatedMultiString = splitclipboardtext(I).Substring(2).Trim
                        ' The bytes from CreateRawHexString are copied onto the end, right after
                        ' the opcode.
                        CreatedStringArr = CreateRawHexString(CreatedMultiString)
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + CreatedStringArr.Length - 1)
                        Array.Copy(CreatedStringArr, 0, ReturnByteArr, ReturnByteArr.Length - CreatedStringArr.Length, CreatedStringArr.Length)
                    Case &HA0 'modified single line string command
                        CreatedMultiString = splitclipboardtext(I).Substring(2).Trim
                        ' The first two characters after the opcode are one hex byte, and the rest
                        ' of the line is text.
                        temp = Convert.ToByte(Microsoft.VisualBasic.Left(CreatedMultiString, 2), 16)
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 0)
                        ReturnByteArr(ReturnByteArr.Length - 1) = CByte(temp)
                        CreatedMultiString = CreatedMultiString.Substring(2).Trim
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + CreatedMultiString.Length - 1)
                        ' The counter runs down while the indexes run up, so the characters are
                        ' copied in their own order. Example: for "AB", 'A' lands two slots from
                        ' the end and 'B' in the last slot.
                        For MultiStringLen = CreatedMultiString.Length - 1 To 0 Step -1
                            ' A character whose Asc code is above 255 makes CByte throw, and the
                            ' paste fails.
                            ReturnByteArr(ReturnByteArr.Length - MultiStringLen - 1) = CByte(Asc(CreatedMultiString(CreatedMultiString.Length - MultiStringLen - 1)))
                        Next
                        ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 0)
                        ' A zero byte closes the text.
                        ReturnByteArr(ReturnByteArr.Length - 1) = CByte(0)
                    ' These opcodes take no operand, so only the opcode byte is kept.
                    Case &H30, &H31, &H32, &H33, &H34, &H35, &H36, &H37, &H40, &H41, &H42, &H43, &H44, &H45, &H50, &H51, &H52, &H73, &H74, &H75, _
                            &H80, &H81, &H82, &H83, &H84, &H85, &H86, &H87, &H90, &H91, &H92, &H94, &H95, &H96
                    Case Else
                        Throw New Exception("Invalid code/format use detected")
                End Select
                ' This adds the spare slot for the next line's opcode.
                ReDim Preserve ReturnByteArr(ReturnByteArr.Length + 0)

            Next
            ' Drops the unused spare slot. If the first line is blank, the bound becomes -1 and
            ' the result is an empty array.
            ReDim Preserve ReturnByteArr(ReturnByteArr.Length - 2)
        Catch ex As Exception
            MsgBox("An exception has occured:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message & _
                   ControlChars.CrLf & ControlChars.CrLf & "Pasting failed. Check format and try again.")
            ReDim ReturnByteArr(0)
            ReturnByteArr(0) = CByte(255) 'error code since we should never have this code
        End Try

        Return ReturnByteArr
    End Function

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' Matches each grid's width to its panel after the splitter is dragged.
        EditCharAI.Width = SplitContainer1.Panel1.Width
        CharacterAITranslated.Width = SplitContainer1.Panel2.Width
    End Sub


    ''' <summary>
    ''' Shades each attack call ("92") red, orange or yellow by what the rows before it show, then
    ''' counts each colour in one message box. Rows that don't match any case are left as they are.
    ''' </summary>
    Private Sub CheckAttacks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAttacks.Click
        Dim row As Int32
        Dim attackid As UInt32
        Dim j As Integer
        Dim idok As Boolean
        Dim attackidset As Boolean
        Dim totalerrors As Int16 = 0
        Dim totalorange As Int16 = 0
        Dim totalyellow As Int16 = 0
        Dim msgboxstring As String = ControlChars.CrLf
        With EditCharAI
            For row = 0 To .RowCount - 1
                ' Column 0 holds the opcode as text, so the comparison is against strings like
                ' "92".
                If .Item(0, row).Value = "92" Then
                    If row < 2 Then  'with idindex code, end of loop can't be reached before 2 commands
                        .Rows(row).DefaultCellStyle.BackColor = Color.Red
                        totalerrors += 1
                    ElseIf .Item(0, row - 1).Value <> "01" And _
                        .Item(0, row - 1).Value <> "02" And _
                        .Item(0, row - 1).Value <> "03" And _
                        .Item(0, row - 1).Value <> "60" And _
                        .Item(0, row - 1).Value <> "61" And _
                        .Item(0, row - 1).Value <> "62" Then  ' these codes return to display point on screen, top of stack at previous command may not show whether attack idindex was called
                        .Rows(row).DefaultCellStyle.BackColor = Color.Red
                        totalerrors += 1
                    ElseIf (.Item(0, row - 1).Value = "60" Or _
                            .Item(0, row - 1).Value = "61" Or _
                            .Item(0, row - 1).Value = "62") And _
                           ((.Item(0, row - 2).Value = "60" Or _
                            .Item(0, row - 2).Value = "61" Or _
                            .Item(0, row - 2).Value = "62") And _
                            Convert.ToUInt32(.Item(1, row - 2).Value, 16) = &H20) Then
                        ' Only a push of &H20 followed by a push of the attack id is checked
                        ' further. A call after 01/02/03, or after a single push, is not flagged
                        ' at all.
                        attackid = Convert.ToUInt32(.Item(1, row - 1).Value, 16)
                        idok = False
                        attackidset = False
                        ' An id of 65535 or more is never looked up and always ends up orange.
                        If attackid < (65535) Then
                            ' The lookup walks the selected enemy's 16 attack slots and compares
                            ' the global index stored for each slot.
                            For j = 0 To 15
                                If attackid = Form1.AttackIndecies(Form1.EnemyAttacks(CharacterAINameList.SelectedIndex, j)) Then ' if attack index in list, set attack type so we know where it's animation index is
                                    ' From here on attackid holds the slot number, which is what
                                    ' EnemyAnims is indexed by.
                                    attackid = CUInt(j)
                                    idok = True
                                    Exit For
                                End If
                            Next j
                        End If

                        If Not (idok) Then  'then attack idindex is not in list.
                            totalorange += 1
                            .Rows(row).DefaultCellStyle.BackColor = Color.Orange
                        ElseIf (Form1.EnemyAnims(CharacterAINameList.SelectedIndex, attackid) = 255) Then 'check if the attack has animation assigned. skip doing this if not called the FF illegal index since orange will be used instead between calls.
                            totalyellow += 1
                            .Rows(row).DefaultCellStyle.BackColor = Color.Yellow
                        End If
                    End If

                End If
            Next row

        End With

        ' The message box appears only if at least one row was flagged.
        If (totalorange + totalerrors + totalyellow > 0) Then
            If (totalyellow > 0) Then msgboxstring += "Yellow: " & totalyellow & " call(s) of attack indexes that the enemy does have animation set" & ControlChars.CrLf
            If (totalorange > 0) Then msgboxstring += "Orange: " & totalorange & " call(s) of attack indexes that the enemy does not have allowed" & ControlChars.CrLf
            If (totalerrors > 0) Then msgboxstring += "Red: " & totalerrors & " call(s) which there is no attack index info available (top of stack is unknown)" & ControlChars.CrLf
            MsgBox("Some attack commands found to be invalid and will cause errors:" & ControlChars.CrLf & _
                   msgboxstring & _
                   ControlChars.CrLf & _
                   "This may not catch all errors and may catch some code that does not have errors.", MsgBoxStyle.Critical, "Potential errors detected")
        End If


    End Sub

    ''' <summary>
    ''' Shades code that follows a jump ("70"–"72") and that no jump targets: light grey for
    ''' unreached stretches and dark grey around unmatched targets.
    ''' </summary>
    Private Sub SearchUnused_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchUnused.Click
        ' Both lists start with 0, so the script start counts as a reachable entry.
        Dim command(0) As UInt16, offset(0) As UInt16, index As UInt16 = 1
        Dim row, j As Integer
        Dim k As Integer
        command(0) = 0
        offset(0) = 0
        With EditCharAI
            For row = 0 To .RowCount - 1
                Select Case .Item(0, row).Value
                    Case "70", _
                         "71", _
                         "72"
                        ReDim Preserve command(command.Length)
                        command(command.Length - 1) = CUShort(row + 1) '+1 because row index/offset starts at 0.
                        ReDim Preserve offset(offset.Length)
                        offset(offset.Length - 1) = Convert.ToUInt16(.Item(1, row).Value, 16)
                End Select
            Next row
        End With

        ' Sorting puts the targets in the same order as the header scan below, which relies on
        ' that order.
        Array.Sort(offset)
        offset = removenonunique(offset)
        ' Only the sentinel is left when there are no jumps, or when they all go to the script
        ' start: no target to convert.
        If (offset.Length = 1) Then
            Exit Sub
        End If
        For row = 0 To EditCharAI.RowCount - 1
            ' A row's offset is the last three characters of its HeaderGrid header, read as hex.
            ' When it equals the next target, that target's offset is replaced by the row index.
            If (Convert.ToUInt16(Microsoft.VisualBasic.Right(HeaderGrid.Rows(row).HeaderCell.Value, 3), 16) = _
                offset(index)) Then
                offset(index) = CUShort(row)
                index += 1
                If index = offset.Length Then
                    Exit For
                End If
            End If
        Next row

        ' Restarting at the sentinel 0 means the first command, also 0, matches right away.
        index = 0
        ' Merges the two ascending lists. A row that follows a jump but is not a target is shaded
        ' light grey up to the next post-jump row. A target passed without a match is shaded dark
        ' grey up to the next target.
        ' Repeated targets were merged, so the targets can run out before the post-jump rows do. The
        ' last post-jump row is shaded up to its target.
        For j = 0 To command.Length - 1
            If index = offset.Length Then Exit For
            ' Example: jumps at rows 4 and 9 give commands 0, 5, 10. If the targets are rows 0 and
            ' 10, command 5 comes before target 10, so rows 5–9 turn light grey, and command 10
            ' then matches.
            If (command(j) = offset(index)) Then
                index += 1
            ElseIf CUInt(command(j)) < CUInt(offset(index)) Then
                ' The stretch ends just before the next post-jump row, or, for the last one, just
                ' before the current target.
                For k = command(j) To If(j + 1 < command.Length, command(j + 1), offset(index)) - 1
                    EditCharAI.Rows(k).DefaultCellStyle.BackColor = Color.LightGray
                Next k
            Else
                ' Math.Min keeps the index in range. For the last target the range is empty, so
                ' nothing is shaded.
                For k = offset(index) To offset(Math.Min(index + 1, offset.Length - 1)) - 1
                    EditCharAI.Rows(k).DefaultCellStyle.BackColor = Color.DarkGray
                Next k
                index += 1
            End If
        Next j

    End Sub

    ''' <summary>
    ''' Returns the values in their first-seen order with repeats dropped, so sorted input stays
    ''' sorted, e.g. 0, 0, 8, 8, 20 gives 0, 8, 20. The input must hold at least one element.
    ''' </summary>
    Private Function removenonunique(ByVal repeated_array() As UInt16) As UInt16()
        Dim i As Int32
        Dim k As Int32
        Dim remarray(0) As UInt16
        Dim remove As Boolean = False
        remarray(0) = repeated_array(0)
        For i = 0 To repeated_array.Length - 1
            For k = 0 To remarray.Length - 1
                If repeated_array(i) = remarray(k) Then
                    remove = True
                    Exit For
                End If
            Next k
            If remove Then
                remove = False
                Continue For
            End If
            ReDim Preserve remarray(remarray.Length)
            remarray(remarray.Length - 1) = repeated_array(i)
        Next i
        Return remarray
    End Function

End Class
