' Event handlers of Form3 that pick colours and alpha values, set text sizes and angles, switch
' text-entry modes, and import or delete image files in the gazou folder under Form1.myPath. Most
' handlers write shared form fields, such as colour components, the *_tomei alpha values,
' fuchi_size, kage_size and sentence_In, and then call PictureBox1.Invalidate so the preview
' repaints from those fields. Several handlers return at once while f3_startFL is False, and some
' also save their value to My.Settings. Many handlers set Checked on other controls, which runs
' those controls' CheckedChanged handlers within the same click, so the order of these assignments
' matters.
Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lets the user pick the Hen_iro colour. On OK it writes R, G and B into column 8 of
    ''' color_Data (rows 0, 1, 2) and into color_R3/G3/B3, and it sets color_ChangeFL. On Cancel
    ''' nothing changes, including color_ChangeFL.
    ''' </summary>
    Private Sub Color_Set_Heniro()

        ColorDialog1.FullOpen = True
        ColorDialog1.AnyColor = True
        ' The dialog starts with a single custom colour slot filled.
        ColorDialog1.CustomColors = New Integer() {&HD7FF}

        Dim result As DialogResult 'ダイヤログの戻り値

        result = ColorDialog1.ShowDialog()

        If result = DialogResult.Cancel Then 'キャンセルの場合
            Exit Sub
        End If

        color_Data(0, 8) = ColorDialog1.Color.R
        color_Data(1, 8) = ColorDialog1.Color.G
        color_Data(2, 8) = ColorDialog1.Color.B
        color_R3 = ColorDialog1.Color.R
        color_G3 = ColorDialog1.Color.G
        color_B3 = ColorDialog1.Color.B
        ' The preview uses Hen_iro_to as alpha, the same value ComboBox5_SelectedIndexChanged
        ' computes, so Label84 shows both the colour and its transparency.
        Label84.BackColor = Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3)

        color_ChangeFL = True

    End Sub

    ''' <summary>
    ''' Sets back_R/G/B from the dialog and redraws through s_Gazou. The blanking menu below takes
    ''' the same path with fixed white.
    ''' </summary>
    Private Sub Color_Set_back()

        Dim result As DialogResult 'ダイヤログの戻り値

        result = ColorDialog1.ShowDialog()

        If result = DialogResult.Cancel Then 'キャンセルの場合
            Exit Sub
        End If

        back_R = ColorDialog1.Color.R
        back_G = ColorDialog1.Color.G
        back_B = ColorDialog1.Color.B
        s_Gazou()
    End Sub
    Private Sub 白紙の色変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 白紙の色変更ToolStripMenuItem.Click
        Color_Set_back()
    End Sub
    ''' <summary>
    ''' In RadioButton1 through RadioButton6, RadioButton27 or RadioButton28 being checked turns the
    ''' click into writing the button's 1-based number (1 to 6) into NumericUpDown20 or
    ''' NumericUpDown29. Only when neither is checked does the click apply colour slot number minus
    ''' one through color_Change, so RadioButton1 maps to 0.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 1 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 1 : Exit Sub
        End If
        ' Label19_TextChanged saves to My.Settings.moji_iro only while newiRoFL is False, so the
        ' flag is cleared before color_Change runs.
        newiRoFL = False
        color_Change(0)
    End Sub
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 2 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 2 : Exit Sub
        End If
        newiRoFL = False
        color_Change(1)
    End Sub
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 3 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 3 : Exit Sub
        End If
        newiRoFL = False
        color_Change(2)
    End Sub
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 4 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 4 : Exit Sub
        End If
        newiRoFL = False
        color_Change(3)
    End Sub
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 5 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 5 : Exit Sub
        End If
        newiRoFL = False
        color_Change(4)
    End Sub
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        If RadioButton27.Checked Then
            NumericUpDown20.Value = 6 : Exit Sub
        ElseIf RadioButton28.Checked Then
            NumericUpDown29.Value = 6 : Exit Sub
        End If
        newiRoFL = False
        color_Change(5)
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Imports one image into Form1.myPath\gazou. It remembers the chosen folder in
    ''' My.Settings.open_D, checks the file, asks before overwriting a file of the same name, warns
    ''' when the file is large, and copies it. It then calls s_sumnaliMake("False"). Any exception
    ''' along the way ends in the Catch message that ends in "2".
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

        Dim result As DialogResult
        Dim FileName_in_FL As Boolean
        Dim fName As String
        Dim sReaderN As StreamReader = Nothing

        Try
            ' An empty saved folder falls back to the desktop as the starting directory.
            If My.Settings.open_D = "" Then
                OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            Else
                OpenFileDialog1.InitialDirectory = My.Settings.open_D
            End If

            OpenFileDialog1.Filter = "画像ファイル|*.jpeg;*.jpg;*.bmp;*.gif;*.png"

            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.FileName = ""

            result = OpenFileDialog1.ShowDialog()

            ' ファイル選択
            If result = Windows.Forms.DialogResult.OK Then
                My.Settings.open_D = System.IO.Directory.GetParent(OpenFileDialog1.FileName).ToString
                ' When F_IsImage returns False the import stops with a message. Otherwise,
                ' constructing the Bitmap makes the file be decoded, and a failure throws into the
                ' Catch.
                If F_IsImage(OpenFileDialog1.FileName) Then
                    Dim bmp As New Bitmap(OpenFileDialog1.FileName)
                    bmp.Dispose()
                Else
                    MessageBox.Show("呼び込みできません。適用範囲外のファイルです。 ")
                    Exit Sub
                End If


                fName = OpenFileDialog1.FileName


                sReaderN = Nothing
                ' The reader is opened and closed straight away, so a file that cannot be opened
                ' for reading throws here, before anything is copied.
                sReaderN = New StreamReader(fName, Encoding.GetEncoding("shift_jis")) '←引数としてエンコードを指定する
                If Not sReaderN Is Nothing Then
                    sReaderN.Close()                                        'ファイルクローズ
                    sReaderN.Dispose()                                  'ファイルのリソースを解放
                End If

                ' Only the file name (SafeFileName) is used for the target, so files with the same
                ' name from different folders land on the same path in gazou.
                FileName_in_FL = File.Exists(Form1.myPath & "\gazou\" & OpenFileDialog1.SafeFileName)
                If FileName_in_FL = True Then
                    result = MessageBox.Show("同じファイル名があります。ファイルが書き換えられますがよろしいですか？", "注意", MessageBoxButtons.OKCancel)
                    If result = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If


                Dim fileInfo As New IO.FileInfo(fName)

                ' Length / 1024 is a floating division, so 512,000 bytes gives 500 KB and shows
                ' the warning. The warning does not stop the copy.
                If fileInfo.Length / 1024 > 400 Then
                    MessageBox.Show("ファイルの容量が大きいです。【容量】 " & CInt(fileInfo.Length / 1024) & "(KB)" & vbCrLf & "　ファイル容量は出来るだけ小さくしてください。")
                End If

                ' The last argument True overwrites an existing target. The user has already
                ' confirmed this above when the name existed.
                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Form1.myPath & "\gazou\" & OpenFileDialog1.SafeFileName, True)
                MessageBox.Show("ファイルをインポートしました。" & vbCrLf & Form1.myPath & "\gazou\" & OpenFileDialog1.SafeFileName)
            Else
                Exit Sub
            End If
            s_sumnaliMake("False")
        Catch ex As Exception
            MessageBox.Show("呼び込みできません。適用範囲外のファイルです。2")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the image file of the selected thumbnail. sumX = 999 or icon_onFL False means
    ''' nothing is selected. After a successful delete both are reset to that state, and the
    ''' thumbnails are rebuilt through s_sumnaliMake.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        If icon_onFL = False Or sumX = 999 Then
            MessageBox.Show("削除するｱｲｺﾝを選択してください。") : Exit Sub
        End If

        ' Dir on the stored path returns just the file name for the prompt. The result is held in
        ' a Long and compared with DialogResult.No.
        Dim result As Long = MessageBox.Show(Dir(mySamunaile(0, sumX)) & " の画像を削除しますがよろしいでしょうか？", " 削除", MessageBoxButtons.YesNo)
        If result = DialogResult.No Then Exit Sub

        ' Scans row 0 of every column of strIcon. If any entry equals the selected path, the image
        ' is in use and deletion is refused.
        For i = 0 To UBound(strIcon, 2)
            If mySamunaile(0, sumX) = strIcon(0, i) Then
                MessageBox.Show("現在、作業表示中の画像のため削除できません") : Exit Sub
            End If
        Next

        Dim ret As Boolean = System.IO.File.Exists(mySamunaile(0, sumX))
        ' A path that no longer exists leaves quietly, without a message and without clearing the
        ' selection.
        If ret = False Then
            Exit Sub
        End If


        System.IO.File.Delete(mySamunaile(0, sumX))
        sumX = 999
        icon_onFL = False

        s_sumnaliMake("False")

    End Sub
    ''' <summary>
    ''' CheckBox11 (labelled 縁文字) toggles its look. When turned on, it refreshes Label21 with
    ''' fuchi_tomei as alpha over color_R2/G2/B2 and brings TabPage11 forward.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        If CheckBox11.Checked Then
            CheckBox11.BackColor = Color.HotPink
            CheckBox11.Text = "縁文字ON"
            Label21.BackColor = Color.FromArgb(fuchi_tomei, color_R2, color_G2, color_B2)
            PictureBox1.Invalidate()
            TabControl3.SelectedTab = TabPage11
        Else
            CheckBox11.BackColor = Color.DarkMagenta
            CheckBox11.Text = "縁文字OFF"
            PictureBox1.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Turning CheckBox18 (labelled 鏡文字) on clears CheckBox10 and CheckBox11, which runs their
    ''' handlers and turns those modes off. Turning it off does not restore them.
    ''' </summary>
    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        If CheckBox18.Checked Then
            CheckBox18.BackColor = Color.HotPink
            CheckBox18.Text = "鏡文字ON"
            CheckBox10.Checked = False
            CheckBox11.Checked = False
        Else
            CheckBox18.BackColor = Color.Navy
            CheckBox18.Text = "鏡文字OFF"
        End If
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' CheckBox3 (labelled スポイト) shows Panel8 at (5, 290) with a cross cursor. It copies the
    ''' current BackColor of RadioButton1–6 and of Label21, Label16 and Label50 onto the panel's
    ''' buttons and labels before calling s_parett2.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            CheckBox3.BackColor = Color.HotPink
            CheckBox3.Text = "スポイトON"
            Panel8.Enabled = True
            Panel8.Visible = True
            Panel8.Location = New Point(5, 290)
            Cursor = Cursors.Cross
            Button81.BackColor = RadioButton1.BackColor
            Button79.BackColor = RadioButton2.BackColor
            Button91.BackColor = RadioButton3.BackColor
            Button92.BackColor = RadioButton4.BackColor
            Button93.BackColor = RadioButton5.BackColor
            Button94.BackColor = RadioButton6.BackColor
            Label109.BackColor = Label21.BackColor
            Label110.BackColor = Label16.BackColor
            Label160.BackColor = Label50.BackColor

            s_parett2()
        Else
            CheckBox3.BackColor = Color.Purple
            CheckBox3.Text = "スポイトOFF"
            Panel8.Visible = False
            Panel8.Enabled = False
            Cursor = Cursors.Default
        End If
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' This mirrors CheckBox11, using kage_tomei with color_R1/G1/B1 on Label16 and TabPage10.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked Then
            CheckBox10.BackColor = Color.HotPink
            CheckBox10.Text = "影文字ON"
            Label16.BackColor = Color.FromArgb(kage_tomei, color_R1, color_G1, color_B1)
            PictureBox1.Invalidate()
            TabControl3.SelectedTab = TabPage10
        Else
            CheckBox10.BackColor = Color.Indigo
            CheckBox10.Text = "影文字OFF"
            PictureBox1.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' RadioButton10 and RadioButton9 only repaint and show or hide CheckBox56, so CheckBox56 is
    ''' visible exactly when RadioButton10 was the last of the two to change.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        PictureBox1.Invalidate()

        CheckBox56.Visible = True
    End Sub
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        PictureBox1.Invalidate()

        CheckBox56.Visible = False
    End Sub
    ''' <summary>
    ''' The preset buttons set TrackBar2 to 0, 90, 180, 270 or 360, which shows as -180, -90, 0, 90
    ''' or 180 in Label3.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        TrackBar2.Value = 0
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        ' A step that would leave 0..360 is refused rather than clamped. At Value 1, subtracting 2
        ' gives -1, so nothing happens.
        If TrackBar2.Value - 2 < 0 Then Exit Sub
        TrackBar2.Value -= 2
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If TrackBar2.Value + 2 > 360 Then Exit Sub
        TrackBar2.Value += 2
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        TrackBar2.Value = 90
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        TrackBar2.Value = 180
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        TrackBar2.Value = 270
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TrackBar2.Value = 360
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        ' As with the buttons, the label shows Value - 180, so Value 270 shows 90.
        Label3.Text = TrackBar2.Value - 180
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Blanking is refused once cutOn is True.
    ''' </summary>
    Private Sub 白紙化ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 白紙化ToolStripMenuItem.Click
        If cutOn = True Then
            MessageBox.Show("切取り作業した場合は本デザイン機能は使えません。「やり直し」ボタンでリセットするか、本フォームを閉じて再度実施ください。")
            Exit Sub
        End If


        Dim result As Long = MessageBox.Show("ベース画像を白紙化します。", "注意", MessageBoxButtons.YesNo)
        ' Blanking sets the base colour to white.
        If result = DialogResult.Yes Then
            back_R = 255
            back_G = 255
            back_B = 255

            s_Gazou()
        End If

    End Sub
    ''' <summary>
    ''' fuchi_size is a percentage of the text size in ComboBox3. Text size 40 at 10% gives 4.0. The
    ''' percentage is saved as Int16 in My.Settings.fuchi_size_set.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        If f3_startFL = False Then Exit Sub

        fuchi_size = Val(ComboBox3.Text) * Convert.ToDouble(NumericUpDown2.Value) / 100

        My.Settings.fuchi_size_set = Convert.ToInt16(NumericUpDown2.Value)

        PictureBox1.Invalidate()

    End Sub
    ''' <summary>
    ''' One-character mode (CheckBox12) shows Label10 and Button20 and narrows sentence_In to the
    ''' first character of RichTextBox1. Checking CheckBox5 here also runs s_bunset through its
    ''' handler, and s_bunset sees CheckBox12 checked. Turning the mode off restores the full text
    ''' and a white selection background.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        If CheckBox12.Checked Then
            CheckBox12.BackColor = Color.HotPink
            Label10.Visible = True
            Button20.Visible = True
            ' With empty text, the mode turns on but exits before CheckBox5, s_bunset and the
            ' kumimoji_No increment.
            If RichTextBox1.Text = "" Then
                sentence_In = ""
                Exit Sub
            End If
            CheckBox5.Checked = True
            sentence_In = Mid(RichTextBox1.Text, 1, 1)
            Label10.Text = 0
            s_bunset()
            kumimoji_No = kumimoji_No + 1

        Else
            CheckBox12.BackColor = Color.Transparent
            Label10.Visible = False
            Button20.Visible = False
            CheckBox5.Checked = False
            RichTextBox1.SelectionBackColor = Color.White
            sentence_In = RichTextBox1.Text

        End If

        PictureBox1.Invalidate()
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' The percentage in the combo is transparency: 0 gives alpha 255, 40 gives 255 - 102 =
        ' 153, and 100 gives 0. My.Settings stores the percentage, not the alpha.
        Hen_iro_to = 255 - CType(ComboBox5.Text, Integer) * 255 / 100 : My.Settings.Hen_iro_to = CType(ComboBox5.Text, Integer)
        Label84.BackColor = Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3)
        PictureBox1.Invalidate()
    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Same percentage-to-alpha conversion for fuchi_tomei, saved as Fuchi_to and previewed on
        ' Label21.
        fuchi_tomei = 255 - CType(ComboBox7.Text, Integer) * 255 / 100 : My.Settings.Fuchi_to = CType(ComboBox7.Text, Integer)
        Label21.BackColor = Color.FromArgb(fuchi_tomei, color_R2, color_G2, color_B2)
        PictureBox1.Invalidate()
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Same conversion for kage_tomei, saved as kage_to and previewed on Label16.
        kage_tomei = 255 - CType(ComboBox4.Text, Integer) * 255 / 100 : My.Settings.kage_to = CType(ComboBox4.Text, Integer)
        Label16.BackColor = Color.FromArgb(kage_tomei, color_R1, color_G1, color_B1)
        PictureBox1.Invalidate()
    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        If f3_startFL = False Then Exit Sub

        ' Unlike the three handlers above, moji_tomei is guarded by f3_startFL and is not written
        ' to My.Settings.
        moji_tomei = 255 - CType(ComboBox6.Text, Integer) * 255 / 100

        PictureBox1.Invalidate()

    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If f3_startFL = False Then Exit Sub

        ' Math.Ceiling rounds the shadow size up to a whole number. Text size 40 at 7% gives 2.8,
        ' which becomes 3.
        kage_size = Math.Ceiling(Val(ComboBox3.Text) * Convert.ToDouble(NumericUpDown1.Value) / 100)
        My.Settings.kage_size_set = Convert.ToInt16(NumericUpDown1.Value)

        PictureBox1.Invalidate()

    End Sub
    ''' <summary>
    ''' These buttons change the text size in ComboBox3 in steps of 4 and keep it within 8..500.
    ''' From 498, adding 4 would give 502, so nothing happens. The handler also serves Button41, and
    ''' the Button18 handler also serves Button9.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click, Button41.Click
        If CType(ComboBox3.Text, Integer) + 4 > 500 Then Exit Sub
        ComboBox3.Text = CType(ComboBox3.Text, Integer) + 4
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click, Button9.Click
        If CType(ComboBox3.Text, Integer) - 4 < 8 Then Exit Sub
        ComboBox3.Text = CType(ComboBox3.Text, Integer) - 4
    End Sub
    Private Sub RichTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
        CheckBox5.Checked = False
    End Sub
    ''' <summary>
    ''' CheckBox5 turns sentence placement on or off. While Moji_hennshu_FL is True it forces itself
    ''' back off. That assignment re-enters this handler, which leaves again at the same check.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        If Moji_hennshu_FL = True Then
            CheckBox5.Checked = False
            Exit Sub
        End If
        If CheckBox5.Checked Then
            ' Turning on is refused while back_Cange_FL is False and there is no text.
            If back_Cange_FL = False AndAlso RichTextBox1.Text = "" Then
                CheckBox5.Checked = False : Exit Sub
            End If

            CheckBox5.BackColor = Color.HotPink : CheckBox5.Text = "文章ｾｯﾄOn"
            CheckBox29.Checked = False : CheckBox9.Checked = False
            ' s_bunset normalises the text before the position is set and CheckBox47 is checked.
            s_bunset()

            ' The placement point is in PictureBox1 coordinates, offset by Panel1's scroll
            ' positions. X is always 200 plus the horizontal scroll.
            p1_Ichix = 200 + Panel1.HorizontalScroll.Value

            ' Y is the picture's middle for heights under 700, otherwise a fixed 350. Height 600
            ' with vertical scroll 100 gives 300 + 100 = 400.
            If PictureBox1.Height < 700 Then
                p1_IchiY = (PictureBox1.Height / 2) + (Panel1.VerticalScroll.Value)
            Else
                p1_IchiY = 350 + (Panel1.VerticalScroll.Value)
            End If
            _stopFl = True
            RadioButton26.Checked = True
            PictureBox1.Invalidate()
            CheckBox47.Checked = True
            CheckBox47.BackColor = Color.HotPink
        Else
            CheckBox5.BackColor = Color.Lime : CheckBox5.Text = "文章ｾｯﾄOFF (&Z)"
            If back_Cange_FL = False AndAlso RichTextBox1.Text <> "" Then
                Exit Sub
            End If

        End If
    End Sub
    ''' <summary>
    ''' Normalises RichTextBox1.Text and derives sentence_In from it. Empty text yields an empty
    ''' sentence_In.
    ''' </summary>
    Private Sub s_bunset()

        If RichTextBox1.Text = "" Then
            sentence_In = ""
            Exit Sub
        End If

        RichTextBox1.Text = Replace(RichTextBox1.Text, "|", "｜")
        RichTextBox1.Text = Replace(RichTextBox1.Text, " ", "　")
        RichTextBox1.Text = RichTextBox1.Text.TrimEnd
        ' In one-character mode only the first character is taken, and the counter in Label10
        ' restarts at 0.
        If CheckBox12.Checked Then
            sentence_In = Mid(RichTextBox1.Text, 1, 1)
            Label10.Text = 0
        Else
            sentence_In = RichTextBox1.Text
        End If

    End Sub
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If f3_startFL = False Then Exit Sub

    End Sub
    ''' <summary>
    ''' Saves the text colour to My.Settings.moji_iro. It is skipped before start-up completes
    ''' (f3_startFL False) and while newiRoFL is True.
    ''' </summary>
    Private Sub Label19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.TextChanged
        If f3_startFL = False Then Exit Sub
        If newiRoFL = True Then Exit Sub

        My.Settings.moji_iro = Label19.Text
    End Sub
    ''' <summary>
    ''' CheckBox19 shows Panel9 at (378, 36) and enables ComboBox8. Turning it off resets related
    ''' state: ComboBox6 goes to 0 (alpha 255 through its handler), ComboBox8 and _M go to 1,
    ''' CheckBox38, CheckBox47 and CheckBox28 are cleared, RadioButton49 is selected, and TabPage4
    ''' is shown.
    ''' </summary>
    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        If CheckBox19.Checked Then
            Panel9.Visible = True
            Panel9.Top = 36
            Panel9.Left = 378
            CheckBox19.BackColor = Color.HotPink
            ComboBox8.Enabled = True
            If RichTextBox1.Text = "" Then
                sentence_In = ""
                Exit Sub
            End If
            sentence_In = RichTextBox1.Text
        Else
            CheckBox19.BackColor = Color.Navy
            ComboBox6.Text = 0
            CheckBox38.Checked = False
            RadioButton49.Checked = True
            Panel9.Visible = False
            ComboBox8.Text = 1 : _M = 1
            ComboBox8.Enabled = False
            sentence_In = RichTextBox1.Text
            TabControl2.SelectedTab = TabPage4
            CheckBox47.Checked = False
            CheckBox28.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' TrackBar4 runs 0..200 and Label22 shows Value - 100, so the range shown is -100..100.
    ''' TrackBar4_ValueChanged also rewrites the label and repaints PictureBox3, so every value
    ''' change keeps them in step.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If TrackBar4.Value + 1 > 200 Then Exit Sub
        TrackBar4.Select()
        TrackBar4.Value += 1
        Label22.Text = TrackBar4.Value - 100
        PictureBox3.Invalidate()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If TrackBar4.Value - 1 < 0 Then Exit Sub
        TrackBar4.Select()
        TrackBar4.Value -= 1
        Label22.Text = TrackBar4.Value - 100
        PictureBox3.Invalidate()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Centre position: Value 100 shows 0.
        TrackBar4.Value = 100
        Label22.Text = 0
        PictureBox3.Invalidate()
    End Sub
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        Label22.Text = TrackBar4.Value - 100
        PictureBox3.Invalidate()
    End Sub
    Private Sub TrackBar4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.ValueChanged
        Label22.Text = TrackBar4.Value - 100
        PictureBox3.Invalidate()
    End Sub
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton14.Checked Then
            RadioButton14.BackColor = Color.HotPink
        Else
            RadioButton14.BackColor = Color.Ivory
        End If
    End Sub
    ''' <summary>
    ''' Whenever NumericUpDown5 changes, NumericUpDown6 is set from NumericUpDown13: 15, 20 and 25
    ''' give 4, 30 gives 3, and anything above 30 gives 2. Any other value, such as 22 or 10, leaves
    ''' NumericUpDown6 as it was.
    ''' </summary>
    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        Select Case NumericUpDown13.Value
            Case 15
                NumericUpDown6.Value = 4
            Case 20
                NumericUpDown6.Value = 4
            Case 25
                NumericUpDown6.Value = 4
            Case 30
                NumericUpDown6.Value = 3
            Case Is > 30
                NumericUpDown6.Value = 2
        End Select
        PictureBox1.Invalidate()
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        NumericUpDown8.Value = 0
    End Sub
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        If RadioButton19.Checked Then
            RadioButton19.BackColor = Color.HotPink
        Else
            RadioButton19.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked Then
            RadioButton7.BackColor = Color.HotPink
        Else
            RadioButton7.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked Then
            RadioButton8.BackColor = Color.HotPink
        Else
            RadioButton8.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub
    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
        If RadioButton20.Checked Then
            RadioButton20.BackColor = Color.HotPink
        Else
            RadioButton20.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' NumericUpDown5 is visible only while RadioButton23 is checked.
    ''' </summary>
    Private Sub RadioButton23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
        If RadioButton23.Checked Then
            RadioButton23.BackColor = Color.HotPink
            NumericUpDown5.Visible = True
        Else
            RadioButton23.BackColor = Color.Ivory
            NumericUpDown5.Visible = False
        End If
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Setting NumericUpDown5 here (180 when checked, 45 when unchecked) also runs
    ''' NumericUpDown5_ValueChanged, which may update NumericUpDown6.
    ''' </summary>
    Private Sub RadioButton50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton50.CheckedChanged
        If RadioButton50.Checked Then
            RadioButton50.BackColor = Color.HotPink
            NumericUpDown5.Value = 180
        Else
            RadioButton50.BackColor = Color.Ivory
            NumericUpDown5.Value = 45
        End If
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Only recolours the button. Unlike its neighbours it does not repaint PictureBox1.
    ''' </summary>
    Private Sub RadioButton25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton25.CheckedChanged
        If RadioButton25.Checked Then
            RadioButton25.BackColor = Color.HotPink
        Else
            RadioButton25.BackColor = Color.Ivory
        End If
    End Sub

End Class
