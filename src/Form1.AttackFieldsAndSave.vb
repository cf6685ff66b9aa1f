' Edits the fixed 28-byte attack records held in the Attack(field, attack) array and packs
' compressed scenes into a block file, then corrects the scene look-up table inside a compressed
' kernel section. Selecting an attack copies its bytes into the text boxes, combo boxes and check
' boxes; each Validated, Click or SelectedIndexChanged handler writes one field back and sets
' Changed. Multi-byte fields are little-endian: the lower field index holds the low byte. Building
' the scene file fills KernelBlock with the first scene number of each 8192-byte block, and
' Fix_KERNEL relies on that table being filled first.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every attack control from the selected column of Attack. The check boxes for bytes
    ''' 26–27 are shown inverted, so a cleared bit appears checked. For example, Attack(4)=&amp;H2C
    ''' and Attack(5)=&amp;H01 show an MP cost of 300.
    ''' </summary>
    Private Sub AttackList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackList.SelectedIndexChanged
        Dim SceneIndex, CurAttack As Byte
        Dim Counter As Byte
        ' A negative index means no attack is selected, and the Attack column lookups below would
        ' fail with it.
        If AttackList.SelectedIndex < 0 Then Exit Sub
        AttackIDLabel.Text = "Attack ID:  "
        ' AttackIndecies runs parallel to the list items and is shown as four hex digits.
        AttackIndex.Text = Lead0Hex(AttackIndecies(AttackList.SelectedIndex), 4)
        AttackName.Text = AttackList.Items(AttackList.SelectedIndex)
        SceneIndex = SceneName.SelectedIndex
        CurAttack = AttackList.SelectedIndex
        AttackAttackPerc.Text = Attack(0, CurAttack)
        AttackImpactAnim.Text = Lead0Hex(Attack(1, CurAttack), 2)
        ' The high byte is multiplied by 256 and the low byte added, so Attack(3)=&H12 and
        ' Attack(2)=&H34 show "1234".
        AttackTargetAnim.Text = Lead0Hex(Attack(3, CurAttack) * 256 + Attack(2, CurAttack), 4)
        AttackMPCost.Text = Attack(5, CurAttack) * 256 + Attack(4, CurAttack)
        AttackImpactSound.Text = Lead0Hex(Attack(7, CurAttack) * 256 + Attack(6, CurAttack), 4)
        AttackCameraSing.Text = Lead0Hex(Attack(9, CurAttack) * 256 + Attack(8, CurAttack), 4)
        AttackCameraMult.Text = Lead0Hex(Attack(11, CurAttack) * 256 + Attack(10, CurAttack), 4)
        ' Byte 12 is a bitmask of eight targeting flags, read from bit 0 (value 1) up to bit 7
        ' (value 128).
        AttackTargetEnable.Checked = CBool(Attack(12, CurAttack) And 1)
        AttackTargetEnemies.Checked = CBool(Attack(12, CurAttack) And 2)
        AttackTargetMultiple.Checked = CBool(Attack(12, CurAttack) And 4)
        AttackTargetToggle.Checked = CBool(Attack(12, CurAttack) And 8)
        AttackTargetOneRow.Checked = CBool(Attack(12, CurAttack) And 16)
        AttackTargetRange.Checked = CBool(Attack(12, CurAttack) And 32)
        AttackTargetAllRows.Checked = CBool(Attack(12, CurAttack) And 64)
        AttackTargetRandom.Checked = CBool(Attack(12, CurAttack) And 128)
        AttackAnimID.Text = Lead0Hex(Attack(13, CurAttack), 2)
        ' Each combo item begins with two hex digits, which are compared with the byte. The last
        ' item stays selected when no item matches; for example, byte &H0A selects the item
        ' starting "0A".
        AttackDamage.SelectedIndex = AttackDamage.Items.Count - 1
        For Counter = 0 To AttackDamage.Items.Count - 1
            If Lead0Hex(Attack(14, CurAttack), 2) = AttackDamage.Items(Counter).ToString.Substring(0, 2) Then
                AttackDamage.SelectedIndex = Counter
                Exit For
            End If
        Next
        AttackStrength.Text = Attack(15, CurAttack)
        AttackRestore.SelectedIndex = AttackRestore.Items.Count - 1
        For Counter = 0 To AttackRestore.Items.Count - 1
            If Lead0Hex(Attack(16, CurAttack), 2) = AttackRestore.Items(Counter).ToString.Substring(0, 2) Then
                AttackRestore.SelectedIndex = Counter
                Exit For
            End If
        Next
        ' Byte 17 packs two flags and a chance: bit 7 is toggle, bit 6 is cure, and bits 0–5 hold
        ' a chance of 0–63. For example, &HC5 sets both flags with a chance of 5.
        AttackStatusToggle.Checked = CBool(Attack(17, CurAttack) And 128)
        AttackStatusCure.Checked = CBool(Attack(17, CurAttack) And 64)
        AttackStatusChance.Text = Attack(17, CurAttack) And 63
        ' This list has no fallback selection, so when no item matches, the selection from the
        ' previous attack remains.
        For Counter = 0 To AttackEffects.Items.Count - 1
            If Lead0Hex(Attack(18, CurAttack), 2) = AttackEffects.Items(Counter).ToString.Substring(0, 2) Then
                AttackEffects.SelectedIndex = Counter
                Exit For
            End If
        Next
        AttackEffectMod.Text = Attack(19, CurAttack)
        ' Bytes 20 to 23 form 32 status bits. Byte 20 bit 0 is the first box, and byte 23 bit 7 is
        ' the last.
        AttackStatusDeath.Checked = CBool(Attack(20, CurAttack) And &H1)
        AttackStatusNearDeath.Checked = CBool(Attack(20, CurAttack) And &H2)
        AttackStatusSleep.Checked = CBool(Attack(20, CurAttack) And &H4)
        AttackStatusPoison.Checked = CBool(Attack(20, CurAttack) And &H8)
        AttackStatusSadness.Checked = CBool(Attack(20, CurAttack) And &H10)
        AttackStatusFury.Checked = CBool(Attack(20, CurAttack) And &H20)
        AttackStatusConfusion.Checked = CBool(Attack(20, CurAttack) And &H40)
        AttackStatusSilence.Checked = CBool(Attack(20, CurAttack) And &H80)
        AttackStatusHaste.Checked = CBool(Attack(21, CurAttack) And &H1)
        AttackStatusSlow.Checked = CBool(Attack(21, CurAttack) And &H2)
        AttackStatusStop.Checked = CBool(Attack(21, CurAttack) And &H4)
        AttackStatusFrog.Checked = CBool(Attack(21, CurAttack) And &H8)
        AttackStatusMini.Checked = CBool(Attack(21, CurAttack) And &H10)
        AttackStatusSlowNumb.Checked = CBool(Attack(21, CurAttack) And &H20)
        AttackStatusPetrify.Checked = CBool(Attack(21, CurAttack) And &H40)
        AttackStatusRegen.Checked = CBool(Attack(21, CurAttack) And &H80)
        AttackStatusBarrier.Checked = CBool(Attack(22, CurAttack) And &H1)
        AttackStatusMBarrier.Checked = CBool(Attack(22, CurAttack) And &H2)
        AttackStatusReflect.Checked = CBool(Attack(22, CurAttack) And &H4)
        AttackStatusDual.Checked = CBool(Attack(22, CurAttack) And &H8)
        AttackStatusShield.Checked = CBool(Attack(22, CurAttack) And &H10)
        AttackStatusDSentence.Checked = CBool(Attack(22, CurAttack) And &H20)
        AttackStatusManip.Checked = CBool(Attack(22, CurAttack) And &H40)
        AttackStatusBerserk.Checked = CBool(Attack(22, CurAttack) And &H80)
        AttackStatusPeerless.Checked = CBool(Attack(23, CurAttack) And &H1)
        AttackStatusParalysis.Checked = CBool(Attack(23, CurAttack) And &H2)
        AttackStatusDarkness.Checked = CBool(Attack(23, CurAttack) And &H4)
        AttackStatusDualDrain.Checked = CBool(Attack(23, CurAttack) And &H8)
        AttackStatusDeathForce.Checked = CBool(Attack(23, CurAttack) And &H10)
        AttackStatusResist.Checked = CBool(Attack(23, CurAttack) And &H20)
        AttackStatusLuckyGirl.Checked = CBool(Attack(23, CurAttack) And &H40)
        AttackStatusImprisoned.Checked = CBool(Attack(23, CurAttack) And &H80)
        ' Bytes 24 and 25 hold 16 element bits in the same order.
        AttackElemFire.Checked = CBool(Attack(24, CurAttack) And &H1)
        AttackElemIce.Checked = CBool(Attack(24, CurAttack) And &H2)
        AttackElemBolt.Checked = CBool(Attack(24, CurAttack) And &H4)
        AttackElemEarth.Checked = CBool(Attack(24, CurAttack) And &H8)
        AttackElemPoison.Checked = CBool(Attack(24, CurAttack) And &H10)
        AttackElemGravity.Checked = CBool(Attack(24, CurAttack) And &H20)
        AttackElemWater.Checked = CBool(Attack(24, CurAttack) And &H40)
        AttackElemWind.Checked = CBool(Attack(24, CurAttack) And &H80)
        AttackElemHoly.Checked = CBool(Attack(25, CurAttack) And &H1)
        AttackElemHealth.Checked = CBool(Attack(25, CurAttack) And &H2)
        AttackElemCut.Checked = CBool(Attack(25, CurAttack) And &H4)
        AttackElemHit.Checked = CBool(Attack(25, CurAttack) And &H8)
        AttackElemPunch.Checked = CBool(Attack(25, CurAttack) And &H10)
        AttackElemShoot.Checked = CBool(Attack(25, CurAttack) And &H20)
        AttackElemShout.Checked = CBool(Attack(25, CurAttack) And &H40)
        AttackElemHidden.Checked = CBool(Attack(25, CurAttack) And &H80)
        ' Property bytes 26 and 27 are stored inverted: a set bit shows as unchecked.
        ' AttackProperties_Click writes Not Checked to keep this rule.
        AttackPropMP.Checked = Not CBool(Attack(26, CurAttack) And &H1)
        AttackProp0002.Checked = Not CBool(Attack(26, CurAttack) And &H2)
        AttackPropUnused1.Checked = Not CBool(Attack(26, CurAttack) And &H4)
        AttackPropUnused2.Checked = Not CBool(Attack(26, CurAttack) And &H8)
        AttackPropDrain.Checked = Not CBool(Attack(26, CurAttack) And &H10)
        AttackPropDrainMP.Checked = Not CBool(Attack(26, CurAttack) And &H20)
        AttackPropBBeam.Checked = Not CBool(Attack(26, CurAttack) And &H40)
        AttackPropIgnoreStatDef.Checked = Not CBool(Attack(26, CurAttack) And &H80)
        AttackPropMiss.Checked = Not CBool(Attack(27, CurAttack) And &H1)
        AttackPropReflect.Checked = Not CBool(Attack(27, CurAttack) And &H2)
        AttackPropDefIgnore.Checked = Not CBool(Attack(27, CurAttack) And &H4)
        AttackPropNoReTarget.Checked = Not CBool(Attack(27, CurAttack) And &H8)
        AttackPropUnused3.Checked = Not CBool(Attack(27, CurAttack) And &H10)
        AttackPropCritical.Checked = Not CBool(Attack(27, CurAttack) And &H20)
        AttackPropUnused4.Checked = Not CBool(Attack(27, CurAttack) And &H40)
        AttackPropUnused5.Checked = Not CBool(Attack(27, CurAttack) And &H80)
    End Sub
    ''' <summary>
    ''' The text is parsed as hexadecimal. Convert.ToUInt16 throws on non-hex text or on values
    ''' above FFFF. SetEnemyAttacks is then called so that the new ID is used elsewhere. This
    ''' handler does not set Changed.
    ''' </summary>
    Private Sub AttackIndex_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackIndex.Validated
        AttackIndecies(AttackList.SelectedIndex) = Convert.ToUInt16(AttackIndex.Text, 16)
        SetEnemyAttacks()
    End Sub
    Private Sub AttackAttackPerc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackAttackPerc.Validated
        ' Val reads leading decimal digits and gives 0 for text that is not numeric.
        Attack(0, AttackList.SelectedIndex) = Val(AttackAttackPerc.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackImpactAnim_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackImpactAnim.Validated
        ' Prefixing "&H" makes Val read the text as hexadecimal.
        Attack(1, AttackList.SelectedIndex) = Val("&H" & AttackImpactAnim.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackTargetAnim_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackTargetAnim.Validated
        ' The text is expected as four hex digits with the high byte first. Characters 2–3 become
        ' the low byte, so "1234" stores &H34 in field 2 and &H12 in field 3. Shorter text makes
        ' Substring throw.
        Attack(2, AttackList.SelectedIndex) = Val("&H" & AttackTargetAnim.Text.Substring(2, 2))
        Attack(3, AttackList.SelectedIndex) = Val("&H" & AttackTargetAnim.Text.Substring(0, 2))
        Changed.Checked = True
    End Sub
    Private Sub AttackMPCost_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackMPCost.Validated
        ' Splits the decimal cost into its low and high bytes. For example, 300 is stored as &H2C
        ' in field 4 and &H01 in field 5.
        Attack(4, AttackList.SelectedIndex) = CLng(Val(AttackMPCost.Text)) And &HFF
        Attack(5, AttackList.SelectedIndex) = CLng(Val(AttackMPCost.Text)) >> 8 And &HFF
        Changed.Checked = True
    End Sub
    Private Sub AttackImpactSound_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackImpactSound.Validated
        Attack(6, AttackList.SelectedIndex) = Val("&H" & AttackImpactSound.Text.Substring(2, 2))
        Attack(7, AttackList.SelectedIndex) = Val("&H" & AttackImpactSound.Text.Substring(0, 2))
        Changed.Checked = True
    End Sub
    Private Sub AttackCameraSing_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackCameraSing.Validated
        Attack(8, AttackList.SelectedIndex) = Val("&H" & AttackCameraSing.Text.Substring(2, 2))
        Attack(9, AttackList.SelectedIndex) = Val("&H" & AttackCameraSing.Text.Substring(0, 2))
        Changed.Checked = True
    End Sub
    Private Sub AttackCameraMult_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackCameraMult.Validated
        Attack(10, AttackList.SelectedIndex) = Val("&H" & AttackCameraMult.Text.Substring(2, 2))
        Attack(11, AttackList.SelectedIndex) = Val("&H" & AttackCameraMult.Text.Substring(0, 2))
        Changed.Checked = True
    End Sub
    ''' <summary>
    ''' Shared by all eight targeting boxes. Each box's AccessibleDescription holds its bit number.
    ''' </summary>
    Private Sub AttackTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackTargetEnable.Click, _
AttackTargetEnemies.Click, AttackTargetMultiple.Click, AttackTargetToggle.Click, AttackTargetOneRow.Click, AttackTargetRange.Click, _
AttackTargetAllRows.Click, AttackTargetRandom.Click
        ' Passes the current byte 12, the bit number from the sender's AccessibleDescription and
        ' the box's new Checked state to SetFlag, then stores the result.
        Attack(12, AttackList.SelectedIndex) = SetFlag(Attack(12, AttackList.SelectedIndex), Val(sender.AccessibleDescription), sender.checked)
        Changed.Checked = True
    End Sub
    Private Sub AttackAnimID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackAnimID.Validated
        Attack(13, AttackList.SelectedIndex) = Val("&H" & AttackAnimID.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackStrength_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackStrength.Validated
        Attack(15, AttackList.SelectedIndex) = Val(AttackStrength.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackDropDowns_SelectedIndexChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackDamage.SelectedIndexChanged, AttackEffects.SelectedIndexChanged, AttackRestore.SelectedIndexChanged
        ' The Focused test limits writes to changes the user makes. When
        ' AttackList_SelectedIndexChanged sets SelectedIndex, the list holds the focus, so those
        ' changes are not written back. Items reading "UNKNOWN" are never written.
        ' AccessibleDescription gives the target field (14, 16 or 18).
        If sender.focused And sender.items(sender.selectedindex) <> "UNKNOWN" Then
            Attack(Val(sender.AccessibleDescription), AttackList.SelectedIndex) = Val("&H" & sender.items(sender.selectedindex).ToString.Substring(0, 2))
            Changed.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Runs when the chance box is validated and also when either of the two flag boxes is clicked,
    ''' so byte 17 is always rebuilt from all three controls.
    ''' </summary>
    Private Sub AttackStatusChance_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackStatusChance.Validated, _
AttackStatusToggle.Click, AttackStatusCure.Click
        ' Checked And 1 turns True (-1) into 1 before the shift. With toggle on, cure off and a
        ' chance of 5, the result is &H80 Or 5 = &H85.
        Attack(17, AttackList.SelectedIndex) = ((AttackStatusToggle.Checked And 1) << 7) Or _
        ((AttackStatusCure.Checked And 1) << 6) Or Val(AttackStatusChance.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackEffectMod_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttackEffectMod.Validated
        ' CByte throws if the text is not numeric or lies outside 0–255.
        Attack(19, AttackList.SelectedIndex) = CByte(AttackEffectMod.Text)
        Changed.Checked = True
    End Sub
    Private Sub AttackStatus_ClickChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackStatusDeath.Click, AttackStatusNearDeath.Click, AttackStatusSleep.Click, AttackStatusPoison.Click, AttackStatusSadness.Click, AttackStatusFury.Click, AttackStatusConfusion.Click, AttackStatusSilence.Click, AttackStatusHaste.Click, AttackStatusSlow.Click, AttackStatusStop.Click, AttackStatusFrog.Click, AttackStatusMini.Click, AttackStatusSlowNumb.Click, AttackStatusPetrify.Click, AttackStatusRegen.Click, AttackStatusBarrier.Click, AttackStatusMBarrier.Click, AttackStatusReflect.Click, AttackStatusDual.Click, AttackStatusShield.Click, AttackStatusDSentence.Click, AttackStatusManip.Click, AttackStatusBerserk.Click, AttackStatusPeerless.Click, AttackStatusParalysis.Click, AttackStatusDarkness.Click, AttackStatusDualDrain.Click, AttackStatusDeathForce.Click, AttackStatusResist.Click, AttackStatusLuckyGirl.Click, AttackStatusImprisoned.Click
        ' The AccessibleDescription number n chooses byte 20 + (n >> 3) and bit n And 7. A value
        ' of 13, for example, would address byte 21, bit 5.
        Attack(20 + (Val(sender.AccessibleDescription) >> 3), AttackList.SelectedIndex) = SetFlag(Attack(20 + (Val(sender.AccessibleDescription) >> 3), AttackList.SelectedIndex), Val(sender.AccessibleDescription) And 7, sender.Checked)
        Changed.Checked = True
    End Sub
    Private Sub AttackElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackElemFire.Click, AttackElemIce.Click, AttackElemBolt.Click, AttackElemEarth.Click, AttackElemPoison.Click, AttackElemGravity.Click, AttackElemWater.Click, AttackElemWind.Click, AttackElemHoly.Click, AttackElemHealth.Click, AttackElemCut.Click, AttackElemHit.Click, AttackElemPunch.Click, AttackElemShoot.Click, AttackElemShout.Click, AttackElemHidden.Click
        ' Uses the same addressing from byte 24, so values 8–15 fall in byte 25.
        Attack(24 + (Val(sender.AccessibleDescription) >> 3), AttackList.SelectedIndex) = SetFlag(Attack(24 + (Val(sender.AccessibleDescription) >> 3), AttackList.SelectedIndex), Val(sender.AccessibleDescription) And 7, sender.Checked)
        Changed.Checked = True
    End Sub
    Private Sub AttackProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackPropMP.Click, AttackProp0002.Click, AttackPropUnused1.Click, AttackPropUnused2.Click, AttackPropDrain.Click, AttackPropDrainMP.Click, AttackPropBBeam.Click, AttackPropIgnoreStatDef.Click, AttackPropMiss.Click, AttackPropReflect.Click, AttackPropDefIgnore.Click, AttackPropNoReTarget.Click, AttackPropUnused3.Click, AttackPropCritical.Click, AttackPropUnused4.Click, AttackPropUnused5.Click
        ' Passes Not Checked so that a checked property leaves its bit cleared.
        Attack(26 + (Val(sender.accessibledescription) >> 3), AttackList.SelectedIndex) = SetFlag(Attack(26 + (Val(sender.accessibledescription) >> 3), AttackList.SelectedIndex), Val(sender.accessibledescription) And 7, Not sender.checked)
        Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Writes the scene file as a sequence of 8192-byte blocks. Each block starts with 16 four-byte
    ''' little-endian pointers, 64 bytes in all. After them come compressed scenes, each padded with
    ''' &amp;HFF to a 4-byte boundary. Unused pointers and unused space are &amp;HFF. KernelBlock(n)
    ''' receives the first scene number of block n.
    ''' </summary>
    Private Sub CreateSCENEBINToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateSCENEBINToolStripMenuItem.Click
        Dim OutBytes(8191) As Byte, Lookup As Short = 64
        Dim Index As Short
        Dim SceneIndexIndex As Byte
        Dim Counter As Byte
        Dim Counter2 As Integer
        ' When edits are pending, SceneName_SelectedIndexChanged runs first, before the scenes are
        ' packed.
        If Changed.Checked Then SceneName_SelectedIndexChanged(Nothing, Nothing)
        ' All 64 look-up entries start as &HFF; only blocks that are actually used overwrite
        ' theirs.
        For Counter = 0 To 63 Step 1
            KernelBlock(Counter) = 255
        Next
        ' Each pass builds one block, until all 256 scenes are placed or an empty entry sets Index
        ' to 256.
        While Index < 256
            ' Records the scene that opens this block. Index still names the first scene not yet
            ' placed.
            KernelBlock(SceneIndexIndex) = CByte(Index)
            Array.Clear(SceneBlock, 0, 8192)
            Lookup = 64
            For Counter2 = 0 To 15 Step 1
                If Index > 255 Then
                    SceneBlock(Counter2 * 4) = 255
                    SceneBlock(Counter2 * 4 + 1) = 255
                    SceneBlock(Counter2 * 4 + 2) = 255
                    SceneBlock(Counter2 * 4 + 3) = 255
                ElseIf (Lookup + CompressedScenes(Index).Length) > 8192 Then
                    SceneBlock(Counter2 * 4) = 255
                    SceneBlock(Counter2 * 4 + 1) = 255
                    SceneBlock(Counter2 * 4 + 2) = 255
                    SceneBlock(Counter2 * 4 + 3) = 255
                Else
                    ' Pointers count 4-byte units from the block start. The first scene at offset
                    ' 64 is stored as 16, giving the bytes 10 00 00 00.
                    SceneBlock(Counter2 * 4) = (Lookup / 4) And &HFF
                    SceneBlock(Counter2 * 4 + 1) = (Lookup / 4) >> 8 And &HFF
                    SceneBlock(Counter2 * 4 + 2) = (Lookup / 4) >> 16 And &HFF
                    SceneBlock(Counter2 * 4 + 3) = (Lookup / 4) >> 24 And &HFF
                    CompressedScenes(Index).CopyTo(SceneBlock, Lookup)
                    Lookup += CompressedScenes(Index).Length
                    Index += 1
                    ' Padding keeps Lookup a multiple of 4, so the next pointer divided by 4 is
                    ' exact.
                    While Lookup Mod 4
                        SceneBlock(Lookup) = 255
                        Lookup += 1
                    End While
                    ' An empty CompressedScenes entry marks the end of the scenes, so packing
                    ' stops there.
                    If Index < 256 AndAlso CompressedScenes(Index) Is Nothing Then Index = 256
                End If
            Next
            ' The rest of the block is filled with &HFF.
            While Lookup < 8192
                SceneBlock(Lookup) = 255
                Lookup += 1
            End While
            SceneBlock.CopyTo(OutBytes, SceneIndexIndex * 8192)
            ' The output grows by one block only while scenes remain, so the file length is the
            ' number of blocks times 8192.
            If Index < 256 Then ReDim Preserve OutBytes(OutBytes.Length + 8191)
            SceneIndexIndex += 1
        End While
        ' Clears the read-only attribute so that WriteAllBytes can replace the file.
        SetAttr(SCENELOC, GetAttr(SCENELOC) And Not vbReadOnly)
        My.Computer.FileSystem.WriteAllBytes(SCENELOC, OutBytes, False)
        ' Fix_KERNEL compares the kernel look-up table against the KernelBlock values filled
        ' above.
        Fix_KERNEL()
        Me.Text = "QuareLin"
    End Sub
    ''' <summary>
    ''' Finds the kernel file from a registry DataPath value, or asks the user to pick it. Each
    ''' section has a 6-byte header: compressed length (2 bytes, little-endian), uncompressed length
    ''' (2 bytes), then a type byte. The first section of type 2 is decompressed, and its 64 bytes
    ''' at offset 3868 are compared with KernelBlock. On a confirmed mismatch the section is
    ''' recompressed and spliced back between the unchanged bytes before and after it.
    ''' </summary>
    Private Sub Fix_KERNEL()
        Dim Block(), Result(), KernelBytes() As Byte
        Dim Bytes() As Byte
        Dim NewFileName As String
        Dim Index, TailLength As Short
        Dim NewLookup As Short
        Dim Ofd As System.Windows.Forms.OpenFileDialog
        ' When the registry value is absent, the user chooses whether to check at all and which
        ' file to use.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing) Is Nothing Then
            If MsgBox("Check scene data in KERNEL.BIN?", vbYesNo, "KERNEL.BIN Scenes") = vbNo Then Exit Sub
            Ofd = New System.Windows.Forms.OpenFileDialog
            Ofd.Filter = "KERNEL.BIN|KERNEL.BIN"
            Ofd.ShowDialog()
            NewFileName = Ofd.FileName
            If String.IsNullOrEmpty(NewFileName) Then Exit Sub
        Else : NewFileName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing) & "kernel\KERNEL.BIN"
        End If
        Index = 0
        Bytes = My.Computer.FileSystem.ReadAllBytes(NewFileName)
        ' Each step skips one header plus its data. For example, length bytes &H10 and &H02 at
        ' Index 0 move Index to 528 + 6 = 534.
        While Bytes(Index + 4) <> &H2
            Index += Bytes(Index) + Bytes(Index + 1) * 256 + 6
        End While
        ' TailLength counts the bytes after the type-2 section. They are later copied unchanged
        ' behind the new section.
        TailLength = Bytes.Length - Index - Bytes(Index) - Bytes(Index + 1) * 256 - 6
        ReDim Block(Bytes(Index) + Bytes(Index + 1) * 256 - 1)
        Array.Copy(Bytes, Index + 6, Block, 0, Block.Length)
        ReDim KernelBytes(Block(Block.Length - 4) + Block(Block.Length - 3) * 256)
        KernelBytes = GUnZip(Block)
        For Counter As Byte = 0 To 63 Step 1
            ' Entries before the first mismatch already agree, so only entries from Counter
            ' through 63 are overwritten.
            If KernelBlock(Counter) <> KernelBytes(Counter + 3868) Then
                ' Declining leaves the file untouched.
                If MsgBox("Scene look-up in KERNEL.BIN detected to be incorrect." & vbCrLf & "Attempt to correct?", vbYesNo, "Scene look-up incorrect") <> vbYes Then Exit For
                For Counter2 As Byte = Counter To 63 Step 1
                    KernelBytes(Counter2 + 3868) = KernelBlock(Counter2)
                Next
                ' GZipData fills NewLookup, which is used as the count of valid bytes. The ReDim
                ' trims Block to that length.
                Block = GZipData(KernelBytes, NewLookup)
                ReDim Preserve Block(NewLookup - 1)
                ' The size is the bytes before the section, plus a 6-byte header, the new data and
                ' the tail.
                ReDim Result(Index + Block.Length + TailLength + 5)
                Array.Copy(Bytes, 0, Result, 0, Index)
                Result(Index) = Block.Length And 255
                Result(Index + 1) = (Block.Length >> 8) And 255
                ' Bytes 2–3 hold the uncompressed length; the type byte is set back to 2, followed
                ' by 0.
                Result(Index + 2) = KernelBytes.Length And 255
                Result(Index + 3) = (KernelBytes.Length >> 8) And 255
                Result(Index + 4) = 2
                Result(Index + 5) = 0
                Index += 6
                Block.CopyTo(Result, Index)
                ' Bytes(Index - 6) and Bytes(Index - 5) still read the old header in the original
                ' file, so the copy starts right after the old compressed data.
                Array.Copy(Bytes, Index + Bytes(Index - 6) + Bytes(Index - 5) * 256, Result, Index + Block.Length, TailLength)
                My.Computer.FileSystem.WriteAllBytes(NewFileName, Result, False)
                Exit For
            End If
        Next
    End Sub
End Class
