' Converts between strings stored as single-byte codes and readable .NET text, plus two helpers
' that strip spaces from a string and regroup it in pairs. The three decoders (FF7Names,
' FF7BattleScript, FF7CharacterNames) walk byte arrays until a 255 byte and send each ordinary
' code below 212 through FF7CharacterReplace, while FF7CharacterSet maps a single character back
' to its code. Both per-character functions share one rule: when FF7ReplaceChars has an entry at
' index 0, that array is the lookup, and otherwise a built-in table is used. Codes 212 and above
' are control codes that the decoders render as brace-wrapped tags or skip.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new string from Obj2.ToString() with every space character dropped, one character
    ''' at a time, so "01 A2 FF" becomes "01A2FF"; other whitespace such as tabs is kept.
    ''' </summary>
    Private Function nospaces(ByVal Obj2 As Object) As String
        Dim temp As String = ""
        Dim D As UInt16
        For D = 0 To Obj2.ToString.Length - 1
            ' The empty Then branch is how spaces are skipped; only the Else branch appends.
            If Obj2.ToString.Chars(D) = " " Then
            Else
                temp = temp & Obj2.ToString.Chars(D)
            End If
        Next
        Return temp
    End Function
    ''' <summary>
    ''' Puts a space before every even index from 2 on, splitting the text into two-character
    ''' groups: tracing "A1B2C3" gives "A", "A1", "A1 B", "A1 B2", "A1 B2 C", "A1 B2 C3". Together
    ''' with nospaces it can strip and then restore pair spacing.
    ''' </summary>
    Private Function addspaces(ByVal nospace As String) As String
        Dim temp As String = ""
        ' Reads index 0 before the loop, so the input needs at least one character; a
        ' one-character string is returned unchanged because the loop body never runs.
        temp = nospace.Chars(0)
        For b As UInt16 = 1 To nospace.Length - 1
            If b Mod 2 = 0 Then
                temp = temp & " "
            End If
            temp = temp & nospace.Chars(b)
        Next
        Return temp
    End Function

    ''' <summary>
    ''' Decodes entry NameIndex of a block that starts with a table of two-byte little-endian
    ''' offsets into the same array, followed by the 255-terminated text. Ordinary codes go through
    ''' FF7CharacterReplace. Colour, variable and copy-back control codes become "{...}" tags or
    ''' repeated text, and each branch moves i past the argument bytes it consumes.
    ''' </summary>
    Private Function FF7Names(ByVal NameArray() As Byte, ByVal NameIndex As Byte) As String
        Dim c, j As Byte
        ' Low byte first: for NameIndex 3 it reads bytes 7 and 6, so if byte 7 is 1 and byte 6 is
        ' 32 the text starts at offset 1*256+32 = 288.
        Dim i As UInt16 = NameArray(NameIndex * 2 + 1) * 256 + NameArray(NameIndex * 2)
        Dim NameReturn As String = ""
        ' Byte 255 ends the entry, and the loop tests it before handling any code, so 255 is never
        ' emitted. An entry with no 255 before the end of the array runs past the array.
        Do Until NameArray(i) = 255
            ' Codes 0 to 211 are plain characters.
            If NameArray(i) < 212 Then
                NameReturn &= FF7CharacterReplace(NameArray(i))
            ElseIf NameArray(i) = 254 Then
                ' Code 254 takes one argument byte. Values 210 to 219 become a colour tag, and any
                ' other value adds nothing but is still consumed by the i += 1 below.
                Select Case NameArray(i + 1)
                    Case 210                        'default
                        NameReturn &= "{Color:Gray}"
                    Case 211                        'blue
                        NameReturn &= "{Color:Blue}"
                    Case 212                        'red
                        NameReturn &= "{Color:Red}"
                    Case 213                        'purple
                        NameReturn &= "{Color:Purple}"
                    Case 214                        'green
                        NameReturn &= "{Color:Green}"
                    Case 215                        'cyan
                        NameReturn &= "{Color:Cyan}"
                    Case 216                        'yellow
                        NameReturn &= "{Color:Yellow}"
                    Case 217                        'white
                        NameReturn &= "{Color:White}"
                    Case 218                        'flash
                        NameReturn &= "{Color:Flash}"
                    Case 219                        'rainbow
                        NameReturn &= "{Color:Rainbow}"
                End Select
                i += 1
            ElseIf NameArray(i) = 249 Then
                ' Code 249 copies earlier text. The argument byte packs a backward distance in its
                ' low six bits and a length in its top two bits, and the copy is read relative to
                ' this argument byte's position.
                i += 1
                ' Val("&H3F") is 63, so this keeps the low six bits and adds 2. Example: argument
                ' 69 (0x45) gives 5 + 2 = 7.
                j = (NameArray(i) And Val("&H3F")) + 2
                ' The top two bits select one of four lengths, 4, 6, 8 or 10. For argument 69, 69
                ' >> 6 = 1, so c = 1*2 + 4 = 6, and six bytes are copied starting seven bytes
                ' before the argument.
                c = (NameArray(i) >> 6) * 2 + 4
                For Z As Byte = 0 To c - 1
                    ' Inside the copied span, control codes 212 to 254 are skipped and a 255 stops
                    ' the copy early, so only plain characters are repeated.
                    If NameArray(i - j + Z) >= 212 Then
                        If NameArray(i - j + Z) = 255 Then
                            Exit For
                        End If
                        Continue For
                    End If

                    If NameArray(i - j + Z) = 255 Then
                        MsgBox("Problem")
                    End If
                    NameReturn &= FF7CharacterReplace(NameArray(i - j + Z))
                Next
            Else
                ' This branch covers every code from 212 to 253 except 249 and 254. Codes 212 to
                ' 223 match neither Case, so they add nothing and consume one byte.
                Select Case NameArray(i)
                    ' Code 248 is listed before the "> 223" case, so it is caught here: it drops
                    ' one argument byte and adds no text.
                    Case 248 'mini glow...
                        i += 1
                    ' Codes 224 to 253, other than 248 and 249, become "{VAR:...}" with a name for
                    ' 234 to 240 and the decimal code otherwise, e.g. 250 gives "{VAR:250}".
                    Case Is > 223
                        NameReturn &= "{VAR:"
                        Select Case NameArray(i)
                            Case 234
                                NameReturn &= "CharacterName"
                            Case 235
                                NameReturn &= "ItemName"
                            Case 236
                                NameReturn &= "Number"
                            Case 237
                                NameReturn &= "TargetName"
                            Case 238
                                NameReturn &= "AttackName"
                            Case 239
                                NameReturn &= "TargetLetter"
                            Case 240
                                NameReturn &= "ElementName"
                            Case Else
                                NameReturn &= NameArray(i)
                        End Select
                        NameReturn &= "}"
                        ' Each variable code is followed by two argument bytes, which are skipped
                        ' rather than shown. With the shared i += 1 below, the variable takes
                        ' three bytes in all.
                        i += 2
                End Select
            End If
            ' Shared step past the current code; the branches above added only the extra argument
            ' bytes.
            i += 1
        Loop
        Return NameReturn
    End Function
    ''' <summary>
    ''' Decodes one 255-terminated string starting at StartPlace. Because StartPlace is ByRef, the
    ''' caller gets it back pointing at the terminating 255 and can continue from there. Unlike
    ''' FF7Names, every code of 212 and above is kept as a raw hex tag, so nothing is dropped.
    ''' </summary>
    Private Function FF7BattleScript(ByVal NameArray() As Byte, ByRef StartPlace As UInt16) As String
        Dim CharacterHolder As String = ""
        While NameArray(StartPlace) <> 255
            If NameArray(StartPlace) < 212 Then
                CharacterHolder &= FF7CharacterReplace(NameArray(StartPlace))
            Else
                ' Every non-character code gets an opening brace here and the closing brace after
                ' the Select, so the tag is always balanced.
                CharacterHolder &= "{"
                Select Case NameArray(StartPlace)
                    Case 234 'name replacement
                        Dim TypeOfName As Byte = NameArray(StartPlace + 2)
                        ' Code 234 is written as "EA" followed by Form1.Lead0Hex of its two
                        ' argument bytes at width 2 and an "h", all inside one tag. For example,
                        ' bytes 234, 1, 2 make a single tag rather than three.
                        CharacterHolder &= Hex(NameArray(StartPlace)) & Form1.Lead0Hex(NameArray(StartPlace + 1), 2) & Form1.Lead0Hex(NameArray(StartPlace + 2), 2) & "h"
                        ' Skips the two argument bytes already written, so they are not decoded
                        ' again as characters; the shared increment below moves past the 234
                        ' itself.
                        StartPlace += 2
                    Case Else
                        ' Any other control code becomes a one-byte tag of its Lead0Hex form and
                        ' "h", and it consumes no argument bytes.
                        CharacterHolder &= Form1.Lead0Hex(NameArray(StartPlace), 2) & "h"
                End Select
                CharacterHolder &= "}"
            End If
            ' At the 255 the While test fails before this increment, which is why the caller's
            ' StartPlace ends up on the terminator.
            StartPlace += 1
        End While
        Return CharacterHolder
    End Function
    ''' <summary>
    ''' Reads a name stored at a fixed place in row NameIndex of a two-dimensional byte array rather
    ''' than through an offset table.
    ''' </summary>
    Private Function FF7CharacterNames(ByVal NameArray(,) As Byte, ByVal NameIndex As Byte) As String
        Dim CharacterHolder As String = ""
        ' Columns 16 to 28 inclusive give at most 13 characters. A 255 ends the name sooner, and a
        ' name that fills all 13 bytes needs no terminator.
        For CI As Byte = 16 To 28
            If NameArray(NameIndex, CI) = 255 Then Exit For
            CharacterHolder &= FF7CharacterReplace(NameArray(NameIndex, CI))
        Next
        Return CharacterHolder
    End Function


    ''' <summary>
    ''' Turns one code into text. FF7ReplaceChars, when its index 0 is set, is indexed directly by
    ''' the code; otherwise the built-in table below is used. FF7CharacterSet performs the reverse
    ''' mapping.
    ''' </summary>
    Private Function FF7CharacterReplace(ByVal CharacterCode As Byte) As String
        ' The whole array is trusted once element 0 is present, so it needs an entry for every
        ' code that can reach this function, up to 255.
        If FF7ReplaceChars(0) IsNot Nothing Then
            Return FF7ReplaceChars(CharacterCode)
        Else
            Dim CharacterHolder As String = ""

            ' Codes 0 to 95 are ASCII shifted down by 32. For example, 33 gives Chr(65) = "A" and
            ' 0 gives a space.
            If CharacterCode < 96 Then
                CharacterHolder = Chr(CharacterCode + 32)
            Else
                ' Hex returns uppercase digits with no padding. Codes here are at least 96, so the
                ' result always has two digits and matches these case labels.
                Select Case Hex(CharacterCode)
                    Case "60"
                        CharacterHolder = "Ä"
                    Case "61"
                        CharacterHolder = "Á"
                    Case "62"
                        CharacterHolder = "Ç"
                    Case "63"
                        CharacterHolder = "É"
                    Case "64"
                        CharacterHolder = "Ñ"
                    Case "65"
                        CharacterHolder = "Ö"
                    Case "66"
                        CharacterHolder = "Ü"
                    Case "67"
                        CharacterHolder = "á"
                    Case "68"
                        CharacterHolder = "à"
                    Case "69"
                        CharacterHolder = "â"
                    Case "6A"
                        CharacterHolder = "ä"
                    Case "6B"
                        CharacterHolder = "ã"
                    Case "6C"
                        CharacterHolder = "å"
                    Case "6D"
                        CharacterHolder = "ç"
                    Case "6E"
                        CharacterHolder = "é"
                    Case "6F"
                        CharacterHolder = "è"
                    Case "70"
                        CharacterHolder = "ê"
                    Case "71"
                        CharacterHolder = "ë"
                    Case "72"
                        CharacterHolder = "í"
                    Case "73"
                        CharacterHolder = "ì"
                    Case "74"
                        CharacterHolder = "î"
                    Case "75"
                        CharacterHolder = "ï"
                    Case "76"
                        CharacterHolder = "ñ"
                    Case "77"
                        CharacterHolder = "ó"
                    Case "78"
                        CharacterHolder = "ò"
                    Case "79"
                        CharacterHolder = "ô"
                    Case "7A"
                        CharacterHolder = "ö"
                    Case "7B"
                        CharacterHolder = "õ"
                    Case "7C"
                        CharacterHolder = "ú"
                    Case "7D"
                        CharacterHolder = "ù"
                    Case "7E"
                        CharacterHolder = "û"
                    Case "7F"
                        CharacterHolder = "ü"
                    Case "80"
                        CharacterHolder = "Ð"
                    Case "81"
                        CharacterHolder = "°"
                    Case "82"
                        CharacterHolder = "¢"
                    Case "83"
                        CharacterHolder = "£"
                    Case "84"
                        CharacterHolder = "Ù"
                    Case "85"
                        CharacterHolder = "Û"
                    Case "86"
                        CharacterHolder = "¶"
                    Case "87"
                        CharacterHolder = "ß"
                    Case "88"
                        CharacterHolder = "®"
                    Case "89"
                        CharacterHolder = "©"
                    Case "8A"
                        CharacterHolder = "™"
                    Case "8B"
                        CharacterHolder = "´"
                    Case "8C"
                        CharacterHolder = "¨"
                    Case "8D"
                        CharacterHolder = "≠"
                    Case "8E"
                        CharacterHolder = "Æ"
                    Case "8F"
                        CharacterHolder = "Ø"
                    Case "90"
                        CharacterHolder = "∞"
                    Case "91"
                        CharacterHolder = "±"
                    Case "92"
                        CharacterHolder = "≤"
                    Case "93"
                        CharacterHolder = "≥"
                    Case "94"
                        CharacterHolder = "¥"
                    Case "95"
                        CharacterHolder = "µ"
                    Case "96"
                        CharacterHolder = "∂"
                    Case "97"
                        CharacterHolder = "Σ"
                    Case "98"
                        CharacterHolder = "Π"
                    Case "99"
                        CharacterHolder = "π"
                    Case "9A"
                        CharacterHolder = "⌡"
                    Case "9B"
                        CharacterHolder = "ª"
                    Case "9C"
                        CharacterHolder = "º"
                    Case "9D"
                        CharacterHolder = "Ω"
                    Case "9E"
                        CharacterHolder = "æ"
                    Case "9F"
                        CharacterHolder = "ø"
                    Case "A0"
                        CharacterHolder = "¿"
                    Case "A1"
                        CharacterHolder = "¡"
                    Case "A2"
                        CharacterHolder = "¬"
                    Case "A3"
                        CharacterHolder = "√"
                    Case "A4"
                        CharacterHolder = "ƒ"
                    Case "A5"
                        CharacterHolder = "≈"
                    Case "A6"
                        CharacterHolder = "∆"
                    Case "A7"
                        CharacterHolder = "«"
                    Case "A8"
                        CharacterHolder = "»"
                    Case "A9"
                        CharacterHolder = "…"
                    Case "AA"
                        CharacterHolder = "À"
                    Case "AB"
                        CharacterHolder = "Ã"
                    Case "AC"
                        CharacterHolder = "Õ"
                    Case "AD"
                        CharacterHolder = "Œ"
                    Case "AE"
                        CharacterHolder = "œ"
                    Case "AF"
                        ' Code 0xAF maps to an empty string, so it disappears from decoded text,
                        ' and FF7CharacterSet has no case that produces 175.
                        CharacterHolder = ""
                    Case "B0"
                        CharacterHolder = "–"
                    Case "B1"
                        CharacterHolder = "—"
                    Case "B2"
                        ' Chr with 147 and 148 goes through the system's ANSI code page, so the
                        ' characters produced depend on that setting. FF7CharacterSet compares
                        ' against the same Chr values, so the two functions stay in step on one
                        ' machine.
                        CharacterHolder = Chr(147)
                    Case "B3"
                        CharacterHolder = Chr(148)
                    Case "B4"
                        CharacterHolder = "‘"
                    Case "B5"
                        CharacterHolder = "’"
                    Case "B6"
                        CharacterHolder = "÷"
                    Case "B7"
                        CharacterHolder = "◊"
                    Case "B8"
                        CharacterHolder = "ÿ"
                    Case "B9"
                        CharacterHolder = "Ÿ"
                    Case "BA"
                        CharacterHolder = "⁄"
                    Case "BB"
                        CharacterHolder = "¤"
                    Case "BC"
                        CharacterHolder = "‹"
                    Case "BD"
                        CharacterHolder = "›"
                    Case "BE"
                        CharacterHolder = "ﬁ"
                    Case "BF"
                        CharacterHolder = "ﬂ"
                    Case "C0"
                        CharacterHolder = "■"
                    Case "C1"
                        CharacterHolder = "▪"
                    Case "C2"
                        CharacterHolder = "‚"
                    Case "C3"
                        CharacterHolder = "„"
                    Case "C4"
                        CharacterHolder = "‰"
                    Case "C5"
                        CharacterHolder = "Â"
                    Case "C6"
                        CharacterHolder = "Ê"
                    Case "C7"
                        CharacterHolder = "Á"
                    Case "C8"
                        CharacterHolder = "Ë"
                    Case "C9"
                        CharacterHolder = "È"
                    Case "CA"
                        CharacterHolder = "í"
                    Case "CB"
                        CharacterHolder = "î"
                    Case "CC"
                        CharacterHolder = "ï"
                    Case "CD"
                        CharacterHolder = "ì"
                    Case "CE"
                        CharacterHolder = "Ó"
                    Case "CF"
                        CharacterHolder = "Ô"
                    Case "D0"
                        CharacterHolder = " "
                    Case "D1"
                        CharacterHolder = "Ò"
                    Case "D2"
                        CharacterHolder = "Ù"
                    Case "D3"
                        CharacterHolder = "Û"
                    Case "E1"
                        CharacterHolder = vbTab
                    Case "E2"
                        CharacterHolder = ","
                    Case Else
                        ' Codes with no entry, such as 0xD4 to 0xE0 and 0xE3 upward, come out as
                        ' their hex in braces, e.g. 230 gives "{E6}", so unknown bytes stay
                        ' visible.
                        CharacterHolder = "{" & Hex(CharacterCode) & "}"
                End Select
            End If
            Return CharacterHolder
        End If
    End Function

    ''' <summary>
    ''' Maps one character back to its code, the reverse of FF7CharacterReplace. With
    ''' FF7ReplaceChars set, it searches that array; otherwise it uses the Select below.
    ''' </summary>
    Private Function FF7CharacterSet(ByVal character As Char) As Byte
        Dim CharacterReturn As Byte
        If FF7ReplaceChars(0) IsNot Nothing Then
            ' Linear search, so when the array holds the same text at two codes, the lower code is
            ' returned.
            For D As Byte = 0 To 255
                If character = FF7ReplaceChars(D) Then Return D
                ' A Byte counter cannot step past 255. Leaving the loop at 255, before Next
                ' increments, prevents an overflow at the end of the loop.
                If D = 255 Then
                    Exit For
                End If
            Next
            ' Reached only when no table entry matches; it falls back to the low eight bits of the
            ' character's ANSI code.
            Return Asc(character) And 255

        Else

            ' Select Case takes the first matching Case. Characters listed twice here (Á, Ù, Û, í,
            ' î, ï, ì) always get the earlier, lower code, so the later duplicates such as 199,
            ' 202 to 205, 210 and 211 are never produced by this path.
            Select Case character
                Case "Ä"
                    CharacterReturn = 96
                Case "Á"
                    CharacterReturn = 97
                Case "Ç"
                    CharacterReturn = 98
                Case "É"
                    CharacterReturn = 99
                Case "Ñ"
                    CharacterReturn = 100
                Case "Ö"
                    CharacterReturn = 101
                Case "Ü"
                    CharacterReturn = 102
                Case "á"
                    CharacterReturn = 103
                Case "à"
                    CharacterReturn = 104
                Case "â"
                    CharacterReturn = 105
                Case "ä"
                    CharacterReturn = 106
                Case "ã"
                    CharacterReturn = 107
                Case "å"
                    CharacterReturn = 108
                Case "ç"
                    CharacterReturn = 109
                Case "é"
                    CharacterReturn = 110
                Case "è"
                    CharacterReturn = 111
                Case "ê"
                    CharacterReturn = 112
                Case "ë"
                    CharacterReturn = 113
                Case "í"
                    CharacterReturn = 114
                Case "ì"
                    CharacterReturn = 115
                Case "î"
                    CharacterReturn = 116
                Case "ï"
                    CharacterReturn = 117
                Case "ñ"
                    CharacterReturn = 118
                Case "ó"
                    CharacterReturn = 119
                Case "ò"
                    CharacterReturn = 120
                Case "ô"
                    CharacterReturn = 121
                Case "ö"
                    CharacterReturn = 122
                Case "õ"
                    CharacterReturn = 123
                Case "ú"
                    CharacterReturn = 124
                Case "ù"
                    CharacterReturn = 125
                Case "û"
                    CharacterReturn = 126
                Case "ü"
                    CharacterReturn = 127
                Case "Ð"
                    CharacterReturn = 128
                Case "°"
                    CharacterReturn = 129
                Case "¢"
                    CharacterReturn = 130
                Case "£"
                    CharacterReturn = 131
                Case "Ù"
                    CharacterReturn = 132
                Case "Û"
                    CharacterReturn = 133
                Case "¶"
                    CharacterReturn = 134
                Case "ß"
                    CharacterReturn = 135
                Case "®"
                    CharacterReturn = 136
                Case "©"
                    CharacterReturn = 137
                Case "™"
                    CharacterReturn = 138
                Case "´"
                    CharacterReturn = 139
                Case "¨"
                    CharacterReturn = 140
                Case "≠"
                    CharacterReturn = 141
                Case "Æ"
                    CharacterReturn = 142
                Case "Ø"
                    CharacterReturn = 143
                Case "∞"
                    CharacterReturn = 144
                Case "±"
                    CharacterReturn = 145
                Case "≤"
                    CharacterReturn = 146
                Case "≥"
                    CharacterReturn = 147
                Case "¥"
                    CharacterReturn = 148
                Case "µ"
                    CharacterReturn = 149
                Case "∂"
                    CharacterReturn = 150
                Case "Σ"
                    CharacterReturn = 151
                Case "Π"
                    CharacterReturn = 152
                Case "π"
                    CharacterReturn = 153
                Case "⌡"
                    CharacterReturn = 154
                Case "ª"
                    CharacterReturn = 155
                Case "º"
                    CharacterReturn = 156
                Case "Ω"
                    CharacterReturn = 157
                Case "æ"
                    CharacterReturn = 158
                Case "ø"
                    CharacterReturn = 159
                Case "¿"
                    CharacterReturn = 160
                Case "¡"
                    CharacterReturn = 161
                Case "¬"
                    CharacterReturn = 162
                Case "√"
                    CharacterReturn = 163
                Case "ƒ"
                    CharacterReturn = 164
                Case "≈"
                    CharacterReturn = 165
                Case "∆"
                    CharacterReturn = 166
                Case "«"
                    CharacterReturn = 167
                Case "»"
                    CharacterReturn = 168
                Case "…"
                    CharacterReturn = 169
                Case "À"
                    CharacterReturn = 170
                Case "Ã"
                    CharacterReturn = 171
                Case "Õ"
                    CharacterReturn = 172
                Case "Œ"
                    CharacterReturn = 173
                Case "œ"
                    CharacterReturn = 174
                Case "–"
                    ' No case returns 175 or 208, so the empty and space-like entries for 0xAF and
                    ' 0xD0 do not round-trip; a plain space falls to Case Else.
                    CharacterReturn = 176

                Case "—"
                    CharacterReturn = 177

                Case Chr(147)
                    CharacterReturn = 178

                Case Chr(148)
                    CharacterReturn = 179

                Case "‘"
                    CharacterReturn = 180

                Case "’"
                    CharacterReturn = 181

                Case "÷"
                    CharacterReturn = 182

                Case "◊"
                    CharacterReturn = 183

                Case "ÿ"
                    CharacterReturn = 184

                Case "Ÿ"
                    CharacterReturn = 185

                Case "⁄"
                    CharacterReturn = 186

                Case "¤"
                    CharacterReturn = 187

                Case "‹"
                    CharacterReturn = 188

                Case "›"
                    CharacterReturn = 189

                Case "ﬁ"
                    CharacterReturn = 190

                Case "ﬂ"
                    CharacterReturn = 191

                Case "■"
                    CharacterReturn = 192

                Case "▪"
                    CharacterReturn = 193

                Case "‚"
                    CharacterReturn = 194

                Case "„"
                    CharacterReturn = 195

                Case "‰"
                    CharacterReturn = 196

                Case "Â"
                    CharacterReturn = 197

                Case "Ê"
                    CharacterReturn = 198

                Case "Á"
                    CharacterReturn = 199

                Case "Ë"
                    CharacterReturn = 200

                Case "È"
                    CharacterReturn = 201

                Case "í"
                    CharacterReturn = 202

                Case "î"
                    CharacterReturn = 203

                Case "ï"
                    CharacterReturn = 204

                Case "ì"
                    CharacterReturn = 205

                Case "Ó"
                    CharacterReturn = 206

                Case "Ô"
                    CharacterReturn = 207

                Case "Ò"
                    CharacterReturn = 209

                Case "Ù"
                    CharacterReturn = 210

                Case "Û"
                    CharacterReturn = 211

                ' Tab goes back to 225 (0xE1), matching FF7CharacterReplace. The comma mapped from
                ' 0xE2 is not listed, so "," takes the ASCII path below and becomes 12.
                Case vbTab
                    CharacterReturn = 225

                Case Else
                    ' Printable ASCII from 32 to 127 reverses the shift by 32 in
                    ' FF7CharacterReplace: "A" (65) gives 33, and a space gives 0.
                    If character > Chr(31) AndAlso character < Chr(128) Then
                        ' Anything not listed and outside 32 to 127, such as control characters
                        ' below 32, is returned as its own Asc value, unshifted.
                        CharacterReturn = Asc(character) - 32
                    Else : CharacterReturn = Asc(character)
                    End If

            End Select

            ' Single exit for the built-in path; the FF7ReplaceChars path returns from inside its
            ' own branch.
            Return CharacterReturn
        End If
    End Function

End Class
