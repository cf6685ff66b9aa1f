' Turns the per-character AI scripts held in Form1.CharacterAI into readable text for the AI
' editor. Choosing a character rebuilds the sixteen-entry section list and stars each section that
' holds a script. The disassemble button decodes the chosen section byte by byte through
' handlecode. The multi-row button rebuilds each row of the EditCharAI grid into bytes, decodes
' each row on its own, and then rewrites the rows that jumps land on as Else or End If. Both
' decoders pass one stack through every handlecode call, so nesting state carries from one
' instruction to the next.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "AI Editor..."
    Private Sub CharacterAINameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharacterAINameList.SelectedIndexChanged
        If sender.selectedindex < 0 Then Exit Sub

        ' The old section index is kept because clearing the items drops the selection. Restoring
        ' it keeps the same section number selected across characters, and a saved -1 leaves
        ' nothing selected.
        Dim Backup As SByte = AISectionList.SelectedIndex

        AISectionList.Items.Clear()
        ' Entry n of the list is section n of Form1.CharacterAI's second dimension, and a trailing
        ' star marks a section whose byte array is not Nothing.
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 0) Is Nothing, "Pre-Battle", "Pre-Battle*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 1) Is Nothing, "Main", "Main*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 2) Is Nothing, "General Counter", "General Counter*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 3) Is Nothing, "Death Counter", "Death Counter*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 4) Is Nothing, "Physical Counter", "Physical Counter*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 5) Is Nothing, "Magic Counter", "Magic Counter*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 6) Is Nothing, "Ally Death", "Ally Death*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 7) Is Nothing, "Post-Attack", "Post-Attack*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 8) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 9) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 10) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 11) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 12) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 13) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 14) Is Nothing, "Unknown", "Unknown*"))
        AISectionList.Items.Add(IIf(Form1.CharacterAI(sender.SelectedIndex, 15) Is Nothing, "Post-Battle", "Post-Battle*"))
        AISectionList.SelectedIndex = Backup

    End Sub


    ''' <summary>
    ''' Starts from a base of 6, and each of the first three characters with any script adds 32 plus
    ''' its section bytes rounded up to an even count. Example: sections of 3 and 2 bytes give
    ''' SubTotal 5, Ceiling(2.5)*2 = 6, so 6 + 38 = 44.
    ''' </summary>
    Private Function TotalScriptSize() As Short
        TotalScriptSize = 6
        For AITracker As Byte = 0 To 2
            Dim SubTotal As Short = 0
            For JumpTable As Byte = 0 To 15
                ' Sections that are Nothing count as zero bytes, so a character with no sections
                ' adds nothing.
                If Form1.CharacterAI(AITracker, JumpTable) IsNot Nothing Then SubTotal += Form1.CharacterAI(AITracker, JumpTable).Length
            Next
            If SubTotal > 0 Then TotalScriptSize += ((32 + Math.Ceiling(SubTotal / 2) * 2))
        Next
    End Function
    ''' <summary>
    ''' Single pass: decodes the selected section from its first byte to its end with one stack,
    ''' adding each instruction's line as it goes, since handlecode's jump case reads the text so far.
    ''' </summary>
    Private Sub AIDisassemble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIDisassemble.Click
        ' Cleared before the early exits, so a missing selection or an empty section leaves blank
        ' text and the decode starts from empty text.
        CharacterAITranslated.Text = ""
        If CharacterAINameList.SelectedIndex < 0 Or AISectionList.SelectedIndex < 0 Then Exit Sub
        Dim Script() As Byte = Form1.CharacterAI(CharacterAINameList.SelectedIndex, AISectionList.SelectedIndex)
        If Script Is Nothing Then Exit Sub
        ' One stack serves the whole section, so nesting pushed by one instruction is seen by the
        ' later ones.
        Dim AIStack As New System.Collections.Stack
        Dim PC As UShort = 0
        While PC < Script.Length
            ' handlecode leaves PC on the instruction's last operand byte.
            CharacterAITranslated.Text &= handlecode(Script, PC, AIStack)
            PC += 1
        End While
    End Sub

    Private Sub MultiDisassemble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiDisassemble.Click
        ' Each grid row gets one output string. For a jump row, OpcodeWithData records the target
        ' in the low 12 bits and a kind in bits 12 and up; it stays 0 for every other row.
        Dim ReturnData(EditCharAI.RowCount - 1) As String
        Dim OpcodeWithData(EditCharAI.RowCount - 1) As Short
        Dim NestedIfStack As New System.Collections.Stack

        For AITracker As UShort = 0 To EditCharAI.RowCount - 1
            ' Column 0 holds the opcode in hex. Column 1 holds the argument in hex, most
            ' significant byte first, and it is stored reversed after the opcode. Example: opcode
            ' 05 with argument 1234 gives bytes 05 34 12.
            Dim ScriptLine() As Byte = New Byte() {Convert.ToByte(EditCharAI(0, AITracker).Value, 16)}
            Select Case ScriptLine(0)
                Case 0 To 31, 97
                    ReDim Preserve ScriptLine(2)
                    ScriptLine(2) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(0, 2), 16)
                    ScriptLine(1) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(2), 16)
                Case 96
                    ReDim Preserve ScriptLine(1)
                    ScriptLine(1) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString, 16)
                Case 98
                    ReDim Preserve ScriptLine(3)
                    ScriptLine(3) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(0, 2), 16)
                    ScriptLine(2) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(2, 2), 16)
                    ScriptLine(1) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(4), 16)
                Case 112, 113, 114
                    ' The argument is read only on the first row or when the previous row's recorded
                    ' value is at most 12288. Otherwise the row stays a lone opcode byte and records
                    ' no jump.
                    If AITracker = 0 OrElse OpcodeWithData(AITracker - 1) <= 12288 Then
                        ReDim Preserve ScriptLine(2)
                        ScriptLine(2) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(0, 2), 16)
                        ScriptLine(1) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(2), 16)
                        ' The two bytes give the target. Opcode 113 adds 8192 and 114 adds 12288,
                        ' so shifting right by 12 later yields 2 or 3. Example: 114 with argument
                        ' 0123 records 0x3123, which is target 0x123 and kind 3.
                        OpcodeWithData(AITracker) = ScriptLine(2) * 256 + ScriptLine(1)
                        If ScriptLine(0) = 113 Then OpcodeWithData(AITracker) += 8192
                        If ScriptLine(0) = 114 Then OpcodeWithData(AITracker) += 12288
                    End If
                Case 147 'Text
                    ' The bytes are the opcode, one FF7CharacterSet byte per character, then 255
                    ' as a terminator, so the array is the text length plus two.
                    ReDim Preserve ScriptLine(EditCharAI(1, AITracker).Value.ToString.Length + 1)
                    For x As Short = 0 To EditCharAI(1, AITracker).Value.ToString.Length - 1
                        ScriptLine(x + 1) = FF7CharacterSet(EditCharAI(1, AITracker).Value.ToString.Substring(x, 1))
                    Next
                    ScriptLine(EditCharAI(1, AITracker).Value.ToString.Length + 1) = 255
                Case 160 'MorphText
                    ' Example: the cell "05 AB" has length 5, giving bytes 0 to 4 as opcode, 05,
                    ' "A", "B", 0.
                    ReDim Preserve ScriptLine(EditCharAI(1, AITracker).Value.ToString.Length - 1)
                    ScriptLine(1) = Convert.ToByte(EditCharAI(1, AITracker).Value.ToString.Substring(0, 2), 16)
                    ' The cell holds the two count digits, a space, then the text, so the text's
                    ' character x is byte x - 1 and the closing zero takes the last byte.
                    For x As Short = 3 To EditCharAI(1, AITracker).Value.ToString.Length - 1
                        ScriptLine(x - 1) = Asc(EditCharAI(1, AITracker).Value.ToString.Substring(x, 1))
                    Next
                    ScriptLine(EditCharAI(1, AITracker).Value.ToString.Length - 1) = 0
            End Select
            ' Each row is decoded alone from position 0, but NestedIfStack persists across rows.
            ReturnData(AITracker) = handlecode(ScriptLine, 0, NestedIfStack)
            ' Bare Else lines are dropped here, since the second pass places Else from the
            ' recorded jumps.
            If ReturnData(AITracker).ToUpper = "ELSE" Then ReturnData(AITracker) = ""
            ' A line ending in a newline, an opening brace and a newline loses its last three
            ' characters and keeps its own newline. The string must be at least five characters
            ' long for this check.
            If ReturnData(AITracker) <> "" Then If ReturnData(AITracker).Substring(ReturnData(AITracker).Length - 5, 5) = (vbCrLf & "{" & vbCrLf) Then ReturnData(AITracker) = ReturnData(AITracker).Substring(0, ReturnData(AITracker).Length - 3)
        Next

        ' A recorded value of 0 means no jump, and this includes a 112 jump to target 0. The
        ' target row is the first whose HeaderGrid header cell has three hex digits from position
        ' 2 equal to the low 12 bits. HeaderGrid rows are scanned using EditCharAI's row count.
        For OpcodeSearch As Integer = 0 To OpcodeWithData.Length - 1
            If OpcodeWithData(OpcodeSearch) <> 0 Then
                For HeaderSearch As Integer = 0 To EditCharAI.RowCount - 1
                    If Convert.ToInt16(HeaderGrid.Rows(HeaderSearch).HeaderCell.Value.ToString.Substring(2, 3), 16) = (OpcodeWithData(OpcodeSearch) And 4095) Then
                        Select Case OpcodeWithData(OpcodeSearch) >> 12
                            Case 0, 1 ' If
                                ' Finds the nearest earlier jump row. If its value is above 12288
                                ' and its target lies past this jump's target, this row becomes
                                ' Else; otherwise the row jumped to becomes Else. Only that
                                ' nearest jump is checked, and when there is none nothing changes.
                                For AIGroup As Short = OpcodeSearch - 1 To 0 Step -1
                                    If OpcodeWithData(AIGroup) <> 0 Then
                                        If OpcodeWithData(AIGroup) > 12288 And (OpcodeWithData(AIGroup) And 4095) > (OpcodeWithData(OpcodeSearch) And 4095) Then
                                            ReturnData(OpcodeSearch) = "Else"
                                        Else
                                            ReturnData(HeaderSearch) = "Else" & vbCrLf
                                        End If
                                        Exit For
                                    End If
                                Next
                            Case 3 ' EndIf
                                ' Kind 3, from opcode 114, replaces the target row's text with End
                                ' If.
                                ReturnData(HeaderSearch) = "End If" & vbCrLf
                            Case Else
                                ' Other kinds, such as the kind 2 from 113, close with End If only
                                ' when the target is the last row.
                                If HeaderSearch = EditCharAI.RowCount - 1 And ReturnData(HeaderSearch) <> "End If" Then ReturnData(HeaderSearch) = "End If" & vbCrLf  'Single Line If Statement
                        End Select
                        Exit For
                    End If
                Next
            End If
        Next

        ' Rows left empty, including the dropped Else lines, are skipped when joining.
        CharacterAITranslated.Text = ""
        For Loop1 As Integer = 0 To ReturnData.Length - 1
            If ReturnData(Loop1) <> "" Then CharacterAITranslated.Text &= ReturnData(Loop1)
        Next

    End Sub
#End Region

End Class
