' Mirrors edits made in the formation and camera grids into Form1's shared arrays, flags unsaved
' changes and previews a chosen camera in Form4. Grid cells hold hexadecimal text, and the four
' formation radio buttons choose which formation slot (0 to 3) an edit goes to. Positions and
' angles are read as 16-bit values divided by 256, and results above 127 are wrapped to negative.
' The background number is stored when the box loses focus, and ValueChanged also stores it when
' it differs from the saved value.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "Formation Management"
    Public Sub DataGrids_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FormationData.CellEndEdit, SCamera.CellEndEdit
        ' If no radio button is checked, form keeps its default of 0.
        Dim form As Byte
        If FormationButton1.Checked = True Then form = 0
        If FormationButton2.Checked = True Then form = 1
        If FormationButton3.Checked = True Then form = 2
        If FormationButton4.Checked = True Then form = 3
        If sender Is SCamera Then
            ' The camera grid is stored flat with six values per row. For example, row 1, column 2
            ' goes to index 8.
            Form1.setup2data(form, e.RowIndex * 6 + e.ColumnIndex) = Convert.ToUInt16(sender.item(e.ColumnIndex, e.RowIndex).value, 16)
            Form1.new_formations(1, form, e.RowIndex * 6 + e.ColumnIndex, 0)
        ElseIf sender Is FormationData Then
            If e.ColumnIndex < 6 Then
                Form1.formationdata(form, e.RowIndex, e.ColumnIndex) = Convert.ToUInt16(sender.item(e.ColumnIndex, e.RowIndex).value, 16)
            Else
                ' Columns from 6 onward hold 32-bit hex values split across two 16-bit slots: the
                ' low word goes to column+1 and the high word to column. For example, "00012345"
                ' stores 2345 hex and 0001.
                Form1.formationdata(form, e.RowIndex, e.ColumnIndex + 1) = CUShort(Convert.ToUInt32(sender.item(e.ColumnIndex, e.RowIndex).value, 16) And 65535UL)
                Form1.formationdata(form, e.RowIndex, e.ColumnIndex) = CUShort(Convert.ToUInt32(sender.item(e.ColumnIndex, e.RowIndex).value, 16) >> 16)
            End If
            Form1.new_formations(2, form, e.ColumnIndex, e.RowIndex)
        End If
        ' Marks the data as modified in Form1.
        Form1.Changed.Checked = True
    End Sub

    Private Sub RenderButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click, Button3.Click, Button2.Click
        Dim x1, z1, y1 As Single
        Dim c As Byte
        ' The clicked button's AccessibleDescription holds the SCamera row number to render, and
        ' the grid keeps it too.
        SCamera.AccessibleDescription = sender.accessibledescription

        Form4.battletype = BattleType.SelectedIndex
        'positions
        x1 = Convert.ToUInt16(SCamera.Item(0, CInt(sender.accessibledescription)).Value, 16) / 256
        ' Wraps into the range -128 to 127. For example, "FF80" is 65408, /256 gives 255.5, and
        ' the result is -0.5.
        If x1 > 127 Then
            x1 = x1 - 256
        End If
        z1 = Convert.ToUInt16(SCamera.Item(1, CInt(sender.accessibledescription)).Value, 16) / 256
        If z1 > 127 Then
            z1 = z1 - 256
        End If
        y1 = Convert.ToUInt16(SCamera.Item(2, CInt(sender.accessibledescription)).Value, 16) / 256
        If y1 > 127 Then
            y1 = y1 - 256
        End If
        ' The second coordinate is negated before it is passed on, and the same happens for the
        ' angles below.
        Form4.point_camera(x1, -z1, y1)

        'angles
        x1 = Convert.ToUInt16(SCamera.Item(3, CInt(sender.accessibledescription)).Value, 16) / 256
        If x1 > 127 Then
            x1 = x1 - 256
        End If
        z1 = Convert.ToUInt16(SCamera.Item(4, CInt(sender.accessibledescription)).Value, 16) / 256
        If z1 > 127 Then
            z1 = z1 - 256
        End If
        y1 = Convert.ToUInt16(SCamera.Item(5, CInt(sender.accessibledescription)).Value, 16) / 256
        If y1 > 127 Then
            y1 = y1 - 256
        End If
        Form4.angle_camera(x1, -z1, y1)

        ' Six enemy slots with three coordinates each. Empty slots are filled with -200 rather
        ' than left at zero.
        Dim from_start_positions(5, 2) As Single
        c = 0
        For b As Byte = 0 To 5
            ' "FFFF" in the first column marks an unused enemy row.
            If FormationData.Item(0, b).Value <> "FFFF" Then
                from_start_positions(b, 0) = Convert.ToUInt16(FormationData.Item(1, b).Value, 16) / 256
                If from_start_positions(b, 0) > 127 Then from_start_positions(b, 0) -= 256
                from_start_positions(b, 1) = Convert.ToUInt16(FormationData.Item(2, b).Value, 16) / 256
                If from_start_positions(b, 1) > 127 Then from_start_positions(b, 1) -= 256
                from_start_positions(b, 2) = Convert.ToUInt16(FormationData.Item(3, b).Value, 16) / 256
                If from_start_positions(b, 2) > 127 Then from_start_positions(b, 2) -= 256
                c += 1
            Else
                from_start_positions(b, 0) = -200
                from_start_positions(b, 1) = -200
                from_start_positions(b, 2) = -200
            End If
        Next
        ' c counts only the filled rows, but the whole six-row array, placeholders included, is
        ' passed.
        If c > 0 Then
            Form4.set_first_enemies(c, from_start_positions)
        End If
        Form4.Show()
    End Sub
#End Region

    Private Sub BackGround_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGround.Leave
        ' The Tag of the fourth tab page picks which setup1data row the background belongs to.
        Form1.setup1data(Convert.ToByte(TabControl1.TabPages(3).Tag), 0) = Convert.ToUInt16(BackGround.Value)
        Form1.new_formations(0, Convert.ToByte(TabControl1.TabPages(3).Tag), 0, 0)
    End Sub

    Private Sub BackGround_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGround.ValueChanged
        Dim M, L As Byte
        Dim x As String
        ' Under Mono the arrows do not focus the box, so Leave would not store their value.
        If BackGround.Value <> Form1.setup1data(Convert.ToByte(TabControl1.TabPages(3).Tag), 0) Then BackGround_Leave(sender, e)
        ' Values from 0 to 305 give a code. 305 gives floor(311/26) = 11, so M = 90, 'Z', the
        ' highest letter reached.
        If BackGround.Value < 306 Then
            ' For example, 0 gives M = 79 ('O') and L = 71 ('G'), so "OGDA". 20 gives 26, so M =
            ' 80 and L = 65, which is "PADA".
            M = 65 + Math.Floor((BackGround.Value + 6) / 26) + 14
            L = 65 + ((BackGround.Value + 6) Mod 26)
            x = Chr(M) & Chr(L) & "DA"
            ' Shows the list entry when one exists for this index; otherwise the label turns red
            ' and reads "Nothing".
            If BackGround.Value < BackGroundList.Items.Count Then
                Label24.ForeColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.ControlText)
                Label24.Text = x & " : " & BackGroundList.Items(BackGround.Value)
            Else
                Label24.ForeColor = System.Drawing.Color.Red
                Label24.Text = x & " : " & "Nothing"
            End If
        Else
            Label24.ForeColor = System.Drawing.Color.Red
            Label24.Text = "Out of Range"
        End If
    End Sub
End Class
