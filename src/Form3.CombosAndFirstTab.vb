' Keeps the first tab's attack and animation combo boxes in step with Form1's per-enemy tables.
' Each of the 48 attack combos and 48 animation combos carries an enemy number in Tag and a slot
' number in AccessibleDescription. Its change handler writes the selection into Form1.EnemyAttacks
' or Form1.EnemyAnims at those two indices, recolours the attack combo of its pair and sets
' AnimationChanged. Pairs are found by name arithmetic: attack combo n pairs with animation combo
' n + 48. Entering the first tab fills its lists once and loads enemy 0's sixteen slots, and those
' assignments fire the same handlers.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles all 48 animation combos; the row and column come from the sender's own properties,
    ''' so one handler serves every slot of every enemy.
    ''' </summary>
    Private Sub AnimIndex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox49.SelectedIndexChanged, ComboBox50.SelectedIndexChanged, ComboBox51.SelectedIndexChanged, ComboBox52.SelectedIndexChanged, ComboBox53.SelectedIndexChanged, ComboBox54.SelectedIndexChanged, ComboBox55.SelectedIndexChanged, ComboBox56.SelectedIndexChanged, ComboBox57.SelectedIndexChanged, ComboBox58.SelectedIndexChanged, ComboBox59.SelectedIndexChanged, ComboBox60.SelectedIndexChanged, ComboBox61.SelectedIndexChanged, ComboBox62.SelectedIndexChanged, ComboBox63.SelectedIndexChanged, ComboBox64.SelectedIndexChanged, ComboBox65.SelectedIndexChanged, ComboBox66.SelectedIndexChanged, ComboBox67.SelectedIndexChanged, ComboBox68.SelectedIndexChanged, ComboBox69.SelectedIndexChanged, ComboBox70.SelectedIndexChanged, ComboBox71.SelectedIndexChanged, ComboBox72.SelectedIndexChanged, ComboBox73.SelectedIndexChanged, ComboBox74.SelectedIndexChanged, ComboBox75.SelectedIndexChanged, ComboBox76.SelectedIndexChanged, ComboBox77.SelectedIndexChanged, ComboBox78.SelectedIndexChanged, ComboBox79.SelectedIndexChanged, ComboBox80.SelectedIndexChanged, ComboBox81.SelectedIndexChanged, ComboBox82.SelectedIndexChanged, ComboBox83.SelectedIndexChanged, ComboBox84.SelectedIndexChanged, ComboBox85.SelectedIndexChanged, ComboBox86.SelectedIndexChanged, ComboBox87.SelectedIndexChanged, ComboBox88.SelectedIndexChanged, ComboBox89.SelectedIndexChanged, ComboBox90.SelectedIndexChanged, ComboBox91.SelectedIndexChanged, ComboBox92.SelectedIndexChanged, ComboBox93.SelectedIndexChanged, ComboBox94.SelectedIndexChanged, ComboBox95.SelectedIndexChanged, ComboBox96.SelectedIndexChanged
        ' Tag selects the enemy row and AccessibleDescription selects the slot column, both read
        ' late-bound from sender. The stored value is the raw list position, so the order of the
        ' list is what the table records.
        Form1.EnemyAnims(sender.tag, sender.accessibledescription) = sender.selectedindex
        ' The partner lookup below searches only the direct children of the selected page. It
        ' therefore runs only when the changed combo sits on that page; otherwise only the table
        ' is updated and no colour changes.
        If sender.Parent Is TabControl1.SelectedTab Then
            Dim tmpAttackCombo As ComboBox
            ' The attack combo's name is tag * 16 + slot + 1. For example, enemy 1, slot 3 gives
            ' 16 + 3 + 1 = 20, so ComboBox20. The largest case, enemy 2 slot 15, gives 48, which
            ' fits in a byte.
            tmpAttackCombo = TabControl1.TabPages(TabControl1.SelectedIndex).Controls("ComboBox" & CByte(Convert.ToByte(sender.tag) * &H10 + Convert.ToByte(sender.accessibledescription) + 1))
            ' A slot shows the Window colour only when its animation index is below 255 and its
            ' attack's AttackIndecies entry is below &HFFFF; failing either test gives the Control
            ' colour. VB's And evaluates both sides.
            If sender.selectedindex < 255 And (Form1.AttackIndecies(tmpAttackCombo.SelectedIndex) < &HFFFF) Then
                tmpAttackCombo.BackColor = Color.FromKnownColor(KnownColor.Window)
            Else
                tmpAttackCombo.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End If
        ' Set on every change, including changes fired by the SelectedIndex assignments made while
        ' the tab loads.
        AnimationChanged = True
    End Sub

    ''' <summary>
    ''' Handles all 48 attack combos and mirrors the animation handler, storing into EnemyAttacks
    ''' instead.
    ''' </summary>
    Private Sub AttackIndex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox17.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, ComboBox19.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox21.SelectedIndexChanged, ComboBox22.SelectedIndexChanged, ComboBox23.SelectedIndexChanged, ComboBox24.SelectedIndexChanged, ComboBox25.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, ComboBox27.SelectedIndexChanged, ComboBox28.SelectedIndexChanged, ComboBox29.SelectedIndexChanged, ComboBox30.SelectedIndexChanged, ComboBox31.SelectedIndexChanged, ComboBox32.SelectedIndexChanged, ComboBox33.SelectedIndexChanged, ComboBox34.SelectedIndexChanged, ComboBox35.SelectedIndexChanged, ComboBox36.SelectedIndexChanged, ComboBox37.SelectedIndexChanged, ComboBox38.SelectedIndexChanged, ComboBox39.SelectedIndexChanged, ComboBox40.SelectedIndexChanged, ComboBox41.SelectedIndexChanged, ComboBox42.SelectedIndexChanged, ComboBox43.SelectedIndexChanged, ComboBox44.SelectedIndexChanged, ComboBox45.SelectedIndexChanged, ComboBox46.SelectedIndexChanged, ComboBox47.SelectedIndexChanged, ComboBox48.SelectedIndexChanged
        Form1.EnemyAttacks(sender.tag, sender.accessibledescription) = sender.selectedindex
        If sender.Parent Is TabControl1.SelectedTab Then
            Dim tmpAnimCombo As ComboBox
            ' The animation combo's name is tag * 16 + slot + &H31 (49). Enemy 0 slot 0 gives
            ' ComboBox49, and enemy 2 slot 15 gives 32 + 15 + 49 = 96.
            tmpAnimCombo = TabControl1.TabPages(TabControl1.SelectedIndex).Controls("ComboBox" & CByte(Convert.ToByte(sender.tag) * &H10 + Convert.ToByte(sender.accessibledescription) + &H31))
            ' Same rule as in the animation handler, but the colour goes on the sender itself,
            ' since the sender is the attack half of the pair.
            If tmpAnimCombo.SelectedIndex < 255 And (Form1.AttackIndecies(sender.SelectedIndex) < &HFFFF) Then
                sender.BackColor = Color.FromKnownColor(KnownColor.Window)
            Else
                sender.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End If
        AnimationChanged = True
    End Sub

    ''' <summary>
    ''' Populates the first tab lazily. An empty ComboBox1 marks the tab as not yet loaded, so
    ''' entering the tab again neither duplicates list entries nor reloads table values over edits.
    ''' </summary>
    Private Sub TabPage1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Enter
        If (ComboBox1.Items.Count <= 0) Then
            ' Shows enemy 0's index from Form1.enemyindex, passed through Form1.Lead0Hex with
            ' width 4, along with its model prefix.
            Enemy0ID.Text = Form1.Lead0Hex(Form1.enemyindex(0), 4)
            Label25.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(0))
            ' The sixteen attack slots and the three Manipulate combos share AllowedAttackList. A
            ' list position therefore means the same entry in each of them and can be stored
            ' directly in Form1's tables.
            ComboBox1.Items.AddRange(AllowedAttackList)
            ComboBox2.Items.AddRange(AllowedAttackList)
            ComboBox3.Items.AddRange(AllowedAttackList)
            ComboBox4.Items.AddRange(AllowedAttackList)
            ComboBox5.Items.AddRange(AllowedAttackList)
            ComboBox6.Items.AddRange(AllowedAttackList)
            ComboBox7.Items.AddRange(AllowedAttackList)
            ComboBox8.Items.AddRange(AllowedAttackList)
            ComboBox9.Items.AddRange(AllowedAttackList)
            ComboBox10.Items.AddRange(AllowedAttackList)
            ComboBox11.Items.AddRange(AllowedAttackList)
            ComboBox12.Items.AddRange(AllowedAttackList)
            ComboBox13.Items.AddRange(AllowedAttackList)
            ComboBox14.Items.AddRange(AllowedAttackList)
            ComboBox15.Items.AddRange(AllowedAttackList)
            ComboBox16.Items.AddRange(AllowedAttackList)
            Manipulate11.Items.AddRange(AllowedAttackList)
            Manipulate12.Items.AddRange(AllowedAttackList)
            Manipulate13.Items.AddRange(AllowedAttackList)
            ' Each slot loads its attack, then its animation, then its colour. Each SelectedIndex
            ' assignment fires a handler above, which writes the same value back and sets
            ' AnimationChanged. The BackColor assignment that follows decides the final colour,
            ' and it tests only the attack's AttackIndecies entry against &HFFFF, not the
            ' animation value.
            ComboBox1.SelectedIndex = Form1.EnemyAttacks(0, 0)
            ComboBox49.SelectedIndex = Form1.EnemyAnims(0, 0)
            ComboBox1.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 0)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox2.SelectedIndex = Form1.EnemyAttacks(0, 1)
            ComboBox50.SelectedIndex = Form1.EnemyAnims(0, 1)
            ComboBox2.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 1)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox3.SelectedIndex = Form1.EnemyAttacks(0, 2)
            ComboBox51.SelectedIndex = Form1.EnemyAnims(0, 2)
            ComboBox3.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 2)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox4.SelectedIndex = Form1.EnemyAttacks(0, 3)
            ComboBox52.SelectedIndex = Form1.EnemyAnims(0, 3)
            ComboBox4.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 3)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox5.SelectedIndex = Form1.EnemyAttacks(0, 4)
            ComboBox53.SelectedIndex = Form1.EnemyAnims(0, 4)
            ComboBox5.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 4)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox6.SelectedIndex = Form1.EnemyAttacks(0, 5)
            ComboBox54.SelectedIndex = Form1.EnemyAnims(0, 5)
            ComboBox6.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 5)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox7.SelectedIndex = Form1.EnemyAttacks(0, 6)
            ComboBox55.SelectedIndex = Form1.EnemyAnims(0, 6)
            ComboBox7.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 6)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox8.SelectedIndex = Form1.EnemyAttacks(0, 7)
            ComboBox56.SelectedIndex = Form1.EnemyAnims(0, 7)
            ComboBox8.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 7)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox9.SelectedIndex = Form1.EnemyAttacks(0, 8)
            ComboBox57.SelectedIndex = Form1.EnemyAnims(0, 8)
            ComboBox9.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 8)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox10.SelectedIndex = Form1.EnemyAttacks(0, 9)
            ComboBox58.SelectedIndex = Form1.EnemyAnims(0, 9)
            ComboBox10.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 9)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox11.SelectedIndex = Form1.EnemyAttacks(0, 10)
            ComboBox59.SelectedIndex = Form1.EnemyAnims(0, 10)
            ComboBox11.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 10)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox12.SelectedIndex = Form1.EnemyAttacks(0, 11)
            ComboBox60.SelectedIndex = Form1.EnemyAnims(0, 11)
            ComboBox12.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 11)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox13.SelectedIndex = Form1.EnemyAttacks(0, 12)
            ComboBox61.SelectedIndex = Form1.EnemyAnims(0, 12)
            ComboBox13.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 12)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox14.SelectedIndex = Form1.EnemyAttacks(0, 13)
            ComboBox62.SelectedIndex = Form1.EnemyAnims(0, 13)
            ComboBox14.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 13)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox15.SelectedIndex = Form1.EnemyAttacks(0, 14)
            ComboBox63.SelectedIndex = Form1.EnemyAnims(0, 14)
            ComboBox15.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 14)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ComboBox16.SelectedIndex = Form1.EnemyAttacks(0, 15)
            ComboBox64.SelectedIndex = Form1.EnemyAnims(0, 15)
            ComboBox16.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(0, 15)) < &HFFFF, Color.FromKnownColor(KnownColor.Window), Color.FromKnownColor(KnownColor.Control))
            ' Camera values for enemy 0's sixteen slots, shown as text through Lead0Hex with width
            ' 4. The control names run 00 to 0F in hex while the second index runs 0 to 15.
            AnimCam00.Text = Form1.Lead0Hex(Form1.AnimCams(0, 0), 4)
            AnimCam01.Text = Form1.Lead0Hex(Form1.AnimCams(0, 1), 4)
            AnimCam02.Text = Form1.Lead0Hex(Form1.AnimCams(0, 2), 4)
            AnimCam03.Text = Form1.Lead0Hex(Form1.AnimCams(0, 3), 4)
            AnimCam04.Text = Form1.Lead0Hex(Form1.AnimCams(0, 4), 4)
            AnimCam05.Text = Form1.Lead0Hex(Form1.AnimCams(0, 5), 4)
            AnimCam06.Text = Form1.Lead0Hex(Form1.AnimCams(0, 6), 4)
            AnimCam07.Text = Form1.Lead0Hex(Form1.AnimCams(0, 7), 4)
            AnimCam08.Text = Form1.Lead0Hex(Form1.AnimCams(0, 8), 4)
            AnimCam09.Text = Form1.Lead0Hex(Form1.AnimCams(0, 9), 4)
            AnimCam0A.Text = Form1.Lead0Hex(Form1.AnimCams(0, 10), 4)
            AnimCam0B.Text = Form1.Lead0Hex(Form1.AnimCams(0, 11), 4)
            AnimCam0C.Text = Form1.Lead0Hex(Form1.AnimCams(0, 12), 4)
            AnimCam0D.Text = Form1.Lead0Hex(Form1.AnimCams(0, 13), 4)
            AnimCam0E.Text = Form1.Lead0Hex(Form1.AnimCams(0, 14), 4)
            AnimCam0F.Text = Form1.Lead0Hex(Form1.AnimCams(0, 15), 4)
            ' Enemy 0's three Manipulate values are positions in the same AllowedAttackList, so
            ' they are assigned directly as selected indices.
            Manipulate11.SelectedIndex = Form1.EnemyManipulate(0, 0)
            Manipulate12.SelectedIndex = Form1.EnemyManipulate(0, 1)
            Manipulate13.SelectedIndex = Form1.EnemyManipulate(0, 2)
        End If

    End Sub

End Class
