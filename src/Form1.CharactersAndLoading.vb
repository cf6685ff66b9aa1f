' Converts single bytes of a one-byte text encoding to and from Unicode characters, and loads the
' file at SCENELOC into per-entry compressed byte arrays whose names then fill the SceneName list.
' Load_Attack splits the file into 8192-byte blocks, cuts each block into entries using a small
' offset table at the block's start, stores them in CompressedScenes, and records the first entry
' number of each block in kernelblock. Load_Scene_Names must run after it, because it reads
' CompressedScenes: it decompresses each entry with GUnZip into the shared SceneFile buffer, reads
' three names through FF7Names, and keeps them in CharacterNames. FF7CharacterReplace and
' FF7CharacterSet are the decoding and encoding directions of the same character table.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Decodes one byte. Codes below 96 are an offset into ASCII, and higher codes are matched one
    ''' by one against their two-digit hex text; every If is tested, and the last match would win,
    ''' but each hex string appears only once.
    ''' </summary>
    Private Function FF7CharacterReplace(ByVal CharacterCode As Byte) As Char
        Dim CodeAsString As String
        ' Example: code 33 gives Chr(65), "A"; code 0 gives Chr(32), a space. The largest code on
        ' this path, 95, gives Chr(127).
        If CharacterCode < 96 Then
            FF7CharacterReplace = Chr(CharacterCode + 32)
        Else
            ' For 96 through 255, Hex always yields two uppercase digits, which is the form the
            ' comparisons below use. A code that none of them match, such as D4 through E0 or
            ' anything above E2, leaves the result unassigned, so the function returns the default
            ' Char, Chr(0).
            CodeAsString = Hex(CharacterCode)
            If CodeAsString = "60" Then FF7CharacterReplace = "Ä"
            If CodeAsString = "61" Then FF7CharacterReplace = "Á"
            If CodeAsString = "62" Then FF7CharacterReplace = "Ç"
            If CodeAsString = "63" Then FF7CharacterReplace = "É"
            If CodeAsString = "64" Then FF7CharacterReplace = "Ñ"
            If CodeAsString = "65" Then FF7CharacterReplace = "Ö"
            If CodeAsString = "66" Then FF7CharacterReplace = "Ü"
            If CodeAsString = "67" Then FF7CharacterReplace = "á"
            If CodeAsString = "68" Then FF7CharacterReplace = "à"
            If CodeAsString = "69" Then FF7CharacterReplace = "â"
            If CodeAsString = "6A" Then FF7CharacterReplace = "ä"
            If CodeAsString = "6B" Then FF7CharacterReplace = "ã"
            If CodeAsString = "6C" Then FF7CharacterReplace = "å"
            If CodeAsString = "6D" Then FF7CharacterReplace = "ç"
            If CodeAsString = "6E" Then FF7CharacterReplace = "é"
            If CodeAsString = "6F" Then FF7CharacterReplace = "è"
            If CodeAsString = "70" Then FF7CharacterReplace = "ê"
            If CodeAsString = "71" Then FF7CharacterReplace = "ë"
            If CodeAsString = "72" Then FF7CharacterReplace = "í"
            If CodeAsString = "73" Then FF7CharacterReplace = "ì"
            If CodeAsString = "74" Then FF7CharacterReplace = "î"
            If CodeAsString = "75" Then FF7CharacterReplace = "ï"
            If CodeAsString = "76" Then FF7CharacterReplace = "ñ"
            If CodeAsString = "77" Then FF7CharacterReplace = "ó"
            If CodeAsString = "78" Then FF7CharacterReplace = "ò"
            If CodeAsString = "79" Then FF7CharacterReplace = "ô"
            If CodeAsString = "7A" Then FF7CharacterReplace = "ö"
            If CodeAsString = "7B" Then FF7CharacterReplace = "õ"
            If CodeAsString = "7C" Then FF7CharacterReplace = "ú"
            If CodeAsString = "7D" Then FF7CharacterReplace = "ù"
            If CodeAsString = "7E" Then FF7CharacterReplace = "û"
            If CodeAsString = "7F" Then FF7CharacterReplace = "ü"
            If CodeAsString = "80" Then FF7CharacterReplace = "Ð"
            If CodeAsString = "81" Then FF7CharacterReplace = "°"
            If CodeAsString = "82" Then FF7CharacterReplace = "¢"
            If CodeAsString = "83" Then FF7CharacterReplace = "£"
            If CodeAsString = "84" Then FF7CharacterReplace = "Ù"
            If CodeAsString = "85" Then FF7CharacterReplace = "Û"
            If CodeAsString = "86" Then FF7CharacterReplace = "¶"
            If CodeAsString = "87" Then FF7CharacterReplace = "ß"
            If CodeAsString = "88" Then FF7CharacterReplace = "®"
            If CodeAsString = "89" Then FF7CharacterReplace = "©"
            If CodeAsString = "8A" Then FF7CharacterReplace = "™"
            If CodeAsString = "8B" Then FF7CharacterReplace = "´"
            If CodeAsString = "8C" Then FF7CharacterReplace = "¨"
            If CodeAsString = "8D" Then FF7CharacterReplace = "≠"
            If CodeAsString = "8E" Then FF7CharacterReplace = "Æ"
            If CodeAsString = "8F" Then FF7CharacterReplace = "Ø"
            If CodeAsString = "90" Then FF7CharacterReplace = "∞"
            If CodeAsString = "91" Then FF7CharacterReplace = "±"
            If CodeAsString = "92" Then FF7CharacterReplace = "≤"
            If CodeAsString = "93" Then FF7CharacterReplace = "≥"
            If CodeAsString = "94" Then FF7CharacterReplace = "¥"
            If CodeAsString = "95" Then FF7CharacterReplace = "µ"
            If CodeAsString = "96" Then FF7CharacterReplace = "∂"
            If CodeAsString = "97" Then FF7CharacterReplace = "Σ"
            If CodeAsString = "98" Then FF7CharacterReplace = "Π"
            If CodeAsString = "99" Then FF7CharacterReplace = "π"
            If CodeAsString = "9A" Then FF7CharacterReplace = "⌡"
            If CodeAsString = "9B" Then FF7CharacterReplace = "ª"
            If CodeAsString = "9C" Then FF7CharacterReplace = "º"
            If CodeAsString = "9D" Then FF7CharacterReplace = "Ω"
            If CodeAsString = "9E" Then FF7CharacterReplace = "æ"
            If CodeAsString = "9F" Then FF7CharacterReplace = "ø"
            If CodeAsString = "A0" Then FF7CharacterReplace = "¿"
            If CodeAsString = "A1" Then FF7CharacterReplace = "¡"
            If CodeAsString = "A2" Then FF7CharacterReplace = "¬"
            If CodeAsString = "A3" Then FF7CharacterReplace = "√"
            If CodeAsString = "A4" Then FF7CharacterReplace = "ƒ"
            If CodeAsString = "A5" Then FF7CharacterReplace = "≈"
            If CodeAsString = "A6" Then FF7CharacterReplace = "∆"
            If CodeAsString = "A7" Then FF7CharacterReplace = "«"
            If CodeAsString = "A8" Then FF7CharacterReplace = "»"
            If CodeAsString = "A9" Then FF7CharacterReplace = "…"
            If CodeAsString = "AA" Then FF7CharacterReplace = "À"
            If CodeAsString = "AB" Then FF7CharacterReplace = "Ã"
            If CodeAsString = "AC" Then FF7CharacterReplace = "Õ"
            If CodeAsString = "AD" Then FF7CharacterReplace = "Œ"
            If CodeAsString = "AE" Then FF7CharacterReplace = "œ"
            ' AF also decodes to Chr(0), so it cannot be told apart from an unmapped code in the
            ' result.
            If CodeAsString = "AF" Then FF7CharacterReplace = vbNullChar
            If CodeAsString = "B0" Then FF7CharacterReplace = "–"
            If CodeAsString = "B1" Then FF7CharacterReplace = "—"
            ' Chr(147) and Chr(148) take their character from the current ANSI code page.
            ' FF7CharacterSet uses the same expressions, so the pair stays consistent on any
            ' single machine.
            If CodeAsString = "B2" Then FF7CharacterReplace = Chr(147)
            If CodeAsString = "B3" Then FF7CharacterReplace = Chr(148)
            If CodeAsString = "B4" Then FF7CharacterReplace = "‘"
            If CodeAsString = "B5" Then FF7CharacterReplace = "’"
            If CodeAsString = "B6" Then FF7CharacterReplace = "÷"
            If CodeAsString = "B7" Then FF7CharacterReplace = "◊"
            If CodeAsString = "B8" Then FF7CharacterReplace = "ÿ"
            If CodeAsString = "B9" Then FF7CharacterReplace = "Ÿ"
            If CodeAsString = "BA" Then FF7CharacterReplace = "⁄"
            If CodeAsString = "BB" Then FF7CharacterReplace = "¤"
            If CodeAsString = "BC" Then FF7CharacterReplace = "‹"
            If CodeAsString = "BD" Then FF7CharacterReplace = "›"
            If CodeAsString = "BE" Then FF7CharacterReplace = "ﬁ"
            If CodeAsString = "BF" Then FF7CharacterReplace = "ﬂ"
            If CodeAsString = "C0" Then FF7CharacterReplace = "■"
            If CodeAsString = "C1" Then FF7CharacterReplace = "▪"
            If CodeAsString = "C2" Then FF7CharacterReplace = "‚"
            If CodeAsString = "C3" Then FF7CharacterReplace = "„"
            If CodeAsString = "C4" Then FF7CharacterReplace = "‰"
            If CodeAsString = "C5" Then FF7CharacterReplace = "Â"
            If CodeAsString = "C6" Then FF7CharacterReplace = "Ê"
            ' "Á" is also produced by 61, and several codes up to CD repeat lowercase accented
            ' letters from the 60–7F range. When encoding, FF7CharacterSet matches the earlier
            ' case first, so such characters go back to the lower code.
            If CodeAsString = "C7" Then FF7CharacterReplace = "Á"
            If CodeAsString = "C8" Then FF7CharacterReplace = "Ë"
            If CodeAsString = "C9" Then FF7CharacterReplace = "È"
            If CodeAsString = "CA" Then FF7CharacterReplace = "í"
            If CodeAsString = "CB" Then FF7CharacterReplace = "î"
            If CodeAsString = "CC" Then FF7CharacterReplace = "ï"
            If CodeAsString = "CD" Then FF7CharacterReplace = "ì"
            If CodeAsString = "CE" Then FF7CharacterReplace = "Ó"
            If CodeAsString = "CF" Then FF7CharacterReplace = "Ô"
            ' D0 decodes to the literal shown here. FF7CharacterSet has no case for D0, so that
            ' character falls to its Case Else.
            If CodeAsString = "D0" Then FF7CharacterReplace = " "
            If CodeAsString = "D1" Then FF7CharacterReplace = "Ò"
            If CodeAsString = "D2" Then FF7CharacterReplace = "Ù"
            If CodeAsString = "D3" Then FF7CharacterReplace = "Û"
            ' E1 and E2 decode to a tab and a comma. On encoding, the tab maps back to 225, but
            ' the comma falls into the ASCII branch of FF7CharacterSet and becomes 12, not 226.
            If CodeAsString = "E1" Then FF7CharacterReplace = vbTab
            If CodeAsString = "E2" Then FF7CharacterReplace = ","
        End If
    End Function

    ''' <summary>
    ''' Encodes one character as the inverse of FF7CharacterReplace. The explicit cases cover 96
    ''' through 211 (skipping 175 and 208) plus the tab, and everything else is handled by the
    ''' arithmetic in Case Else.
    ''' </summary>
    Private Function FF7CharacterSet(ByVal character As Char) As Byte
        Select Case character
            ' Select Case stops at the first matching case, so the order of these cases decides
            ' which code wins for a character listed twice, as with "Á" at 97 and 199.
            Case "Ä"
                FF7CharacterSet = 96
            Case "Á"
                FF7CharacterSet = 97
            Case "Ç"
                FF7CharacterSet = 98
            Case "É"
                FF7CharacterSet = 99
            Case "Ñ"
                FF7CharacterSet = 100
            Case "Ö"
                FF7CharacterSet = 101
            Case "Ü"
                FF7CharacterSet = 102
            Case "á"
                FF7CharacterSet = 103
            Case "à"
                FF7CharacterSet = 104
            Case "â"
                FF7CharacterSet = 105
            Case "ä"
                FF7CharacterSet = 106
            Case "ã"
                FF7CharacterSet = 107
            Case "å"
                FF7CharacterSet = 108
            Case "ç"
                FF7CharacterSet = 109
            Case "é"
                FF7CharacterSet = 110
            Case "è"
                FF7CharacterSet = 111
            Case "ê"
                FF7CharacterSet = 112
            Case "ë"
                FF7CharacterSet = 113
            Case "í"
                FF7CharacterSet = 114
            Case "ì"
                FF7CharacterSet = 115
            Case "î"
                FF7CharacterSet = 116
            Case "ï"
                FF7CharacterSet = 117
            Case "ñ"
                FF7CharacterSet = 118
            Case "ó"
                FF7CharacterSet = 119
            Case "ò"
                FF7CharacterSet = 120
            Case "ô"
                FF7CharacterSet = 121
            Case "ö"
                FF7CharacterSet = 122
            Case "õ"
                FF7CharacterSet = 123
            Case "ú"
                FF7CharacterSet = 124
            Case "ù"
                FF7CharacterSet = 125
            Case "û"
                FF7CharacterSet = 126
            Case "ü"
                FF7CharacterSet = 127
            Case "Ð"
                FF7CharacterSet = 128
            Case "°"
                FF7CharacterSet = 129
            Case "¢"
                FF7CharacterSet = 130
            Case "£"
                FF7CharacterSet = 131
            Case "Ù"
                FF7CharacterSet = 132
            Case "Û"
                FF7CharacterSet = 133
            Case "¶"
                FF7CharacterSet = 134
            Case "ß"
                FF7CharacterSet = 135
            Case "®"
                FF7CharacterSet = 136
            Case "©"
                FF7CharacterSet = 137
            Case "™"
                FF7CharacterSet = 138
            Case "´"
                FF7CharacterSet = 139
            Case "¨"
                FF7CharacterSet = 140
            Case "≠"
                FF7CharacterSet = 141
            Case "Æ"
                FF7CharacterSet = 142
            Case "Ø"
                FF7CharacterSet = 143
            Case "∞"
                FF7CharacterSet = 144
            Case "±"
                FF7CharacterSet = 145
            Case "≤"
                FF7CharacterSet = 146
            Case "≥"
                FF7CharacterSet = 147
            Case "¥"
                FF7CharacterSet = 148
            Case "µ"
                FF7CharacterSet = 149
            Case "∂"
                FF7CharacterSet = 150
            Case "Σ"
                FF7CharacterSet = 151
            Case "Π"
                FF7CharacterSet = 152
            Case "π"
                FF7CharacterSet = 153
            Case "⌡"
                FF7CharacterSet = 154
            Case "ª"
                FF7CharacterSet = 155
            Case "º"
                FF7CharacterSet = 156
            Case "Ω"
                FF7CharacterSet = 157
            Case "æ"
                FF7CharacterSet = 158
            Case "ø"
                FF7CharacterSet = 159
            Case "¿"
                FF7CharacterSet = 160
            Case "¡"
                FF7CharacterSet = 161
            Case "¬"
                FF7CharacterSet = 162
            Case "√"
                FF7CharacterSet = 163
            Case "ƒ"
                FF7CharacterSet = 164
            Case "≈"
                FF7CharacterSet = 165
            Case "∆"
                FF7CharacterSet = 166
            Case "«"
                FF7CharacterSet = 167
            Case "»"
                FF7CharacterSet = 168
            Case "…"
                FF7CharacterSet = 169
            Case "À"
                FF7CharacterSet = 170
            Case "Ã"
                FF7CharacterSet = 171
            Case "Õ"
                FF7CharacterSet = 172
            Case "Œ"
                FF7CharacterSet = 173
            Case "œ"
                FF7CharacterSet = 174
            Case "–"
                FF7CharacterSet = 176
            Case "—"
                FF7CharacterSet = 177
            Case Chr(147)
                FF7CharacterSet = 178
            Case Chr(148)
                FF7CharacterSet = 179
            Case "‘"
                FF7CharacterSet = 180
            Case "’"
                FF7CharacterSet = 181
            Case "÷"
                FF7CharacterSet = 182
            Case "◊"
                FF7CharacterSet = 183
            Case "ÿ"
                FF7CharacterSet = 184
            Case "Ÿ"
                FF7CharacterSet = 185
            Case "⁄"
                FF7CharacterSet = 186
            Case "¤"
                FF7CharacterSet = 187
            Case "‹"
                FF7CharacterSet = 188
            Case "›"
                FF7CharacterSet = 189
            Case "ﬁ"
                FF7CharacterSet = 190
            Case "ﬂ"
                FF7CharacterSet = 191
            Case "■"
                FF7CharacterSet = 192
            Case "▪"
                FF7CharacterSet = 193
            Case "‚"
                FF7CharacterSet = 194
            Case "„"
                FF7CharacterSet = 195
            Case "‰"
                FF7CharacterSet = 196
            Case "Â"
                FF7CharacterSet = 197
            Case "Ê"
                FF7CharacterSet = 198
            Case "Á"
                FF7CharacterSet = 199
            Case "Ë"
                FF7CharacterSet = 200
            Case "È"
                FF7CharacterSet = 201
            Case "í"
                FF7CharacterSet = 202
            Case "î"
                FF7CharacterSet = 203
            Case "ï"
                FF7CharacterSet = 204
            Case "ì"
                FF7CharacterSet = 205
            Case "Ó"
                FF7CharacterSet = 206
            Case "Ô"
                FF7CharacterSet = 207
            Case "Ò"
                FF7CharacterSet = 209
            Case "Ù"
                FF7CharacterSet = 210
            Case "Û"
                FF7CharacterSet = 211
            ' 225 is hex E1, the code that FF7CharacterReplace turns into a tab.
            Case vbTab
                FF7CharacterSet = 225
            Case Else
                ' Printable ASCII moves down by 32. Example: "A" (Asc 65) becomes 33, and
                ' FF7CharacterReplace(33) gives "A" again.
                If character > Chr(31) And character < Chr(128) Then
                    FF7CharacterSet = Asc(character) - 32
                Else
                    ' Any other character is stored as its own Asc value. Example: Chr(0), which
                    ' is what AF decodes to, encodes as 0, and 0 decodes back as a space.
                    FF7CharacterSet = Asc(character)
                End If
        End Select
    End Function

    Private Sub Load_Attack()
        Dim attack As Byte()
        Dim start As Short
        Dim EOF As Short
        Dim I As Byte
        Dim Counter As Short
        Dim AllScenes() As Byte
        AllScenes = New Byte(FileLen(SCENELOC) - 1) {}
        AllScenes = My.Computer.FileSystem.ReadAllBytes(SCENELOC)
        Counter = 0
        I = 0
        ' Stops at the end of the file or once 256 entries have been counted. Counter is only
        ' checked here, between blocks, not inside the inner loop.
        Do While Counter < 256 And I * 8192 < AllScenes.Length
            ' Stores the number of the first entry in block I, so an entry number can later be
            ' related back to its block.
            kernelblock(I) = CByte(Counter)
            ' Works on one 8192-byte block at a time in the shared SceneBlock buffer. Every offset
            ' read below is relative to this block.
            Array.Copy(AllScenes, I * 8192, SceneBlock, 0, 8192)
            Dim Offset As Short = 0
            ' The header holds up to 16 four-byte records, at block offsets 0 through 60. Only the
            ' first two bytes of each record are used as this entry's start.
            Do While Offset <= 63
                ' A high byte above 7 marks the end of the table. The largest allowed start is
                ' (7*256+255)*4 = 8188, which still lies inside the block.
                If SceneBlock(Offset + 1) > 7 Then Exit Do
                ' The start is a little-endian 16-bit count of 4-byte words. Example: bytes 10 00
                ' give 16, times 4 is byte 64.
                EOF = CShort(SceneBlock(Offset + 1) * 256)
                EOF = CShort(EOF + SceneBlock(Offset))
                EOF = CShort(EOF * 4)
                ' By default an entry runs to the end of the block. This default is used for the
                ' last record (offset 60) and whenever the next record's high byte is 8 or more.
                start = 8192
                ' Otherwise the entry ends where the next record's start begins. Example: next
                ' bytes 40 00 give 64*4 = 256, so the entry covers bytes 64 to 255.
                If Offset < 60 And SceneBlock(Offset + 5) < 8 Then
                    start = SceneBlock(Offset + 5) * 256
                    start = CShort(start + SceneBlock(Offset + 4))
                    start = CShort(start * 4)
                End If
                attack = New Byte(0 To (start - EOF) - 1) {}
                Array.Copy(SceneBlock, EOF, attack, 0, CShort(start - EOF))
                ' Drops trailing 255 bytes, which pad the gap before the next entry or the end of
                ' the block, so each stored array holds only the entry's own data.
                Do While attack(attack.Length - 1) = 255
                    ReDim Preserve attack(0 To attack.Length - 2)
                Loop
                ' Entries are stored in file order. A slot that was never filled stays Nothing,
                ' and Load_Scene_Names uses that to stop.
                CompressedScenes(Counter) = attack
                Counter = CShort(Counter + 1)
                Offset = CShort(Offset + 4)
            Loop
            I += CByte(1)
        Loop
    End Sub

    ''' <summary>
    ''' Rebuilds the SceneName list with one line per loaded entry, in the same order as
    ''' CompressedScenes, so the list index equals the entry number.
    ''' </summary>
    Private Sub Load_Scene_Names()
        Dim I As Short
        Dim FString As String
        SceneName.Items.Clear()
        I = 0
        Do While I <= 255
            ' Stops at the first entry that Load_Attack did not fill.
            If CompressedScenes(I) Is Nothing Then Exit Do
            ' SceneFile is a shared field, so after the loop it holds the last entry decompressed.
            SceneFile = GUnZip(CompressedScenes(I))
            ' The three name fields are read at offsets 664, 848 and 1032, which are 184 bytes
            ' apart.
            CharacterNames(I, 0) = FF7Names(SceneFile, 664).Trim()
            CharacterNames(I, 1) = FF7Names(SceneFile, 848).Trim()
            CharacterNames(I, 2) = FF7Names(SceneFile, 1032).Trim()
            ' A blank name becomes "[No Name]" only if both of the matching two bytes at the
            ' file's start (0–1, 2–3 or 4–5) are not 255. If either byte is 255, the name stays
            ' blank.
            CharacterNames(I, 0) = CStr(IIf((CharacterNames(I, 0) = "" And Not SceneFile(0) = 255 And Not SceneFile(1) = 255), "[No Name]", CharacterNames(I, 0)))
            CharacterNames(I, 1) = CStr(IIf((CharacterNames(I, 1) = "" And Not SceneFile(2) = 255 And Not SceneFile(3) = 255), "[No Name]", CharacterNames(I, 1)))
            CharacterNames(I, 2) = CStr(IIf((CharacterNames(I, 2) = "" And Not SceneFile(4) = 255 And Not SceneFile(5) = 255), "[No Name]", CharacterNames(I, 2)))
            ' A single space is the marker for "no name", which the formatting below tests for.
            ' Trimming earlier guarantees that a real name is never just a space.
            If CharacterNames(I, 0) = "" Then CharacterNames(I, 0) = " "
            If CharacterNames(I, 1) = "" Then CharacterNames(I, 1) = " "
            If CharacterNames(I, 2) = "" Then CharacterNames(I, 2) = " "
            ' Example: entry 3 with only a first name "X" becomes "3:   {X} , [NONE] , [NONE]".
            FString = I & ":   " & IIf(CharacterNames(I, 0) <> " ", "{" & CharacterNames(I, 0) & "}", "[NONE]") & " , " & IIf(CharacterNames(I, 1) <> " ", "{" & CharacterNames(I, 1) & "}", "[NONE]") & " , " & IIf(CharacterNames(I, 2) <> " ", "{" & CharacterNames(I, 2) & "}", "[NONE]")
            ' A line with no names at all is shortened to "[EMPTY]".
            If FString = I & ":   [NONE] , [NONE] , [NONE]" Then
                FString = I & ":   [EMPTY]"
            End If
            SceneName.Items.Add(FString)
            I = CShort(I + 1)
        Loop
        ' Selects the first entry, which raises the list's selection-changed event. This needs at
        ' least one item to have been added above.
        SceneName.SelectedIndex = 0
    End Sub
End Class
