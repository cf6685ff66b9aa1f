' These menu handlers export data from the loaded scene archive as text, build a byte-difference
' patch against an unmodified scene.bin, apply such a patch, and blank the current scene. Every
' export and diff works on scenes unpacked from CompressedScenes with GUnZip, at fixed byte
' offsets inside the 7808-byte unpacked scene. CreateChangesPatch first writes any pending attack
' edits from Attack and AttackIndecies into SceneFile and its compressed slot, then calls
' WriteChangesFile. WriteChangesFile produces the stream that ApplyChangesPatch reads back. The
' shared state is CompressedScenes, SceneFile, the Changed checkbox and ProgressBar1.
Imports System.IO, System.Text
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one line per attack id found in any of the 256 scenes, listing every distinct name
    ''' used for that id, and appends the lines in ascending id order.
    ''' </summary>
    Private Sub AttacksByIndexesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttacksByIndexesToolStripMenuItem.Click
        Dim Sfile As New System.Windows.Forms.SaveFileDialog
        Dim DumpFile As String, Hvalue As UInt16, Lvalue As UInt16, tvalue As UInt16
        Dim newentry As String, currvalue As Short

        ' This starts as a 7808-byte buffer, but each GUnZip call below replaces it with that
        ' scene's unpacked bytes.
        Dim A() As Byte = New Byte(7807) {}
        Sfile.Title = "Dump Location {Enemy Names}"
        Sfile.ShowDialog()
        If Sfile.FileName = "" Then Exit Sub
        DumpFile = Sfile.FileName
        ' The lines are later appended one at a time, so an existing file is deleted first to keep
        ' old contents out of the dump.
        If My.Computer.FileSystem.FileExists(DumpFile) Then My.Computer.FileSystem.DeleteFile(DumpFile)

        ' Names collected by an earlier run would otherwise reappear in this dump.
        Array.Clear(Grandattacknames, 0, 65535)
        ' Lvalue and Hvalue start at opposite extremes so the first real id sets both, and the
        ' output loop only visits the range of ids actually seen.
        Lvalue = 60000
        Hvalue = 0
        For currvalue = 0 To 255
            A = GUnZip(CompressedScenes(currvalue))
            For i As Byte = 0 To 31
                ' Ids are little-endian words at 2112, with the high byte second: bytes 23 01 give
                ' 1*256+0x23 = 291.
                tvalue = (A(2113 + 2 * i) * 256 + A(2112 + 2 * i))
                If tvalue <> 65535 Then
                    If Grandattacknames(tvalue) Is Nothing Then
                        Grandattacknames(tvalue) = FF7Names(A, 2176 + 32 * i)
                    Else
                        newentry = FF7Names(A, 2176 + 32 * i)
                        ' Wrapping both sides in tabs matches whole names only, so "Fire" is not
                        ' treated as already present inside "Fire2".
                        If InStr(ControlChars.Tab & Grandattacknames(tvalue) & ControlChars.Tab, ControlChars.Tab & newentry & ControlChars.Tab) < 1 Then
                            Grandattacknames(tvalue) = Grandattacknames(tvalue) + ControlChars.Tab + newentry
                        End If
                    End If
                    If tvalue > Hvalue Then Hvalue = tvalue
                    If tvalue < Lvalue Then Lvalue = tvalue
                End If
            Next
        Next
        ' Only ids between the lowest and highest seen are scanned, skipping the empty ends of the
        ' 65536-slot table.
        For i As Short = Lvalue To Hvalue
            If Grandattacknames(i) IsNot Nothing Then
                ' Id 291 with names "Fire" and "Fire2" gives "[0123]", a tab, then "Fire" and
                ' "Fire2" separated by a tab.
                newentry = "[" & Lead0Hex(i, 4) & "]" & ControlChars.Tab & Grandattacknames(i) & ControlChars.CrLf
                My.Computer.FileSystem.WriteAllText(DumpFile, newentry, True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks where to dump, as AttacksByIndexesToolStripMenuItem_Click does, and writes the lines that
    ''' Lines makes of every loaded scene, unpacked. Nothing is written when the dialog is cancelled.
    ''' </summary>
    Private Sub DumpScenes(ByVal What As String, ByVal Lines As Func(Of Byte()(), IEnumerable(Of String)))
        Dim Sfile As New System.Windows.Forms.SaveFileDialog
        Sfile.Title = "Dump Location {" & What & "}"
        Sfile.ShowDialog()
        If Sfile.FileName = "" Then Exit Sub
        ' The file is overwritten, not appended, and each line returned by Lines gets its own
        ' CRLF.
        My.Computer.FileSystem.WriteAllText(Sfile.FileName, String.Concat(Lines(UnpackedScenes()).Select(Function(Line) Line & ControlChars.CrLf)), False)
    End Sub

    ''' <summary>
    ''' Every loaded scene, unpacked with GUnZip, up to the first empty slot.
    ''' </summary>
    Private Function UnpackedScenes() As Byte()()
        Dim Scenes As New List(Of Byte())
        For currvalue As Short = 0 To 255
            ' Collection stops at the first empty slot, so any filled slots after a gap are not
            ' unpacked.
            If CompressedScenes(currvalue) Is Nothing Then Exit For
            Scenes.Add(GUnZip(CompressedScenes(currvalue)))
        Next
        Return Scenes.ToArray()
    End Function

    ''' <summary>
    ''' Count little-endian words of A from Offset, as tab-separated Lead0Hex text.
    ''' </summary>
    Private Function DumpWords(ByVal A() As Byte, ByVal Offset As Integer, ByVal Count As Integer) As String
        ' With Offset 8 and Count 10 this reads bytes 8 through 27 as ten 4-digit hex words.
        Return String.Join(ControlChars.Tab, Enumerable.Range(0, Count).Select(Function(k) Lead0Hex(BitConverter.ToUInt16(A, Offset + 2 * k), 4)))
    End Function

    ''' <summary>
    ''' Lines are scene, formation, then its 10 setup words.
    ''' </summary>
    Private Sub InitialSetupDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitialSetupDataToolStripMenuItem.Click
        ' Each of the four formations has 20 bytes from offset 8, so formation 3 covers bytes 68
        ' to 87 and the block ends just before the camera data at 88.
        DumpScenes("Initial Setup Data", Function(Scenes) From S In Enumerable.Range(0, Scenes.Length) From F In Enumerable.Range(0, 4) _
                                                          Select Lead0Hex(S, 2) & ControlChars.Tab & F & ControlChars.Tab & DumpWords(Scenes(S), 8 + 20 * F, 10))
    End Sub

    ''' <summary>
    ''' Lines are scene, formation, then its 24 camera words.
    ''' </summary>
    Private Sub CameraDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CameraDataToolStripMenuItem.Click
        ' Each formation's camera block is 48 bytes from offset 88, so the four blocks fill bytes
        ' 88 to 279.
        DumpScenes("Camera Data", Function(Scenes) From S In Enumerable.Range(0, Scenes.Length) From F In Enumerable.Range(0, 4) _
                                                   Select Lead0Hex(S, 2) & ControlChars.Tab & F & ControlChars.Tab & DumpWords(Scenes(S), 88 + 48 * F, 24))
    End Sub

    ''' <summary>
    ''' Lines are scene, formation, row, then the row's 8 words.
    ''' </summary>
    Private Sub FormationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormationDataToolStripMenuItem.Click
        ' Each formation holds six 16-byte rows from offset 280, so formation 1, row 2 starts at
        ' 280+96+32 = 408.
        DumpScenes("Formation Data", Function(Scenes) From S In Enumerable.Range(0, Scenes.Length) From F In Enumerable.Range(0, 4) From R In Enumerable.Range(0, 6) _
                                                      Select Lead0Hex(S, 2) & ControlChars.Tab & F & ControlChars.Tab & R & ControlChars.Tab & DumpWords(Scenes(S), 280 + 96 * F + 16 * R, 8))
    End Sub

    ''' <summary>
    ''' One line per enemy id used in any scene, in order: "[id]" then its distinct names, as
    ''' AttacksByIndexesToolStripMenuItem_Click lists attacks.
    ''' </summary>
    Private Sub EnemyNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnemyNamesToolStripMenuItem.Click
        ' The three enemy ids are the words at bytes 0, 2 and 4, and each enemy's name sits 184
        ' bytes apart from 664. Grouping by id merges names across all scenes, and Distinct drops
        ' repeats.
        DumpScenes("Enemy Names", Function(Scenes) From A In Scenes From En In Enumerable.Range(0, 3) _
                                                   Let Id = BitConverter.ToUInt16(A, 2 * En) Where Id <> 65535 _
                                                   Group FF7Names(A, 664 + 184 * En) By Id Into Names = Group Order By Id _
                                                   Select "[" & Lead0Hex(Id, 4) & "]" & ControlChars.Tab & String.Join(ControlChars.Tab, Names.Distinct()))
    End Sub

    ''' <summary>
    ''' Lines are scene, enemy, slot, then the slot's animation byte, attack id and camera word, for
    ''' each enemy whose id is not FFFF.
    ''' </summary>
    Private Sub AttackAnimationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackAnimationsToolStripMenuItem.Click
        ' For enemy En and slot K, the animation byte is at 720+184*En+K, the attack id word at
        ' 736+184*En+2*K and the camera word at 768+184*En+2*K.
        DumpScenes("Attack Animations", Function(Scenes) From S In Enumerable.Range(0, Scenes.Length) From En In Enumerable.Range(0, 3) From K In Enumerable.Range(0, 16) _
                                                         Where BitConverter.ToUInt16(Scenes(S), 2 * En) <> 65535 _
                                                         Select Lead0Hex(S, 2) & ControlChars.Tab & En & ControlChars.Tab & K & ControlChars.Tab & Lead0Hex(Scenes(S)(720 + 184 * En + K), 2) & ControlChars.Tab & _
                                                         DumpWords(Scenes(S), 736 + 184 * En + 2 * K, 1) & ControlChars.Tab & DumpWords(Scenes(S), 768 + 184 * En + 2 * K, 1))
    End Sub

    ''' <summary>
    ''' Lines are scene, attack id, name, then the attack's 28 bytes, for each slot whose id is not
    ''' FFFF.
    ''' </summary>
    Private Sub AttackDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackDataToolStripMenuItem.Click
        ' Slot K's id is at 2112+2*K, its name at 2176+32*K and its 28 data bytes at 1216+28*K,
        ' three tables indexed in parallel.
        DumpScenes("Attack Data", Function(Scenes) From S In Enumerable.Range(0, Scenes.Length) From K In Enumerable.Range(0, 32) _
                                                   Where BitConverter.ToUInt16(Scenes(S), 2112 + 2 * K) <> 65535 _
                                                   Select Lead0Hex(S, 2) & ControlChars.Tab & DumpWords(Scenes(S), 2112 + 2 * K, 1) & ControlChars.Tab & FF7Names(Scenes(S), 2176 + 32 * K) & ControlChars.Tab & _
                                                   String.Join(ControlChars.Tab, Enumerable.Range(0, 28).Select(Function(B) Lead0Hex(Scenes(S)(1216 + 28 * K + B), 2))))
    End Sub

    Private Sub CreateChangesPatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateChangesPatchToolStripMenuItem.Click
        Dim Answer As MsgBoxResult
        ' Yes diffs against the scene.bin path held in SCENELOC, No asks for the unmodified file,
        ' and Cancel stops before any state changes.
        Answer = MsgBox("Create patch based on changes from previously loaded scene.bin?", MsgBoxStyle.YesNoCancel)
        If Answer = MsgBoxResult.Cancel Then Exit Sub
        ' Pending attack edits exist only in Attack and AttackIndecies until this point, so they
        ' are written into SceneFile and recompressed before the comparison.
        If Changed.Checked = True Then
            Dim i As Byte, j As Byte
            For i = 0 To 31
                For j = 0 To 27
                    SceneFile(1216 + i * 28 + j) = Attack(j, i)
                Next
                ' Each id is split into low byte then high byte, so 0x0123 is stored as 23 at
                ' 2112+2*i and 01 at 2113+2*i.
                SceneFile(2112 + i * 2) = AttackIndecies(i) And 255
                SceneFile(2113 + i * 2) = (AttackIndecies(i) >> 8) And 255
            Next
            ' Changed.Tag holds the slot number of the scene that was edited.
            CompressedScenes(CInt(Changed.Tag)) = GZipData(SceneFile, 0)
            Changed.Checked = False
        End If
        Dim newsceneloc As String
        newsceneloc = SCENELOC
        Dim Sfile As New System.Windows.Forms.OpenFileDialog
        If Answer = MsgBoxResult.No Then
            Sfile.Filter = "SCENE.BIN|SCENE.BIN"
            Sfile.Title = "Open unmodified scene.bin"
            ' With no known path, the dialog starts in the game's DataPath from the registry,
            ' under its battle folder.
            If newsceneloc = "" Or newsceneloc Is Nothing Then
                Sfile.InitialDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing)
                ' The battle folder is appended only when the registry value exists.
                If Sfile.InitialDirectory Is Nothing Then Else Sfile.InitialDirectory += ("battle\")
            Else
                Sfile.InitialDirectory = System.IO.Path.GetDirectoryName(newsceneloc)
            End If
            Sfile.ShowDialog()
            newsceneloc = Sfile.FileName
        End If
        ' A cancelled dialog leaves the path empty, and no patch is written.
        If newsceneloc = "" Or newsceneloc Is Nothing Then Exit Sub
        WriteChangesFile(newsceneloc)
    End Sub
    ''' <summary>
    ''' Compares every scene in USceneLoc with the loaded CompressedScenes and saves a
    ''' gzip-compressed change stream, minus its first ten bytes, to a file the user picks.
    ''' </summary>
    Private Sub WriteChangesFile(ByVal USceneLoc As String)
        Dim temparray(2) As Byte, currpos As Int64
        ' A three-byte header that ApplyChangesPatch checks before reading any change data.
        temparray(0) = 80
        temparray(1) = 114
        temparray(2) = 67
        Dim numsceneorg As Byte
        Dim completescenearr() As Byte, currscenelen As UInt16
        Dim currscenes(255)() As Byte, totallength As Int16, tempsceneloc As Int16

        Dim originalfilebyte() As Byte, indexer As Int16, currposer As Int16
        ReDim originalfilebyte(FileLen(USceneLoc) - 1)
        Dim acounter As UInt16, origseg() As Byte

        originalfilebyte = My.Computer.FileSystem.ReadAllBytes(USceneLoc)
        'Creating total, contiguous array for original scene.bin
        numsceneorg = 0
        indexer = 0
        ' The original file is read in 8192-byte blocks, at most 256 scenes in total, each block
        ' starting with up to 16 four-byte entries.
        While indexer < 256 And numsceneorg * 8192 < originalfilebyte.Length
            ' kernelblock records, for each block, the index of the first scene it contains.
            kernelblock(numsceneorg) = indexer
            Array.Copy(originalfilebyte, numsceneorg * 8192, SceneBlock, 0, 8192)
            For currposer = 0 To 63 Step 4
                ' Offsets count 4-byte units, so a high byte above 7 would point past the
                ' 8192-byte block and marks the end of the entries.
                If SceneBlock(currposer + 1) > 7 Then Exit For
                tempsceneloc = SceneBlock(currposer + 1) * 256
                tempsceneloc += SceneBlock(currposer)
                ' Entry bytes 10 00 give (0*256+16)*4 = 64, the scene's start inside the block.
                tempsceneloc *= 4
                totallength = 8192
                ' A scene ends where the next valid entry starts; the last entry, or one followed
                ' by an invalid entry, runs to 8192. Next entry 3C 01 gives (1*256+60)*4 = 1264,
                ' so bytes 64 to 1263 are taken.
                If currposer < 60 And SceneBlock(currposer + 5) < 8 Then
                    totallength = SceneBlock(currposer + 5) * 256
                    totallength += SceneBlock(currposer + 4)
                    totallength *= 4
                End If
                ReDim origseg(totallength - tempsceneloc - 1)
                Array.Copy(SceneBlock, tempsceneloc, origseg, 0, totallength - tempsceneloc)
                ' Trailing FF padding is removed so only the compressed scene itself is passed to
                ' GUnZip.
                While origseg(origseg.Length - 1) = 255
                    ReDim Preserve origseg(origseg.Length - 2)
                End While
                currscenes(indexer) = origseg
                indexer += 1
            Next
            numsceneorg += 1

        End While
        Dim SceneDiffers As Boolean
        SceneDiffers = False
        ProgressBar1.Maximum = 255
        ProgressBar1.Value = 0
        Dim OriginalScene() As Byte
        ' Both the original and the loaded scene are unpacked and compared over 7808 bytes. Scene
        ' numbers index currscenes and CompressedScenes alike.
        For indexer = 0 To 255
            OriginalScene = GUnZip(currscenes(indexer))
            completescenearr = GUnZip(CompressedScenes(indexer))
            acounter = 0
            currscenelen = 32768
            For currposer = 0 To 7807
                If OriginalScene(currposer) <> completescenearr(currposer) Then
                    ' A differing scene is introduced by one byte holding its scene number.
                    ReDim Preserve temparray(temparray.Length)
                    temparray(temparray.Length - 1) = indexer
                    SceneDiffers = True
                    Exit For
                End If
            Next

            If SceneDiffers Then
                'Array not the same as unmodified scene.bin
                For currposer = 0 To 7807
                    ' The scene is written as alternating runs: a word without the top bit gives a
                    ' count of unchanged bytes to skip, and a word of 32768 plus n is followed by
                    ' n changed bytes.
                    If OriginalScene(currposer) = completescenearr(currposer) Then
                        'Bytes are the same
                        If currscenelen > 32768 Then
                            'End of change sequence, write last position
                            temparray(currpos) = currscenelen And 255
                            temparray(currpos + 1) = (currscenelen >> 8) And 255
                            currscenelen = 32768

                        End If
                        acounter += 1
                    Else
                        'Bytes are NOT the same
                        If acounter > 0 Then
                            'End of Identity sequence
                            ReDim Preserve temparray(temparray.Length + 3)
                            ' A run of unchanged bytes ends here, so its count is written as a
                            ' low/high word, and two more bytes are reserved for the change count
                            ' that follows.
                            temparray(temparray.Length - 4) = acounter And 255
                            temparray(temparray.Length - 3) = (acounter >> 8) And 255
                            ' currpos marks the reserved change-count word, which is filled in
                            ' once the change run ends.
                            currpos = temparray.Length - 2
                            'No need to write position again, since it's starting off zero is being zeroed out
                            acounter = 0
                        Else
                            ' A scene that differs at byte 0 has no preceding unchanged run, so
                            ' only the change-count word is reserved.
                            If currscenelen = 32768 Then
                                'First change, write position
                                ReDim Preserve temparray(temparray.Length + 1)
                                currpos = temparray.Length - 2
                            End If
                        End If
                        'Copying change
                        ReDim Preserve temparray(temparray.Length)
                        ' The new value is copied, and currscenelen counts it above the 32768
                        ' flag.
                        temparray(temparray.Length - 1) = completescenearr(currposer)
                        currscenelen += 1
                    End If
                Next
                ' A change run that reaches the last byte is closed here, since no equal byte came
                ' after it to close it.
                If currscenelen > 32768 Then
                    'End of diff set
                    temparray(currpos) = currscenelen And 255
                    temparray(currpos + 1) = (currscenelen >> 8) And 255

                End If
                ' A trailing unchanged run is written so the reader's position reaches 7808. If
                ' only bytes 10 and 11 changed: 0A 00, 02 80, the two bytes, then 7796 as 74 1E.
                If acounter > 0 Then
                    'End encountered in modified scene.bin
                    ReDim Preserve temparray(temparray.Length + 1)
                    temparray(temparray.Length - 2) = acounter And 255
                    temparray(temparray.Length - 1) = (acounter >> 8) And 255
                End If

            End If
            SceneDiffers = False
            ProgressBar1.Value = indexer
        Next
        ProgressBar1.Value = 0
        ProgressBar1.Style = ProgressBarStyle.Marquee


        ' Only the three header bytes means no scene differed.
        If temparray.Length = 3 Then
            ProgressBar1.Style = ProgressBarStyle.Continuous
            MsgBox("No changes found")
            Exit Sub
        End If
        Dim TS() As Byte
        ' An empty result from GZipData is treated as a compression failure.
        TS = GZipData(temparray, 0)

        If TS.Length = 0 Then
            ProgressBar1.Style = ProgressBarStyle.Continuous
            MsgBox("Error creating changes file")
        Else
            Dim Sfile As New System.Windows.Forms.SaveFileDialog, NsceneLoc As String = ""
            Sfile.Filter = "*.PrC|*.PrC"
            Sfile.Title = "Create changes file"
            Sfile.InitialDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing)
            If Sfile.InitialDirectory Is Nothing Then Else Sfile.InitialDirectory += ("battle\")
            ProgressBar1.Style = ProgressBarStyle.Continuous
            Sfile.ShowDialog()
            NsceneLoc = Sfile.FileName
            If NsceneLoc = "" Then Exit Sub
            ' The first ten bytes of the gzip output are dropped. ApplyChangesPatch puts a fixed
            ' ten-byte header back before unpacking.
            Array.Copy(TS, 10, TS, 0, TS.Length - 10)
            ReDim Preserve TS(TS.Length - 11)
            My.Computer.FileSystem.WriteAllBytes(NsceneLoc, TS, False)
        End If
    End Sub

    Private Sub ApplyChangesPatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyChangesPatchToolStripMenuItem.Click
        Dim Ofile As New System.Windows.Forms.OpenFileDialog, patchloc As String
        Ofile.InitialDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Square Soft, Inc.\Final Fantasy VII", "DataPath", Nothing)
        Ofile.Title = "Open Changes File"
        Ofile.Filter = "*.PrC|*.PrC"
        Ofile.ShowDialog()
        patchloc = Ofile.FileName
        If patchloc Is Nothing Or patchloc = "" Then Exit Sub
        ' Ten extra bytes leave room for the gzip header in front of the file's contents.
        Dim TempL(FileLen(patchloc) + 9) As Byte
        ' Standard gzip ID bytes and the deflate method, followed by the remaining fixed header
        ' fields.
        TempL(0) = 31
        TempL(1) = 139
        TempL(2) = 8
        TempL(3) = 0
        TempL(4) = 0
        TempL(5) = 0
        TempL(6) = 0
        TempL(7) = 0
        TempL(8) = 2
        TempL(9) = 3
        Array.Copy(My.Computer.FileSystem.ReadAllBytes(patchloc), 0, TempL, 10, FileLen(patchloc))
        Dim UnZip() As Byte = GUnZip(TempL)
        ' The unpacked stream must hold the three header bytes plus at least one scene number.
        If UnZip IsNot Nothing AndAlso UnZip.Length >= 4 AndAlso UnZip(0) = 80 And UnZip(1) = 114 And UnZip(2) = 67 Then Else MsgBox("Not a valid QuareLin changes file") : Exit Sub
        Dim indexer As Int64 = 3
        Dim currindex As Int16
        ' The byte after the header is the first patched scene's number, and the loop starts
        ' there.
        currindex = UnZip(indexer)
        indexer += 1
        Dim bookindex As UInt16, i As UInt16, ccount As UInt16
        ccount = 1
        ProgressBar1.Maximum = 255
        ProgressBar1.Value = 0
        ' Patched scenes go into a copy of the slot array, so CompressedScenes keeps its slots if
        ' the stream is rejected partway.
        Dim patchedScenes()() As Byte = CompressedScenes.Clone()
        Dim scenedata() As Byte = SceneFile
        Dim runlength As Integer
        For currindex = currindex To 255
            scenedata = GUnZip(patchedScenes(currindex))
            bookindex = 0
            ' Each scene's runs must add up to exactly 7808 bytes; a run that would pass that
            ' point is rejected.
            While bookindex < 7808
                If indexer + 1 >= UnZip.Length Then ProgressBar1.Value = 0 : MsgBox("Not a valid QuareLin changes file") : Exit Sub
                ccount = BitConverter.ToUInt16(UnZip, indexer)
                indexer += 2
                ' The top bit separates copy runs from skip runs, and the low 15 bits give the
                ' length.
                runlength = ccount And 32767
                ' A zero-length run would never advance bookindex, so it is rejected along with
                ' runs past the scene end.
                If runlength = 0 OrElse bookindex + runlength > 7808 Then ProgressBar1.Value = 0 : MsgBox("Not a valid QuareLin changes file") : Exit Sub
                If (ccount And &H8000) > 0 Then
                    If bookindex + runlength > scenedata.Length OrElse indexer + runlength > UnZip.Length Then ProgressBar1.Value = 0 : MsgBox("Not a valid QuareLin changes file") : Exit Sub
                    For i = bookindex To bookindex + runlength - 1
                        scenedata(i) = UnZip(indexer)
                        indexer += 1
                    Next
                    bookindex += runlength
                Else
                    ' With the top bit clear, ccount equals the skip length.
                    bookindex += ccount
                End If
            End While

            ' Each patched scene is recompressed into its slot before the next scene number is
            ' read.
            patchedScenes(currindex) = GZipData(scenedata, 0)
            If indexer >= UnZip.Length Or currindex = 255 Then Exit For
            ' Scene numbers must rise, which keeps the loop moving forward and bounded by 255.
            If UnZip(indexer) <= currindex Then ProgressBar1.Value = 0 : MsgBox("Not a valid QuareLin changes file") : Exit Sub
            ' One is subtracted because Next adds it back: a following byte of 9 makes the next
            ' pass work on scene 9.
            currindex = UnZip(indexer) - 1
            indexer += 1
            ProgressBar1.Value = currindex
        Next
        ' Only a fully valid stream reaches this point and replaces the live scenes.
        CompressedScenes = patchedScenes
        SceneFile = scenedata
        ProgressBar1.Value = 0
        ' The scene list and the current scene's view are reloaded from the patched data.
        Load_Scene_Names()
        SceneName_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub DeleteSceneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSceneToolStripMenuItem.Click
        Dim ByteIndex As Short, j As Byte
        If MsgBox("WARNING: This action cannot be undone. Continue?", MsgBoxStyle.YesNo, "Delete Scene contents") = MsgBoxResult.Yes Then
            ' 8704 is 7808 scene bytes plus 32 attacks of 28 bytes each, the two loops below.
            ProgressBar1.Maximum = 8704
            ProgressBar1.Value = 0
            For ByteIndex = 0 To SceneFile.Length - 1
                SceneFile(ByteIndex) = &HFF
                ProgressBar1.Value = ByteIndex + 1
            Next
            For j = 0 To 31
                For ByteIndex = 0 To 27
                    Attack(ByteIndex, j) = &HFF
                    ProgressBar1.Value += 1
                Next
                ' 65535 marks an empty attack slot, the same value the dumps skip.
                AttackIndecies(j) = 65535
            Next
            ' The enemy ids are written back over bytes 0-5 when another scene is chosen.
            enemyindex = New UShort() {65535, 65535, 65535}
            ProgressBar1.Value = 0
            ' Marking the scene changed lets CreateChangesPatch write the cleared attacks back
            ' into this scene's compressed slot.
            Changed.Checked = True
            ' The list entry keeps its index prefix but shows the scene as empty.
            SceneName.Items(SceneName.SelectedIndex) = SceneName.SelectedIndex & ":   " & "[EMPTY]"
            CharacterNames(SceneName.SelectedIndex, 0) = ""
            CharacterNames(SceneName.SelectedIndex, 1) = ""
            CharacterNames(SceneName.SelectedIndex, 2) = ""
            AttackList_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Byte
        For i = 96 To 122
        Next
    End Sub

End Class
