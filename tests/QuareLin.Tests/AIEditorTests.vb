Imports QuareLin.My

''' <summary>
''' Tests the AI script editor opened by the main window's EditAI button: disassembling a section,
''' editing argument cells, inserting a row on Enter, and copying a script range into another
''' section. Each test builds the main form with Program(Folder()) inside Run. It then checks the
''' editor's grid or text box against Main.CharacterAI, whose byte arrays are indexed by character
''' and section.
''' </summary>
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
                ' Replacing the section's bytes directly, then reselecting and disassembling,
                ' shows that the disassembly is built from the current array.
                Main.CharacterAI(0, 2) = New Byte() {&H60, &H24, &H62, &H56, &H34, &H12, &H92, &H73}
                Editor.AISectionList.SelectedIndex = 2
                Editor.AIDisassemble.PerformClick()
                Assert.Equal("Pause(1193046)" & vbCrLf & "SCRIPT END", Editor.CharacterAITranslated.Text)
                ' Section 0 disassembles to an empty text, with no closing SCRIPT END line.
                Editor.AISectionList.SelectedIndex = 0
                Editor.AIDisassemble.PerformClick()
                Assert.Equal("", Editor.CharacterAITranslated.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditingAnArgumentRewritesTheScript()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.EditAI.PerformClick()
                Dim Editor = MyProject.Forms.Form2
                Editor.AISectionList.SelectedIndex = 1
                Editor.EditCharAI.CurrentCell = Editor.EditCharAI(1, 0)
                ' Typing "4" comes back as "04", and the second byte of section 1 becomes 4.
                Editor.EditCharAI(1, 0).Value = "4"
                Raise(Editor.EditCharAI, "CellEndEdit", New DataGridViewCellEventArgs(1, 0))
                Assert.Equal("04", Editor.EditCharAI(1, 0).Value)
                Assert.Equal(New Byte() {&H60, &H4, &H61, &H10, &H1, &H92, &H73}, Main.CharacterAI(0, 1))
                ' A value that is not hex does not throw here; the argument byte is stored as 0.
                Editor.EditCharAI(1, 0).Value = "zz"
                Raise(Editor.EditCharAI, "CellEndEdit", New DataGridViewCellEventArgs(1, 0))
                Assert.Equal(New Byte() {&H60, &H0, &H61, &H10, &H1, &H92, &H73}, Main.CharacterAI(0, 1))
                Main.CharacterAI(0, 2) = New Byte() {&H93, 40, 73, 255, &H73}
                Editor.AISectionList.SelectedIndex = 2
                Editor.EditCharAI.CurrentCell = Editor.EditCharAI(1, 0)
                ' A text argument replaces the old bytes, and the section ends one byte longer
                ' than the five it started with.
                Editor.EditCharAI(1, 0).Value = "Hey"
                Raise(Editor.EditCharAI, "CellEndEdit", New DataGridViewCellEventArgs(1, 0))
                Assert.Equal(New Byte() {&H93, 40, 69, 89, 255, &H73}, Main.CharacterAI(0, 2))
                Editor.AISectionList.SelectedIndex = 1
                Editor.EditCharAI.CurrentCell = Editor.EditCharAI(0, 1)
                ' Beginning and ending an edit without changing the value leaves the section's
                ' bytes exactly as they were.
                Editor.EditCharAI.BeginEdit(True)
                Editor.EditCharAI.EndEdit()
                Assert.Equal(New Byte() {&H60, &H0, &H61, &H10, &H1, &H92, &H73}, Main.CharacterAI(0, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterAddsABlankRowBelowAMiddleRow()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.EditAI.PerformClick()
                Dim Editor = MyProject.Forms.Form2
                Editor.AISectionList.SelectedIndex = 1
                Editor.EditCharAI.CurrentCell = Editor.EditCharAI(0, 1)
                ' Enter on row 1 of the five-row script inserts an empty row at index 2, and the
                ' rows below move down.
                Raise(Editor.EditCharAI, "KeyDown", New KeyEventArgs(Keys.Enter))
                Raise(Editor.EditCharAI, "KeyPress", New KeyPressEventArgs(ChrW(13)))
                Assert.Equal({"60", "61", Nothing, "92", "73"}, Enumerable.Range(0, 5).Select(Function(r) Editor.EditCharAI(0, r).Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyAndPasteCarryAScriptToAnotherSection()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.EditAI.PerformClick()
                Dim Editor = MyProject.Forms.Form2
                Editor.AISectionList.SelectedIndex = 1
                ' The first copy asks for 0x005 - 0x009, which the third recorded message rejects
                ' as longer than the script. The second copy uses 0x000 - 0x003.
                Answer("OK|0x005 - 0x009", "OK", "OK|0x000 - 0x003")
                Editor.CopyScript.PerformClick()
                Assert.Equal("Length of script to copy is longer than script. Please shorten the length.", Messages(2))
                Editor.CopyScript.PerformClick()
                Editor.AISectionList.SelectedIndex = 2
                Editor.PasteScript.PerformClick()
                ' The five copied bytes go in ahead of the closing &H73.
                Assert.Equal(New Byte() {&H60, &H20, &H61, &H10, &H1, &H73}, Main.CharacterAI(0, 2))
                Answer("OK")
                Editor.PasteScript.PerformClick()
                ' A second paste adds another copy before &H73 instead of replacing the first one.
                Assert.Equal(New Byte() {&H60, &H20, &H61, &H10, &H1, &H60, &H20, &H61, &H10, &H1, &H73}, Main.CharacterAI(0, 2))
            End Sub)
    End Sub
End Class
