''' <summary>
''' Drives the main window through edits and checks how they reach the saved SCENE.BIN. It covers
''' three things: the title's (!) marker, syncing one attack into every scene that holds its id, and
''' a changes patch carried from one copy to another. Each test opens a fresh sample folder through
''' Program and queues dialog replies with Answer before the click that raises them. It then reads
''' the written scenes back with Save, using the Sample layout of 28-byte attack records from 1216
''' and 32-byte attack names from 2176.
''' </summary>
Public Class ChangesTests
    <Fact>
    Public Sub AnEditMarksTheTitleUntilSavedAndOpenWarnsOfIt()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Assert.Equal("QuareLin", Main.Text)
                Main.AttackList.SelectedIndex = 2
                Raise(Main.AttackElemIce, "Click")
                Assert.Equal("QuareLin (!)", Main.Text)
                ' Answering No to the warning keeps the loaded edits, so the marker stays.
                Answer("No")
                Main.OpenSCENEBINToolStripMenuItem.PerformClick()
                Assert.Equal("All changes will be lost. Continue?", Messages.Last())
                Assert.Equal("QuareLin (!)", Main.Text)
                ' Byte 24 of the third attack record (1216 + 2 × 28) is 1 in the sample record;
                ' after the ice click it is 3, and saving clears the marker.
                Dim Saved() As Byte = Save(Main, Dir)(0)
                Assert.Equal("QuareLin", Main.Text)
                Assert.Equal(3, Saved(1216 + 56 + 24))
            End Sub)
    End Sub

    <Fact>
    Public Sub SyncWritesTheAttackIntoEverySlotWithItsId()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                ' The sample fills only three attack records, so slot 5 keeps its FF bytes, and
                ' sync asks for an index and marks nothing changed.
                Main.AttackList.SelectedIndex = 5
                Answer("OK")
                Main.SyncAttacks.PerformClick()
                Assert.Equal("Assign this attack an index between 0100h - FFFFh.", Messages.Last())
                Assert.False(Main.Changed.Checked)
                Main.AttackList.SelectedIndex = 1
                Enter(Main.AttackAttackPerc, "66")
                Answer("OK")
                Main.SyncAttacks.PerformClick()
                ' Id 0112 is AttackId(n, 1) when n mod 3 = 0 and AttackId(n, 0) when n mod 3 = 1:
                ' 171 such n, less 24 empty ones, gives 147 holders.
                Dim Holders = Enumerable.Range(0, 256).Where(Function(n) n Mod 7 <> 6 AndAlso n Mod 3 < 2).ToList()
                Assert.Equal(Holders.Count & " attack slot(s) with index 0112 updated.", Messages.Last())
                Assert.Equal("QuareLin (!)", Main.Text)
                Dim Scenes = Save(Main, Dir)
                Dim Expected() As Byte = Scene(0).Skip(1216 + 28).Take(28).ToArray()
                Expected(0) = 66
                For Each n As Integer In Holders
                    ' Scene 0 holds 0112 in slot 1 and scene 1 in slot 0, hence 1 - n mod 3; both
                    ' the record and the name are copied there.
                    Dim Slot As Integer = 1 - n Mod 3
                    Assert.Equal(Expected, Scenes(n).Skip(1216 + 28 * Slot).Take(28))
                    Assert.Equal(Scene(0).Skip(2176 + 32).Take(32), Scenes(n).Skip(2176 + 32 * Slot).Take(32))
                Next
                ' Scene 2 holds only 0114, 0116 and 0118, so it stays as built.
                Assert.Equal(Scene(2), Scenes(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub APatchAgainstAChosenBaseCarriesTheEditToAnotherCopy()
        Run(Sub()
                Dim Dir As String = Folder(), Patch As String = Path.Combine(Dir, "edit.PrC")
                Dim Main = Program(Dir)
                Main.SceneName.SelectedIndex = 1
                Main.AttackList.SelectedIndex = 1
                Enter(Main.AttackAttackPerc, "55")
                ' Replies go in order: No to the first dialog, then the base file, an untouched
                ' sample copy, then where to save the patch.
                Answer("No", "Open|" & Path.Combine(Folder(), "SCENE.BIN"), "Save|" & Patch)
                Main.CreateChangesPatchToolStripMenuItem.PerformClick()
                Assert.True(File.Exists(Patch))
                Dim Fresh As String = Folder()
                Answer("Yes", "Open|" & Path.Combine(Fresh, "SCENE.BIN"), "Open|" & Patch)
                Main.OpenSCENEBINToolStripMenuItem.PerformClick()
                Main.ApplyChangesPatchToolStripMenuItem.PerformClick()
                Assert.DoesNotContain("UNEXPECTED", Messages)
                Dim Scenes = Save(Main, Fresh)
                Assert.Equal(55, Scenes(1)(1216 + 28))
                ' With the one edited byte restored, every scene must equal the sample, so
                ' applying the patch changed nothing else.
                Scenes(1)(1216 + 28) = Scene(1)(1216 + 28)
                Assert.Equal(Enumerable.Range(0, 256).Select(Function(n) Scene(n)), Scenes)
            End Sub)
    End Sub
End Class
