' Event handlers for Form3's editing tools: committing text-item edits, moving, selecting and
' resetting icon overlays, switching the thumbnail list between icons and photos from a folder,
' and setting crop and paper sizes. Text items and icons live in the two-dimensional string arrays
' strMoji and strIcon, indexed as (field, item); moji_Hen_No and Icon_Hen_No name the item being
' edited. Handlers write edited values into these arrays and then call s_Gazou or invalidate
' PictureBox1 to redraw. Button89 loads an icon into the edit controls and clears the nudge
' offsets Icon_Henido_x/y; the arrow buttons then add to those offsets, and Button54 subtracts
' them to undo the moves.
Imports System.IO
Imports System.Drawing

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the edited text, size, colours, angle and field 14 back into the current strMoji
    ''' item, then redraws.
    ''' </summary>
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        Dim kage_Data As String()
        Dim set_kage_Data As String()
        Dim fuchi_Data As String()
        ' Ignored while p_Drag is set, so the item is not rewritten in the middle of a drag.
        If p_Drag = True Then Exit Sub

        strMoji(0, moji_Hen_No) = moji_Hen_moji

        TextBox1.Text = ""

        strMoji(4, moji_Hen_No) = CStr(moji_Hen_size)
        NumericUpDown17.Value = moji_Hen_size

        ' Colours are stored as "A/R/G/B" decimal text; opaque red becomes "255/255/0/0".
        strMoji(8, moji_Hen_No) = Label41.BackColor.A & "/" & Label41.BackColor.R & "/" & Label41.BackColor.G & "/" & Label41.BackColor.B

        ' With CheckBox37 on, every item whose field 7 equals moji_Hen_setNO gets the same colour,
        ' including the current item.
        If CheckBox37.Checked = True Then
            For i = 0 To UBound(strMoji, 2)
                If strMoji(7, i) = moji_Hen_setNO Then
                    strMoji(8, i) = Label41.BackColor.A & "/" & Label41.BackColor.R & "/" & Label41.BackColor.G & "/" & Label41.BackColor.B
                End If
            Next
        End If

        ' Field 10 holds at least eight slash-separated values; only the first four (the colour)
        ' are replaced, and values 4 to 7 are carried over unchanged.
        kage_Data = strMoji(10, moji_Hen_No).Split("/")
        strMoji(10, moji_Hen_No) = Label134.BackColor.A & "/" & Label134.BackColor.R & "/" & Label134.BackColor.G & "/" & Label134.BackColor.B & "/" & kage_Data(4) & "/" & kage_Data(5) & "/" & kage_Data(6) & "/" & kage_Data(7)

        If CheckBox37.Checked = True Then
            For i = 0 To UBound(strMoji, 2)
                If strMoji(7, i) = moji_Hen_setNO Then
                    set_kage_Data = strMoji(10, i).Split("/")
                    strMoji(10, i) = Label134.BackColor.A & "/" & Label134.BackColor.R & "/" & Label134.BackColor.G & "/" & Label134.BackColor.B & "/" & set_kage_Data(4) & "/" & set_kage_Data(5) & "/" & set_kage_Data(6) & "/" & set_kage_Data(7)
                End If
            Next
        End If
        ' Field 9 works the same way with six values: four colour parts replaced, the last two
        ' kept.
        fuchi_Data = strMoji(9, moji_Hen_No).Split("/")
        strMoji(9, moji_Hen_No) = Label159.BackColor.A & "/" & Label159.BackColor.R & "/" & Label159.BackColor.G & "/" & Label159.BackColor.B & "/" & fuchi_Data(4) & "/" & fuchi_Data(5)

        If CheckBox37.Checked = True Then
            For i = 0 To UBound(strMoji, 2)
                If strMoji(7, i) = moji_Hen_setNO Then
                    fuchi_Data = strMoji(9, i).Split("/")
                    strMoji(9, i) = Label159.BackColor.A & "/" & Label159.BackColor.R & "/" & Label159.BackColor.G & "/" & Label159.BackColor.B & "/" & fuchi_Data(4) & "/" & fuchi_Data(5)
                End If
            Next
        End If


        ' After saving, these three inputs return to 0 and their colour labels to opaque white.
        NumericUpDown16.Value = 0
        Label43.BackColor = Color.FromArgb(255, 255, 255, 255)
        NumericUpDown38.Value = 0
        Label133.BackColor = Color.FromArgb(255, 255, 255, 255)
        NumericUpDown3.Value = 0
        Label158.BackColor = Color.FromArgb(255, 255, 255, 255)

        strMoji(13, moji_Hen_No) = CStr(moji_Hen_kakudo)
        ' The stored angle is shown negated; an angle of 30 appears as -30 in NumericUpDown19.
        NumericUpDown19.Value = -moji_Hen_kakudo

        Dim tmpArray() As String

        tmpArray = strMoji(14, moji_Hen_No).Split("/")
        ' If field 14 has no "/" (fewer than two parts), the field-14 update is skipped, but the
        ' redraw still runs.
        If UBound(tmpArray) < 1 Then GoTo TEIGI1
        strMoji(14, moji_Hen_No) = tmpArray(0) & "/" & Val(Label60.Text)
        Label112.Text = Label60.Text

        If CheckBox37.Checked = True Then
            Dim tmpArray2() As String
            For i = 0 To UBound(strMoji, 2)
                ' The current item is excluded here because it was already written above.
                If strMoji(7, i) = moji_Hen_setNO AndAlso i <> moji_Hen_No Then
                    tmpArray2 = strMoji(14, i).Split("/")
                    strMoji(14, i) = tmpArray2(0) & "/" & Label60.Text
                End If
            Next
        End If
