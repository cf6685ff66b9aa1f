''' <summary>
''' Checks the search menu items against the sample scenes, whose names and attack ids repeat by
''' scene number. Search queues each reply, adds an OK for the result box unless the reply types
''' nothing, and clicks the item. It returns the dialog texts after the open dialog: the input
''' prompt, then the result, for each reply.
''' </summary>
Public Class SearchTests
    Private Shared Function Search(ByVal Item As String, ByVal ParamArray Answers() As String) As List(Of String)
        Dim Shown As New List(Of String)
        Run(Sub()
                Dim Main = Program(Folder())
                For Each Reply As String In Answers
                    Answer(Reply)
                    ' An empty input raises no result box, so no OK is queued for it.
                    If Not Reply.EndsWith("|") Then Answer("OK")
                    CType(Field(Main, Item), ToolStripItem).PerformClick()
                Next
                Shown.AddRange(Messages.Skip(1))
            End Sub)
        Return Shown
    End Function

    <Fact>
    Public Sub ForEnemyListsEachMatchingNameWithItsScenes()
        Dim Shown = Search("ForEnemy", "OK|hound")
        Assert.StartsWith("Enemy name containing ""hound"" found in the following scene(s):", Shown(1))
        ' Hound is enemy 0 where n mod 5 = 1 and enemy 1 where n mod 5 = 4; scene 6 is empty and
        ' so is skipped.
        Assert.Contains(vbCrLf & "Hound: 1, 4, 9, 11, 14, ", Shown(1))
        Assert.Contains(vbCrLf & "Guard Hound: 1, 3, 8, ", Shown(1))
    End Sub

    <Fact>
    Public Sub ByNameFindsAttacksInAnyCaseAndSaysWhenNoneIs()
        Run(Sub()
                Dim Main = Program(Folder())
                Answer("OK|fire b", "OK", "OK|Meteor", "OK", "OK|")
                Main.ByNameToolStripMenuItem.PerformClick()
                Main.ByNameToolStripMenuItem.PerformClick()
                Main.ByNameToolStripMenuItem.PerformClick()
                ' Messages 2 and 4 are the first two results; the empty third reply gives only its
                ' prompt, which makes six texts with the open dialog.
                Assert.StartsWith("Attack name containing ""fire b"" found in the following scene(s):" & vbCrLf & vbCrLf & "Fire Breath: 0, 1, 2, 3, 4, 5, 7, 8, 9, 10, 11, 12, 14", Messages(2))
                Assert.Equal("Attack name containing ""Meteor"" not found", Messages(4))
                Assert.Equal(6, Messages.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ByIndexFindsTheScenesHoldingAHexId()
        Dim Shown = Search("ByIndexToolStripMenuItem", "OK|110", "OK|111", "OK|XYZ", "OK|")
        ' 0110 is only AttackId(n, 0) with n mod 3 = 0, and scenes 6 and 27 are empty. Every id is
        ' even, so 0111 is never found, and four replies give seven texts.
        Assert.StartsWith("Attack index 0110 found in the following scene(s):" & vbCrLf & vbCrLf & "0, 3, 9, 12, 15, 18, 21, 24, 30, ", Shown(1))
        Assert.Equal("Attack index 0111 not found", Shown(3))
        Assert.Equal("""XYZ"" is not a hex attack index.", Shown(5))
        Assert.Equal(7, Shown.Count)
    End Sub

    <Fact>
    Public Sub SearchByAttackIndexUsesTheSelectedAttack()
        Run(Sub()
                Dim Main = Program(Folder())
                Main.SceneName.SelectedIndex = 1
                Answer("OK")
                Main.SearchIndex.PerformClick()
                ' Scene 1's first attack is 0112, which is held wherever n mod 3 is 0 or 1.
                Assert.StartsWith("Attack index 0112 found in the following scene(s):" & vbCrLf & vbCrLf & "0, 1, 3, 4, 7, 9, 10, ", Messages(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub UnusedIndeciesLieBetweenTheLowestAndHighestUsed()
        Run(Sub()
                Dim Main = Program(Folder())
                Answer("OK")
                Main.UnusedIndex.PerformClick()
                ' The used ids are the even ones from 0110 to 0118.
                Assert.Equal("Unused attack indecies between 0110 and 0118:" & vbCrLf & vbCrLf & "0111, 0113, 0115, 0117", Messages(1))
            End Sub)
    End Sub
End Class
