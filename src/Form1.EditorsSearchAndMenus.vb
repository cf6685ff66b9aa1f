' Edits the attack, AI, animation, formation and search parts of the open scene, keeping the byte
' buffer SceneFile in step with the edit controls and the per-slot arrays such as Attack,
' AttackIndecies and CharacterAI. Name, AI, enemy-table and formation edits are written back into
' SceneFile at fixed offsets, and each one sets Changed.Checked. AI scripts are cut out of
' SceneFile into CharacterAI when the AI editor opens, with findscriptend bounding each section.
' rewrite_AI later rebuilds the whole AI block from CharacterAI. The search menus scan every
' scene, through CharacterNames or the unpacked scene buffers, and report in message boxes, while
' copy, paste, sync, clear and delete act on the selected attack slot.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the typed name on Enter. Each character goes through FF7CharacterSet into the
    ''' selected slot's 32-byte entry at 2176 + 32 * slot, and 255 fills the bytes past the text.
    ''' For example, a 5-character name in slot 3 fills bytes 2272-2276 and pads 2277-2303.
    ''' Characters past the 32nd never reach SceneFile, but the list and the name cache still get
    ''' the full text.
    ''' </summary>
    Private Sub AttackName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AttackName.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            For i = 0 To 31
                If i < AttackName.Text.Length Then
                    SceneFile(2176 + 32 * AttackList.SelectedIndex + i) = FF7CharacterSet(AttackName.Text.Chars(i))
                Else : SceneFile(2176 + 32 * AttackList.SelectedIndex + i) = 255
                End If
            Next
            AttackList.Items.Item(AttackList.SelectedIndex) = AttackName.Text
            Changed.Checked = True

            ' The cache is keyed by the hex id parsed from AttackIndex.Text, so the text must be
            ' valid hex. It is not keyed by the list slot, so every slot carrying the same id
            ' shares one cached name.
            If Grandattacknames(Convert.ToInt32(AttackIndex.Text, 16)) Is Nothing Then
                Grandattacknames(Convert.ToInt32(AttackIndex.Text, 16)) = New String(AttackName.Text.ToCharArray())
            Else
                Grandattacknames(Convert.ToInt32(AttackIndex.Text, 16)) = AttackName.Text
            End If
            ' NameChanged makes Animation_Click rebuild Form3's tabs the next time it opens.
            NameChanged = True
        End If
    End Sub


    ''' <summary>
    ''' Cuts each of the three enemies' AI sections out of SceneFile into CharacterAI, then shows
    ''' Form2. The word at &amp;HE80 + 2 * enemy is the enemy's block offset relative to &amp;HE80
    ''' (3712), with 65535 meaning no AI. The block opens with 16 words holding each section's
    ''' offset relative to the block start, again with 65535 for an absent section.
    ''' </summary>
    Private Sub EditAI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditAI.Click

        ' The name list is rebuilt on every open, so asterisks added on an earlier open do not
        ' pile up.
        Form2.CharacterAINameList.Items.Clear()

        Form2.CharacterAINameList.Items.Add(CharacterNames(SceneName.SelectedIndex, 0))
        Form2.CharacterAINameList.Items.Add(CharacterNames(SceneName.SelectedIndex, 1))
        Form2.CharacterAINameList.Items.Add(CharacterNames(SceneName.SelectedIndex, 2))

        ' tempscript is reallocated for every section (see the ReDim below), so each CharacterAI
        ' entry owns its own array. No section copied here can be longer than 4096 bytes.
        Dim tempscript(4095) As Byte, i As Short, j As Short, firstsect As Byte = 20
        For Character As Byte = 0 To 2
            If SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256 < 65535 Then
                ' Worked example: offset bytes &H06, &H00 give j = 3712 + 6 = 3718, the first byte
                ' of the block's section table.
                j = 3712 + SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256
                For Section As Byte = 0 To 15
                    If SceneFile(j + Section * 2) + SceneFile(j + Section * 2 + 1) * 256 < 65535 Then
                        ' j moves from the block start to the section start by adding the
                        ' section's relative offset.
                        j += SceneFile(j + Section * 2) + SceneFile(j + Section * 2 + 1) * 256
                        ' loc is the inclusive last byte of the section, so the loop below copies
                        ' SceneFile(j) through SceneFile(loc).
                        Dim loc As Short = findscriptend(Character, Section)
                        i = 0
                        ReDim tempscript(4095)
                        ' The byte is stored before the end test, so the byte at loc is included.
                        ' If loc is already at or before j, exactly one byte is copied.
                        Do
                            tempscript(i) = SceneFile(j + i)
                            If j + i >= loc Then
                                tempscript(i) = SceneFile(j + i)
                                Exit Do
                            End If
                            i += 1
                        Loop
                        ' Trims the array to i + 1 entries, which is loc - j + 1 bytes for a
                        ' normal section.
                        ReDim Preserve tempscript(i)
                        CharacterAI(Character, Section) = tempscript
                        If (Form2.AISectionList.SelectedIndex < 0) AndAlso firstsect = 20 Then firstsect = Section
                        ' j is reset to the block start because the next section's offset is also
                        ' relative to the block, not to the section just read.
                        j = 3712 + SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256
                        ' The asterisk marks an enemy that has at least one section. The
                        ' last-character test keeps it to a single asterisk however many sections
                        ' are found.
                        If Form2.CharacterAINameList.Items.Item(Character)(Form2.CharacterAINameList.Items.Item(Character).length - 1) <> "*" Then _
                            Form2.CharacterAINameList.Items.Item(Character) &= "*"
                    End If
                Next
            End If
        Next
        Form2Loaded = True
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Lays out the area from &amp;HE80 as follows: a 6-byte table of per-enemy block offsets,
    ''' then, for each enemy with sections, a 32-byte section table followed by the section bytes in
    ''' section order. Everything after that, up to &amp;H1E7F, is filled with &amp;HFF.
    ''' </summary>
    Public Sub rewrite_AI()
        'The AI data will not be in any standard order. In the file the AI must be in
        'the order Squall, Zell, Rinoa. Because of this discrepancy, it is vastly more
        'efficient to rebuild the all the AI data rather than just copying it back over
        'the existing data.

        'Build offset list in backwards order
        Dim AIOffsets(5) As Byte, AICount(2) As Byte
        ' SectionOffsets holds 16 little-endian words per enemy, with &HFF &HFF marking an absent
        ' section. AICount acts only as a 0/1 flag.
        Dim SectionOffsets(2, 31) As Byte, tempAI As Byte()
        ' Charsize starts at 6, the size of the enemy table, so the first present block's offset
        ' relative to &HE80 is 6. nextAI is the write cursor in SceneFile.
        Dim nextAI As Short = &HE80, Charsize As UShort = &H6

        For Char_ As Byte = 0 To 2
            ' Offsets start at &H20 (32) because each block's 32-byte section table comes before
            ' its code.
            Dim loc As UShort = &H20
            For Section As Byte = 0 To 15
                If CharacterAI(Char_, Section) IsNot Nothing Then
                    AICount(Char_) = 1
                    SectionOffsets(Char_, Section * 2) = loc And &HFF
                    SectionOffsets(Char_, Section * 2 + 1) = (loc >> 8) And &HFF
                    ' Worked example: sections of 10 and 7 bytes get offsets 32 and 42, and loc
                    ' ends at 49, the block's total length.
                    loc += CharacterAI(Char_, Section).Length
                Else : SectionOffsets(Char_, Section * 2) = &HFF : SectionOffsets(Char_, Section * 2 + 1) = &HFF
                End If
            Next
            ' An unchanged loc means the enemy has no sections, so its table entry becomes &HFFFF.
            If loc <> &H20 Then
                AIOffsets(Char_ * 2) = Charsize And &HFF
                AIOffsets(Char_ * 2 + 1) = (Charsize >> 8) And &HFF
                Charsize += loc
                ' Rounding to even matches the &HFF pad byte written after an odd block below.
                ' With a first block of 49 bytes, Charsize goes 6 + 49 = 55 and then 56. The
                ' writer likewise finishes that block at &HE80 + 55 and pads it to &HE80 + 56.
                If Charsize And &H1 Then Charsize += 1
            Else
                AIOffsets(Char_ * 2) = &HFF : AIOffsets(Char_ * 2 + 1) = &HFF
            End If
        Next

        For i As Byte = 0 To 5
            SceneFile(nextAI + i) = AIOffsets(i)
        Next
        nextAI += 6

        For Char_ As Byte = 0 To 2
            ' Enemies without sections write nothing, so the next present block follows directly,
            ' as the offsets computed above assume.
            If AICount(Char_) Then
                For i As Byte = 0 To 31
                    SceneFile(nextAI + i) = SectionOffsets(Char_, i)
                Next
                nextAI += 32

                For Sect As Byte = 0 To 15
                    If CharacterAI(Char_, Sect) IsNot Nothing Then
                        tempAI = CharacterAI(Char_, Sect)
                        tempAI.CopyTo(SceneFile, nextAI)
                        nextAI += tempAI.Length
                    End If
                Next
                ' An odd cursor gets one &HFF so every block starts at an even offset, keeping the
                ' writes in line with the rounded Charsize values.
                If nextAI And 1 Then
                    SceneFile(nextAI) = &HFF : nextAI += 1
                End If
            End If
        Next

        ' The rest of the AI area is cleared to &HFF, so bytes from a longer old layout do not
        ' survive. If the cursor is already past &H1E7F, nothing is filled.
        For i As Short = nextAI To &H1E7F
            SceneFile(i) = &HFF
        Next

        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Returns the offset of the last byte of a section, which is one before whatever starts next.
    ''' For sections 0-14, that is the next present section in the same block. For section 15 of
    ''' enemy 0 or 1, it is the next enemy's block start, found from its offset plus &amp;HE7F
    ''' (&amp;HE80 - 1). Otherwise it is the start of a later enemy's block, or, failing all of
    ''' these, the last &amp;H73 byte found scanning back from &amp;H1E7F.
    ''' </summary>
    Private Function findscriptend(ByVal Character As Byte, ByVal Section As Byte) As Short
        Dim sectend As Short = 0, loc As UShort 'first scan the script to find the end of the current section
        If Section = &HF Then
            ' Character is advanced here and stays advanced for the fallback below. So for enemy 0
            ' with no next block, the fallback tries the third enemy's block, and for enemy 1 it
            ' goes straight to the backward scan.
            If Character < 2 Then
                Character += 1
                If SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256 < &H1E80 Then
                    sectend = SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256 + &HE7F
                End If
                Section = 0
            End If
        ElseIf SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256 < &HFFFF Then
            loc = 3712 + SceneFile(&HE80 + Character * 2) + SceneFile(&HE80 + Character * 2 + 1) * 256
            ' Only later sections are checked; the first one with an offset below &HFFFF bounds
            ' this section.
            For tempsec As Byte = Section + 1 To &HF
                If SceneFile(loc + tempsec * 2) + SceneFile(loc + tempsec * 2 + 1) * 256 < &HFFFF Then
                    sectend = loc + SceneFile(loc + tempsec * 2) + SceneFile(loc + tempsec * 2 + 1) * 256 - 1 : Exit For
                End If
            Next
        End If
        ' Zero means no following start was found above.
        If sectend = 0 Then
            If (Character = 0) And (SceneFile(&HE82) + SceneFile(&HE83) * 256 < &HFFFF) Then 'part of zell's?
                sectend = 3712 + (SceneFile(&HE82) + SceneFile(&HE83) * 256) - 1
            ElseIf (Character < 2) And (SceneFile(&HE84) + SceneFile(&HE85) * 256 < &HFFFF) Then 'part of rinoa's?
                sectend = 3712 + (SceneFile(&HE84) + SceneFile(&HE85) * 256) - 1
            Else 'no?  find the soundtable for the end of the last script
                ' loc is never assigned on the section-15 path, so that scan can run down to
                ' offset 0. If no &H73 is found, sectend stays 0.
                For counter As Short = &H1E7F To loc Step -1
                    If SceneFile(counter) = &H73 Then
                        sectend = counter
                        Exit For
                    End If
                Next
            End If
        End If

        If SceneFile(sectend) = &HFF Then sectend -= 1 'the last bit of these scripts apparently can vary, most have an &HFF but if there is no soundtable there are no &HFF's
        Return sectend
    End Function

    ''' <summary>
    ''' Titles Form3's three tabs with the selected scene's enemy names, using "No Name" when a name
    ''' is only spaces.
    ''' </summary>
    Private Sub Animation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Animation.Click
        Form3.TabPage1.Text = CharacterNames(SceneName.SelectedIndex, 0)
        If Form3.TabPage1.Text.Trim(" ") = "" Then Form3.TabPage1.Text = "No Name"
        Form3.TabPage2.Text = CharacterNames(SceneName.SelectedIndex, 1)
        If Form3.TabPage2.Text.Trim(" ") = "" Then Form3.TabPage2.Text = "No Name"
        Form3.TabPage3.Text = CharacterNames(SceneName.SelectedIndex, 2)
        If Form3.TabPage3.Text.Trim(" ") = "" Then Form3.TabPage3.Text = "No Name"
        ' Form3's boxes are cleared and its current tab refreshed only when a name was committed
        ' since the last open. The flag is then cleared, so later opens skip the rebuild.
        If NameChanged Then
            Form3.clearboxes()
            Form3.RefreshTab(Form3.TabControl1.SelectedIndex, NameChanged)
            NameChanged = False
        End If
        Form3Loaded = True
        Form3.Show()
    End Sub

    ''' <summary>
    ''' Writes the enemy attack tables into SceneFile. Each of the three enemy records is &amp;HB8
    ''' (184) bytes starting at &amp;H2D0, with 16 animation bytes at +0, 16 id words at +&amp;H10,
    ''' 16 camera words at +&amp;H30 and 3 id words at +&amp;H5C. EnemyAttacks and EnemyManipulate
    ''' hold slot numbers, which are turned into ids through AttackIndecies. Example: enemy 1,
    ''' attack 2's id word lands at 736 + 184 + 4 = 924.
    ''' </summary>
    Public Sub SetEnemyAttacks()

        For enemy As Byte = 0 To 2
            For attack As Byte = 0 To 15
                SceneFile(&H2D0 + enemy * &HB8 + attack) = EnemyAnims(enemy, attack)
                SceneFile(&H2E0 + enemy * &HB8 + attack * 2) = AttackIndecies(EnemyAttacks(enemy, attack)) And &HFF
                SceneFile(&H2E1 + enemy * &HB8 + attack * 2) = (AttackIndecies(EnemyAttacks(enemy, attack)) >> 8)
                SceneFile(&H300 + enemy * &HB8 + attack * 2) = AnimCams(enemy, attack) And &HFF
                SceneFile(&H301 + enemy * &HB8 + attack * 2) = (AnimCams(enemy, attack) >> 8)
            Next
            For attack As Integer = 0 To 2
                SceneFile(&H32C + enemy * &HB8 + attack * 2) = AttackIndecies(EnemyManipulate(enemy, attack)) And &HFF
                SceneFile(&H32D + enemy * &HB8 + attack * 2) = (AttackIndecies(EnemyManipulate(enemy, attack)) >> 8)
            Next
        Next
        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Writes one edited word of setup1data (kind 0), setup2data (kind 1) or formationdata (kind 2,
    ''' index is the column) back into SceneFile, low byte first, where SceneName_SelectedIndexChanged
    ''' reads it. A Battle Flags cell (column 6) holds words 6 and 7, so both are written.
    ''' </summary>
    Public Sub new_formations(ByVal kind As Byte, ByVal formation As Byte, ByVal index As Byte, ByVal row As Byte)
        ' Record sizes: kind 0 uses 20-byte records from offset 8, kind 1 uses 48-byte records
        ' from 88, and kind 2 uses 96 bytes per formation from 280 with 16 bytes per row. row is
        ' ignored for kinds 0 and 1.
        Dim Offset As Short, Value As UShort
        Select Case kind
            Case 0
                Offset = 8 + (20 * formation) + (index * 2) : Value = setup1data(formation, index)
            Case 1
                Offset = 88 + (48 * formation) + (index * 2) : Value = setup2data(formation, index)
            Case Else
                Offset = 280 + (formation * 96) + (row * 16) + (index * 2) : Value = formationdata(formation, row, index)
                ' Example: kind 2, formation 1, row 2, index 6 writes offset 280 + 96 + 32 + 12 =
                ' 420. The recursive call writes index 7 at 422. The recursion stops there because
                ' index 7 does not recurse again.
                If index = 6 Then new_formations(2, formation, 7, row)
        End Select
        SceneFile(Offset) = Value And 255
        SceneFile(Offset + 1) = Value >> 8
        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Builds Instances as rows of strings, each row being a name followed by the scene numbers it
    ''' appears in. Row 0 is an empty placeholder, so the row search always has something to
    ''' compare, and output starts at row 1.
    ''' </summary>
    Private Sub SearchName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, ForEnemy.Click

        Dim SearchString As String = InputBox("Enemy name or part of name:", "Search for Enemy")
        If SearchString = "" Then Exit Sub

        Dim Instances()() As String, OutString As String, Found As Boolean, temp, temp2 As Byte
        ReDim Instances(0) : ReDim Instances(0)(0)
        ' Scenes are visited in ascending order, so repeats of a name within one scene are
        ' adjacent. Comparing against only the row's last scene is therefore enough to list each
        ' scene once.
        For scene As Byte = 0 To 255
            For enemy As Byte = 0 To 2
                ' Case-insensitive substring match: both strings are upper-cased before InStr.
                If InStr(CharacterNames(scene, enemy).ToUpper, SearchString.ToUpper) > 0 Then
                    For temp = 0 To Instances.Length - 1
                        If CharacterNames(scene, enemy) = Instances(temp)(0) Then
                            If Instances(temp)(Instances(temp).Length - 1) <> scene Then
                                ReDim Preserve Instances(temp)(Instances(temp).Length)
                                Instances(temp)(Instances(temp).Length - 1) = scene
                            End If
                            Found = True
                            Exit For
                        End If
                    Next
                    If Not Found Then
                        ' A new row starts with two entries, the name and the first scene it was
                        ' found in.
                        ReDim Preserve Instances(Instances.Length)
                        ReDim Preserve Instances(Instances.Length - 1)(1)
                        Instances(Instances.Length - 1)(0) = CharacterNames(scene, enemy)
                        Instances(Instances.Length - 1)(1) = scene
                    End If
                    Found = False
                End If
            Next
            ' The Byte counter cannot step past 255 without overflowing, so the loop is left
            ' before that final increment.
            If scene = 255 Then Exit For
        Next

        OutString = ""
        ' Each row becomes a line such as "Name: 3, 17", and lines are joined by CrLf.
        For temp2 = 1 To Instances.Length - 1
            OutString &= Instances(temp2)(0) & ": "
            For temp = 1 To Instances(temp2).Length - 1
                If temp > 1 Then OutString &= ", "
                OutString &= Instances(temp2)(temp)
            Next
            OutString &= ControlChars.CrLf
        Next

        If OutString = "" Then MsgBox("Enemy name containing """ & SearchString & """ not found") : Exit Sub
        ' Drops the trailing CrLf added after the last row.
        OutString = OutString.Substring(0, OutString.Length - 2)

        If OutString.Length > 3 Then
            MsgBox("Enemy name containing """ & SearchString & """ found in the following scene(s):" & ControlChars.CrLf _
                & ControlChars.CrLf & OutString)
        Else
            SceneName.SelectedIndex = Convert.ToByte(OutString)
        End If
    End Sub

    ''' <summary>
    ''' Looks through the 32 attack names of every scene, in SearchName_Click's way: each name that
    ''' holds the answer (in any case) with the scenes it is in.
    ''' </summary>
    Private Sub ByNameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ByNameToolStripMenuItem.Click
        Dim SearchString As String = InputBox("Attack name or part of name:", "Search for Attack")
        If SearchString = "" Then Exit Sub
        ' The query treats each array's position as the scene number it reports.
        Dim Scenes()() As Byte = UnpackedScenes()
        ' For every scene and each of the 32 name slots at 2176 + 32 * K, the name is decoded and
        ' filtered case-insensitively, and scene numbers are grouped under the name. Distinct
        ' collapses a name used in several slots of one scene, and groups come out in the order
        ' their names are first met.
        Dim OutString As String = String.Join(ControlChars.CrLf, From S In Enumerable.Range(0, Scenes.Length) From K In Enumerable.Range(0, 32) _
                                                                 Let Name = FF7Names(Scenes(S), 2176 + 32 * K) Where InStr(Name.ToUpper, SearchString.ToUpper) > 0 _
                                                                 Group S By Name Into Found = Group Select Name & ": " & String.Join(", ", Found.Distinct()))
        If OutString = "" Then MsgBox("Attack name containing """ & SearchString & """ not found") : Exit Sub
        MsgBox("Attack name containing """ & SearchString & """ found in the following scene(s):" & ControlChars.CrLf _
            & ControlChars.CrLf & OutString)
    End Sub

    Private Sub ByIndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ByIndexToolStripMenuItem.Click
        Dim SearchString As String = InputBox("Attack index (hex):", "Search for Attack")
        Dim Index As UShort
        If SearchString = "" Then Exit Sub
        ' HexNumber accepts bare hex digits without a prefix. Text that is not hex, or is above
        ' FFFF, fails TryParse and shows the message.
        If Not UShort.TryParse(SearchString, Globalization.NumberStyles.HexNumber, Nothing, Index) Then
            MsgBox("""" & SearchString & """ is not a hex attack index.", , "Invalid Attack index") : Exit Sub
        End If
        SearchAttackIndex(Index)
    End Sub

    Private Sub SearchIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchIndex.Click
        ' Searches for the id of the slot selected in the list.
        SearchAttackIndex(AttackIndecies(AttackList.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Names the scenes whose attack ids (32 little-endian words at 2112) hold Index.
    ''' </summary>
    Private Sub SearchAttackIndex(ByVal Index As UShort)
        Dim Scenes()() As Byte = UnpackedScenes()
        ' Any stops at the first matching slot, so each scene is listed once. Searching for FFFF
        ' lists every scene that has an empty slot.
        Dim OutString As String = String.Join(", ", From S In Enumerable.Range(0, Scenes.Length) _
                                                    Where Enumerable.Range(0, 32).Any(Function(K) BitConverter.ToUInt16(Scenes(S), 2112 + 2 * K) = Index))
        If OutString = "" Then MsgBox("Attack index " & Lead0Hex(Index, 4) & " not found") : Exit Sub
        MsgBox("Attack index " & Lead0Hex(Index, 4) & " found in the following scene(s):" & ControlChars.CrLf & ControlChars.CrLf & OutString)
    End Sub

    ''' <summary>
    ''' Lists, in hex, the attack ids between the lowest and the highest that the scenes use (FFFF
    ''' marks an empty slot, as in AttacksByIndexesToolStripMenuItem_Click) that no scene uses.
    ''' </summary>
    Private Sub UnusedIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnusedIndex.Click
        ' The SortedSet drops duplicate ids and keeps them ordered for Min and Max. 65535 is left
        ' out so empty slots do not stretch the range.
        Dim Used As New SortedSet(Of Integer)(From A In UnpackedScenes() From K In Enumerable.Range(0, 32) _
                                              Let Id = CInt(BitConverter.ToUInt16(A, 2112 + 2 * K)) Where Id <> 65535 Select Id)
        If Used.Count = 0 Then MsgBox("No attack indecies are used") : Exit Sub
        ' Every id from Min to Max inclusive is checked. For example, used ids {0100, 0103} give
        ' "0101, 0102".
        Dim Unused As String = String.Join(", ", From Id In Enumerable.Range(Used.Min, Used.Max - Used.Min + 1) Where Not Used.Contains(Id) Select Lead0Hex(Id, 4))
        If Unused = "" Then Unused = "None"
        MsgBox("Unused attack indecies between " & Lead0Hex(Used.Min, 4) & " and " & Lead0Hex(Used.Max, 4) & ":" & ControlChars.CrLf & ControlChars.CrLf & Unused)
    End Sub

    Private Sub AttackStatusChance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackStatusChance.TextChanged
        ' The displayed chance is the stored byte times 4; for example, 25 shows 100%. Empty or
        ' non-numeric text shows 0%, as Val reads it.
        Label22.Text = (Val(AttackStatusChance.Text) * 4).ToString & "%"
    End Sub

    ''' <summary>
    ''' Records which group was right-clicked, 1 for elements and 2 for statuses, in ClearThis.
    ''' Clear_Click and SetAll_Click read it to decide which boxes to change. ClearAll is then shown
    ''' at the click point relative to that group.
    ''' </summary>
    Private Sub AttackGroup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles AttackElementGroup.MouseUp, AttackStatusGroup.MouseUp
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                If sender Is AttackElementGroup Then ClearThis = 1
                If sender Is AttackStatusGroup Then ClearThis = 2
                ClearAll.Show(sender, e.Location)
        End Select
    End Sub

    ''' <summary>
    ''' Any ClearThis other than 2, including 0 if the menu was never opened from a group, acts on
    ''' the element boxes.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clear.Click
        If ClearThis = 2 Then
            AttackStatusDeath.Checked = False
            AttackStatusNearDeath.Checked = False
            AttackStatusSleep.Checked = False
            AttackStatusPoison.Checked = False
            AttackStatusSadness.Checked = False
            AttackStatusFury.Checked = False
            AttackStatusConfusion.Checked = False
            AttackStatusSilence.Checked = False
            AttackStatusHaste.Checked = False
            AttackStatusSlow.Checked = False
            AttackStatusStop.Checked = False
            AttackStatusFrog.Checked = False
            AttackStatusMini.Checked = False
            AttackStatusSlowNumb.Checked = False
            AttackStatusPetrify.Checked = False
            AttackStatusRegen.Checked = False
            AttackStatusBarrier.Checked = False
            AttackStatusMBarrier.Checked = False
            AttackStatusReflect.Checked = False
            AttackStatusDual.Checked = False
            AttackStatusShield.Checked = False
            AttackStatusDSentence.Checked = False
            AttackStatusManip.Checked = False
            AttackStatusBerserk.Checked = False
            AttackStatusPeerless.Checked = False
            AttackStatusParalysis.Checked = False
            AttackStatusDarkness.Checked = False
            AttackStatusDualDrain.Checked = False
            AttackStatusDeathForce.Checked = False
            AttackStatusResist.Checked = False
            AttackStatusLuckyGirl.Checked = False
            AttackStatusImprisoned.Checked = False
            AttackStatusToggle.Checked = False
            ' The chance box becomes 0, so its label shows 0%.
            AttackStatusChance.Text = 0
            AttackStatusCure.Checked = False
            ' The selected slot's Attack columns 17 and 20-23 are zeroed directly, alongside
            ' unticking the boxes.
            Attack(17, AttackList.SelectedIndex) = 0 : Attack(20, AttackList.SelectedIndex) = 0
            Attack(21, AttackList.SelectedIndex) = 0 : Attack(22, AttackList.SelectedIndex) = 0
            Attack(23, AttackList.SelectedIndex) = 0
        Else
            AttackElemFire.Checked = False
            AttackElemIce.Checked = False
            AttackElemBolt.Checked = False
            AttackElemEarth.Checked = False
            AttackElemPoison.Checked = False
            AttackElemGravity.Checked = False
            AttackElemWater.Checked = False
            AttackElemWind.Checked = False
            AttackElemHoly.Checked = False
            AttackElemHealth.Checked = False
            AttackElemHit.Checked = False
            AttackElemCut.Checked = False
            AttackElemPunch.Checked = False
            AttackElemShoot.Checked = False
            AttackElemShout.Checked = False
            AttackElemHidden.Checked = False
            ' For elements, Attack columns 24 and 25 are zeroed directly.
            Attack(24, AttackList.SelectedIndex) = 0
            Attack(25, AttackList.SelectedIndex) = 0
        End If
        Changed.Checked = True
    End Sub

    Private Sub SetAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetAll.Click
        If ClearThis = 2 Then
            AttackStatusDeath.Checked = True
            AttackStatusNearDeath.Checked = True
            AttackStatusSleep.Checked = True
            AttackStatusPoison.Checked = True
            AttackStatusSadness.Checked = True
            AttackStatusFury.Checked = True
            AttackStatusConfusion.Checked = True
            AttackStatusSilence.Checked = True
            AttackStatusHaste.Checked = True
            AttackStatusSlow.Checked = True
            AttackStatusStop.Checked = True
            AttackStatusFrog.Checked = True
            AttackStatusMini.Checked = True
            AttackStatusSlowNumb.Checked = True
            AttackStatusPetrify.Checked = True
            AttackStatusRegen.Checked = True
            AttackStatusBarrier.Checked = True
            AttackStatusMBarrier.Checked = True
            AttackStatusReflect.Checked = True
            AttackStatusDual.Checked = True
            AttackStatusShield.Checked = True
            AttackStatusDSentence.Checked = True
            AttackStatusManip.Checked = True
            AttackStatusBerserk.Checked = True
            AttackStatusPeerless.Checked = True
            AttackStatusParalysis.Checked = True
            AttackStatusDarkness.Checked = True
            AttackStatusDualDrain.Checked = True
            AttackStatusDeathForce.Checked = True
            AttackStatusResist.Checked = True
            AttackStatusLuckyGirl.Checked = True
            AttackStatusImprisoned.Checked = True
            AttackStatusToggle.Checked = True
            ' 255 is the byte maximum; the chance label shows it as 1020% because of its times-4
            ' display.
            AttackStatusChance.Text = 255
            AttackStatusCure.Checked = True
            ' Columns 17 and 20-23 get 255, the byte with all bits set; columns 24 and 25 get the
            ' same in the element branch.
            Attack(17, AttackList.SelectedIndex) = 255 : Attack(20, AttackList.SelectedIndex) = 255
            Attack(21, AttackList.SelectedIndex) = 255 : Attack(22, AttackList.SelectedIndex) = 255
            Attack(23, AttackList.SelectedIndex) = 255
        Else
            AttackElemFire.Checked = True
            AttackElemIce.Checked = True
            AttackElemBolt.Checked = True
            AttackElemEarth.Checked = True
            AttackElemPoison.Checked = True
            AttackElemGravity.Checked = True
            AttackElemWater.Checked = True
            AttackElemWind.Checked = True
            AttackElemHoly.Checked = True
            AttackElemHealth.Checked = True
            AttackElemHit.Checked = True
            AttackElemCut.Checked = True
            AttackElemPunch.Checked = True
            AttackElemShoot.Checked = True
            AttackElemShout.Checked = True
            AttackElemHidden.Checked = True
            Attack(24, AttackList.SelectedIndex) = 255
            Attack(25, AttackList.SelectedIndex) = 255
        End If
        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Refuses an empty slot, whose id is FFFF. Otherwise it saves the name as typed, the id and
    ''' all 28 Attack columns of the selected slot for PasteAttack_Click.
    ''' </summary>
    Private Sub CopyAttack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyAttack.Click
        If AttackIndex.Text = "FFFF" Then
            MsgBox("Assign this attack an index between 0100h - FFFFh.", , "Invalid Attack index") : Exit Sub
        End If
        AttackNameCopy = AttackName.Text
        With AttackList
            AttackIndexCopy = AttackIndecies(.SelectedIndex)
            AttackCopy(0) = Attack(0, .SelectedIndex)
            AttackCopy(1) = Attack(1, .SelectedIndex)
            AttackCopy(2) = Attack(2, .SelectedIndex)
            AttackCopy(3) = Attack(3, .SelectedIndex)
            AttackCopy(4) = Attack(4, .SelectedIndex)
            AttackCopy(5) = Attack(5, .SelectedIndex)
            AttackCopy(6) = Attack(6, .SelectedIndex)
            AttackCopy(7) = Attack(7, .SelectedIndex)
            AttackCopy(8) = Attack(8, .SelectedIndex)
            AttackCopy(9) = Attack(9, .SelectedIndex)
            AttackCopy(10) = Attack(10, .SelectedIndex)
            AttackCopy(11) = Attack(11, .SelectedIndex)
            AttackCopy(12) = Attack(12, .SelectedIndex)
            AttackCopy(13) = Attack(13, .SelectedIndex)
            AttackCopy(14) = Attack(14, .SelectedIndex)
            AttackCopy(15) = Attack(15, .SelectedIndex)
            AttackCopy(16) = Attack(16, .SelectedIndex)
            AttackCopy(17) = Attack(17, .SelectedIndex)
            AttackCopy(18) = Attack(18, .SelectedIndex)
            AttackCopy(19) = Attack(19, .SelectedIndex)
            AttackCopy(20) = Attack(20, .SelectedIndex)
            AttackCopy(21) = Attack(21, .SelectedIndex)
            AttackCopy(22) = Attack(22, .SelectedIndex)
            AttackCopy(23) = Attack(23, .SelectedIndex)
            AttackCopy(24) = Attack(24, .SelectedIndex)
            AttackCopy(25) = Attack(25, .SelectedIndex)
            AttackCopy(26) = Attack(26, .SelectedIndex)
            AttackCopy(27) = Attack(27, .SelectedIndex)
        End With
    End Sub

    Private Sub PasteAttack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteAttack.Click
        AttackName.Text = AttackNameCopy
        AttackIndex.Text = Lead0Hex(AttackIndexCopy, 4)
        ' The simulated Enter writes the name into SceneFile and the list. It runs after
        ' AttackIndex.Text is changed, so the name cache entry updated is the pasted index's.
        AttackName_KeyPress(AttackName, New KeyPressEventArgs(Chr(Keys.Enter)))
        With AttackList
            ' The id and record are written after the name commit above, so SceneFile and the list
            ' already hold the pasted name.
            AttackIndecies(.SelectedIndex) = AttackIndexCopy
            Attack(0, .SelectedIndex) = AttackCopy(0)
            Attack(1, .SelectedIndex) = AttackCopy(1)
            Attack(2, .SelectedIndex) = AttackCopy(2)
            Attack(3, .SelectedIndex) = AttackCopy(3)
            Attack(4, .SelectedIndex) = AttackCopy(4)
            Attack(5, .SelectedIndex) = AttackCopy(5)
            Attack(6, .SelectedIndex) = AttackCopy(6)
            Attack(7, .SelectedIndex) = AttackCopy(7)
            Attack(8, .SelectedIndex) = AttackCopy(8)
            Attack(9, .SelectedIndex) = AttackCopy(9)
            Attack(10, .SelectedIndex) = AttackCopy(10)
            Attack(11, .SelectedIndex) = AttackCopy(11)
            Attack(12, .SelectedIndex) = AttackCopy(12)
            Attack(13, .SelectedIndex) = AttackCopy(13)
            Attack(14, .SelectedIndex) = AttackCopy(14)
            Attack(15, .SelectedIndex) = AttackCopy(15)
            Attack(16, .SelectedIndex) = AttackCopy(16)
            Attack(17, .SelectedIndex) = AttackCopy(17)
            Attack(18, .SelectedIndex) = AttackCopy(18)
            Attack(19, .SelectedIndex) = AttackCopy(19)
            Attack(20, .SelectedIndex) = AttackCopy(20)
            Attack(21, .SelectedIndex) = AttackCopy(21)
            Attack(22, .SelectedIndex) = AttackCopy(22)
            Attack(23, .SelectedIndex) = AttackCopy(23)
            Attack(24, .SelectedIndex) = AttackCopy(24)
            Attack(25, .SelectedIndex) = AttackCopy(25)
            Attack(26, .SelectedIndex) = AttackCopy(26)
            Attack(27, .SelectedIndex) = AttackCopy(27)
        End With
        ' The selection handler is called directly, with no sender or event data, because the
        ' selected index itself has not changed.
        AttackList_SelectedIndexChanged(Nothing, Nothing)
        Changed.Checked = True
    End Sub
    ''' <summary>
    ''' Marks unsaved changes in the title, which Open tests and Create SCENE.BIN clears.
    ''' </summary>
    Private Sub Changed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Changed.CheckedChanged
        ' Only setting the flag changes the title; unchecking it leaves the title as it is.
        If Changed.Checked Then Text = "QuareLin (!)"
    End Sub

    ''' <summary>
    ''' Writes the selected attack's record and name into every attack slot, in every scene, whose id
    ''' is the same: the shown scene through Attack and SceneFile, the others through CompressedScenes.
    ''' </summary>
    Private Sub SyncAttacks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncAttacks.Click
        If AttackIndex.Text = "FFFF" Then
            MsgBox("Assign this attack an index between 0100h - FFFFh.", , "Invalid Attack index") : Exit Sub
        End If
        Dim Count As Integer, Found As Boolean, Scene() As Byte, NameBytes(31) As Byte
        AttackNameSync = AttackName.Text
        AttackIndexSync = AttackIndecies(AttackList.SelectedIndex)
        For i As Byte = 0 To 27
            AttackSync(i) = Attack(i, AttackList.SelectedIndex)
        Next
        For i As Byte = 0 To 31
            ' Encodes the name the same way AttackName_KeyPress does, padded with 255 to 32 bytes.
            ' The text is taken from the box, so it includes typing that was never committed with
            ' Enter.
            NameBytes(i) = If(i < AttackNameSync.Length, FF7CharacterSet(AttackNameSync.Chars(i)), 255)
        Next
        For Slot As Byte = 0 To 31
            ' The selected slot always matches its own id, so Count is at least 1 after this loop.
            If AttackIndecies(Slot) = AttackIndexSync Then
                For i As Byte = 0 To 27
                    Attack(i, Slot) = AttackSync(i)
                Next
                ' In the shown scene, only the name bytes go straight into SceneFile; the record
                ' is copied into Attack.
                NameBytes.CopyTo(SceneFile, 2176 + 32 * Slot)
                AttackList.Items(Slot) = AttackNameSync
                Count += 1
            End If
        Next
        For SceneIndex As Short = 0 To 255
            ' Scenes are processed in order up to the first empty entry in CompressedScenes.
            If CompressedScenes(SceneIndex) Is Nothing Then Exit For
            If SceneIndex = SceneName.SelectedIndex Then Continue For
            ' In the unpacked scene, ids are little-endian words at 2112, records are 28 bytes
            ' each at 1216 and names are 32 bytes each at 2176, all indexed by slot.
            Scene = GUnZip(CompressedScenes(SceneIndex))
            Found = False
            For Slot As Byte = 0 To 31
                If Scene(2112 + Slot * 2) + Scene(2113 + Slot * 2) * 256 = AttackIndexSync Then
                    Array.Copy(AttackSync, 0, Scene, 1216 + 28 * Slot, 28)
                    NameBytes.CopyTo(Scene, 2176 + 32 * Slot)
                    Count += 1
                    Found = True
                End If
            Next
            ' Only scenes that actually changed are compressed again.
            If Found Then CompressedScenes(SceneIndex) = GZipData(Scene, 0)
        Next
        MsgBox(Count & " attack slot(s) with index " & Lead0Hex(AttackIndexSync, 4) & " updated.", , "Sync Attack")
        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Empties the selected slot: its name bytes become 255, its id becomes FFFF and all 28 Attack
    ''' columns become 255.
    ''' </summary>
    Private Sub DeleteAttack_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AttackName.Text = ""
        ' The empty name is committed while AttackIndex.Text still shows the old id, so the cached
        ' name for the old id is also set to empty.
        AttackName_KeyPress(AttackName, New KeyPressEventArgs(Chr(Keys.Enter)))
        AttackIndex.Text = Lead0Hex(&HFFFF, 4)
        With AttackList
            AttackIndecies(.SelectedIndex) = &HFFFF
            Attack(0, .SelectedIndex) = 255
            Attack(1, .SelectedIndex) = 255
            Attack(2, .SelectedIndex) = 255
            Attack(3, .SelectedIndex) = 255
            Attack(4, .SelectedIndex) = 255
            Attack(5, .SelectedIndex) = 255
            Attack(6, .SelectedIndex) = 255
            Attack(7, .SelectedIndex) = 255
            Attack(8, .SelectedIndex) = 255
            Attack(9, .SelectedIndex) = 255
            Attack(10, .SelectedIndex) = 255
            Attack(11, .SelectedIndex) = 255
            Attack(12, .SelectedIndex) = 255
            Attack(13, .SelectedIndex) = 255
            Attack(14, .SelectedIndex) = 255
            Attack(15, .SelectedIndex) = 255
            Attack(16, .SelectedIndex) = 255
            Attack(17, .SelectedIndex) = 255
            Attack(18, .SelectedIndex) = 255
            Attack(19, .SelectedIndex) = 255
            Attack(20, .SelectedIndex) = 255
            Attack(21, .SelectedIndex) = 255
            Attack(22, .SelectedIndex) = 255
            Attack(23, .SelectedIndex) = 255
            Attack(24, .SelectedIndex) = 255
            Attack(25, .SelectedIndex) = 255
            Attack(26, .SelectedIndex) = 255
            Attack(27, .SelectedIndex) = 255
        End With
        AttackList_SelectedIndexChanged(Nothing, Nothing)
        Changed.Checked = True
    End Sub

End Class
