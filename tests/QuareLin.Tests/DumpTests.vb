''' <summary>
''' Checks the dump menu items, each of which writes one record a line to a file chosen in a dialog.
''' Dump clicks an item found by field name and answers its dialog. It checks that the dialog reads
''' "Dump Location {item}" once spaces are removed, then returns the file's lines, or Nothing when
''' no file was written.
''' </summary>
Public Class DumpTests
    Private Shared Function Dump(ByVal Item As String, ByVal Answer As String) As String()
        Dim Lines() As String = Nothing
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Ui.Answer(Answer.Replace("DIR", Dir))
                CType(Field(Main, Item), ToolStripMenuItem).PerformClick()
                Assert.Equal("DumpLocation{" & Item.Replace("ToolStripMenuItem", "") & "}", Messages.Last().Replace(" ", ""))
                If File.Exists(Path.Combine(Dir, "dump.txt")) Then Lines = File.ReadAllLines(Path.Combine(Dir, "dump.txt"))
            End Sub)
        Return Lines
    End Function

    <Theory>
    <InlineData("InitialSetupDataToolStripMenuItem", 1024, 9, "02 1 0010 0011 0012 0013 0014 0015 0016 0017 0018 0019")>
    <InlineData("CameraDataToolStripMenuItem", 1024, 1, "00 1 0101 0201 0301 0401 0501 0601 0701 0801 0901 0A01 0B01 0C01 0D01 0E01 0F01 1001 1101 1201 1301 1401 1501 1601 1701 1801")>
    <InlineData("FormationDataToolStripMenuItem", 6144, 30, "01 1 0 0011 0A00 0000 F000 0000 0000 1234 5678")>
    <InlineData("EnemyNamesToolStripMenuItem", 440, 220, "[0200] Soldier")>
    <InlineData("AttackAnimationsToolStripMenuItem", 7040, 18, "00 1 2 02 0114 0102")>
    <InlineData("AttackDataToolStripMenuItem", 660, 5, "01 0116 Fire Breath 64 12 34 12 02 00 20 00 FF FF FF FF 03 2A 11 10 FF 4A FF 00 01 02 00 00 01 00 FF FF")>
    Public Sub EachDumpWritesOneRecordALine(ByVal Item As String, ByVal Count As Integer, ByVal Index As Integer, ByVal Line As String)
        Dim Lines() As String = Dump(Item, "Save|DIR/dump.txt")
        Assert.Equal(Count, Lines.Length)
        Assert.Equal(Line, Lines(Index).Replace(ControlChars.Tab, " "))
    End Sub

    <Fact>
    Public Sub CancellingADumpWritesNothing()
        Assert.Null(Dump("AttackDataToolStripMenuItem", "Cancel"))
    End Sub
End Class
