''' <summary>
''' Exercises the main window against the sample folder. It checks the scene list after opening,
''' reopening another file, saving an edited attack and deleting a scene. It also checks the
''' KERNEL.BIN scene lookup written on save and the raw words new_formations stores. Messages(0) is
''' the open dialog answered by Program, so later dialogs are read from index 1.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub OpeningListsEveryScene()
        Run(Sub()
                Dim Main = Program(Folder())
                Assert.Equal(256, Main.SceneName.Items.Count)
                ' The third enemy word is FFFF in the sample and is shown as [NONE]; scene 6 is
                ' one of the empty ones, since 6 mod 7 = 6.
                Assert.Equal("0:   {Guard} , {Soldier} , [NONE]", Main.SceneName.Items(0))
                Assert.Equal("1:   {Hound} , {Guard Hound} , [NONE]", Main.SceneName.Items(1))
                Assert.Equal("6:   [EMPTY]", Main.SceneName.Items(6))
                Assert.Equal("Slash", Main.AttackList.Items(0))
                Assert.Equal("0110", Main.AttackIndex.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpeningASecondFileListsItsScenes()
        Run(Sub()
                Dim Second As String = Folder()
                ' File slot i holds sample scene i + 1, wrapping at 256, so its scene 0 is sample
                ' scene 1, with Hound, Guard Hound and attack 0112.
                File.WriteAllBytes(Path.Combine(Second, "SCENE.BIN"), Blocks(Enumerable.Range(1, 256).Select(Function(n) Pack(Scene(n Mod 256))).ToList()))
                Dim Main = Program(Folder())
                ' The edit makes the open ask about losing changes, which is answered Yes.
                Enter(Main.AttackAttackPerc, "55")
                Answer("Yes", "Open|" & Path.Combine(Second, "SCENE.BIN"))
                Main.OpenSCENEBINToolStripMenuItem.PerformClick()
                Assert.Equal("All changes will be lost. Continue?", Messages(1))
                Assert.Equal("0:   {Hound} , {Guard Hound} , [NONE]", Main.SceneName.Items(0))
                Assert.Equal("0112", Main.AttackIndex.Text)
                Assert.Equal("QuareLin", Main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingWritesAnEditedAttack()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Main.SceneName.SelectedIndex = 1
                Main.AttackList.SelectedIndex = 1
                Enter(Main.AttackAttackPerc, "55")
                Enter(Main.AttackStatusChance, "")
                Enter(Main.AttackStatusChance, "99")
                ' 99 ends as 63 in the low six bits of byte 17, while bit 40h of the sample's 4Ah
                ' stays set; the label reads 252%, which is 63 × 4.
                Assert.Equal("252%", Main.Label22.Text)
                Dim Scenes = Save(Main, Dir)
                Assert.Equal(256, Scenes.Count)
                Assert.Equal(55, Scenes(1)(1216 + 28))
                Assert.Equal(&H40 Or 63, Scenes(1)(1216 + 28 + 17))
                Assert.Equal(Scene(2), Scenes(2))
                ' Apart from the open dialog, the save raised only the KERNEL.BIN question.
                Assert.Equal({"Check scene data in KERNEL.BIN?"}, Messages.Skip(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ADeletedSceneIsSavedEmpty()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Main.SceneName.SelectedIndex = 2
                Answer("Yes")
                Main.DeleteSceneToolStripMenuItem.PerformClick()
                Assert.Equal("2:   [EMPTY]", Main.SceneName.Items(2))
                Main.SceneName.SelectedIndex = 3
                ' Sample scene 6 is an empty one, all FF bytes.
                Assert.Equal(Scene(6), Save(Main, Dir)(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingCorrectsTheSceneLookupInKernel()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                ' The replies are Yes to the KERNEL.BIN check, its file, then Yes to correcting
                ' the lookup.
                Answer("Yes", "Open|" & Path.Combine(Dir, "KERNEL.BIN"), "Yes")
                Main.CreateSCENEBINToolStripMenuItem.PerformClick()
                Dim Expected(63) As Byte, Count As Integer, All() As Byte = File.ReadAllBytes(Path.Combine(Dir, "SCENE.BIN"))
                For Block As Integer = 0 To 63
                    ' Each lookup byte is the count of scenes in earlier blocks, or 255 past the
                    ' file's end; a slot counts when its pointer's high byte is below 8.
                    Expected(Block) = If(Block * 8192 < All.Length, Count, 255)
                    For Slot As Integer = 0 To 15
                        If Block * 8192 < All.Length AndAlso All(Block * 8192 + Slot * 4 + 1) < 8 Then Count += 1
                    Next
                Next
                Dim Kernel() As Byte = File.ReadAllBytes(Path.Combine(Dir, "KERNEL.BIN")), At As Integer = 0
                ' Each section starts with a 6-byte header of packed length, raw length and id, as
                ' Folder writes it; the walk stops at section 2.
                While Kernel(At + 4) <> 2
                    At += BitConverter.ToUInt16(Kernel, At) + 6
                End While
                Dim Section() As Byte = Unpack(Kernel.Skip(At + 6).Take(BitConverter.ToUInt16(Kernel, At)).ToArray())
                Assert.Equal(Expected, Section.Skip(3868).Take(64))
                ' The id after the rewritten section 2 must still be 3, so its new length header
                ' leads to the next section.
                Assert.Equal(3, Kernel(At + 4 + BitConverter.ToUInt16(Kernel, At) + 6))
                Assert.Contains("Scene look-up in KERNEL.BIN detected to be incorrect.", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub NewFormationsWritesEachKindOfWord()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.setup1data(1, 9) = &H203
                Main.new_formations(0, 1, 9, 0)
                Main.setup2data(2, 13) = &HBEEF
                Main.new_formations(1, 2, 13, 0)
                Main.formationdata(3, 1, 6) = &HABCD
                Main.formationdata(3, 1, 7) = &H1357
                Main.new_formations(2, 3, 6, 1)
                Dim Data() As Byte = Field(Main, "SceneFile")
                ' Offsets follow Scene, all little-endian: setup word 9 of formation 1 is at 8 +
                ' 20 + 18, and camera word 13 of formation 2 at 88 + 96 + 26. Words 6 and 7 of
                ' entry 1 in formation 3 are at 280 + 288 + 16 + 12.
                Assert.Equal(New Byte() {3, 2}, Data.Skip(8 + 20 + 18).Take(2))
                Assert.Equal(New Byte() {&HEF, &HBE}, Data.Skip(88 + 96 + 26).Take(2))
                Assert.Equal(New Byte() {&HCD, &HAB, &H57, &H13}, Data.Skip(280 + 288 + 16 + 12).Take(4))
                Assert.True(Main.Changed.Checked)
            End Sub)
    End Sub
End Class
