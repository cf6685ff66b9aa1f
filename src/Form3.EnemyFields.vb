' Handles the hex-entry fields and combo boxes of the enemy animation window, writing edited
' values back into arrays held by Form1. The hex text boxes share one keystroke filter and one
' zero-padding Validating handler, so each Validated handler here parses a full-width hex string.
' Enemy IDs go to Form1.enemyindex and refresh their model labels, camera fields go to
' Form1.AnimCams, and manipulate combo boxes go to Form1.EnemyManipulate. RefreshTab fills the
' shared 00–FF list and the attack names before running a tab's Enter handler. Closing the window
' pushes attacks through Form1.SetEnemyAttacks only after a manipulate choice has changed.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting KeyChar to Nothing replaces the key with the null character, so it is not inserted
    ''' and only hex digits and backspace reach the text. BattleType and BackGround share this
    ''' filter but are not padded by Hex_Validating.
    ''' </summary>
    Private Sub Hex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BArena_4.KeyPress, BArena_3.KeyPress, BArena_2.KeyPress, BArena_1.KeyPress, NextBattle.KeyPress, Flags.KeyPress, UnusedSetup.KeyPress, Escape.KeyPress, BattleType.KeyPress, BackGround.KeyPress, AnimCam20.KeyPress, AnimCam21.KeyPress, AnimCam22.KeyPress, AnimCam23.KeyPress, AnimCam24.KeyPress, AnimCam25.KeyPress, AnimCam26.KeyPress, AnimCam27.KeyPress, AnimCam28.KeyPress, AnimCam29.KeyPress, AnimCam2A.KeyPress, AnimCam2B.KeyPress, AnimCam2C.KeyPress, AnimCam2D.KeyPress, AnimCam2E.KeyPress, AnimCam2F.KeyPress, AnimCam10.KeyPress, AnimCam11.KeyPress, AnimCam12.KeyPress, AnimCam13.KeyPress, AnimCam14.KeyPress, AnimCam15.KeyPress, AnimCam16.KeyPress, AnimCam17.KeyPress, AnimCam18.KeyPress, AnimCam19.KeyPress, AnimCam1A.KeyPress, AnimCam1B.KeyPress, AnimCam1C.KeyPress, AnimCam1D.KeyPress, AnimCam1E.KeyPress, AnimCam1F.KeyPress, AnimCam00.KeyPress, AnimCam01.KeyPress, AnimCam02.KeyPress, AnimCam03.KeyPress, AnimCam04.KeyPress, AnimCam05.KeyPress, AnimCam06.KeyPress, AnimCam07.KeyPress, AnimCam08.KeyPress, AnimCam09.KeyPress, AnimCam0A.KeyPress, AnimCam0B.KeyPress, AnimCam0C.KeyPress, AnimCam0D.KeyPress, AnimCam0E.KeyPress, AnimCam0F.KeyPress, StartCam.KeyPress, Enemy0ID.KeyPress, Enemy1ID.KeyPress, Enemy2ID.KeyPress
        'if a key is pressed, check if it is "a", convert to "A" if it is.
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
        'if keypressed was something other than a 0-9, A-F, or backspace, eat the keystroke.
        If ("0123456789ABCDEFabcdef" & vbBack).IndexOf(e.KeyChar) < 0 Then e.KeyChar = Nothing
    End Sub

    ''' <summary>
    ''' Runs before each Validated handler below. An empty box with MaxLength 4 becomes "0000" and
    ''' "1F" becomes "001F", so the hex parse in those handlers never sees empty text. Text,
    ''' MaxLength and the other members are reached late-bound through the Object sender.
    ''' </summary>
    Private Sub Hex_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles BArena_4.Validating, BArena_3.Validating, BArena_2.Validating, BArena_1.Validating, NextBattle.Validating, Flags.Validating, UnusedSetup.Validating, Escape.Validating, AnimCam20.Validating, AnimCam21.Validating, AnimCam22.Validating, AnimCam23.Validating, AnimCam24.Validating, AnimCam25.Validating, AnimCam26.Validating, AnimCam27.Validating, AnimCam28.Validating, AnimCam29.Validating, AnimCam2A.Validating, AnimCam2B.Validating, AnimCam2C.Validating, AnimCam2D.Validating, AnimCam2E.Validating, AnimCam2F.Validating, AnimCam10.Validating, AnimCam11.Validating, AnimCam12.Validating, AnimCam13.Validating, AnimCam14.Validating, AnimCam15.Validating, AnimCam16.Validating, AnimCam17.Validating, AnimCam18.Validating, AnimCam19.Validating, AnimCam1A.Validating, AnimCam1B.Validating, AnimCam1C.Validating, AnimCam1D.Validating, AnimCam1E.Validating, AnimCam1F.Validating, AnimCam00.Validating, AnimCam01.Validating, AnimCam02.Validating, AnimCam03.Validating, AnimCam04.Validating, AnimCam05.Validating, AnimCam06.Validating, AnimCam07.Validating, AnimCam08.Validating, AnimCam09.Validating, AnimCam0A.Validating, AnimCam0B.Validating, AnimCam0C.Validating, AnimCam0D.Validating, AnimCam0E.Validating, AnimCam0F.Validating, StartCam.Validating, Enemy0ID.Validating, Enemy1ID.Validating, Enemy2ID.Validating
        'pad string with appropriate amount of 0's based on maxlength property
        sender.text = StrDup(sender.maxlength - sender.text.length, "0") & sender.text
    End Sub

    Private Sub EnemyID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enemy0ID.Validated, Enemy1ID.Validated, Enemy2ID.Validated
        ' AccessibleDescription holds the enemy slot (0, 1 or 2). It is used both as the array
        ' index and as the Select key, and the padded text is parsed as base 16.
        Form1.enemyindex(sender.accessibledescription) = Convert.ToUInt16(CStr(sender.text), 16)
        Select Case sender.accessibledescription
            Case 0
                Label25.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(0))
            Case 1
                Label26.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(1))
            Case 2
                Label27.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(2))
        End Select
        ' Marks Form1's changed flag so the edit is known to be unsaved.
        Form1.Changed.Checked = True
    End Sub

    ''' <summary>
    ''' Encodes the ID as two base-26 letters followed by "DA". For ID 27, Floor(27/26) = 1 gives
    ''' "B" and 27 Mod 26 = 1 gives "B", so the result is "BBDA"; ID 0 gives "AADA".
    ''' </summary>
    Private Function GetModelPrefix(ByVal ID As UShort) As String
        ' 675 = 26*26-1 is the largest ID two letters can encode, since it gives "ZZDA".
        If ID > 675 Then Return "!!!!"
        Return CChar(Chr(Math.Floor(ID / 26) + 65)) & CChar(Chr((ID Mod 26) + 65)) & "DA"
    End Function

    Private Sub AnimCam_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnimCam20.Validated, AnimCam21.Validated, AnimCam22.Validated, AnimCam23.Validated, AnimCam24.Validated, AnimCam25.Validated, AnimCam26.Validated, AnimCam27.Validated, AnimCam28.Validated, AnimCam29.Validated, AnimCam2A.Validated, AnimCam2B.Validated, AnimCam2C.Validated, AnimCam2D.Validated, AnimCam2E.Validated, AnimCam2F.Validated, AnimCam10.Validated, AnimCam11.Validated, AnimCam12.Validated, AnimCam13.Validated, AnimCam14.Validated, AnimCam15.Validated, AnimCam16.Validated, AnimCam17.Validated, AnimCam18.Validated, AnimCam19.Validated, AnimCam1A.Validated, AnimCam1B.Validated, AnimCam1C.Validated, AnimCam1D.Validated, AnimCam1E.Validated, AnimCam1F.Validated, AnimCam00.Validated, AnimCam01.Validated, AnimCam02.Validated, AnimCam03.Validated, AnimCam04.Validated, AnimCam05.Validated, AnimCam06.Validated, AnimCam07.Validated, AnimCam08.Validated, AnimCam09.Validated, AnimCam0A.Validated, AnimCam0B.Validated, AnimCam0C.Validated, AnimCam0D.Validated, AnimCam0E.Validated, AnimCam0F.Validated
        ' The Tag supplies the first index, and the last character of the control name, read as a
        ' hex digit, supplies the second. For AnimCam1A, "&HA" gives 10.
        Form1.AnimCams(sender.tag, Val("&H" & sender.name.ToString.Substring(sender.name.length - 1))) = Convert.ToUInt16(CStr(sender.text), 16)
    End Sub

    Private Sub populate_animindecies()
        ' A Byte counter covers 0–255, and the loop exits at 255 before incrementing, because
        ' adding 1 to a Byte holding 255 raises an overflow.
        Dim i As Byte = 0
        'Assigns values to hex index array
        While True
            ' Hex gives no leading zero, so values below 16 are padded to keep every entry two
            ' characters wide ("0" becomes "00", "F" becomes "0F"). hexindecies needs room for
            ' index 255.
            hexindecies(i) = Hex(i)
            If hexindecies(i).Length = 1 Then
                hexindecies(i) = "0" & hexindecies(i)
            End If
            If i = 255 Then Exit While
            i += 1
        End While
        ' ComboBox49 through ComboBox96 all receive the same 256 strings, so an item's position
        ' equals its value. RefreshTab calls this only while ComboBox49 is still empty, which
        ' keeps the lists from being added twice.
        ComboBox49.Items.AddRange(hexindecies)
        ComboBox50.Items.AddRange(hexindecies)
        ComboBox51.Items.AddRange(hexindecies)
        ComboBox52.Items.AddRange(hexindecies)
        ComboBox53.Items.AddRange(hexindecies)
        ComboBox54.Items.AddRange(hexindecies)
        ComboBox55.Items.AddRange(hexindecies)
        ComboBox56.Items.AddRange(hexindecies)
        ComboBox57.Items.AddRange(hexindecies)
        ComboBox58.Items.AddRange(hexindecies)
        ComboBox59.Items.AddRange(hexindecies)
        ComboBox60.Items.AddRange(hexindecies)
        ComboBox61.Items.AddRange(hexindecies)
        ComboBox62.Items.AddRange(hexindecies)
        ComboBox63.Items.AddRange(hexindecies)
        ComboBox64.Items.AddRange(hexindecies)
        ComboBox65.Items.AddRange(hexindecies)
        ComboBox66.Items.AddRange(hexindecies)
        ComboBox67.Items.AddRange(hexindecies)
        ComboBox68.Items.AddRange(hexindecies)
        ComboBox69.Items.AddRange(hexindecies)
        ComboBox70.Items.AddRange(hexindecies)
        ComboBox71.Items.AddRange(hexindecies)
        ComboBox72.Items.AddRange(hexindecies)
        ComboBox73.Items.AddRange(hexindecies)
        ComboBox74.Items.AddRange(hexindecies)
        ComboBox75.Items.AddRange(hexindecies)
        ComboBox76.Items.AddRange(hexindecies)
        ComboBox77.Items.AddRange(hexindecies)
        ComboBox78.Items.AddRange(hexindecies)
        ComboBox79.Items.AddRange(hexindecies)
        ComboBox80.Items.AddRange(hexindecies)
        ComboBox81.Items.AddRange(hexindecies)
        ComboBox82.Items.AddRange(hexindecies)
        ComboBox83.Items.AddRange(hexindecies)
        ComboBox84.Items.AddRange(hexindecies)
        ComboBox85.Items.AddRange(hexindecies)
        ComboBox86.Items.AddRange(hexindecies)
        ComboBox87.Items.AddRange(hexindecies)
        ComboBox88.Items.AddRange(hexindecies)
        ComboBox89.Items.AddRange(hexindecies)
        ComboBox90.Items.AddRange(hexindecies)
        ComboBox91.Items.AddRange(hexindecies)
        ComboBox92.Items.AddRange(hexindecies)
        ComboBox93.Items.AddRange(hexindecies)
        ComboBox94.Items.AddRange(hexindecies)
        ComboBox95.Items.AddRange(hexindecies)
        ComboBox96.Items.AddRange(hexindecies)
    End Sub


    ''' <summary>
    ''' Empties the 48 numbered combo boxes and the nine manipulate boxes. The BattleType list,
    ''' unlike them, is built once and then kept.
    ''' </summary>
    Public Sub clearboxes()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox9.Items.Clear()
        ComboBox10.Items.Clear()
        ComboBox11.Items.Clear()
        ComboBox12.Items.Clear()
        ComboBox13.Items.Clear()
        ComboBox14.Items.Clear()
        ComboBox15.Items.Clear()
        ComboBox16.Items.Clear()
        Manipulate11.Items.Clear()
        Manipulate12.Items.Clear()
        Manipulate13.Items.Clear()
        ComboBox17.Items.Clear()
        ComboBox18.Items.Clear()
        ComboBox19.Items.Clear()
        ComboBox20.Items.Clear()
        ComboBox21.Items.Clear()
        ComboBox22.Items.Clear()
        ComboBox23.Items.Clear()
        ComboBox24.Items.Clear()
        ComboBox25.Items.Clear()
        ComboBox26.Items.Clear()
        ComboBox27.Items.Clear()
        ComboBox28.Items.Clear()
        ComboBox29.Items.Clear()
        ComboBox30.Items.Clear()
        ComboBox31.Items.Clear()
        ComboBox32.Items.Clear()
        Manipulate21.Items.Clear()
        Manipulate22.Items.Clear()
        Manipulate23.Items.Clear()
        ComboBox33.Items.Clear()
        ComboBox34.Items.Clear()
        ComboBox35.Items.Clear()
        ComboBox36.Items.Clear()
        ComboBox37.Items.Clear()
        ComboBox38.Items.Clear()
        ComboBox39.Items.Clear()
        ComboBox40.Items.Clear()
        ComboBox41.Items.Clear()
        ComboBox42.Items.Clear()
        ComboBox43.Items.Clear()
        ComboBox44.Items.Clear()
        ComboBox45.Items.Clear()
        ComboBox46.Items.Clear()
        ComboBox47.Items.Clear()
        ComboBox48.Items.Clear()
        Manipulate31.Items.Clear()
        Manipulate32.Items.Clear()
        Manipulate33.Items.Clear()
        ' After the first fill the list holds at least 247 items, so this guard stops later calls
        ' from appending the entries again.
        If BattleType.Items.Count < 10 Then
            ' The 247 slots (indices 0–246) map to values 9 through 255, with the value minus 9
            ' giving the slot.
            Dim TempBattleList(246) As String
            For i As Integer = 9 To &HFF
                TempBattleList(i - 9) = Form1.Lead0Hex(i, 2) & " - ??"
            Next
            ' Slot &HF6 (246) belongs to value 255, so its "FF - ??" text is replaced with the
            ' NULL label.
            TempBattleList(&HF6S) = "FF - NULL"
            BattleType.Items.AddRange(TempBattleList)
        End If
    End Sub

    ''' <summary>
    ''' TabIndex selects which page to redraw; values other than 0, 1 or 2 only run the lazy setup.
    ''' When NameChange is True, the attack names are reloaded even if already loaded.
    ''' </summary>
    Public Sub RefreshTab(ByVal TabIndex As Byte, ByVal NameChange As Boolean)
        If ComboBox49.Items.Count <= 0 Then populate_animindecies()
        ' Both conditions are evaluated because Or does not short-circuit.
        If AllowedAttackList(0) Is Nothing Or NameChange Then AllowedAttackList = Form1.GetAttackNames()
        Select Case TabIndex
            Case 0
                ' The Enter handlers are called directly with Nothing arguments, so they must not
                ' depend on sender or e.
                TabPage1_Enter(Nothing, Nothing)
            Case 1
                TabPage2_Enter(Nothing, Nothing)
            Case 2
                TabPage3_Enter(Nothing, Nothing)
        End Select
    End Sub

    Private Sub Close_AnimWindow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SetEnemyAttacks runs only when ManipulateIndex_SelectedIndexChanged has set
        ' AnimationChanged.
        If AnimationChanged = True Then Form1.SetEnemyAttacks()
        Form1.Focus()
        Form1.Form3Loaded = False
        ' Hiding rather than closing keeps this form instance and its filled lists for the next
        ' RefreshTab. Form3Loaded is cleared first so Form1 treats the window as closed.
        Me.Hide()
    End Sub

    Private Sub ManipulateIndex_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Manipulate11.SelectedIndexChanged, Manipulate12.SelectedIndexChanged, Manipulate13.SelectedIndexChanged, Manipulate21.SelectedIndexChanged, Manipulate22.SelectedIndexChanged, Manipulate23.SelectedIndexChanged, Manipulate31.SelectedIndexChanged, Manipulate32.SelectedIndexChanged, Manipulate33.SelectedIndexChanged
        'set manipulate array with selected value
        Form1.EnemyManipulate(sender.tag, sender.accessibledescription) = sender.selectedindex
        ' This flag is what makes Close_AnimWindow call Form1.SetEnemyAttacks.
        AnimationChanged = True
        Dim ThisComboBox As ComboBox
        ' Recoloring is skipped for boxes that are not on the visible tab page, although their
        ' values are still stored.
        If sender.parent.parent Is TabControl1.SelectedTab Then
            ' The name is rebuilt from the two indices, with each index plus one. Tag 1 and
            ' AccessibleDescription 2 give (1+1)*10 + (2+1) = 23, which is "Manipulate23"; valid
            ' tags give 11 through 33.
            Dim MNumber As Byte = (((Convert.ToByte(sender.tag)) + 1) * 10) + ((Convert.ToByte(sender.accessibledescription)) + 1)
            ThisComboBox = sender.parent.Controls("Manipulate" & MNumber)
            ' The box gets the normal window color only when its selection is below &HFF and
            ' Form1.AttackIndecies has an entry below &HFFFF for that selection. Otherwise it gets
            ' the grey control color. Both tests run because And does not short-circuit.
            If (ThisComboBox.SelectedIndex < &HFF) And (Form1.AttackIndecies(sender.SelectedIndex) < &HFFFF) Then
                sender.BackColor = Color.FromKnownColor(KnownColor.Window)
            Else
                sender.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End If
    End Sub
End Class