TEIGI1:
        Call s_Gazou()

    End Sub

    ''' <summary>
    ''' Leaves icon editing: clears the edit flag, resets the index to 0, hides Panel7, and
    ''' refreshes the preview if it is open.
    ''' </summary>
    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        Icon_hennshu_FL = False
        Icon_Hen_No = 0
        Panel7.Visible = False
        Panel7.Enabled = False
        Me.Cursor = Cursors.Default
        ' Label85 holds the preview index passed to s_preview.
        If Panel17.Visible = True Then Call s_preview(CInt(Label85.Text), True)
    End Sub

    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click

        ' Switches field 12 between "文字下" and "文字上". Any other label value changes nothing, but
        ' the image is still redrawn.
        If Label95.Text = "文字下" Then
            strIcon(12, Icon_Hen_No) = "文字上"
            Label95.Text = "文字上"
        ElseIf Label95.Text = "文字上" Then
            strIcon(12, Icon_Hen_No) = "文字下"
            Label95.Text = "文字下"
        End If

        Call s_Gazou()


    End Sub


    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click

        ' Each arrow button moves the icon by the step in NumericUpDown10. It updates the display
        ' label, the stored coordinate (field 2 for y, field 1 for x) and the running offset in
        ' the same way.
        Label30.Text = CInt(Val(Label30.Text)) - NumericUpDown10.Value
        strIcon(2, Icon_Hen_No) = CStr(CInt(Val(strIcon(2, Icon_Hen_No))) - NumericUpDown10.Value)
        ' Icon_Henido_y collects the net move since selection so Button54 can undo it.
        Icon_Henido_y = Icon_Henido_y - NumericUpDown10.Value

        Call s_Gazou()

    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click

        Label30.Text = CInt(Val(Label30.Text)) + NumericUpDown10.Value

        strIcon(2, Icon_Hen_No) = CStr(CInt(Val(strIcon(2, Icon_Hen_No))) + NumericUpDown10.Value)
        Icon_Henido_y = Icon_Henido_y + NumericUpDown10.Value

        Call s_Gazou()

    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        Label24.Text = CInt(Val(Label24.Text)) - NumericUpDown10.Value
        strIcon(1, Icon_Hen_No) = CStr(CInt(Val(strIcon(1, Icon_Hen_No))) - NumericUpDown10.Value)
        Icon_Henido_x = Icon_Henido_x - NumericUpDown10.Value
        Call s_Gazou()
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click

        Label24.Text = CInt(Val(Label24.Text)) + NumericUpDown10.Value
        strIcon(1, Icon_Hen_No) = CStr(CInt(Val(strIcon(1, Icon_Hen_No))) + NumericUpDown10.Value)
        Icon_Henido_x = Icon_Henido_x + NumericUpDown10.Value
        Call s_Gazou()

    End Sub

    ''' <summary>
    ''' Restores the selected icon: fields 10 and 12 return to the values Button89 copied into
    ''' Label57 and Label94, and the accumulated nudges are subtracted. For example, an icon at
    ''' x=100 moved right twice by 5 shows 110 with Icon_Henido_x=10; this sets x back to 100.
    ''' </summary>
    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click

        strIcon(10, Icon_Hen_No) = Label57.Text
        NumericUpDown37.Value = CInt(Label57.Text)

        ' Fields 3 and 4 (the working width and height) are copied into fields 8 and 9, the size
        ' used by hit tests and loaded at selection.
        strIcon(8, Icon_Hen_No) = strIcon(3, Icon_Hen_No)
        strIcon(9, Icon_Hen_No) = strIcon(4, Icon_Hen_No)
        NumericUpDown35.Value = CInt(strIcon(3, Icon_Hen_No))
        NumericUpDown36.Value = CInt(strIcon(4, Icon_Hen_No))

        strIcon(1, Icon_Hen_No) = CStr(CDbl(Label24.Text) - Icon_Henido_x)
        strIcon(2, Icon_Hen_No) = CStr(CDbl(Label30.Text) - Icon_Henido_y)
        Label24.Text = CInt(Label24.Text) - Icon_Henido_x
        Label30.Text = CInt(Label30.Text) - Icon_Henido_y

        strIcon(12, Icon_Hen_No) = Label94.Text
        Label95.Text = Label94.Text

        Icon_Henido_x = 0
        Icon_Henido_y = 0

        Call s_Gazou()

    End Sub

    ''' <summary>
    ''' Selects the next icon, by lower index, under the point icon_sentaku_x/y. It searches
    ''' downward from the index just below the current icon, then wraps around from the last index.
    ''' </summary>
    Private Sub Button89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button89.Click
        Dim i As Integer
        Dim s As Integer
        Dim selectIconFL As Boolean

        ' At index 0 nothing happens, so the wrap-around search runs only when starting from a
        ' higher index.
        If Icon_Hen_No - 1 < 0 Then Exit Sub

        selectIconFL = False
        s = Icon_Hen_No - 1
        For i = s To 0 Step -1
            If strIcon(11, i) = "True" Then
                ' Only items with field 5 equal to "0" can be hit. When field 11 is "True", the
                ' box extends left of x (x-width < px < x); otherwise it extends right. The
                ' comparisons are strict, so a point exactly on an edge misses.
                If CInt(strIcon(1, i)) > icon_sentaku_x AndAlso CInt(strIcon(1, i)) - CInt(strIcon(8, i)) < icon_sentaku_x AndAlso CInt(strIcon(2, i)) < icon_sentaku_y AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > icon_sentaku_y AndAlso strIcon(5, i) = "0" Then selectIconFL = True
            Else
                If CInt(strIcon(1, i)) < icon_sentaku_x AndAlso CInt(strIcon(1, i)) + CInt(strIcon(8, i)) > icon_sentaku_x AndAlso CInt(strIcon(2, i)) < icon_sentaku_y AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > icon_sentaku_y AndAlso strIcon(5, i) = "0" Then selectIconFL = True
            End If

            If selectIconFL = True Then GoTo Once2
        Next

        ' The second pass covers every index, including the current one, which is re-selected if
        ' no other icon is hit.
        s = UBound(strIcon, 2)

        For i = s To 0 Step -1
            If strIcon(11, i) = "True" Then
                If CInt(strIcon(1, i)) > icon_sentaku_x AndAlso CInt(strIcon(1, i)) - CInt(strIcon(8, i)) < icon_sentaku_x AndAlso CInt(strIcon(2, i)) < icon_sentaku_y AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > icon_sentaku_y AndAlso strIcon(5, i) = "0" Then selectIconFL = True
            Else
                If CInt(strIcon(1, i)) < icon_sentaku_x AndAlso CInt(strIcon(1, i)) + CInt(strIcon(8, i)) > icon_sentaku_x AndAlso CInt(strIcon(2, i)) < icon_sentaku_y AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > icon_sentaku_y AndAlso strIcon(5, i) = "0" Then selectIconFL = True
            End If
            If selectIconFL = True Then GoTo Once2
        Next

        Exit Sub
Once2:
        ' After the GoTo, i still holds the index of the hit item.
        Icon_Hen_No = i
        Label78.Text = i

        Label57.Text = strIcon(10, i)
        NumericUpDown37.Value = strIcon(10, i)

        Label94.Text = strIcon(12, i)
        Label95.Text = strIcon(12, i)

        ' f3_startFL is cleared while the size inputs are loaded, so their change handlers,
        ' guarded on this flag, do not react to values set in code.
        f3_startFL = False

        NumericUpDown35.Value = strIcon(8, i)
        NumericUpDown36.Value = strIcon(9, i)

        f3_startFL = True

        Label24.Text = strIcon(1, i)
        Label30.Text = strIcon(2, i)
        ' Working size fields 3 and 4 start as copies of the stored size in fields 8 and 9.
        strIcon(3, i) = strIcon(8, i) 'Img_width
        strIcon(4, i) = strIcon(9, i) 'Img_height

        Icon_Henido_x = 0
        Icon_Henido_y = 0

        ' Dir returns the file name of the icon image path when that file exists; otherwise it
        ' returns an empty string.
        Label90.Text = Dir(strIcon(0, i))
        PictureBox1.Invalidate()

    End Sub

    Private Sub Button90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button90.Click
        ' Clearing d_Path makes the next switch to photo mode ask for a folder again.
        d_Path = ""

    End Sub

    Private Sub CheckBox34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox34.CheckedChanged
        Dim od As DialogResult
        Dim parentDir As DirectoryInfo

        ' Checked means photo mode: buttons 25 and 26 are hidden and the progress bar is shown
        ' while thumbnails are built.
        If CheckBox34.Checked = True Then
            CheckBox34.BackColor = Color.Fuchsia
            CheckBox34.Text = "写真の表示中"
            Button25.Visible = False
            Button26.Visible = False
            ProgressBar1.Visible = True
            Label63.Visible = True

            If d_Path = "" Then

                OpenFileDialog1.InitialDirectory = My.Settings.OpenFile
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "画像ファイル|*.jpg;*.png;*.gif;*tif;*.bmp"
                OpenFileDialog1.Multiselect = False
                OpenFileDialog1.FileName = ""
                ' The photo folder is the parent directory of the file picked. It is saved to
                ' My.Settings.OpenFile and becomes the dialog's starting folder next time.
                od = OpenFileDialog1.ShowDialog()

                If od = Windows.Forms.DialogResult.OK Then
                    parentDir = System.IO.Directory.GetParent(OpenFileDialog1.FileName)
                    d_Path = parentDir.FullName
                    My.Settings.OpenFile = d_Path
                    Button90.Visible = True
                Else
                    MessageBox.Show("写真のフォルダを選択してください")
                    ' Unchecking here raises this handler again with Checked False, which returns
                    ' the list to icon mode.
                    CheckBox34.Checked = False
                    Exit Sub
                End If
            End If

            ' Both modes set sumX to 999 before s_sumnaliMake rebuilds the thumbnails; the string
            ' argument selects photos ("true") or icons ("False").
            sumX = 999
            Call s_sumnaliMake("true")
        Else
            CheckBox34.BackColor = Color.RoyalBlue
            CheckBox34.Text = "Icon表示中"
            Button25.Visible = True
            Button26.Visible = True
            sumX = 999

            Call s_sumnaliMake("False")

        End If

    End Sub

    Private Sub NumericUpDown22_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown22.ValueChanged
        If f3_startFL = False Then Exit Sub
        ' The crop size in pixels is shown in cm at 96 pixels per inch (2.54/96 cm per pixel); 378
        ' × 560 shows "10x14.8 cm". Skipped while f3_startFL is False.
        Label65.Text = CStr(Math.Round(2.54 / 96 * NumericUpDown22.Value, 1)) & "x" & CStr(Math.Round(2.54 / 96 * NumericUpDown23.Value, 1)) & " cm"

        ' With CheckBox62 on, the other size follows. Its own handler then recomputes the label
        ' with both new values; ValueChanged does not fire again for an unchanged value, so the
        ' two handlers do not loop.
        If CheckBox62.Checked = True Then
            NumericUpDown23.Value = NumericUpDown22.Value
        End If

        ' The width is saved to settings on every change.
        My.Settings.kiritori_w = NumericUpDown22.Value
    End Sub

    Private Sub NumericUpDown23_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown23.ValueChanged
        If f3_startFL = False Then Exit Sub
        Label65.Text = CStr(Math.Round(2.54 / 96 * NumericUpDown22.Value, 1)) & "x" & CStr(Math.Round(2.54 / 96 * NumericUpDown23.Value, 1)) & " cm"

        If CheckBox62.Checked = True Then
            NumericUpDown22.Value = NumericUpDown23.Value
        End If

        My.Settings.kiritori_h = NumericUpDown23.Value

    End Sub

    Private Sub CheckBox62_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox62.CheckedChanged
        If CheckBox62.Checked = True Then NumericUpDown23.Value = NumericUpDown22.Value
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Panel14.Enabled = True
        Panel14.Visible = True
        Panel14.Top = 30
        Panel14.Left = 0

        Label69.Text = CStr(PictureBox1.Width)
        Label70.Text = CStr(PictureBox1.Height)
        ' 0.26458333 is 25.4/96 mm per pixel at 96 dpi; a 1122-pixel-wide picture box shows 297
        ' mm.
        Label75.Text = CStr(Math.Round(0.26458333333333334 * PictureBox1.Width, 0)) & "x" & CStr(Math.Round(0.26458333333333334 * PictureBox1.Height, 0)) & " mm"

        ListView2.Items.Clear()
        ' Each paper size carries width and height in pixels, at 96 dpi and rounded: 148 mm → 560,
        ' 100 mm → 378, 210 mm → 794, 297 mm → 1122.
        ListView2.Items.Add("ハガキ 横（横148×縦100 mm)")
        ListView2.Items(0).SubItems.Add(560)
        ListView2.Items(0).SubItems.Add(378)
        ListView2.Items.Add("ハガキ 縦（横100×縦148 mm)")
        ListView2.Items(1).SubItems.Add(378)
        ListView2.Items(1).SubItems.Add(560)
        ListView2.Items.Add("Ａ５ サイズ横（横210×縦148 mm)")
        ListView2.Items(2).SubItems.Add(794)
        ListView2.Items(2).SubItems.Add(560)
        ListView2.Items.Add("Ａ５ サイズ縦（横148×縦210 mm)")
        ListView2.Items(3).SubItems.Add(560)
        ListView2.Items(3).SubItems.Add(794)
        ListView2.Items.Add("Ａ４ サイズ横（横297×縦210 mm)")
        ListView2.Items(4).SubItems.Add(1122)
        ListView2.Items(4).SubItems.Add(794)
        ListView2.Items.Add("Ａ４ サイズ縦（横210×縦297 mm)")
        ListView2.Items(5).SubItems.Add(794)
        ListView2.Items(5).SubItems.Add(1122)

    End Sub
End Class
