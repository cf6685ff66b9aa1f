' Turns one opcode of a byte-coded battle AI script into a line of readable pseudo-code text.
' handlecode reads the opcode at AIScript(PC), moves PC past any inline operands, and keeps an
' evaluation stack whose entries are pairs: a value pushed first, then a type byte pushed on top.
' DisplayDataType turns a popped type and value back into text, and GameVar names addresses
' through the BattleAddrs table. Operators and functions pop their operands and push the result
' back as a formatted string with type &H8. Statements return their text, so nested expressions
' build up on the stack until a statement consumes them.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the text produced by the opcode, or "" when it only changed the stack. PC is ByRef
    ''' and is left on the last operand byte it read, not on the next opcode.
    ''' </summary>
    Private Function handlecode(ByRef AIScript As Byte(), ByRef PC As UShort, ByRef AIStack As Stack) As String
        Dim temp As String = ""
        ' Any exception, such as Pop on an empty stack or reading past the end of AIScript, jumps
        ' to errorhandle and yields "ERROR IN CODE". Pops made before the failure are not undone.
        On Error GoTo errorhandle
        Select Case AIScript(PC)
            Case &H0 To &HF
                ' Inline operands are little-endian 16-bit values: bytes 34 12 after the opcode
                ' give &H1234. The opcode itself is pushed on top as the type, so types &H00 to
                ' &H1F mark variable references for DisplayDataType.
                AIStack.Push(AIScript(PC + 1) + AIScript(PC + 2) * &H100)
                AIStack.Push(AIScript(PC))
                PC += 2
                Return temp
            Case &H10 To &H1F
                AIStack.Push(AIScript(PC + 1) + AIScript(PC + 2) * &H100)
                AIStack.Push(AIScript(PC))
                PC += 2
                Return temp
            Case &H30 '48
                ' Argument lists run left to right, so each first Pop takes the type and the
                ' second takes its value. The first pair popped is the right operand, because it
                ' was pushed last. For example, a variable pushed and then a constant 5 pushed
                ' give "<variable> + 5".
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " + " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp
                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H31 '49
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " - " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H32 '50
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " * " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H33 '51
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " / " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H34 '52
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " MOD " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H35 '53
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " AND " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H36 '54
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = " OR " & temp
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H37 '55
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                ' Unary: only one operand is popped, so the result has no left-hand side.
                temp = " NOT " & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H40 '64
                ' Comparisons and the logical And, Or and Not below wrap their result in
                ' parentheses, so nested conditions keep their grouping when they are concatenated
                ' later.
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " == " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H41 '65
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " != " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H42 '66
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " >= " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H43 '67
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " <= " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H44 '68
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " > " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H45 '69
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " < " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H50 '80
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " And " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H51 '81
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & ") "
                temp = " Or " & temp
                temp = " (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & temp

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""
            Case &H52 '82
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = "Not  (" & temp & ") "

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""

            Case &H60 '96
                ' Constant pushes tag their values with types &H51, &H52 and &H53 (1, 2 or 3
                ' inline bytes). DisplayDataType prints these types as the raw number.
                AIStack.Push(AIScript(PC + 1))
                AIStack.Push(CByte(&H51))
                PC += 1
                Return temp
            Case &H61 '97
                AIStack.Push(AIScript(PC + 1) + AIScript(PC + 2) * &H100)
                AIStack.Push(CByte(&H52))
                PC += 2
                Return temp
            Case &H62 '98
                ' The 24-bit form adds a third byte times &H10000: bytes 01 02 03 give &H030201.
                AIStack.Push(AIScript(PC + 1) + AIScript(PC + 2) * &H100 + AIScript(PC + 3) * &H10000)
                AIStack.Push(CByte(&H53))
                PC += 3
                Return temp

            Case &H70 'Jump if
                ' Consumes the condition and opens an If block. The two bytes that follow are
                ' skipped without being used.
                temp = "If (" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & ")" & vbCrLf & "{" & vbCrLf

                PC += 2
                Return temp
            Case &H71 'Jump if
                ' Pops the right operand, then pops the left pair only to format it and pushes it
                ' back. The left value stays on the stack for the next comparison of the same
                ' kind.
                temp = " == " & DisplayDataType(AIStack.Pop, AIStack.Pop())
                Dim tempdata As Byte = AIStack.Pop
                Dim tempdata2 = AIStack.Pop
                AIStack.Push(tempdata2)
                AIStack.Push(tempdata)
                temp = DisplayDataType(tempdata, tempdata2) & temp
                temp = "If (" & temp & ")" & vbCrLf & "{" & vbCrLf


                PC += 2
                Return temp
            Case &H72 'Jump
                ' A jump to an address before the current PC is shown as a loop. A forward jump is
                ' shown as Else.
                If AIScript(PC + 1) + AIScript(PC + 2) * &H100 < PC Then
                    If AIScript(PC + 1) + AIScript(PC + 2) * &H100 < PC Then
                        temp = "LOOP" & vbCrLf
                    Else
                        temp = "GOTO: 0x" & Form1.Lead0Hex(AIScript(PC + 1) + AIScript(PC + 2) * &H100, 4) & vbCrLf
                    End If
                Else
                    ' Skips writing a second Else when the translated text already ends with one.
                    ' If that text is shorter than four characters, Substring throws and the error
                    ' handler returns "ERROR IN CODE".
                    If CharacterAITranslated.Text.Substring(CharacterAITranslated.Text.Length - 4) = "Else" Then temp = "" Else temp = "Else"
                End If

                PC += 2
                Return temp
            Case &H73 'END
                Return "SCRIPT END"
            Case &H74
                Return "UNKNOWN"
            Case &H75 'Link Executing Script to a Character
                Return "Link with scripts on character: " & DisplayDataType(AIStack.Pop, AIStack.Pop()) & vbCrLf

            Case &H80 'Relative Memory Access
                Dim tempdata As Object = AIStack.Pop
                ' Types above &H50 are the constant types. In that case the value is combined with
                ' the popped operand using And and pushed back with the same type, and the final
                ' Return gives "".
                If tempdata > &H50 Then 'If 2 operators then make an AND operator
                    AIStack.Push(AIStack.Pop And DisplayDataType(AIStack.Pop, AIStack.Pop()))
                    AIStack.Push(tempdata)
                Else
                    temp = DisplayDataType(tempdata, AIStack.Pop())

                    ' Strips a leading "&" from the field text so that the access reads as
                    ' "base.field".
                    If temp.Substring(0, 1) = "&" Then temp = temp.Substring(1)

                    temp = DisplayDataType(AIStack.Pop, AIStack.Pop()) & "." & temp

                    AIStack.Push(temp)
                    AIStack.Push(CByte(&H8))
                    Return ""
                End If
            Case &H81 'Variable PUSH

                ' Pushes value 9 with type 9, which DisplayDataType prints as "Random".
                AIStack.Push(CByte(&H9))
                AIStack.Push(CByte(&H9))

                Return temp
            Case &H82
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = "RandomBit(" & temp & ")"

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""

            Case &H83
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = "BitCount(" & temp & ")"

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""

            Case &H86
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = "MPCost(" & temp & ")"

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""

            Case &H87
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                temp = "FlagBit(" & temp & ")"

                AIStack.Push(temp)
                AIStack.Push(CByte(&H8))
                Return ""


            Case &H90 'POP
                ' Assignment: the first pair popped is the source value, then the destination type
                ' is popped. When that type is below &H8, no text is returned here, the
                ' destination value stays on the stack, and control falls to the final Return with
                ' only the source text.
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                Dim tempdata As Object = AIStack.Pop
                If tempdata >= &H8 Then Return DisplayDataType(tempdata, AIStack.Pop()) & " <- " & temp & vbCrLf
            Case &H91 'POP2
                Return "POP(" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & ")" & vbCrLf
            Case &H92
                temp = DisplayDataType(AIStack.Pop, AIStack.Pop())
                Dim tempdata As Object = AIStack.Pop
                Dim tempdata2 = AIStack.Pop
                ' When the selector is a constant, its value picks the statement. Below &H1F gives
                ' Perform with that number, &H20 gives an enemy attack, &H22 gives RunScript, &H24
                ' gives Pause, and every other value (including &H1F, &H21 and &H23) gives
                ' Display.
                If tempdata > &H50 Then
                    If tempdata2 < &H1F Then
                        Return "Perform(" & IIf(Form1.Grandattacknames(temp) <> "", """" & Form1.Grandattacknames(temp) & """", "") & "[" & Form1.Lead0Hex(temp, 4) & "], " & tempdata2 & ")" & vbCrLf
                    End If
                    If tempdata2 = &H20 Then
                        ' A short text such as "300" is treated as an attack number and is looked
                        ' up by name. Longer text, such as an expression, is printed as it stands.
                        If temp.ToString.Length < 4 Then
                            Return "Perform(" & IIf(Form1.Grandattacknames(temp) <> "", """" & Form1.Grandattacknames(temp) & """", "") & "[" & Form1.Lead0Hex(temp, 4) & "], EnemyAttack)" & vbCrLf
                        Else
                            Return "Perform(" & temp & ", EnemyAttack)" & vbCrLf
                        End If

                    End If
                    If tempdata2 = &H22 Then
                        Return "RunScript(" & temp & ")" & vbCrLf
                    End If
                    If tempdata2 = &H24 Then
                        Return "Pause(" & temp & ")" & vbCrLf
                    End If
                    ' A non-constant selector falls to Action, which prints both the argument and
                    ' the formatted selector.
                    Return "Display(" & temp & ")" & vbCrLf
                Else
                    Return "Action(" & temp & ", " & DisplayDataType(tempdata, tempdata2) & ")" & vbCrLf
                End If

            Case &H93 'String
                temp = "Display String: """

                PC += 1
                ' The string's bytes start one byte after the opcode, and PC is passed ByRef so
                ' the call can move it past the string.
                temp += FF7BattleScript(AIScript, PC)
                Return temp & """" & vbCrLf
            Case &H94 'Transfer Status
                Return "TransferStatus(" & DisplayDataType(AIStack.Pop, AIStack.Pop()) & ", " & DisplayDataType(AIStack.Pop, AIStack.Pop()) & ")" & vbCrLf

            Case &H95
                Dim tempdata = AIStack.Pop
                ' The first Pop takes the type, and the second overwrites it with the value, which
                ' is the global variable number.
                tempdata = AIStack.Pop

                ' Poptwice removes the next pair and returns its value. A value of 1 selects a
                ' copy into the global variable, and any other value selects a copy out of it.
                temp = IIf(Poptwice(AIStack.Pop, AIStack.Pop()) = 1, "GlobalVar(" & Form1.Lead0Hex(tempdata, 4) & ") <- &TempGlobal", "TempGlobal <- &GlobalVar(" & Form1.Lead0Hex(tempdata, 4) & ")") & vbCrLf
                Return temp & ""
            Case &HA0 'Debug Print Type A
                temp = "Debug.Print: """
                PC += 1
                ' The count byte gives how many stack operands follow the text. The characters
                ' after it run until a zero byte, and PC is left on that zero.
                Dim tempdata As Object = AIScript(PC)
                PC += 1
                While AIScript(PC) <> 0
                    temp += Chr(AIScript(PC))
                    PC += 1
                End While

                temp += """ "

                ' Operands are appended in pop order, so the last one pushed is printed first.
                For i = tempdata To 1 Step -1
                    temp += "; " & DisplayDataType(AIStack.Pop, AIStack.Pop())
                Next
                Return temp & vbCrLf
        End Select
        ' Reached by opcodes with no Case, which give "", and by the fall-through paths of &H80
        ' and &H90.
        Return temp
errorhandle:
        Return "ERROR IN CODE"
    End Function
    ''' <summary>
    ''' Both arguments are evaluated, so both stack entries are removed, and only the second one
    ''' (the value of a type/value pair) is returned.
    ''' </summary>
    Private Function Poptwice(ByVal Obj1, ByVal Obj2)
        Return Obj2
    End Function
    ''' <summary>
    ''' Obj1 is a type byte and Obj2 its value. The order of the cases matters: &amp;H8 (formatted
    ''' text) and &amp;H9 (Random) are tested before the range check for variables.
    ''' </summary>
    Private Function DisplayDataType(ByVal Obj1, ByVal Obj2) As String
        Dim temp As String
        Select Case Obj1
            Case &H8
                temp = Obj2
            Case &H9
                temp = "Random"
            ' Types below &H20 other than 8 and 9 are variable references. Addresses below &H2000
            ' are local variables, for example &H0040 gives "LocalVar:" followed by that address,
            ' and &H2060 goes to GameVar.
            Case Is < &H20
                Select Case Obj2
                    Case Is < &H2000
                        temp = "LocalVar:"
                        temp += Form1.Lead0Hex(Obj2, 4)
                    Case Else
                        temp = GameVar(Obj2)
                End Select
            Case Else
                ' Constant types such as &H51 to &H53, and any other type from &H20 up, print the
                ' value itself.
                temp = Obj2
        End Select
        Return temp
    End Function
    ''' <summary>
    ''' Returns a name from BattleAddrs, where each entry holds a hex key and a name. A missing
    ''' table and an unmatched address give two different placeholders.
    ''' </summary>
    Private Function GameVar(ByVal Address As UShort) As String
        If Not BattleAddrs Is Nothing Then
            For Each a() As String In BattleAddrs
                ' Hex gives uppercase text without leading zeros, so the keys in the table must
                ' use the same form, for example "2060".
                If a(0) = Hex(Address) Then
                    Return a(1)
                End If
            Next
            ' Used when the table is loaded but has no entry for this address.
            Return "Unknown(" & Form1.Lead0Hex(Convert.ToUInt16(Address), 4) & ")"
        Else
            ' Used when BattleAddrs is Nothing.
            Return "BattleAddr(&" & Form1.Lead0Hex(Convert.ToUInt16(Address), 4) & ")"
        End If
    End Function

End Class
