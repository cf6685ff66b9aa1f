' Loads a character table and a battle address list from a data file when the form opens. It then
' decodes the byte script held in Form1.CharacterAI for the chosen character and AI section into
' two views. One view is an editable grid with one row per instruction, paired with a header grid
' showing each row's byte offset. The other is a text listing with a mnemonic per instruction.
' Both list boxes index the same two-dimensional CharacterAI array, and Enter and Delete in either
' list are routed to the script grid or to removal of scripts.
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewCell
Imports System.Windows.Forms.DataGridViewRow

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the lookup tables other code reads, shows the size of all scripts together, and
    ''' selects the first character and section so that a script is on screen as soon as the form
    ''' opens.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim TxtSplit() As String

        ' The data file is optional; when it is absent FF7ReplaceChars and BattleAddrs are left as
        ' they were and the rest of the load still runs.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\QuareLin.dat") Then
            ' Lines are split on CRLF, and the first 256 lines map one-to-one onto byte values 0
            ' to 255, so the file must hold at least 256 lines.
            TxtSplit = Split(My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\QuareLin.dat"), vbCrLf)
            For i = 0 To 255
                FF7ReplaceChars(i) = TxtSplit(i)
            Next
            ' Every line after the first 256 becomes one BattleAddrs entry, split on "|"; a
            ' 258-line file gives BattleAddrs(0) and BattleAddrs(1), and ReDim Preserve grows the
            ' array by one entry per pass.
            For b As Short = 256 To TxtSplit.Length - 1
                ReDim Preserve BattleAddrs(b - 256)
                BattleAddrs(b - 256) = Split(TxtSplit(b), "|")
            Next
        End If

        Dim TotalSize As Short = TotalScriptSize()

        ' The total is flagged red once it passes 4095 bytes, so 4095 still shows black and 4096
        ' shows red.
        ScriptSize.ForeColor = IIf(TotalSize > 4095, Color.Red, Color.Black)
        ScriptSize.Text = "Total Script Size: " & TotalSize
        ' The character list is set before the section list so that AISectionList's change handler
        ' passes its guard on the character index and decodes the first script.
        CharacterAINameList.SelectedIndex = 0
        AISectionList.SelectedIndex = 0
        ' Sizes the panes once the split container has laid out its panels, which under Mono it
        ' has not yet done when the first Resize arrives.
        Form2_Resize(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Enter behaves as if pressed in the section list, while Delete wipes every AI section of the
    ''' selected character at once.
    ''' </summary>
    Private Sub CharacterAINameList_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CharacterAINameList.KeyUp

        If e.KeyCode = Keys.Enter Then
            AISectionList_KeyUp(AISectionList, e)
        ElseIf e.KeyCode = Keys.Delete Then
            EditCharAI.Rows.Clear()
            HeaderGrid.Rows.Clear()
            CharacterAITranslated.Text = ""
            ' Every section slot of the selected character is set to Nothing, and then
            ' Rewrite_CharAI is called with the slots already empty.
            For i As Byte = 0 To AISectionList.Items.Count - 1
                If Form1.CharacterAI(sender.selectedindex, i) IsNot Nothing Then Form1.CharacterAI(CharacterAINameList.SelectedIndex, i) = Nothing
            Next
            Rewrite_CharAI()
            ' Removal is disabled because the grid was emptied above, which matches the rule at
            ' the end of AISectionList_SelectedIndexChanged.
            RemoveScript.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the script grid, and Delete removes the shown script through the same
    ''' path as the RemoveScript button.
    ''' </summary>
    Private Sub AISectionList_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AISectionList.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' The key code is turned into a character for a key press event; for Enter this is
            ' character 13.
            Dim charecterAIKeyEventArgs As New KeyPressEventArgs(ChrW(e.KeyCode))
            EditCharAI.Focus()
            ' The key press is forwarded only when the grid is empty, so an existing script is
            ' just focused and left unchanged.
            If EditCharAI.RowCount = 0 Then EditCharAI_KeyPress(EditCharAI, charecterAIKeyEventArgs)

        ElseIf e.KeyCode = Keys.Delete And EditCharAI.RowCount > 0 Then
            ' Delete does nothing unless a script is shown, because the grid then has at least one
            ' row.
            RemoveScript_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Decodes the selected script byte by byte, building a grid row, an offset header row and a
    ''' text line for each instruction. Operand bytes are folded into their opcode's row rather than
    ''' given rows of their own.
    ''' </summary>
    Private Sub AISectionList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AISectionList.SelectedIndexChanged
        ' Nothing is decoded while either list has no selection, since both indexes address
        ' CharacterAI.
        If CharacterAINameList.SelectedIndex < 0 Or AISectionList.SelectedIndex < 0 Then Exit Sub
        EditCharAI.Rows.Clear()
        HeaderGrid.Rows.Clear()
        Dim HexTranslate As String = ""
        Dim i As Short
        Dim DGV1 As DataGridViewRow
        Dim DGV2 As DataGridViewRow
        Dim CharAIHex As Byte() = Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)

        If Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) IsNot Nothing Then
            ' Edit handling is detached while rows are filled, so loading cells is not treated as
            ' user edits; it is attached again once the loop ends.
            RemoveHandler EditCharAI.CellValueChanged, New DataGridViewCellEventHandler(AddressOf EditCharAI_CellValueChanged)
            EditCharAI.SuspendLayout()
            ' Column autosizing is off during the fill and set to Fill afterwards, so columns are
            ' not resized once for every added row.
            EditCharAI.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None

            ' For each opcode, a case with operands moves i past them, and the loop's own step
            ' then lands on the next opcode; e.g. at offset 5 an opcode with a two-byte operand
            ' adds 2, so the next row starts at offset 8.
            For i = 0 To CharAIHex.Length - 1
                DGV1 = New DataGridViewRow
                DGV2 = New DataGridViewRow
                DGV1.CreateCells(EditCharAI)
                ' The header row shows the opcode's offset as 0x plus three hex digits, while the
                ' text listing prefixes the same offset with four digits.
                DGV2.HeaderCell.Value = "0x" & Form1.Lead0Hex(i, 3)
                DGV1.Cells(0).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i), 2)
                Select Case Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i)
                    ' Opcodes 0 to 3 take a little-endian two-byte operand, shown high byte first;
                    ' the bytes 02 34 12 print as "PSHA (1234) Type (02)" and put 1234 in the
                    ' value cell.
                    Case 0 To 3
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "PSHA (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") Type (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i), 2) & ")" & vbCrLf
                        ' The value cell is the same 16-bit number computed as low byte plus 256
                        ' times high byte, e.g. 0x34 + 256 * 0x12 = 0x1234.
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    ' Opcodes 16 to 20 decode the same way as 0 to 3, with a two-byte operand and
                    ' the opcode itself printed as the type.
                    Case 16 To 20
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "PUSH (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") Type (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i), 2) & ")" & vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    ' Opcodes from here to 69 and 80 to 82 have no operand, so they leave the
                    ' value cell empty and only the loop's step moves i.
                    Case 48
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "ADD" + vbCrLf
                    Case 49
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "SUB" + vbCrLf
                    Case 50
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "MUL" + vbCrLf
                    Case 51
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "DIV" + vbCrLf
                    Case 52
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "MOD" + vbCrLf
                    Case 53
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "BAND" + vbCrLf
                    Case 54
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "BOR" + vbCrLf
                    Case 55
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "BNOT" + vbCrLf
                    Case 64
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "EQU" + vbCrLf
                    Case 65
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "NEQU" + vbCrLf
                    Case 66
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "GEQU" + vbCrLf
                    Case 67
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "LEQU" + vbCrLf
                    Case 68
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "GRTN" + vbCrLf
                    Case 69
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "LSTN" + vbCrLf
                    Case 80
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "AND" + vbCrLf
                    Case 81
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "OR" + vbCrLf
                    Case 82
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "NOT" + vbCrLf
                    Case 96
                        ' Opcode 96 pushes a single operand byte, labelled type 01, and so skips
                        ' only one byte.
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "PUSH (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") Type (01)" + vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2)
                        i += 1
                    Case 97
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "PUSH (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") Type (02)" + vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    Case 98
                        ' Opcode 98 carries a three-byte operand shown high byte first; the bytes
                        ' 62 01 02 03 print as "PUSH (030201) Type (03)".
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "PUSH (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 3), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") Type (03)" + vbCrLf
                        ' The value cell combines the three bytes as b1 + b2 * 256 + b3 * 65536,
                        ' padded to six hex digits, and i then skips all three bytes.
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2) * 256) + (Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 3) * 65536), 6)
                        i += 3
                    Case 112
                        ' Opcodes 112, 113 and 114 each carry a two-byte target, decoded and
                        ' skipped exactly as the two-byte push.
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "JMP0 (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ")" + vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    Case 113
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "JNEQ (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ")" + vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    Case 114
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "JUMP (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2), 2) & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ")" + vbCrLf
                        DGV1.Cells(1).Value = Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1) + (256 * Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 2)), 4)
                        i += 2
                    Case 115
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "END" + vbCrLf
                        ' The opcode cell of an END row is made read-only, so this opcode cannot
                        ' be retyped in the grid.
                        DGV1.Cells(0).ReadOnly = True
                    Case 116
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "???? (74h)" + vbCrLf
                    Case 117
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "LINK" + vbCrLf
                    Case 128
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "MASK" + vbCrLf
                    Case 129
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "RWRD" + vbCrLf
                    Case 130
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "RBYT" + vbCrLf
                    Case 131
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "CNTB" + vbCrLf
                    Case 132
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "HMSK" + vbCrLf
                    Case 133
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "LMSK" + vbCrLf
                    Case 134
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "MPCT" + vbCrLf
                    Case 135
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "TBIT" + vbCrLf
                    Case 144
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "STRA" + vbCrLf
                    Case 145
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "POP " + vbCrLf
                    Case 146
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "ATTK" + vbCrLf
                    Case 148
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "COPY" + vbCrLf
                    Case 149
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "GLOB" + vbCrLf
                    Case 150
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "EDEF" + vbCrLf
                    ' The string opcode has no fixed length; FF7BattleScript is handed the array
                    ' and the offset of the first byte after the opcode.
                    Case 147
                        'Display
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "Display String: """
                        i += 1
                        Dim DisplayText As String = FF7BattleScript(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex), i)
                        HexTranslate &= DisplayText
                        ' The decoded text goes to both the listing and the value cell, and
                        ' appending to the empty cell simply yields the text.
                        DGV1.Cells(1).Value &= DisplayText
                        HexTranslate &= """" & vbCrLf
                    ' The debug opcode takes one operand byte, followed by a zero-terminated run
                    ' of characters printed with Chr.
                    Case 160
                        'Display
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "Display DEBUG:  Pop(" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & ") """
                        DGV1.Cells(1).Value &= Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i + 1), 2) & " "
                        ' Adding 2 skips the opcode and the operand byte, so the text starts two
                        ' bytes after the opcode.
                        i += 2
                        ' The loop stops on the zero byte and leaves i pointing at it, so the
                        ' loop's step moves past the terminator to the next opcode.
                        Do Until Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i) = 0
                            HexTranslate &= Chr(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i))
                            DGV1.Cells(1).Value &= Chr(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i))
                            i += 1
                        Loop
                        HexTranslate &= """" & vbCrLf
                    Case Else
                        ' Any byte not handled above is listed with its hex value, and it takes up
                        ' one byte with no operand.
                        HexTranslate &= Form1.Lead0Hex(i, 4) & ":" & vbTab & "???? (" & Form1.Lead0Hex(Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)(i), 2) & ")" & vbCrLf
                End Select
                ' The two rows are added in step, so the row at a given index in HeaderGrid always
                ' labels the row at that index in EditCharAI.
                EditCharAI.Rows.Add(DGV1)
                HeaderGrid.Rows.Add(DGV2)
            Next
            EditCharAI.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
            EditCharAI.ResumeLayout()
            AddHandler EditCharAI.CellValueChanged, New DataGridViewCellEventHandler(AddressOf EditCharAI_CellValueChanged)

        End If
        CharAIHex = Nothing
        ' When the slot is Nothing, the listing is cleared because HexTranslate is still empty.
        CharacterAITranslated.Text = HexTranslate

        ' HeaderGrid is sized to match the data rows below EditCharAI's column header, plus one
        ' pixel. When the columns are wider than the grid and the rows also overflow the visible
        ' area, 16 more pixels are taken off.
        If EditCharAI.Columns(0).Width + EditCharAI.Columns(1).Width > EditCharAI.Width Then
            If EditCharAI.RowCount > EditCharAI.DisplayedRowCount(False) Then
                HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1 - 16
            Else
                HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1
            End If
        Else
            HeaderGrid.Height = EditCharAI.Height - EditCharAI.ColumnHeadersHeight + 1
        End If

        ' The header grid's row headers take its full width, so only the offset labels are
        ' visible.
        HeaderGrid.RowHeadersWidth = HeaderGrid.Width

        ' The size shown is the byte length of the selected script, or 0 when its slot is Nothing.
        Dim Script_Size As Short = 0
        If Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex) IsNot Nothing Then Script_Size = Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex).Length

        CurrentScriptSize.Text = "Current Script Size: " & Script_Size
        ' Removal is offered only when the grid holds at least one row, which is the same
        ' condition the Delete key checks in AISectionList_KeyUp.
        If EditCharAI.Rows.Count > 0 Then
            RemoveScript.Enabled = True
        Else
            RemoveScript.Enabled = False
        End If
    End Sub
End Class
