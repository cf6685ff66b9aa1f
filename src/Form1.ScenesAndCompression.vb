' Keeps each battle scene as a gzip-compressed byte blob in CompressedScenes and unpacks one at a
' time into SceneFile and the editor's arrays. Switching scenes first writes pending edits back
' into SceneFile and recompresses it, provided Changed is checked; Changed.Tag holds the index of
' the scene currently unpacked. GZipData builds a gzip member by hand: it wraps the output of GZip
' in a fixed header and a CRC-32/size trailer, using a lookup table built on first use. GUnZip
' reverses this with the framework's GZipStream. Form load fills the attack combo lists and asks
' for the scene file before the form is usable.
Imports System.Math
Imports System.IO
Imports System.IO.Compression
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a gzip member for source and sets compressedsize to its length, or shows a message
    ''' box and returns Nothing if GZip reports a nonzero result or anything throws.
    ''' </summary>
    Private Function GZipData(ByRef source() As Byte, ByRef compressedsize As UInt32) As Byte()
        Dim sourceLen As UInt32 = source.Length
        Dim zipbuffer() As Byte, destinationlen As UInt32, ZlibResult As Integer, Headr() As Byte, CRC As ULong
        ' The output buffer is 1% larger than the source plus 12 bytes, rounded up. For example,
        ' 1000 source bytes give Ceiling(1010 + 12) = 1022.
        destinationlen = Ceiling(((source.Length * 1.01) + 12))
        ReDim zipbuffer(destinationlen - 1)
        Try
            ' The last argument of 9 asks for the highest compression level. From here on,
            ' destinationlen is the value as it stands after this call.
            ZlibResult = GZip(zipbuffer, destinationlen, source, sourceLen, 9)
            If ZlibResult <> 0 Then
                MsgBox("Gzip ( 9 ) did not work: " & ZlibResult & vbCrLf & "Destination: " & destinationlen & vbTab & "Source: " & sourceLen)
                Return Nothing
            End If
            ' Drops the first two and last four bytes of GZip's output, shifting the middle block
            ' down to index 0, so that only that block is rewrapped below.
            Array.Copy(zipbuffer, 2, zipbuffer, 0, destinationlen - 6)
            ' An upper bound of destinationlen - 7 leaves exactly destinationlen - 6 bytes, the
            ' length of the block kept above.
            ReDim Preserve zipbuffer(0 To destinationlen - 7)
            ' The standard gzip member header: magic bytes, deflate method, no flags, zero
            ' timestamp, extra flags, OS byte.
            Headr = {31, 139, 8, 0, 0, 0, 0, 0, 2, 3}
            ReDim Preserve zipbuffer(0 To zipbuffer.Length + 9)
            ' Makes room at the front by shifting the body right by 10. Array.Copy handles the
            ' overlapping source and destination correctly.
            Array.Copy(zipbuffer, 0, zipbuffer, 10, zipbuffer.Length - 10)
            Array.Copy(Headr, 0, zipbuffer, 0, 10)
            CRC = 0
            ' The CRC covers the uncompressed source, as the gzip trailer requires, not the
            ' compressed bytes.
            CRC = update_crc(source, sourceLen)
            ReDim Preserve zipbuffer(0 To zipbuffer.Length + 3)
            ' The CRC-32 is appended least-significant byte first.
            zipbuffer(zipbuffer.Length - 4) = CRC And 255
            zipbuffer(zipbuffer.Length - 3) = (CRC >> 8) And 255
            zipbuffer(zipbuffer.Length - 2) = (CRC >> 16) And 255
            zipbuffer(zipbuffer.Length - 1) = (CRC >> 24) And 255
            ReDim Preserve zipbuffer(0 To zipbuffer.Length + 3)
            ' The uncompressed length follows, also little-endian. GUnZip reads these last four
            ' bytes back to size its output.
            zipbuffer(zipbuffer.Length - 4) = sourceLen And 255
            zipbuffer(zipbuffer.Length - 3) = (sourceLen >> 8) And 255
            zipbuffer(zipbuffer.Length - 2) = (sourceLen >> 16) And 255
            zipbuffer(zipbuffer.Length - 1) = (sourceLen >> 24) And 255
            ' The final length is the deflate body plus 10 header bytes plus 8 trailer bytes.
            compressedsize = zipbuffer.Length
            Return zipbuffer
        Catch ex As Exception
            MsgBox("Error Occured:" & vbCrLf & ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Computes the standard CRC-32 of the first length bytes, building the shared table on the
    ''' first call. The register starts as all ones and is inverted at the end.
    ''' </summary>
    Private Function update_crc(ByRef destination() As Byte, ByVal length As Integer) As UInteger
        Dim c As UInteger = 4294967295
        Dim n As Integer
        If Not crc_table_computed Then
            make_crc_table()
        End If
        For n = 0 To length - 1
            ' Each byte's low 8 bits, XORed with the register, select a table entry, which is then
            ' combined with the register shifted right by 8.
            c = crc_table(((c Xor destination(n)) And 255)) Xor (c >> 8)
        Next
        Return (c Xor 4294967295)
    End Function
    ''' <summary>
    ''' Fills crc_table with the 256 byte remainders of the reflected CRC-32 polynomial and sets the
    ''' flag that update_crc checks, so the table is built only once.
    ''' </summary>
    Private Sub make_crc_table()
        Dim c As ULong, n, k As Integer
        For n = 0 To 255
            c = n
            For k = 0 To 7
                If (c And 1) <> 0 Then
                    ' A set low bit means the polynomial is XORed in after the shift; otherwise
                    ' the value is simply shifted.
                    c = 3988292384 Xor (c >> 1)
                Else
                    c >>= 1
                End If
            Next k
            crc_table(n) = c
        Next n
        crc_table_computed = 1
    End Sub
    ''' <summary>
    ''' Decompresses a gzip blob made by GZipData. The output size is taken from the trailer instead
    ''' of growing a buffer.
    ''' </summary>
    Private Function GUnZip(ByRef byteCompressed() As Byte) As Byte()
        Dim memstream As New IO.MemoryStream(byteCompressed)
        Dim gzstream As New Compression.GZipStream(memstream, Compression.CompressionMode.Decompress)
        Dim Temp4Bytes(3) As Byte, origsize As Int32, Buffer() As Byte
        ' The last four bytes of a gzip member hold the uncompressed size. The stream is rewound
        ' afterwards so that decompression starts at the header.
        memstream.Position = memstream.Length - 4
        memstream.Read(Temp4Bytes, 0, 4)
        ' BitConverter reads in host byte order, which matches the little-endian trailer on
        ' little-endian machines.
        origsize = BitConverter.ToInt32(Temp4Bytes, 0)
        memstream.Position = 0
        ' An origsize of 0 gives an empty array, and the read loop does not run.
        ReDim Buffer(origsize - 1)
        ' Read may return fewer bytes than asked for, so it is called until the buffer is full.
        Dim Got As Integer, Count As Integer = 1
        While Got < origsize And Count > 0
            Count = gzstream.Read(Buffer, Got, origsize - Got)
            Got += Count
        End While
        gzstream.Dispose() : memstream.Dispose()
        Return Buffer
    End Function
    ''' <summary>
    ''' Returns 32 display strings, one per attack slot: "[XXXX]  name" with the ID as four hex
    ''' digits, or an empty string where the slot's ID is 65535.
    ''' </summary>
    Public Function GetAttackNames() As String()
        Dim i As Integer, Dummy(31) As String
        For i = 0 To 31
            Dummy(i) = IIf(AttackIndecies(i) < 65535, "[" & Lead0Hex(AttackIndecies(i), 4) & "]  " & AttackList.Items(i), "")
        Next
        Return Dummy
    End Function
    ''' <summary>
    ''' Saves pending edits into the scene that was shown, recorded in Changed.Tag, then unpacks the
    ''' newly selected scene into the editor arrays and rebuilds the attack list.
    ''' </summary>
    Private Sub SceneName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SceneName.SelectedIndexChanged
        Dim tempattackid As UInt16
        Dim P1, P2, P3, C, T, M, En, er, i, J, K, Cy, ey, Anim, AnimAtk, Manip, ManipAtk As Byte
        AttackList.Items.Clear()
        If Changed.Checked Then
            ' The three enemy IDs are written back as little-endian UInt16 values at offsets 0–5.
            SceneFile(0) = enemyindex(0) And 255
            SceneFile(1) = enemyindex(0) >> 8
            SceneFile(2) = enemyindex(1) And 255
            SceneFile(3) = enemyindex(1) >> 8
            SceneFile(4) = enemyindex(2) And 255
            SceneFile(5) = enemyindex(2) >> 8
            For P3 = 0 To 31
                For P2 = 0 To 27
                    ' Each of the 32 attack records is 28 bytes, starting at offset 1216, so slot
                    ' 3 occupies offsets 1300–1327.
                    SceneFile(1216 + (P3 * 28) + P2) = Attack(P2, P3)
                Next
                ' Attack IDs sit at 2112 + 2 × slot, low byte first, right after the records.
                SceneFile(2112 + (P3 * 2)) = AttackIndecies(P3) And 255
                SceneFile(2113 + (P3 * 2)) = (AttackIndecies(P3) >> 8) And 255
            Next
            ' The size output of GZipData is not needed here, so a literal is passed for it.
            CompressedScenes(Changed.Tag) = GZipData(SceneFile, 0)
            Changed.Checked = False
        End If
        ' Unpacking reads the same fixed offsets that the write-back above uses, along with the
        ' setup, formation and enemy blocks, which are read but not written back in this method.
        SceneFile = GUnZip(CompressedScenes(SceneName.SelectedIndex))
        Array.Clear(Grandattacknames, 0, 1000)
        For P1 = 0 To 2
            enemyindex(P1) = BitConverter.ToUInt16(SceneFile, P1 * 2)
        Next
        For C = 0 To 3
            For T = 0 To 9
                ' Setup 1 is 4 blocks of 10 UInt16 values starting at 8. Setup 2 follows at 88
                ' with 4 blocks of 24.
                setup1data(C, T) = BitConverter.ToUInt16(SceneFile, 8 + (20 * C) + (T * 2))
            Next
            For M = 0 To 23
                setup2data(C, M) = BitConverter.ToUInt16(SceneFile, 88 + (48 * C) + (M * 2))
            Next
            For En = 0 To 5
                For er = 0 To 7
                    ' Formation data starts at 280: 4 blocks of 6 entries of 8 UInt16 values, so
                    ' block 1, entry 2, value 3 is at 280 + 96 + 32 + 6 = 414.
                    formationdata(C, En, er) = BitConverter.ToUInt16(SceneFile, 280 + (C * 96) + (En * 16) + (er * 2))
                Next
            Next
        Next
        Form3.NewScene.Checked = True
        For i = 0 To 2
            For J = 0 To 15
                CharacterAI(i, J) = Nothing
            Next
        Next
        For K = 0 To 31
            ' Names are 32-byte fields starting at 2176, converted by FF7Names.
            AttackList.Items.Add(FF7Names(SceneFile, (2176 + (32 * K))))
            ' Bytes 0x2D and 0x01 give the ID 0x012D = 301.
            AttackIndecies(K) = SceneFile((2112 + (K * 2))) + SceneFile(2113 + (K * 2)) * 256
            AttackList.Invalidate()
            ' Only IDs with a high byte below 4 are recorded by ID in Grandattacknames. Converting
            ' to Int16 first keeps the shift from overflowing a Byte.
            If SceneFile(2113 + (2 * K)) < 4 Then Grandattacknames((Convert.ToInt16(SceneFile(2113 + (2 * K))) << 8) + SceneFile(2112 + (2 * K))) = AttackList.Items(K)
            For Cy = 0 To 27
                Attack(Cy, K) = SceneFile(1216 + (28 * K) + Cy)
            Next
        Next
        NameChanged = True
        Form3.TabControl1.SelectedIndex = 0
        For ey = 0 To 2
            For Anim = 0 To 15
                ' Each enemy block is 184 bytes starting at 720. Inside it, 16 animation bytes
                ' come first, then 16 attack IDs at +16, camera UInt16 values at +48, and 3
                ' manipulate IDs at +92.
                EnemyAnims(ey, Anim) = SceneFile(720 + (184 * ey) + Anim)
                AnimCams(ey, Anim) = BitConverter.ToUInt16(SceneFile, 768 + (184 * ey) + (2 * Anim))
                ' An enemy's attack ID is turned into the slot index 0–31 where that ID appears in
                ' the scene's attack table. If no slot matches, or the ID is 65535, the entry
                ' stays 31.
                EnemyAttacks(ey, Anim) = 31
                tempattackid = SceneFile(736 + (ey * 184) + (Anim * 2)) + SceneFile(737 + (ey * 184) + (Anim * 2)) * 256
                For AnimAtk = 0 To 31
                    ' The first matching slot wins. If AttackIndecies(5) is 0x0123 and the enemy
                    ' lists 0x0123, the entry becomes 5.
                    If AttackIndecies(AnimAtk) = tempattackid Then
                        If tempattackid = 65535 Then EnemyAttacks(ey, Anim) = 31 : Exit For
                        EnemyAttacks(ey, Anim) = AnimAtk
                        Exit For
                    End If
                Next
            Next
            For Manip = 0 To 2
                EnemyManipulate(ey, Manip) = 31
                ' Manipulate IDs are mapped to attack slots the same way, again defaulting to 31.
                tempattackid = SceneFile(812 + (ey * 184) + (Manip * 2)) + SceneFile(813 + (ey * 184) + (Manip * 2)) * 256
                For ManipAtk = 0 To 31
                    If AttackIndecies(ManipAtk) = tempattackid Then
                        If tempattackid = 65535 Then EnemyManipulate(ey, Manip) = 31 : Exit For
                        EnemyManipulate(ey, Manip) = ManipAtk
                        Exit For
                    End If
                Next
            Next
        Next
        AttackList.SelectedIndex = 0
        ' Records which scene is now unpacked, so the next write-back goes to the right index.
        Changed.Tag = SceneName.SelectedIndex
    End Sub
    ''' <summary>
    ''' Draws attack list items, painting unused slots (ID 65535) in the form's background colour
    ''' and used ones in the list's own. Selected items use the system highlight instead.
    ''' </summary>
    Private Sub AttackList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles AttackList.DrawItem
        Dim ItemText As String = sender.items(e.Index).ToString()
        Dim ItemForeColor, ItemBackColor As Color
        ItemBackColor = e.BackColor
        ItemForeColor = e.ForeColor
        If AttackIndecies(e.Index) = 65535 Then
            ItemBackColor = Me.BackColor
        Else
            ItemBackColor = sender.backcolor
        End If
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.DrawBackground()
            e.DrawFocusRectangle()
        Else
            Using Back As New SolidBrush(ItemBackColor)
                e.Graphics.FillRectangle(Back, e.Bounds)
            End Using
        End If
        Using Fore As New SolidBrush(ItemForeColor)
            e.Graphics.DrawString(ItemText, e.Font, Fore, e.Bounds)
        End Using
    End Sub
    Private Sub List_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
        End If
    End Sub
    ''' <summary>
    ''' Keeps the secondary forms, when loaded, in front of this one and then returns focus here.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Form2Loaded Then Form2.BringToFront()
        If Form3Loaded Then Form3.BringToFront()
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Fills the damage, restore and effect combo lists, then immediately asks for the scene file
    ''' and closes the form if no location was chosen.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AttackDamagefor(32) As String, AttackRestorefor(4) As String, AttackEffectsfor(255) As String
        Dim t As Int16
        AttackDamagefor(0) = "00 No Damage Calculation; For Animation Only"
        AttackDamagefor(1) = "08 Exact target's HP & MP by (Strength / 32)%"
        AttackDamagefor(2) = "11 Physical (Strength / 16)"
        AttackDamagefor(3) = "22 Magical (Strength / 16)"
        AttackDamagefor(4) = "23 Exact target's HP * (Strength / 32)"
        AttackDamagefor(5) = "24 Exact target's MHP * (Strength / 32)"
        AttackDamagefor(6) = "25 Magical +(Strength * 22)"
        AttackDamagefor(7) = "26 Exact (Strength * 20)"
        AttackDamagefor(8) = "37 Physical [Base] = (Strength x 16); Ignores Barrier"
        AttackDamagefor(9) = "47 Magical [Base] = (Strength x 16); Ignores MBarrier"
        AttackDamagefor(10) = "50 No Damage; Can Change Status Effects"
        AttackDamagefor(11) = "60 Exact caster's HP"
        AttackDamagefor(12) = "61 Exact caster's MHP - HP"
        AttackDamagefor(13) = "68 Exact random x 100 (Dice)"
        AttackDamagefor(14) = "69 Exact number of Escapes"
        AttackDamagefor(15) = "6A Exact reduces Target's HP to 1"
        AttackDamagefor(16) = "6B Exact number of minutes in game clock"
        AttackDamagefor(17) = "6C Exact 10 x Target's Kills"
        AttackDamagefor(18) = "6D Exact 1111 x Target's Materia"
        AttackDamagefor(19) = "83 Exact HP * (Strength / 32) if level MOD Attack% = 0"
        AttackDamagefor(20) = "96 Exact caster's HP/2 [Exact]"
        AttackDamagefor(21) = "A0 Physical based on User's Status Effects*"
        AttackDamagefor(22) = "A1 Physical Power up when Near-Death"
        AttackDamagefor(23) = "A2 Physical (1 + Dead Allies)"
        AttackDamagefor(24) = "A3 Physical (Target's Level / 16)**"
        AttackDamagefor(25) = "A4 Physical (1 + [48 * HP/MHP]) / 16"
        AttackDamagefor(26) = "A5 Physical (1 + [48 * MP/MMP]) / 16"
        AttackDamagefor(27) = "A6 Physical (1 + [AP on Weapon? / 10000]) / 16"
        AttackDamagefor(28) = "A7 Physical (10 + [Character's Kills / 128]) / 16"
        AttackDamagefor(29) = "A8 Physical (1 + [Limit Level * Limit Units / 16]) / 16"
        AttackDamagefor(30) = "B1 Physical (Strength / 16); No random criticals"
        AttackDamagefor(31) = "FF None"
        AttackDamagefor(32) = "UNKNOWN"
        AttackRestorefor(0) = "00 HP"
        AttackRestorefor(1) = "01 MP"
        AttackRestorefor(2) = "02 Status"
        AttackRestorefor(3) = "FF None"
        AttackRestorefor(4) = "UNKNOWN"
        ' Every effect code gets a placeholder "XX  ??" first, and known codes are then
        ' overwritten, so the list always has 256 entries whose index equals the code.
        For t = 0 To 255
            AttackEffectsfor(t) = Lead0Hex(t, 2) + "  ??"
        Next
        AttackEffectsfor(0) = "00  Multiple [] hits"
        AttackEffectsfor(1) = "01  If Target is immune to death, perform Gunge Lance (must try to inflict)"
        AttackEffectsfor(2) = "02  Summon Fat-Chocobo ([]/?)% chance"
        AttackEffectsfor(3) = "03  Lose control of caster and become []? (Vincent's Transformations)"
        AttackEffectsfor(4) = "04  Cause ""back-attack damage"" (physical only) to row []"
        AttackEffectsfor(5) = "05  End battle, no reward"
        AttackEffectsfor(6) = "06  Steal Gil from target (No affect on players' attacks)"
        AttackEffectsfor(7) = "07  Steal Item from target (No affect on players' attacks)"
        AttackEffectsfor(8) = "08  Animation becomes random of next 6 animations"
        AttackEffectsfor(9) = "09  Damage based on Attacker's level/Target's level?"
        AttackEffectsfor(14) = "0E  Resurrect Dead Allies"
        AttackEffectsfor(15) = "0F  Slot []? (Always ""Game Over"" Slot?)"
        AttackEffectsfor(16) = "10  Removes other allies from battle. ""Transform"" Slot effect"
        AttackEffectsfor(17) = "11  Removes target from battle and causes death"
        AttackEffectsfor(18) = "12  Removes target from battle and flags as escaped (no reward)"
        AttackEffectsfor(19) = "13  Tifa's Limit Breaks (unknown)"
        AttackEffectsfor(20) = "14  Fills limit gauge of other allies"
        AttackEffectsfor(21) = "15  Raises base damage and defense by (100 - [])% ([] not to exceed 200)"
        AttackEffectsfor(22) = "16  Give party members status []? (Lunatic High)"
        AttackEffectsfor(23) = "17  Give caster/target statuses []? (Howling Moon)"
        AttackEffectsfor(24) = "18  Perform Attack [] upon completion (Does not display Attack's name)"
        AttackEffectsfor(25) = "19  All Targets' Rows are changed"
        AttackEffectsfor(26) = "1A  Perform [] on other targets in target's row"
        AttackEffectsfor(27) = "1B  Removes Caster from battle and flags as escaped"
        AttackEffectsfor(28) = "1C  Raises base damage and defense by (100 - [])% ([] not to exceed 200)"
        AttackEffectsfor(29) = "1D  Returns Target from Escaped status"
        AttackEffectsfor(35) = "23  Recieve no Gil from enemy hit by this attack"
        AttackEffectsfor(255) = "FF  None"
        AttackDamage.Items.AddRange(AttackDamagefor)
        AttackRestore.Items.AddRange(AttackRestorefor)
        AttackEffects.Items.AddRange(AttackEffectsfor)
        ' Called directly with no sender, so the unsaved-changes prompt depends only on the title
        ' text at that moment.
        OpenSCENEBINToolStripMenuItem_Click(Nothing, Nothing)
        If SCENELOC Is Nothing Or SCENELOC = "" Then
            Me.Close()
        End If
        AddHandler AttackList.DrawItem, New DrawItemEventHandler(AddressOf AttackList_DrawItem)
        FormLoaded.Checked = True
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub
    Private Sub OpenSCENEBINToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenSCENEBINToolStripMenuItem.Click
        ' The "(!)" title marks unsaved changes. Answering No keeps everything as it is.
        If Text = "QuareLin (!)" Then
            If MsgBox("All changes will be lost. Continue?", vbYesNo, "Unsaved Data") = MsgBoxResult.No Then Exit Sub
        End If
        Dim NewLoc As String, LoadDir As New OpenFileDialog
        LoadDir.Filter = "SCENE.BIN|SCENE.BIN"
        If SCENELOC = "" Or SCENELOC Is Nothing Then
            ' With no previous location, the dialog starts at a DataPath value from the registry
            ' plus "battle\", or at the default folder if that value is missing.
            LoadDir.InitialDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing)
            If LoadDir.InitialDirectory IsNot Nothing Then LoadDir.InitialDirectory += "battle\"
        Else
            LoadDir.InitialDirectory = System.IO.Path.GetDirectoryName(SCENELOC)
        End If
        ' The dialog result is not checked. An empty FileName is what marks a cancelled dialog.
        LoadDir.ShowDialog()
        NewLoc = LoadDir.FileName
        If NewLoc = "" Or NewLoc Is Nothing Then Exit Sub
        SCENELOC = NewLoc
        ' The edits given up above must not be written into the new file's scenes.
        Changed.Checked = False
        Load_Attack()
        Load_Scene_Names()
        Text = "QuareLin"
    End Sub
    ''' <summary>
    ''' Before closing, pending attack-record edits are written into SceneFile and the current scene
    ''' is recompressed, as on a scene switch, though attack IDs and enemy IDs are not written back
    ''' here.
    ''' </summary>
    Private Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click, CloseToolStripMenuItem.Click
        If Changed.Checked = True Then
            Dim I, K As Byte
            For I = 0 To 31
                For K = 0 To 27
                    SceneFile(1216 + (I * 28) + K) = Attack(K, I)
                Next
            Next
            CompressedScenes(Changed.Tag) = GZipData(SceneFile, 0)
            Changed.Checked = False
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' A right click first selects the item under the pointer, so the copy menu acts on that item.
    ''' </summary>
    Private Sub AttackList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AttackList.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'Select Item Mouse is over
            Dim Under As Integer = AttackList.IndexFromPoint(e.Location)
            ' IndexFromPoint gives a negative value when the pointer is not over an item, and then
            ' no menu is shown.
            If Under < 0 Then Exit Sub
            AttackList.SelectedIndex = Under
            CopyAttackMenuStrip.Show(AttackList, e.Location)
        End If
    End Sub
End Class
