Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the byte script of the selected character and section from the grid rows and stores
    ''' it in Form1.CharacterAI, then refreshes the size labels. An empty grid instead clears that
    ''' section and updates the "*" marker on the character's name.
    ''' </summary>
    Private Sub Rewrite_CharAI()
        If EditCharAI.RowCount < 1 Then
            Dim aisectiontoremove As Byte = CharacterAINameList.SelectedIndex
            Form1.CharacterAI(aisectiontoremove, AISectionList.SelectedIndex) = Nothing
            ' The "*" is stripped first and added back below only if one of the character's
            ' sections 0 to 15 still holds a script.
            CharacterAINameList.Items(aisectiontoremove) = CharacterAINameList.Items(aisectiontoremove).ToString.Trim("*"c)
            Dim i As Integer = 0
            While i <= 15
                If Form1.CharacterAI(CharacterAINameList.SelectedIndex, i) IsNot Nothing Then
                    CharacterAINameList.Items(CharacterAINameList.SelectedIndex) &= "*"
                    Exit While
                End If
                i += 1
            End While
            CharacterAINameList.SelectedIndex = aisectiontoremove
            ' The handler is called directly so the display is reloaded for the cleared section.
            CharacterAINameList_SelectedIndexChanged(CharacterAINameList, Nothing)
            ' Skips the rebuild and goes straight to the size update, which reports 0 for the now
            ' empty section.
            GoTo beginning
        End If
        Dim addr, cnt, writehex As Short
        ' Bytes are placed by offset into this buffer, and it is trimmed to the last written
        ' offset after the loop.
        Dim charaitoadd(4096) As Byte
        Dim writehexbyte() As Byte
        Dim scripttowrite As String
        With EditCharAI
            For addr = 0 To .RowCount - 1
                If HeaderGrid.Rows(addr).HeaderCell.Value IsNot Nothing Then
                    ' A row header such as "0x01A" resets the write position to that offset, and
                    ' Substring(2) drops the two-character prefix. A row without a header keeps
                    ' writing after the previous row's bytes.
                    writehex = Convert.ToInt16(HeaderGrid.Rows(addr).HeaderCell.Value.substring(2), 16)
                End If
                If .Rows(addr).Cells(0).Value IsNot Nothing Then
                    charaitoadd(writehex) = Convert.ToByte(.Rows(addr).Cells(0).Value, 16)
                End If
                If .Rows(addr).Cells(1).Value IsNot Nothing Then
                    If .Rows(addr).Cells(0).Value <> "93" And .Rows(addr).Cells(0).Value <> "A0" Then
                        ' Operand hex digits are taken two at a time from the right, so "0123" is
                        ' written as 23 then 01, low byte first, which matches what
                        ' getfromclipboard produces.
                        For cnt = 1 To Math.Round(.Rows(addr).Cells(1).Value.ToString.Length / 2)
                            writehex += 1
                            charaitoadd(writehex) = Convert.ToByte(.Rows(addr).Cells(1).Value.ToString.Substring(.Rows(addr).Cells(1).Value.ToString.Length - (cnt * 2), 2), 16)
                        Next
                    ElseIf .Rows(addr).Cells(0).Value = "93" Then
                        scripttowrite = .Rows(addr).Cells(1).Value.ToString
                        ' Text with no "{...h}" token is encoded one character at a time through
                        ' FF7CharacterSet and ended with 0xFF. Otherwise CreateRawHexString does
                        ' the encoding, and its result already ends with 0xFF.
                        If InStr(scripttowrite.ToUpper(), "H}") = 0 Then
                            For cnt = 0 To scripttowrite.Length - 1
                                writehex += 1
                                charaitoadd(writehex) = FF7CharacterSet(scripttowrite.Substring(cnt, 1))
                            Next
                            writehex += 1
                            charaitoadd(writehex) = &HFF
                        Else
                            writehexbyte = CreateRawHexString(scripttowrite)
                            Array.Copy(writehexbyte, 0, charaitoadd, writehex + 1, writehexbyte.Length)
                            writehex += writehexbyte.Length + 1
                        End If
                    ElseIf .Rows(addr).Cells(0).Value = "A0" Then
                        writehex += 1
                        scripttowrite = .Rows(addr).Cells(1).Value.ToString
                        ' For A0 the first two characters are a hex byte. The rest is trimmed and
                        ' stored as character codes, ended with 0x00.
                        charaitoadd(writehex) = Convert.ToByte(scripttowrite.Substring(0, 2), 16)
                        scripttowrite = scripttowrite.Substring(2, scripttowrite.Length - 2)
                        scripttowrite = scripttowrite.Trim()
                        For cnt = 0 To scripttowrite.Length - 1
                            writehex += 1
                            charaitoadd(writehex) = Asc(scripttowrite.Chars(cnt))
                        Next
                        writehex += 1
                        charaitoadd(writehex) = &H0
                    End If
                ' An empty operand cell still gets its terminator, so a 93 row writes 93 FF and an
                ' A0 row writes A0 00.
                ElseIf .Rows(addr).Cells(0).Value = "93" Then
                    writehex += 1
                    charaitoadd(writehex) = &HFF
                ElseIf .Rows(addr).Cells(0).Value = "A0" Then
                    writehex += 1
                    charaitoadd(writehex) = &H0
                End If
            Next
            ' The trim leaves the last byte written as the final element.
            ReDim Preserve charaitoadd(writehex)
            Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) = charaitoadd
            ' The "*" suffix on both list entries marks that a script is stored there.
            If Not CharacterAINameList.Items(CharacterAINameList.SelectedIndex).ToString.Contains("*") Then
                CharacterAINameList.Items(CharacterAINameList.SelectedIndex) &= "*"
            End If
            If Not AISectionList.Items(AISectionList.SelectedIndex).ToString.Contains("*") Then
                AISectionList.Items(AISectionList.SelectedIndex) &= "*"
            End If
        End With

beginning:
        ' madechange tells Button1_Click to call Form1.rewrite_AI when the form closes.
        madechange = True
        Dim CAILength As Short = 0
        If Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) IsNot Nothing Then
            CAILength = Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length
        End If
        CurrentScriptSize.Text = "Current Script Size: " & CAILength
        Dim totalsize As Short = TotalScriptSize()
        ' Totals above 4095 bytes are shown in red.
        ScriptSize.ForeColor = IIf(totalsize > 4095, Color.Red, Color.Black)
        ScriptSize.Text = "Total Script Size: " & totalsize
    End Sub
    ''' <summary>
    ''' Encodes opcode 93 text into bytes. Each "{hex h}" token whose value is at least 212 is
    ''' written as raw bytes, high byte first, with leading zero bytes dropped. All other characters
    ''' go through FF7CharacterSet, and 0xFF ends the result, so "A{1234h}" gives the code for A,
    ''' then 12 34, then FF.
    ''' </summary>
    Private Function CreateRawHexString(ByVal AIString As String) As Byte()
        ' With On Error Resume Next a failing statement is skipped. A token whose digits don't
        ' parse therefore leaves addrstring at 0 and is kept as plain text.
        On Error Resume Next
        Dim lastend As Short = 0
        Dim addrstring As UInt64
        Dim RawHexString() As Byte
        Dim adding As Short = 0
        ' Each output byte comes from at least one input character, so Length+1 elements leave
        ' room for the 0xFF terminator.
        ReDim RawHexString(AIString.Length)
        ' startaddr is the 1-based position of the "h" in "h}", matched case-insensitively through
        ' ToUpper. endaddr is the 0-based index of the "{" before it.
        Dim startaddr As Short = InStr(AIString.ToUpper(), "H}")
        Dim endaddr As Short = InStrRev(AIString, "{", startaddr) - 1
        While startaddr <> 0
            addrstring = 0
            ' Takes the digits between "{" and "h". In "AB{1234h}", startaddr is 8 and endaddr is
            ' 2, so Substring(3, 4) gives "1234".
            addrstring = Convert.ToUInt64(AIString.Substring(endaddr + 1, startaddr - endaddr - 2), 16)
            ' A value below 212 leaves the whole token in place, and the final loop encodes it as
            ' ordinary characters.
            If addrstring >= 212 Then
                ' Characters between the previous converted token and this "{" are encoded first.
                For cnt = lastend To endaddr - 1
                    RawHexString(adding) = FF7CharacterSet(AIString.Substring(cnt, 1))
                    adding += 1
                Next

                ' Each test looks for set bits at or above that byte, so bytes are written from
                ' the highest non-zero one down. 0x1234 gives 12 34, and 0xD4 gives only D4.
                If addrstring >> 56 > 0 Then
                    RawHexString(adding) = CByte(addrstring >> 56)
                    adding += 1
                End If

                If addrstring >> 48 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 48) And 255)
                    adding += 1
                End If

                If addrstring >> 40 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 40) And 255)
                    adding += 1
                End If

                If addrstring >> 32 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 32) And 255)
                    adding += 1
                End If

                If addrstring >> 24 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 24) And 255)
                    adding += 1
                End If

                If addrstring >> 16 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 16) And 255)
                    adding += 1
                End If

                If addrstring >> 8 > 0 Then
                    RawHexString(adding) = CByte((addrstring >> 8) And 255)
                    adding += 1
                End If

                RawHexString(adding) = CByte(addrstring And 255)
                adding += 1
                ' lastend becomes the 0-based index just after "}", for example 9 in "AB{1234h}C",
                ' so later text starts at "C".
                lastend = startaddr + 1
            End If

            ' The next search starts at the "}" just matched. endaddr changes only while a later
            ' match exists.
            startaddr = InStr(startaddr + 1, AIString.ToUpper(), "H}")
            If startaddr > 0 AndAlso startaddr < AIString.Length Then
                endaddr = InStrRev(AIString, "{", startaddr) - 1
            End If
        End While

        ' Encodes the text after the last converted token, including any tokens that were left
        ' unconverted.
        For cnt = lastend To AIString.Length - 1
            RawHexString(adding) = FF7CharacterSet(AIString.Substring(cnt, 1))
            adding += 1
        Next
        RawHexString(adding) = &HFF
        ' An upper bound of adding keeps the 0xFF as the last element.
        ReDim Preserve RawHexString(adding)
        Return RawHexString
    End Function
    ''' <summary>
    ''' Clicking a row header in the offset grid selects the matching command row in the script
    ''' grid.
    ''' </summary>
    Private Sub HeaderGrid_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles HeaderGrid.RowHeaderMouseClick
        EditCharAI(0, HeaderGrid.SelectedCells(0).RowIndex).Selected = True
        EditCharAI.Focus()
    End Sub

    ''' <summary>
    ''' Writes changes back through Form1 only if a rewrite happened, then clears Form1.Form2Loaded
    ''' and closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If madechange Then
            Form1.rewrite_AI()
        End If
        Form1.Focus()
        Form1.Form2Loaded = False
        Me.Close()
    End Sub

    Private Sub Form2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SplitContainer1.Height = Me.Height - (SplitContainer1.Top * 2) - 24
        SplitContainer1.Width = Me.Width - SplitContainer1.Left - 24
        CharacterAITranslated.Height = SplitContainer1.Height
        CharacterAITranslated.Width = SplitContainer1.Panel2.Width - 5
        If EditCharAI.RowCount > 0 Then
            ' Rounds the script grid height down to a whole number of rows. HeaderGrid follows it,
            ' 16 pixels shorter when the columns are wider than the grid and not every row is
            ' displayed.
            EditCharAI.Height = CharacterAITranslated.Height - (CharacterAITranslated.Height Mod EditCharAI.Rows(0).Height) - 2
            If EditCharAI.Columns(0).Width + EditCharAI.Columns(1).Width > EditCharAI.Width Then
                If EditCharAI.RowCount > EditCharAI.DisplayedRowCount(False) Then
                    HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1 - 16
                Else
                    HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1
                End If
            Else
                HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1
            End If
            ' Keeps the offset headers scrolled level with the script rows.
            HeaderGrid.FirstDisplayedScrollingRowIndex = EditCharAI.FirstDisplayedScrollingRowIndex
        End If
    End Sub

    ''' <summary>
    ''' Copies a byte range of the stored script to the clipboard as text, one command per line, in
    ''' the form "opcode, tab, operand" that getfromclipboard reads back.
    ''' </summary>
    Private Sub CopyScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyScript.Click
        ' A grid of one row leaves nothing to copy.
        If EditCharAI.RowCount <= 1 Then
            Exit Sub
        End If
        Dim getvalues As String = ""
        If EditCharAI.SelectedCells.Count > 0 Then
            If EditCharAI.SelectedCells(0).RowIndex = EditCharAI.RowCount - 1 Then
                Exit Sub
            End If
            ' A row without a header uses the first header found at or below it as the default
            ' start.
            If HeaderGrid.Rows(EditCharAI.SelectedCells(0).RowIndex).HeaderCell.Value Is Nothing Then
                Dim stringoffset As Short
                For stringoffset = EditCharAI.SelectedCells(0).RowIndex To EditCharAI.RowCount
                    If HeaderGrid.Rows(stringoffset).HeaderCell.Value IsNot Nothing Then
                        getvalues = HeaderGrid.Rows(stringoffset).HeaderCell.Value
                        Exit For
                    End If
                Next
            Else
                getvalues = HeaderGrid.Rows(EditCharAI.SelectedCells(0).RowIndex).HeaderCell.Value
            End If
            ' The default end offset is the script length minus 2, written as three hex digits.
            getvalues = InputBox("Range of values to copy?", "Copy Script", getvalues & " - 0x" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - 2, 3))
        Else
            getvalues = InputBox("Range of values to copy?", "Copy Script", "0x000 - 0x" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - 2, 3))
        End If
        If getvalues = "" Then Exit Sub
        getvalues = nospaces(getvalues)
        ' The start is read from the three characters after the first two, and the end from the
        ' last three, so "0x010-0x020" gives 0x010 and 0x020. Either order works because Min and
        ' Abs are used below.
        Dim fromaddr As Short = Convert.ToInt16(getvalues.Substring(2, 3), 16)
        Dim toaddr As Short = Convert.ToInt16(getvalues.Substring(getvalues.Length - 3), 16)
        If Math.Max(fromaddr, toaddr) >= Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length Then
            MsgBox("Length of script to copy is longer than script. Please shorten the length.", MsgBoxStyle.Critical, "Script length too long")
            Exit Sub
        End If
        ' The copy runs on to the script's end, so an instruction that the range ends inside is
        ' read whole.
        Dim scripttocopy(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - 1 - Math.Min(fromaddr, toaddr)) As Byte
        Array.Copy(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex), Math.Min(fromaddr, toaddr), scripttocopy, 0, scripttocopy.Length)
        Dim scripttopaste As String = ""
        Dim scriptcommands As String = ""
        Dim scripttoencode As String = ""
        Dim ignorecount As Integer
        ' Each case below moves ignorecount past its operand, so the loop steps one command at a
        ' time. Any command that starts at or before the end offset is written out whole.
        For ignorecount = 0 To Math.Abs(fromaddr - toaddr)
            scriptcommands = Form1.Lead0Hex(scripttocopy(ignorecount), 2)
            Select Case Convert.ToByte(scriptcommands, 16)
                Case &H60
                    scriptcommands &= vbTab & Form1.Lead0Hex(scripttocopy(ignorecount + 1), 2)
                    ignorecount += 1
                ' Opcodes 00 to 20, 61 and 70 to 72 take a two-byte little-endian operand shown as
                ' four hex digits, so bytes 10 23 01 become "10", a tab, then "0123". An opcode
                ' with no case here is written without an operand.
                Case &H0 To &H20, 97, 112 To 114
                    scriptcommands &= vbTab & Form1.Lead0Hex(BitConverter.ToUInt16(scripttocopy, ignorecount + 1), 4)
                    ignorecount += 2
                Case &H62
                    ' For 62 the third byte is multiplied by 65536 to form the top of a six-digit
                    ' value.
                    scriptcommands &= vbTab & Form1.Lead0Hex(BitConverter.ToUInt16(scripttocopy, ignorecount + 1) + (scripttocopy(ignorecount + 3) * 65536), 6)
                    ignorecount += 3
                Case &H93
                    scripttoencode = FF7BattleScript(scripttocopy, ignorecount + 1)
                    scriptcommands &= vbTab & scripttoencode
                    ' Skips one byte for each decoded character plus the terminator byte. The
                    ' loop's Next then moves on to the next opcode.
                    ignorecount += scripttoencode.Length + 1
                Case &HA0
                    scriptcommands &= vbTab & Form1.Lead0Hex(scripttocopy(ignorecount + 1), 2) & vbTab
                    ignorecount += 2
                    ' A0 text is read up to the 0x00 terminator, and the loop's Next steps past
                    ' it.
                    While scripttocopy(ignorecount) <> &H0
                        scriptcommands &= Chr(scripttocopy(ignorecount))
                        ignorecount += 1
                    End While
            End Select
            scriptcommands &= vbNewLine
            scripttopaste &= scriptcommands
        Next

        Clipboard.SetText(scripttopaste)
    End Sub

    ''' <summary>
    ''' Pastes commands from the clipboard. With an empty grid the pasted bytes become the whole
    ''' section. Otherwise they are inserted at an offset the user enters.
    ''' </summary>
    Private Sub PasteScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteScript.Click
        If EditCharAI.RowCount <= 0 Then
            Dim rawcharai As Byte() = getfromclipboard()
            ' getfromclipboard signals failure with a first byte of 0xFF.
            If rawcharai(0) = &HFF Then
                Exit Sub
            Else
                Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) = rawcharai
            End If
            ' Appends the 0x73 end marker when the pasted script doesn't already end with one.
            If rawcharai(rawcharai.Length - 1) <> &H73 Then
                ReDim Preserve Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length)
                Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - 1) = &H73
            End If
            CharacterAINameList_SelectedIndexChanged(CharacterAINameList, Nothing)
            Dim totalsize As Short = TotalScriptSize()
            ScriptSize.ForeColor = IIf(totalsize > 4095, Color.Red, Color.Black)
            ScriptSize.Text = "Total Script Size: " & totalsize
        Else
            Dim injectpoint As String = ""
            If EditCharAI.SelectedCells.Count > 0 Then
                ' As in CopyScript_Click, a row without a header defaults to the first header
                ' found at or below it.
                If HeaderGrid.Rows(EditCharAI.SelectedCells(0).RowIndex).HeaderCell.Value Is Nothing Then
                    Dim stringoffset As Short
                    For stringoffset = EditCharAI.SelectedCells(0).RowIndex To EditCharAI.RowCount
                        If HeaderGrid.Rows(stringoffset).HeaderCell.Value IsNot Nothing Then
                            injectpoint = HeaderGrid.Rows(stringoffset).HeaderCell.Value
                            Exit For
                        End If
                    Next
                Else
                    injectpoint = HeaderGrid.Rows(EditCharAI.SelectedCells(0).RowIndex).HeaderCell.Value
                End If
                injectpoint = InputBox("Inject at what point?", "Paste Script", injectpoint)
            Else
                injectpoint = InputBox("Inject at what point?", "Paste Script", "0x000")
            End If
            If injectpoint = "" Then Exit Sub
            injectpoint = nospaces(injectpoint)
            ' Only the last three hex characters are used, so "0x01A" gives offset 0x01A.
            Dim intinjectpoint = Convert.ToInt16(injectpoint.Substring(injectpoint.Length - 3), 16)
            ' An empty section is first given a one-byte script that holds only 0x73.
            If Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) Is Nothing Then
                ReDim Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(0)
                Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(0) = &H73
            End If
            ' The offset must be below the length, so a paste can go before the final byte but
            ' never after it.
            If intinjectpoint >= Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length Then
                MsgBox("Injection point must be before the end script marker [73h]")
                Exit Sub
            End If
            Dim injectscript As Byte() = getfromclipboard()
            If injectscript(0) = &HFF Then Exit Sub
            ' For example, 10 20 00 73 with 60 05 injected at 3 becomes 10 20 00 60 05 73.
            Dim newscript(injectscript.Length + Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - 1) As Byte
            Array.Copy(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex), 0, newscript, 0, intinjectpoint)
            Array.Copy(injectscript, 0, newscript, intinjectpoint, injectscript.Length)
            Array.Copy(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex), intinjectpoint, newscript, intinjectpoint + injectscript.Length, Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length - intinjectpoint)
            Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) = newscript
            ' The scroll position is saved before the section is reloaded and restored afterwards.
            Dim cntr As Integer = EditCharAI.FirstDisplayedScrollingRowIndex
            AISectionList_SelectedIndexChanged(Nothing, Nothing)
            Dim totalsize As Short = TotalScriptSize()
            ScriptSize.ForeColor = IIf(totalsize > 4095, Color.Red, Color.Black)
            ScriptSize.Text = "Total Script Size: " & totalsize
            EditCharAI.FirstDisplayedScrollingRowIndex = cntr
        End If
    End Sub
End Class
