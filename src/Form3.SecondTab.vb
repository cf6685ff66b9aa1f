' Fills Form3's second tab with Form1's data for enemy row 1 the first time the tab is entered.
' The handler reads Form1's shared two-dimensional arrays at first index 1 (attacks, animations,
' animation-camera values and three manipulate entries). It copies each value into a matching
' control, so Form1 must have filled those arrays before the tab is opened. The combo boxes get
' their items from AllowedAttackList and their selection from stored indices, so each stored value
' is a position in that list. Nothing in this file writes control values back to Form1.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every time TabPage2 becomes active, but the item-count test below limits it to a
    ''' one-time setup, so later visits keep whatever the user has changed in the controls.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        ' ComboBox17 has no items only before the first fill, so its count serves as the done
        ' flag. If AllowedAttackList were empty, the block would run again on every visit.
        If ComboBox17.Items.Count <= 0 Then
            ' Form1.enemyindex(1) is the ID for this tab's row. It is shown through Form1.Lead0Hex
            ' with 4 as the second argument, the same call used for the camera boxes further down.
            Enemy1ID.Text = Form1.Lead0Hex(Form1.enemyindex(1), 4)

            ' The model label is built from the same enemyindex(1) value through GetModelPrefix.
            Label26.Text = "Enemy Model: " & GetModelPrefix(Form1.enemyindex(1))

            ' Set up the boxes
            ComboBox17.Items.AddRange(AllowedAttackList)
            ' All sixteen attack boxes, ComboBox17 to ComboBox32, get the same list, so attack
            ' slot n (0 to 15) is shown in ComboBox(17+n).
            ComboBox18.Items.AddRange(AllowedAttackList)
            ComboBox19.Items.AddRange(AllowedAttackList)
            ComboBox20.Items.AddRange(AllowedAttackList)
            ComboBox21.Items.AddRange(AllowedAttackList)
            ComboBox22.Items.AddRange(AllowedAttackList)
            ComboBox23.Items.AddRange(AllowedAttackList)
            ComboBox24.Items.AddRange(AllowedAttackList)
            ComboBox25.Items.AddRange(AllowedAttackList)
            ComboBox26.Items.AddRange(AllowedAttackList)
            ComboBox27.Items.AddRange(AllowedAttackList)
            ComboBox28.Items.AddRange(AllowedAttackList)
            ComboBox29.Items.AddRange(AllowedAttackList)
            ComboBox30.Items.AddRange(AllowedAttackList)
            ComboBox31.Items.AddRange(AllowedAttackList)
            ComboBox32.Items.AddRange(AllowedAttackList)

            ' The three Manipulate boxes share AllowedAttackList, so the EnemyManipulate values
            ' assigned at the end are positions in that same list.
            Manipulate21.Items.AddRange(AllowedAttackList)
            Manipulate22.Items.AddRange(AllowedAttackList)
            Manipulate23.Items.AddRange(AllowedAttackList)

            ' Each group of three lines handles one slot n: ComboBox(17+n) takes EnemyAttacks(1,
            ' n), ComboBox(65+n) takes EnemyAnims(1, n), and the attack box gets its colour.
            ' SelectedIndex throws ArgumentOutOfRangeException unless the value is -1 or below the
            ' item count, so every stored attack must be a valid position in AllowedAttackList.
            ' Setting it also raises SelectedIndexChanged on that box during this fill.
            ComboBox17.SelectedIndex = Form1.EnemyAttacks(1, 0)
            ' ComboBox65 to ComboBox80 receive no items here, so each EnemyAnims value must fit
            ' within the items those boxes already hold.
            ComboBox65.SelectedIndex = Form1.EnemyAnims(1, 0)
            ' AttackIndecies is looked up by the selected attack number. A value below 65535 gives
            ' the normal Window background, and anything else gives the grey Control colour. For
            ' example, if EnemyAttacks(1, 0) is 3 and AttackIndecies(3) is 65535, ComboBox17 turns
            ' grey. IIf returns Object, so the assignment relies on implicit conversion back to a
            ' Color.
            ComboBox17.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 0)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox18.SelectedIndex = Form1.EnemyAttacks(1, 1)
            ComboBox66.SelectedIndex = Form1.EnemyAnims(1, 1)
            ComboBox18.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 1)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox19.SelectedIndex = Form1.EnemyAttacks(1, 2)
            ComboBox67.SelectedIndex = Form1.EnemyAnims(1, 2)
            ComboBox19.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 2)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox20.SelectedIndex = Form1.EnemyAttacks(1, 3)
            ComboBox68.SelectedIndex = Form1.EnemyAnims(1, 3)
            ComboBox20.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 3)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox21.SelectedIndex = Form1.EnemyAttacks(1, 4)
            ComboBox69.SelectedIndex = Form1.EnemyAnims(1, 4)
            ComboBox21.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 4)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox22.SelectedIndex = Form1.EnemyAttacks(1, 5)
            ComboBox70.SelectedIndex = Form1.EnemyAnims(1, 5)
            ComboBox22.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 5)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox23.SelectedIndex = Form1.EnemyAttacks(1, 6)
            ComboBox71.SelectedIndex = Form1.EnemyAnims(1, 6)
            ComboBox23.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 6)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox24.SelectedIndex = Form1.EnemyAttacks(1, 7)
            ComboBox72.SelectedIndex = Form1.EnemyAnims(1, 7)
            ComboBox24.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 7)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox25.SelectedIndex = Form1.EnemyAttacks(1, 8)
            ComboBox73.SelectedIndex = Form1.EnemyAnims(1, 8)
            ComboBox25.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 8)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox26.SelectedIndex = Form1.EnemyAttacks(1, 9)
            ComboBox74.SelectedIndex = Form1.EnemyAnims(1, 9)
            ComboBox26.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 9)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox27.SelectedIndex = Form1.EnemyAttacks(1, 10)
            ComboBox75.SelectedIndex = Form1.EnemyAnims(1, 10)
            ComboBox27.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 10)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox28.SelectedIndex = Form1.EnemyAttacks(1, 11)
            ComboBox76.SelectedIndex = Form1.EnemyAnims(1, 11)
            ComboBox28.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 11)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox29.SelectedIndex = Form1.EnemyAttacks(1, 12)
            ComboBox77.SelectedIndex = Form1.EnemyAnims(1, 12)
            ComboBox29.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 12)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox30.SelectedIndex = Form1.EnemyAttacks(1, 13)
            ComboBox78.SelectedIndex = Form1.EnemyAnims(1, 13)
            ComboBox30.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 13)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox31.SelectedIndex = Form1.EnemyAttacks(1, 14)
            ComboBox79.SelectedIndex = Form1.EnemyAnims(1, 14)
            ComboBox31.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 14)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ComboBox32.SelectedIndex = Form1.EnemyAttacks(1, 15)
            ComboBox80.SelectedIndex = Form1.EnemyAnims(1, 15)
            ' Slot 15 closes the run, pairing ComboBox32 with ComboBox80.
            ComboBox32.BackColor = IIf(Form1.AttackIndecies(Form1.EnemyAttacks(1, 15)) < 65535, System.Drawing.Color.FromKnownColor(KnownColor.Window), System.Drawing.Color.FromKnownColor(KnownColor.Control))

            ' Each AnimCam name ends in its slot number as a hex digit, so AnimCam10 to AnimCam1F
            ' show AnimCams(1, 0) to AnimCams(1, 15). For instance, AnimCam1A shows column 10.
            AnimCam10.Text = Form1.Lead0Hex(Form1.AnimCams(1, 0), 4)
            AnimCam11.Text = Form1.Lead0Hex(Form1.AnimCams(1, 1), 4)
            AnimCam12.Text = Form1.Lead0Hex(Form1.AnimCams(1, 2), 4)
            AnimCam13.Text = Form1.Lead0Hex(Form1.AnimCams(1, 3), 4)
            AnimCam14.Text = Form1.Lead0Hex(Form1.AnimCams(1, 4), 4)
            AnimCam15.Text = Form1.Lead0Hex(Form1.AnimCams(1, 5), 4)
            AnimCam16.Text = Form1.Lead0Hex(Form1.AnimCams(1, 6), 4)
            AnimCam17.Text = Form1.Lead0Hex(Form1.AnimCams(1, 7), 4)
            AnimCam18.Text = Form1.Lead0Hex(Form1.AnimCams(1, 8), 4)
            AnimCam19.Text = Form1.Lead0Hex(Form1.AnimCams(1, 9), 4)
            AnimCam1A.Text = Form1.Lead0Hex(Form1.AnimCams(1, 10), 4)
            AnimCam1B.Text = Form1.Lead0Hex(Form1.AnimCams(1, 11), 4)
            AnimCam1C.Text = Form1.Lead0Hex(Form1.AnimCams(1, 12), 4)
            AnimCam1D.Text = Form1.Lead0Hex(Form1.AnimCams(1, 13), 4)
            AnimCam1E.Text = Form1.Lead0Hex(Form1.AnimCams(1, 14), 4)
            AnimCam1F.Text = Form1.Lead0Hex(Form1.AnimCams(1, 15), 4)

            ' Only columns 0 to 2 of EnemyManipulate are shown. As with the attack boxes, each
            ' value must be -1 or a valid position in AllowedAttackList, or the assignment throws.
            Manipulate21.SelectedIndex = Form1.EnemyManipulate(1, 0)
            Manipulate22.SelectedIndex = Form1.EnemyManipulate(1, 1)
            Manipulate23.SelectedIndex = Form1.EnemyManipulate(1, 2)
        End If
    End Sub
End Class
