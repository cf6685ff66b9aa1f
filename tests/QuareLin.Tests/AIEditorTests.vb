Imports QuareLin.My

Public Class AIEditorTests
    <Fact>
    Public Sub DisassembleDecodesTheSelectedSectionToItsEnd()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.EditAI.PerformClick()
                Dim Editor = MyProject.Forms.Form2
                Assert.Equal("Guard*", Editor.CharacterAINameList.Items(0))
                Editor.AISectionList.SelectedIndex = 1
                Editor.AIDisassemble.PerformClick()
                Assert.Equal("Perform(""Slash""[0110], EnemyAttack)" & vbCrLf & "SCRIPT END", Editor.CharacterAITranslated.Text)
                Main.CharacterAI(0, 2) = New Byte() {&H60, &H24, &H62, &H56, &H34, &H12, &H92, &H73}
                Editor.AISectionList.SelectedIndex = 2
                Editor.AIDisassemble.PerformClick()
                Assert.Equal("Pause(1193046)" & vbCrLf & "SCRIPT END", Editor.CharacterAITranslated.Text)
                Editor.AISectionList.SelectedIndex = 0
                Editor.AIDisassemble.PerformClick()
                Assert.Equal("", Editor.CharacterAITranslated.Text)
            End Sub)
    End Sub
End Class
