Imports QuareLin.My

''' <summary>
''' Tests the animations window opened by the main window's Animation button for the selected scene.
''' It checks what the window's tabs and grids show, and which bytes end up in the saved output.
''' Button1 applies the changes and hides the window. The assert then reads the Save entry whose
''' index matches the selected scene, taking little-endian words at fixed byte offsets.
''' </summary>
Public Class AnimationsWindowTests
    <Fact>
    Public Sub OpensOnEachEnemyWithItsAttacksAnimationsAndCameras()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.SceneName.SelectedIndex = 4
                Main.Animation.PerformClick()
                Dim Window = MyProject.Forms.Form3
                Assert.True(Window.Visible)
                Assert.Equal("Hound", Window.TabPage2.Text)
                Assert.Equal("[0112]  Slash", Window.ComboBox1.Text)
                Assert.Equal("01", Window.ComboBox50.Text)
                Assert.Equal("0102", Window.AnimCam02.Text)
                ' The second enemy's combo boxes and ID box are filled only after its tab's Enter
                ' event is raised.
                Raise(Window.TabPage2, "Enter")
                Assert.Equal("[0114]  Bite", Window.ComboBox18.Text)
                Assert.Equal("0204", Window.Enemy1ID.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangedAttacksAndAnimationsOfEveryEnemyAreSaved()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Main.Animation.PerformClick()
                Dim Window = MyProject.Forms.Form3
                Window.ComboBox2.SelectedIndex = 2
                Window.ComboBox50.SelectedIndex = 5
                Raise(Window.TabPage2, "Enter")
                Window.ComboBox17.SelectedIndex = 1
                ' Button1 stores the edits of both enemy tabs, not only the visible one, and then
                ' hides the window.
                Window.Button1.PerformClick()
                Dim Saved() As Byte = Save(Main, Dir)(0)
                Assert.Equal(AttackId(0, 2), BitConverter.ToUInt16(Saved, 736 + 2))
                Assert.Equal(5, Saved(720 + 1))
                Assert.Equal(AttackId(0, 1), BitConverter.ToUInt16(Saved, 736 + 184))
                Assert.False(Window.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangedEnemyIdAndCameraAreSaved()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Main.Animation.PerformClick()
                Dim Window = MyProject.Forms.Form3
                Enter(Window.Enemy0ID, "123")
                Enter(Window.AnimCam01, "0ABC")
                Window.Button1.PerformClick()
                Dim Saved() As Byte = Save(Main, Dir)(0)
                Assert.Equal(&H123, BitConverter.ToUInt16(Saved, 0))
                Assert.Equal(&HABC, BitConverter.ToUInt16(Saved, 768 + 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub FormationTabShowsSavesAndPreviews()
        Run(Sub()
                Dim Dir As String = Folder()
                Dim Main = Program(Dir)
                Main.SceneName.SelectedIndex = 2
                Main.Animation.PerformClick()
                Dim Window = MyProject.Forms.Form3
                Window.TabControl1.SelectedIndex = 3
                Raise(Window.TabPage4, "Enter")
                ' With the second formation button checked, CellEndEdit writes to formation index
                ' 1.
                Window.FormationButton2.Checked = True
                Assert.Equal("0012", Window.FormationData(0, 0).Value)
                Assert.Equal("12345678", Window.FormationData(6, 0).Value)
                Assert.Equal("0101", Window.SCamera(0, 0).Value)
                Assert.Equal("0011", Window.NextBattle.Text)
                Window.FormationData(1, 0).Value = "0B00"
                ' Column 1 is the second stored word, so its value lands 2 bytes past offset
                ' 280+96.
                Raise(Window.FormationData, "CellEndEdit", New DataGridViewCellEventArgs(1, 0))
                ' Column 6 takes one 32-bit value. CAFE is stored in word 6 and BABE in word 7, so
                ' bytes 12 to 15 read FE CA BE BA.
                Window.FormationData(6, 0).Value = "CAFEBABE"
                Raise(Window.FormationData, "CellEndEdit", New DataGridViewCellEventArgs(6, 0))
                Enter(Window.Escape, "42")
                ' UpButton only fires ValueChanged. The value differs from the stored one, so the
                ' handler calls BackGround_Leave itself to store it.
                Window.BackGround.UpButton()
                ' Button2's AccessibleDescription selects the camera row. The click also copies
                ' BattleType into Form4 and shows it.
                Window.Button2.PerformClick()
                Assert.True(MyProject.Forms.Form4.Visible)
                Assert.Equal(Window.BattleType.SelectedIndex, MyProject.Forms.Form4.battletype)
                Dim Saved() As Byte = Save(Main, Dir)(2)
                Assert.Equal(&HB00, BitConverter.ToUInt16(Saved, 280 + 96 + 2))
                Assert.Equal(New Byte() {&HFE, &HCA, &HBE, &HBA}, Saved.Skip(280 + 96 + 12).Take(4))
                Assert.Equal(&H42, BitConverter.ToUInt16(Saved, 8 + 20 + 4))
                Assert.Equal(&H11, BitConverter.ToUInt16(Saved, 8 + 20))
            End Sub)
    End Sub
End Class
