' Supports the form's editing with text helpers: it zero-pads hexadecimal strings, sets or clears
' one bit in a byte, filters and normalises input in the Attack text boxes, and turns byte-encoded
' names into readable strings. The KeyPress handlers limit what can be typed, and the Validating
' handlers tidy the text when a box loses focus. FF7Names and FF7CharacterNames both walk byte
' arrays and pass ordinary character codes to FF7CharacterReplace, with FF7Names adding bracketed
' tags for control codes.
Imports System.Math
Imports QuareLin.ClassFF7Tools
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Pads on the left only, so Lead0Hex(255, 4) gives "00FF", while a value whose hex form is
    ''' already longer than HexDigits comes back unchanged.
    ''' </summary>
    Public Function Lead0Hex(ByVal DecValue As Int32, ByVal HexDigits As Short) As String
        Dim Temp As String = Hex(DecValue)

        If Temp.Length < HexDigits Then
            Temp = StrDup(HexDigits - Temp.Length, "0") & Temp
        End If
        Return Temp

    End Function

    Private Function SetFlag(ByVal DataSet As Byte, ByVal BitPlace As Byte, ByVal FlagState As Boolean) As Byte
        ' Clears the bit first so that a False state really turns it off. For example, DataSet
        ' &H0F with BitPlace 1 and False gives &H0D.
        SetFlag = DataSet And (Not (1 << BitPlace))
        If FlagState = True Then SetFlag = SetFlag Or (1 << BitPlace)
    End Function

    ''' <summary>
    ''' Because sender is typed as Object, MaxLength and Text are resolved at run time. Each hex box
    ''' is padded with leading zeros to its full MaxLength.
    ''' </summary>
    Private Sub Hex_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AttackImpactAnim.Validating, AttackTargetAnim.Validating, AttackAnimID.Validating, AttackImpactSound.Validating, AttackCameraSing.Validating, AttackCameraMult.Validating, AttackIndex.Validating
        With sender
            .text = StrDup(.maxlength - .text.length, "0") & .text
        End With
    End Sub

    Private Sub Dec_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AttackEffectMod.Validating, AttackMPCost.Validating, AttackAttackPerc.Validating, AttackStrength.Validating, AttackStatusChance.Validating
        With sender
            ' The box's AccessibleDescription acts as its upper limit. Empty or too-large entries
            ' are reset to that limit, and negative ones to zero.
            If (Val(.Text) > Val(.accessibledescription)) Or .text = Nothing Then
                .Text = .accessibledescription
            ElseIf Val(sender.Text) < 0 Then
                .Text = "0"
            End If
        End With
    End Sub

    Private Sub Hex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AttackImpactAnim.KeyPress, AttackTargetAnim.KeyPress, AttackAnimID.KeyPress, AttackImpactSound.KeyPress, AttackCameraSing.KeyPress, AttackCameraMult.KeyPress, AttackIndex.KeyPress
        ' The character is uppercased before the check, so lowercase hex letters are accepted and
        ' stored as capitals. Chr(8) lets Backspace through.
        e.KeyChar = e.KeyChar.ToString.ToUpper
        If InStr("0123456789ABCDEFabcdef" & Chr(8), e.KeyChar) < 1 Then e.KeyChar = Nothing
    End Sub
    Private Sub Dec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AttackEffectMod.KeyPress, AttackMPCost.KeyPress, AttackAttackPerc.KeyPress, AttackStrength.KeyPress
        ' Only digits and Backspace pass, so a minus sign or decimal point can never be typed.
        If InStr("1234567890" & Chr(8), e.KeyChar) < 1 Then e.KeyChar = Nothing
    End Sub

    Private Function FF7Names(ByVal NameArray() As Byte, ByVal NameIndex As Short) As String
        Dim CharacterHolder As String, EditorCount As UShort, Counter2 As Byte, MaxLoops As Byte
        CharacterHolder = ""
        EditorCount = NameIndex
        ' Reads from NameIndex up to a 255 terminator. Codes below 212 are plain characters, and
        ' higher codes are control sequences.
        Do Until NameArray(EditorCount) = 255
            If NameArray(EditorCount) < 212 Then
                CharacterHolder = CharacterHolder & FF7CharacterReplace(NameArray(EditorCount))
            Else
                Select Case NameArray(EditorCount)
                    Case 254
                        ' The byte after 254 picks the colour, and both bytes are consumed. Codes
                        ' outside 210 to 219 add nothing.
                        Select Case NameArray(EditorCount + 1)
                            Case 210 : CharacterHolder = CharacterHolder & "{Color:Gray}"
                            Case 211 : CharacterHolder = CharacterHolder & "{Color:Blue}"
                            Case 212 : CharacterHolder = CharacterHolder & "{Color:Red}"
                            Case 213 : CharacterHolder = CharacterHolder & "{Color:Purple}"
                            Case 214 : CharacterHolder = CharacterHolder & "{Color:Green}"
                            Case 215 : CharacterHolder = CharacterHolder & "{Color:Cyan}"
                            Case 216 : CharacterHolder = CharacterHolder & "{Color:Yellow}"
                            Case 217 : CharacterHolder = CharacterHolder & "{Color:White}"
                            Case 218 : CharacterHolder = CharacterHolder & "{Color:Flash}"
                            Case 219 : CharacterHolder = CharacterHolder & "{Color:Rainbow}"
                        End Select
                        EditorCount = EditorCount + 1
                    Case 249 ' {...}
                        EditorCount = EditorCount + 1
                        ' Copies earlier text: the low six bits plus 2 give the distance back, and
                        ' the top two bits give the length. For example, &H45 gives Counter2 = 7
                        ' and MaxLoops = 6, so six bytes starting seven places before this byte
                        ' are copied.
                        Counter2 = ((NameArray(EditorCount) And Val("&H3F")) + 2)
                        MaxLoops = (NameArray(EditorCount) >> 6) * 2 + 4
                        For x As Byte = 0 To MaxLoops - 1
                            If NameArray(EditorCount - Counter2 + x) < 212 Then
                                If NameArray(EditorCount - Counter2 + x) = 255 Then MsgBox("Problem")
                                CharacterHolder = CharacterHolder & FF7CharacterReplace(NameArray(EditorCount - Counter2 + x))
                            Else
                                ' Within the copied run, a control code is skipped, but a 255 ends
                                ' the copy early.
                                If NameArray(EditorCount - Counter2 + x) = 255 Then Exit For
                            End If
                        Next
                    Case 248
                        CharacterHolder = CharacterHolder & "{BOX:"
                        ' The byte after 248 is the box argument. Only the value 2 is named, and
                        ' both bytes are consumed.
                        Select Case NameArray(EditorCount + 1)
                            Case 2 : CharacterHolder = CharacterHolder & "RED"
                        End Select
                        CharacterHolder = CharacterHolder & "}"
                        EditorCount = EditorCount + 1
                    Case 179
                        CharacterHolder = CharacterHolder & "“"
                    Case 178
                        CharacterHolder = CharacterHolder & "”"
                    Case Is > 223
                        CharacterHolder = CharacterHolder & "{VAR:"
                        Select Case NameArray(EditorCount)
                            Case 234
                                CharacterHolder = CharacterHolder & "CharacterName"
                            Case 235
                                CharacterHolder = CharacterHolder & "ItemName"
                            Case 236
                                CharacterHolder = CharacterHolder & "Number"
                            Case 237
                                CharacterHolder = CharacterHolder & "TargetName"
                            Case 238
                                CharacterHolder = CharacterHolder & "AttackName"
                            Case 239
                                CharacterHolder = CharacterHolder & "TargetLetter"
                            Case 240
                                CharacterHolder = CharacterHolder & "ElementName"
                            ' Variable codes without a name are written as their number, such as
                            ' {VAR:241}.
                            Case Else
                                CharacterHolder = CharacterHolder & NameArray(EditorCount)
                        End Select
                        CharacterHolder = CharacterHolder & "}"
                        ' With the loop's own step, a variable code and the two bytes after it are
                        ' consumed. Other codes from 212 to 223 move on by one byte only.
                        EditorCount += 2
                End Select
            End If
            EditorCount = EditorCount + 1
        Loop
        FF7Names = CharacterHolder

    End Function
    Private Function FF7CharacterNames(ByVal NameArray(,) As Byte, ByVal NameIndex As Byte) As String
        Dim CharacterHolder As String, CharCount As Byte

        CharacterHolder = ""
        ' Reads a name from columns 16 to 28 of the NameIndex row, so a name is at most 13
        ' characters. It stops early at a 255.
        For CharCount = 16 To 28
            If NameArray(NameIndex, CharCount) = 255 Then Exit For
            CharacterHolder = CharacterHolder & FF7CharacterReplace(NameArray(NameIndex, CharCount))
        Next
        FF7CharacterNames = CharacterHolder
    End Function
End Class
