' Event handlers that fill the third enemy's tab and the formation tab from arrays held on Form1,
' and write formation edits back into those arrays. Entering the enemy tab fills its lists and hex
' fields once, from row 2 of Form1's attack, animation, camera and manipulate arrays. Entering the
' formation tab labels four formation buttons from the scene selection. On a new scene it also
' resets both grids and loads the first formation. Checking a formation button stores its number
' in the parent's Tag and loads that formation's data, and the Validated handlers read that Tag
' back to pick the formation an edited field is stored into.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub TabPage3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        ' The empty-list test makes the fill run only on the first entry; later entries keep
        ' whatever the controls hold, so later changes to Form1's row 2 arrays are not shown here.
        If ComboBox33.Items.Count <= 0 Then
            Enemy2ID.Text = Form1.Lead0Hex(Form1.enemyindex(2), 4)
            Label27.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(2))
            ' The lists must be filled before the SelectedIndex assignments below, since an index
            ' outside a ComboBox's item count throws.
            ComboBox33.Items.AddRange(AllowedAttackList)
            ComboBox34.Items.AddRange(AllowedAttackList)
            ComboBox35.Items.AddRange(AllowedAttackList)
            ComboBox36.Items.AddRange(AllowedAttackList)
            ComboBox37.Items.AddRange(AllowedAttackList)
            ComboBox38.Items.AddRange(AllowedAttackList)
            ComboBox39.Items.AddRange(AllowedAttackList)
            ComboBox40.Items.AddRange(AllowedAttackList)
            ComboBox41.Items.AddRange(AllowedAttackList)
            ComboBox42.Items.AddRange(AllowedAttackList)
            ComboBox43.Items.AddRange(AllowedAttackList)
            ComboBox44.Items.AddRange(AllowedAttackList)
            ComboBox45.Items.AddRange(AllowedAttackList)
            ComboBox46.Items.AddRange(AllowedAttackList)
            ComboBox47.Items.AddRange(AllowedAttackList)
            ComboBox48.Items.AddRange(AllowedAttackList)
            Manipulate31.Items.AddRange(AllowedAttackList)
            Manipulate32.Items.AddRange(AllowedAttackList)
            Manipulate33.Items.AddRange(AllowedAttackList)

            ' Each of the 16 slots follows the same three steps: select the attack, select the
            ' animation, then colour the attack box Window when its AttackIndecies entry is below
            ' &HFFFF and Control otherwise.
            ComboBox33.SelectedIndex = Form1.EnemyAttacks(2, 0)
            ComboBox81.SelectedIndex = Form1.EnemyAnims(2, 0)
            ' IIf evaluates both colour arguments and returns Object; the comparison alone decides
            ' which one is used.
            ComboBox33.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 0)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox34.SelectedIndex = Form1.EnemyAttacks(2, 1)
            ComboBox82.SelectedIndex = Form1.EnemyAnims(2, 1)
            ComboBox34.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 1)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox35.SelectedIndex = Form1.EnemyAttacks(2, 2)
            ComboBox83.SelectedIndex = Form1.EnemyAnims(2, 2)
            ComboBox35.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 2)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox36.SelectedIndex = Form1.EnemyAttacks(2, 3)
            ComboBox84.SelectedIndex = Form1.EnemyAnims(2, 3)
            ComboBox36.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 3)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox37.SelectedIndex = Form1.EnemyAttacks(2, 4)
            ComboBox85.SelectedIndex = Form1.EnemyAnims(2, 4)
            ComboBox37.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 4)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox38.SelectedIndex = Form1.EnemyAttacks(2, 5)
            ComboBox86.SelectedIndex = Form1.EnemyAnims(2, 5)
            ComboBox38.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 5)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox39.SelectedIndex = Form1.EnemyAttacks(2, 6)
            ComboBox87.SelectedIndex = Form1.EnemyAnims(2, 6)
            ComboBox39.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 6)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox40.SelectedIndex = Form1.EnemyAttacks(2, 7)
            ComboBox88.SelectedIndex = Form1.EnemyAnims(2, 7)
            ComboBox40.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 7)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox41.SelectedIndex = Form1.EnemyAttacks(2, 8)
            ComboBox89.SelectedIndex = Form1.EnemyAnims(2, 8)
            ComboBox41.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 8)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox42.SelectedIndex = Form1.EnemyAttacks(2, 9)
            ComboBox90.SelectedIndex = Form1.EnemyAnims(2, 9)
            ComboBox42.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 9)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox43.SelectedIndex = Form1.EnemyAttacks(2, 10)
            ComboBox91.SelectedIndex = Form1.EnemyAnims(2, 10)
            ComboBox43.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 10)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox44.SelectedIndex = Form1.EnemyAttacks(2, 11)
            ComboBox92.SelectedIndex = Form1.EnemyAnims(2, 11)
            ComboBox44.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 11)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox45.SelectedIndex = Form1.EnemyAttacks(2, 12)
            ComboBox93.SelectedIndex = Form1.EnemyAnims(2, 12)
            ComboBox45.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 12)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox46.SelectedIndex = Form1.EnemyAttacks(2, 13)
            ComboBox94.SelectedIndex = Form1.EnemyAnims(2, 13)
            ComboBox46.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 13)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox47.SelectedIndex = Form1.EnemyAttacks(2, 14)
            ComboBox95.SelectedIndex = Form1.EnemyAnims(2, 14)
            ComboBox47.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 14)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ComboBox48.SelectedIndex = Form1.EnemyAttacks(2, 15)
            ComboBox96.SelectedIndex = Form1.EnemyAnims(2, 15)
            ComboBox48.BackColor = IIf((Form1.AttackIndecies(Form1.EnemyAttacks(2, 15)) < &HFFFF), Color.FromKnownColor(Drawing.KnownColor.Window), Color.FromKnownColor(Drawing.KnownColor.Control))
            ' Each of the 16 camera values is shown through Lead0Hex with width 4. The control
            ' names run 20 to 2F in hex to match slots 0 to 15.
            AnimCam20.Text = Form1.Lead0Hex(Form1.AnimCams(2, 0), 4)
            AnimCam21.Text = Form1.Lead0Hex(Form1.AnimCams(2, 1), 4)
            AnimCam22.Text = Form1.Lead0Hex(Form1.AnimCams(2, 2), 4)
            AnimCam23.Text = Form1.Lead0Hex(Form1.AnimCams(2, 3), 4)
            AnimCam24.Text = Form1.Lead0Hex(Form1.AnimCams(2, 4), 4)
            AnimCam25.Text = Form1.Lead0Hex(Form1.AnimCams(2, 5), 4)
            AnimCam26.Text = Form1.Lead0Hex(Form1.AnimCams(2, 6), 4)
            AnimCam27.Text = Form1.Lead0Hex(Form1.AnimCams(2, 7), 4)
            AnimCam28.Text = Form1.Lead0Hex(Form1.AnimCams(2, 8), 4)
            AnimCam29.Text = Form1.Lead0Hex(Form1.AnimCams(2, 9), 4)
            AnimCam2A.Text = Form1.Lead0Hex(Form1.AnimCams(2, 10), 4)
            AnimCam2B.Text = Form1.Lead0Hex(Form1.AnimCams(2, 11), 4)
            AnimCam2C.Text = Form1.Lead0Hex(Form1.AnimCams(2, 12), 4)
            AnimCam2D.Text = Form1.Lead0Hex(Form1.AnimCams(2, 13), 4)
            AnimCam2E.Text = Form1.Lead0Hex(Form1.AnimCams(2, 14), 4)
            AnimCam2F.Text = Form1.Lead0Hex(Form1.AnimCams(2, 15), 4)
            ' Only three manipulate slots exist, and they use the same attack list as the attack
            ' boxes.
            Manipulate31.SelectedIndex = Form1.EnemyManipulate(2, 0)
            Manipulate32.SelectedIndex = Form1.EnemyManipulate(2, 1)
            Manipulate33.SelectedIndex = Form1.EnemyManipulate(2, 2)
        End If
    End Sub

    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        ' The label is cleared first because the lines below append to it, and this handler runs
        ' on every entry to the tab.
        Label4.Text = ""
        ' Each scene owns four consecutive formation numbers, SelectedIndex shifted left by 2 plus
        ' 0 to 3. For example, SelectedIndex 5 gives formations 20, 21, 22 and 23.
        FormationButton1.Text = "Form [" & Form1.Lead0Hex((Form1.SceneName.SelectedIndex << 2), 4) & "]"
        FormationButton2.Text = "Form [" & Form1.Lead0Hex((Form1.SceneName.SelectedIndex << 2) + 1, 4) & "]"
        FormationButton3.Text = "Form [" & Form1.Lead0Hex((Form1.SceneName.SelectedIndex << 2) + 2, 4) & "]"
        FormationButton4.Text = "Form [" & Form1.Lead0Hex((Form1.SceneName.SelectedIndex << 2) + 3, 4) & "]"
        ' Each enemy slot whose index is below &HFFFF is listed under its tab caption, so a slot
        ' at &HFFFF or above is left out of the label.
        If Form1.enemyindex(0) < &HFFFF Then
            Label4.Text = Label4.Text & TabPage1.Text & " = [" & Form1.Lead0Hex(Form1.enemyindex(0), 4) & "] "
        End If
        If Form1.enemyindex(1) < &HFFFF Then
            Label4.Text = Label4.Text & TabPage2.Text & " = [" & Form1.Lead0Hex(Form1.enemyindex(1), 4) & "] "
        End If
        If Form1.enemyindex(2) < &HFFFF Then
            Label4.Text = Label4.Text & TabPage3.Text & " = [" & Form1.Lead0Hex(Form1.enemyindex(2), 4) & "]"
        End If

        ' The flag is cleared at once so the grid reset and reload run only on the first entry
        ' after it is set.
        If NewScene.Checked Then
            NewScene.Checked = False
            With SCamera
                .Rows.Clear()
                ' Rows are added up to a total of 4 rather than a fixed 4, which allows for any
                ' row that remains after Clear.
                .Rows.Add(4 - .RowCount)
                ' The grid height is fitted to its rows: header, plus row height times row count,
                ' plus one pixel per row. For example, a 23 header and 22 rows over 4 rows gives
                ' 23 + 88 + 4 = 115.
                .Height = .ColumnHeadersHeight + (.RowTemplate.Height * .RowCount) + .RowCount
            End With
            With FormationData
                .Rows.Clear()
                .Rows.Add(6 - .RowCount)
                .Height = .ColumnHeadersHeight + (.RowTemplate.Height * .RowCount) + .RowCount
            End With
            ' Setting Checked to True on a button that is already checked raises no CheckedChanged
            ' event, so in that case the handler is called directly to reload formation 1.
            If FormationButton1.Checked Then
                FormationButton_CheckedChanged(FormationButton1, Nothing)
            Else
                FormationButton1.Checked = True
            End If
        End If
    End Sub

    Private Sub FormationButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormationButton1.CheckedChanged, FormationButton2.CheckedChanged, FormationButton3.CheckedChanged, FormationButton4.CheckedChanged
        ' The formation number comes from the button's AccessibleDescription, converted to Byte
        ' late-bound, so each button must carry its number there.
        Dim formation As Byte = sender.accessibledescription
        Dim c As Byte
        Dim cc As Integer
        ' The Validated handlers read the formation back from TabControl1.TabPages(3).Tag, so they
        ' get this value only when that page is the buttons' parent.
        sender.parent.tag = formation

        BackGround.Value = Form1.setup1data(formation, 0)
        ' The handler is called directly so its update also runs when the assignment leaves Value
        ' unchanged and raises no event.
        BackGround_ValueChanged(Nothing, Nothing)

        NextBattle.Text = Form1.Lead0Hex(Form1.setup1data(formation, 1), 4)
        Escape.Text = Form1.Lead0Hex(Form1.setup1data(formation, 2), 4)
        UnusedSetup.Text = Form1.Lead0Hex(Form1.setup1data(formation, 3), 4)
        BArena_1.Text = Form1.Lead0Hex(Form1.setup1data(formation, 4), 4)
        BArena_2.Text = Form1.Lead0Hex(Form1.setup1data(formation, 5), 4)
        BArena_3.Text = Form1.Lead0Hex(Form1.setup1data(formation, 6), 4)
        BArena_4.Text = Form1.Lead0Hex(Form1.setup1data(formation, 7), 4)
        Flags.Text = Form1.Lead0Hex(Form1.setup1data(formation, 8), 4)
        ' Setup entry 9 packs two fields: the high byte is the start camera and the low byte is
        ' the battle type. For example, &H0302 shows camera 03 and selects type 2.
        StartCam.Text = Form1.Lead0Hex(Form1.setup1data(formation, 9) >> 8, 2)
        ' Math.Min caps a battle type byte beyond the list at the last item, so the SelectedIndex
        ' assignment cannot go out of range.
        BattleType.SelectedIndex = Math.Min(Form1.setup1data(formation, 9) And &HFF, BattleType.Items.Count - 1)
        For c = 0 To &H17
            ' The 24 camera values fill a 6-column by 4-row grid, with the column as c Mod 6 and
            ' the row as c divided by 6. For example, c = 13 lands in column 1, row 2.
            SCamera(c Mod &H6, CByte(Math.Floor(c / &H6))).Value = Form1.Lead0Hex(Form1.setup2data(formation, c), 4)
        Next c
        For c = 0 To &H5
            For cc = 0 To &H6
                ' Elements 0 to 6 of each of the six formation rows go into grid columns 0 to 6.
                FormationData(cc, c).Value = Form1.Lead0Hex(Form1.formationdata(formation, c, cc), 4)
            Next cc
            ' Element 7 has no column of its own, so its text is appended to column 6, which then
            ' holds elements 6 and 7 side by side.
            FormationData(&H6, c).Value &= Form1.Lead0Hex(Form1.formationdata(formation, c, &H7), 4)
        Next c
    End Sub

    Private Sub Setup1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles BArena_1.Validated, BArena_2.Validated, BArena_3.Validated, BArena_4.Validated, Flags.Validated, Escape.Validated, NextBattle.Validated, UnusedSetup.Validated
        ' The field's AccessibleDescription must equal the setup1data index it was loaded from
        ' above, for example 1 for NextBattle. Convert.ToUInt16 with base 16 throws on text that
        ' is not hex or is above FFFF, and nothing here catches that.
        Form1.setup1data(CByte(TabControl1.TabPages(3).Tag), CByte(sender.accessibledescription)) = Convert.ToUInt16(sender.Text, 16)
        ' After storing the value, this passes the same formation and field index on to
        ' Form1.new_formations.
        Form1.new_formations(0, CByte(TabControl1.TabPages(3).Tag), CByte(sender.accessibledescription), 0)
    End Sub

    Private Sub Setup1_2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartCam.Validated, BattleType.Validated
        ' Both controls rebuild entry 9 together, the camera shifted into the high byte plus the
        ' battle type index. For example, "03" and type 2 give &H0302, the reverse of the split
        ' done when loading.
        Form1.setup1data(CByte(TabControl1.TabPages(3).Tag), &H9) = (Convert.ToUInt16(StartCam.Text, &H10) << 8) + BattleType.SelectedIndex
        Form1.new_formations(0, CByte(TabControl1.TabPages(3).Tag), &H9, 0)
    End Sub

End Class
