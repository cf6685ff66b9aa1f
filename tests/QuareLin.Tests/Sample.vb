Imports System.IO.Compression

''' <summary>
''' Builds a SCENE.BIN of 256 scenes and a KERNEL.BIN in a new folder, and reads scenes back.
''' Scene n: enemies 0010+n and 0200+n named from Names, attacks Slash, Bite and Fire Breath
''' with ids AttackId(n, 0..2), every seventh scene empty, and an AI Main script on enemy 0.
''' </summary>
Public Module Sample
    ''' <summary>
    ''' Enemy 0 of scene n is named Names(n mod 5) and enemy 1 Names((n + 2) mod 5), so scene 1 has
    ''' Hound and Guard Hound.
    ''' </summary>
    Public ReadOnly Names() As String = {"Guard", "Hound", "Soldier", "Guard Hound", "Bat"}
    Public ReadOnly AttackNames() As String = {"Slash", "Bite", "Fire Breath"}

    ''' <summary>
    ''' Scene n holds 0110 + 2(n mod 3) and the next two even ids, so only 0110 to 0118 are used and
    ''' no odd id ever is; scene 4 holds 0112, 0114 and 0116.
    ''' </summary>
    Public Function AttackId(ByVal n As Integer, ByVal slot As Integer) As Integer
        Return &H110 + 2 * (n Mod 3 + slot)
    End Function

    Public Function Folder() As String
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "quarelin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Dim Scenes As New List(Of Byte())
        For n As Integer = 0 To 255
            Scenes.Add(Pack(Scene(n)))
        Next
        File.WriteAllBytes(Path.Combine(Dir, "SCENE.BIN"), Blocks(Scenes))
        Dim Kernel As New List(Of Byte)
        For Section As Integer = 0 To 3
            ' Section 2 is 4000 bytes so that it reaches the 64 lookup bytes at 3868 that the
            ' kernel test reads; the other sections are 100 bytes.
            Dim Raw(If(Section = 2, 3999, 99)) As Byte
            For k As Integer = 0 To Raw.Length - 1
                Raw(k) = (k * 7 + Section) And 255
            Next
            Dim Packed() As Byte = Pack(Raw)
            ' Each section has a 6-byte header: packed length, raw length, then its id followed by
            ' 0; the kernel walk in MainWindowTests skips this header plus the packed length.
            Kernel.AddRange(BitConverter.GetBytes(CUShort(Packed.Length)))
            Kernel.AddRange(BitConverter.GetBytes(CUShort(Raw.Length)))
            Kernel.Add(Section) : Kernel.Add(0)
            Kernel.AddRange(Packed)
        Next
        File.WriteAllBytes(Path.Combine(Dir, "KERNEL.BIN"), Kernel.ToArray())
        Return Dir
    End Function

    ''' <summary>
    ''' Little-endian: the value 0203h at Offset gives the bytes 03 then 02.
    ''' </summary>
    Public Sub Word(ByVal Data() As Byte, ByVal Offset As Integer, ByVal Value As Integer)
        Data(Offset) = Value And 255
        Data(Offset + 1) = (Value >> 8) And 255
    End Sub

    ''' <summary>
    ''' Each character is stored as its code minus 32 and the text is closed by FF, so "Bat" becomes
    ''' 22 41 54 FF.
    ''' </summary>
    Public Sub Text(ByVal Data() As Byte, ByVal Offset As Integer, ByVal Value As String)
        For i As Integer = 0 To Value.Length - 1
            Data(Offset + i) = AscW(Value(i)) - 32
        Next
        Data(Offset + Value.Length) = 255
    End Sub

    ''' <summary>
    ''' Each scene is 7808 bytes prefilled with FF. Enemy ids are at 0, and each of four formations
    ''' has setup words at 8, camera words at 88 and six 16-byte entries at 280. Two 184-byte enemy
    ''' records start at 664, three 28-byte attack records at 1216, attack ids at 2112 and attack
    ''' names at 2176.
    ''' </summary>
    Public Function Scene(ByVal n As Integer) As Byte()
        Dim s(7807) As Byte
        For i As Integer = 0 To s.Length - 1
            s(i) = 255
        Next
        If n Mod 7 = 6 Then Return s
        ' The third enemy id stays FFFF.
        Word(s, 0, &H10 + n) : Word(s, 2, &H200 + n)
        For f As Integer = 0 To 3
            For w As Integer = 0 To 9
                Word(s, 8 + 20 * f + 2 * w, f * 16 + w)
            Next
            For w As Integer = 0 To 23
                Word(s, 88 + 48 * f + 2 * w, &H100 * (w + 1) + f)
            Next
            For w As Integer = 0 To 7
                ' Only the first of each formation's six entries is written, and its first word
                ' repeats the enemy id 0010 + n.
                Word(s, 280 + 96 * f + 2 * w, {&H10 + n, &HA00, 0, &HF000, 0, 0, &H1234, &H5678}(w))
            Next
        Next
        For e As Integer = 0 To 1
            Text(s, 664 + 184 * e, Names((n + 2 * e) Mod 5))
            For k As Integer = 0 To 2
                s(720 + 184 * e + k) = k
                ' Each enemy lists the scene's three attack ids and then the words 0100 to 0102.
                Word(s, 736 + 184 * e + 2 * k, AttackId(n, k))
                Word(s, 768 + 184 * e + 2 * k, &H100 + k)
            Next
        Next
        For a As Integer = 0 To 2
            ' Record byte 0 is 100 (64h), byte 1 is 10h plus the slot and byte 4 is the slot; all
            ' other bytes are the same in every scene.
            Dim Record() As Byte = {100, &H10 + a, &H34, &H12, a, 0, &H20, 0, 255, 255, 255, 255, 3, &H2A, &H11, 16, 255, &H4A, 255, 0, 1, 2, 0, 0, 1, 0, 255, 255}
            Record.CopyTo(s, 1216 + 28 * a)
            Word(s, 2112 + 2 * a, AttackId(n, a))
            Text(s, 2176 + 32 * a, AttackNames(a))
        Next
        ' AI: enemy 0 has a Main script: push 20, push its first attack id, perform, end.
        Word(s, &HE80, 6)
        ' The word at E86 + 2 is 20h, the offset from E86 at which the script bytes are copied
        ' below.
        Word(s, &HE86 + 2, &H20)
        Dim Script() As Byte = {&H60, &H20, &H61, AttackId(n, 0) And 255, AttackId(n, 0) >> 8, &H92, &H73}
        Script.CopyTo(s, &HE86 + &H20)
        Return s
    End Function

    Public Function Pack(ByVal Raw() As Byte) As Byte()
        Using Out As New MemoryStream
            ' Disposing the GZipStream before ToArray flushes its last block and gzip footer into
            ' Out.
            Using Zip As New GZipStream(Out, CompressionMode.Compress)
                Zip.Write(Raw, 0, Raw.Length)
            End Using
            Return Out.ToArray()
        End Using
    End Function

    Public Function Unpack(ByVal Packed() As Byte) As Byte()
        Using Zip As New GZipStream(New MemoryStream(Packed), CompressionMode.Decompress), Out As New MemoryStream
            Zip.CopyTo(Out)
            Return Out.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Lays packed scenes into 8192-byte blocks, 16 pointers (in 4-byte words) at each block's
    ''' start, padding with FF.
    ''' </summary>
    Public Function Blocks(ByVal Scenes As List(Of Byte())) As Byte()
        Dim Out As New List(Of Byte), i As Integer = 0
        While i < Scenes.Count
            Dim Block(8191) As Byte
            For k As Integer = 0 To 8191
                Block(k) = 255
            Next
            ' Scenes start after the 64-byte pointer table, and each pointer stores its scene's
            ' offset divided by 4.
            Dim Position As Integer = 64
            For Slot As Integer = 0 To 15
                ' A scene that no longer fits starts the next block, leaving the rest of this
                ' block's pointers FF.
                If i >= Scenes.Count OrElse Position + Scenes(i).Length > 8192 Then Exit For
                BitConverter.GetBytes(Position \ 4).CopyTo(Block, Slot * 4)
                Scenes(i).CopyTo(Block, Position)
                ' Each scene is padded to a 4-byte boundary, so a 61-byte scene advances Position
                ' by 64.
                Position += ((Scenes(i).Length + 3) \ 4) * 4
                i += 1
            Next
            Out.AddRange(Block)
        End While
        Return Out.ToArray()
    End Function

    ''' <summary>
    ''' Reads every scene of a SCENE.BIN back, unpacked.
    ''' </summary>
    Public Function ReadScenes(ByVal FileName As String) As List(Of Byte())
        Dim All() As Byte = File.ReadAllBytes(FileName), Scenes As New List(Of Byte())
        For Block As Integer = 0 To All.Length - 1 Step 8192
            For Slot As Integer = 0 To 15
                Dim Start As Integer = BitConverter.ToUInt16(All, Block + Slot * 4) * 4
                ' Any pointer below 8192 / 4 = 800h has a high byte of 0 to 7, so FF padding, or
                ' anything above 7, ends the block's scenes.
                If All(Block + Slot * 4 + 1) > 7 Then Exit For
                Dim Finish As Integer = 8192
                ' A scene runs to the next used pointer or to the block's end, so the slice can
                ' include FF padding after the gzip data.
                If Slot < 15 AndAlso All(Block + Slot * 4 + 5) < 8 Then Finish = BitConverter.ToUInt16(All, Block + Slot * 4 + 4) * 4
                Scenes.Add(Unpack(All.Skip(Block + Start).Take(Finish - Start).ToArray()))
            Next
        Next
        Return Scenes
    End Function
End Module
