' Handles the colour and mode controls of Form3. The BackColor of three swatch radio buttons
' (RadioButton66 to 68) holds a colour each: Button82 edits the checked swatch through
' ColorDialog1, and s_hosoku_set copies it into color_Data columns and their mirror controls.
' Palette labels Label120 to Label131 either send a fixed index to NumericUpDown20 or
' NumericUpDown29, or pass their colour through color_R, color_G and color_B to s_newIro. The
' icon, text and cut toolbar toggles switch Icon_On, Moji_On and Kiri_On, and the icon property
' spinners write into strIcon at Icon_Hen_No before s_Gazou redraws. Most handlers end by
' invalidating PictureBox1 so the canvas repaints from these shared fields, and handlers guarded
' by f3_startFL do nothing while that flag is False.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form
#Region " 編集色セット "

    ''' <summary>
    ''' Copies the colour of whichever of RadioButton66-68 is checked into a column of color_Data.
    ''' set_N 1 to 6 fill columns 0 to 5, 12 fills column 7, 13 fills column 6, and 14 sets the
    ''' gradient colour (Label50) only. Any other value stores nothing and only redraws.
    ''' </summary>
    Private Sub s_hosoku_set(ByVal set_N As Short)        '文字描画色の設定
        ' Components come from a Color's R, G and B bytes, so each lies in 0 to 255 and fits in
        ' Short. The swatches are tested in the order 66, 67, 68.
        Dim i_R As Short
        Dim i_G As Short
        Dim i_B As Short

        If RadioButton66.Checked = True Then
            i_R = RadioButton66.BackColor.R
            i_G = RadioButton66.BackColor.G
            i_B = RadioButton66.BackColor.B
        ElseIf RadioButton67.Checked = True Then
            i_R = RadioButton67.BackColor.R
            i_G = RadioButton67.BackColor.G
            i_B = RadioButton67.BackColor.B
        ElseIf RadioButton68.Checked = True Then
            i_R = RadioButton68.BackColor.R
            i_G = RadioButton68.BackColor.G
            i_B = RadioButton68.BackColor.B
        Else
            ' With no swatch checked the method returns before touching color_Data or requesting a
            ' redraw.
            MessageBox.Show("セット色を選択してください")
            Return
        End If

        ' Columns are zero-based, so set_N 3 writes column 2 and repaints RadioButton3 and
        ' Button91 with the new colour.
        If set_N >= 1 And set_N <= 6 Then
            color_Data(0, set_N - 1) = i_R
            color_Data(1, set_N - 1) = i_G
            color_Data(2, set_N - 1) = i_B
            Select Case set_N - 1
                Case 0
                    RadioButton1.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button81.BackColor = Color.FromArgb(i_R, i_G, i_B)
                Case 1
                    RadioButton2.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button79.BackColor = Color.FromArgb(i_R, i_G, i_B)
                Case 2
                    RadioButton3.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button91.BackColor = Color.FromArgb(i_R, i_G, i_B)
                Case 3
                    RadioButton4.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button92.BackColor = Color.FromArgb(i_R, i_G, i_B)
                Case 4
                    RadioButton5.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button93.BackColor = Color.FromArgb(i_R, i_G, i_B)
                Case 5
                    RadioButton6.BackColor = Color.FromArgb(i_R, i_G, i_B)
                    Button94.BackColor = Color.FromArgb(i_R, i_G, i_B)

            End Select

            ' color_Change gets the zero-based column only after color_Data already holds the new
            ' values. color_ChangeFL is raised before the repaint is requested.
            color_Change(set_N - 1)       '色の変換
            color_ChangeFL = True
            PictureBox1.Invalidate()
            MessageBox.Show("文字色番号 " & set_N & " にセットしました")

        ElseIf set_N = 12 Then
            ' Code 12 fills column 7 and also copies the colour into color_R2, color_G2 and
            ' color_B2. The two labels use fuchi_tomei as alpha, so the current opacity is kept
            ' rather than forced opaque.
            color_Data(0, 7) = i_R
            color_Data(1, 7) = i_G
            color_Data(2, 7) = i_B
            color_R2 = i_R
            color_G2 = i_G
            color_B2 = i_B
            Label21.BackColor = Color.FromArgb(fuchi_tomei, i_R, i_G, i_B)
            Label109.BackColor = Color.FromArgb(fuchi_tomei, i_R, i_G, i_B)
            color_ChangeFL = True
            ' NumericUpDown20 is the spinner that the palette labels set to 7 through 18 while
            ' RadioButton27 is checked; here it goes back to 0.
            NumericUpDown20.Value = 0
            PictureBox1.Invalidate()
            MessageBox.Show("選択色を縁色にセットしました")


        ElseIf set_N = 13 Then
            ' Code 13 fills column 6, one below the column used by code 12, mirrors into color_R1,
            ' color_G1 and color_B1, and uses kage_tomei as the labels' alpha.
            color_Data(0, 6) = i_R
            color_Data(1, 6) = i_G
            color_Data(2, 6) = i_B
            color_R1 = i_R
            color_G1 = i_G
            color_B1 = i_B
            Label16.BackColor = Color.FromArgb(kage_tomei, i_R, i_G, i_B)
            Label110.BackColor = Color.FromArgb(kage_tomei, i_R, i_G, i_B)
            color_ChangeFL = True
            ' NumericUpDown29 is the spinner that the palette labels set while RadioButton28 is
            ' checked; it is reset to 0 here.
            NumericUpDown29.Value = 0
            PictureBox1.Invalidate()

            MessageBox.Show("選択色を影色にセットしました")

        ElseIf set_N = 14 Then
            ' Code 14 writes neither color_Data nor color_ChangeFL and always paints both labels
            ' fully opaque.
            Label50.BackColor = Color.FromArgb(255, i_R, i_G, i_B)
            Label160.BackColor = Color.FromArgb(255, i_R, i_G, i_B)

            PictureBox1.Invalidate()
            MessageBox.Show("選択色をグラディ色にセットしました")
        End If

        ' Runs for every set_N once a swatch is checked, including values such as 7 to 11 that no
        ' branch stores.
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so Label99 is rewritten by each swatch
    ''' that changes state.
    ''' </summary>
    Private Sub RadioButton66_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton66.CheckedChanged
        Label99.Text = "R: " & RadioButton66.BackColor.R & " G: " & RadioButton66.BackColor.G & " B: " & RadioButton66.BackColor.B
    End Sub

    Private Sub RadioButton67_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton67.CheckedChanged
        Label99.Text = "R: " & RadioButton67.BackColor.R & " G: " & RadioButton67.BackColor.G & " B: " & RadioButton67.BackColor.B
    End Sub
    Private Sub RadioButton68_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton68.CheckedChanged
        Label99.Text = "R: " & RadioButton68.BackColor.R & " G: " & RadioButton68.BackColor.G & " B: " & RadioButton68.BackColor.B
    End Sub

    ''' <summary>
    ''' Converts hue in degrees, with saturation and value in the 0 to 1 range, to an opaque Color.
    ''' If s or v is outside 0 to 1, a component can leave 0 to 255 and Color.FromArgb throws.
    ''' </summary>
    Private Function ColorFromHSV(ByVal h As Single, ByVal s As Single, ByVal v As Single) As Color
        Dim i As Integer
        Dim f As Single
        Dim p As Single
        Dim q As Single
        Dim t As Single
        ' The sector index is the hue's 60-degree slice; Mod 6 folds h = 360 back to sector 0.
        i = CType(Math.Floor(h / 60.0), Integer) Mod 6
        ' f is the position inside the sector, 0 at its start and approaching 1 at its end.
        f = h / 60.0 - Math.Floor(h / 60.0)
        ' p, q and t are the low, falling and rising channel levels; each sector below picks which
        ' channel gets v, p, q or t.
        p = CType(v * (1.0 - s), Single)
        q = CType(v * (1.0 - f * s), Single)
        t = CType(v * (1.0 - (1.0 - f) * s), Single)

        ' Example: h = 120, s = 1, v = 1 gives i = 2, f = 0, p = 0, t = 0, so Case 2 returns (0,
        ' 255, 0). CType to Integer rounds rather than truncates.
        Select Case i
            Case 0
                Return Color.FromArgb(CType(v * 255, Integer), CType(t * 255, Integer) _
                      , CType(p * 255, Integer))
            Case 1
                Return Color.FromArgb(CType(q * 255, Integer), CType(v * 255, Integer) _
                      , CType(p * 255, Integer))
            Case 2
                Return Color.FromArgb(CType(p * 255, Integer), CType(v * 255, Integer) _
                      , CType(t * 255, Integer))
            Case 3
                Return Color.FromArgb(CType(p * 255, Integer), CType(q * 255, Integer) _
                      , CType(v * 255, Integer))
            Case 4
                Return Color.FromArgb(CType(t * 255, Integer), CType(p * 255, Integer) _
                      , CType(v * 255, Integer))
            Case Else
                Return Color.FromArgb(CType(v * 255, Integer), CType(p * 255, Integer) _
                      , CType(q * 255, Integer))
        End Select
    End Function

    ''' <summary>
    ''' Seeds the dialog with the checked swatch. When neither 67 nor 68 is checked it falls back to
    ''' 66, whereas s_hosoku_set refuses to run without a checked swatch.
    ''' </summary>
    Private Sub Button82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button82.Click
        If RadioButton67.Checked = True Then
            ColorDialog1.Color = RadioButton67.BackColor
        ElseIf RadioButton68.Checked = True Then
            ColorDialog1.Color = RadioButton68.BackColor
        Else
            ColorDialog1.Color = RadioButton66.BackColor
        End If


        ColorDialog1.FullOpen = True
        ColorDialog1.AnyColor = True
        ' The custom colour list is replaced by this single entry on every opening, so custom
        ' colours chosen in an earlier opening are not kept.
        ColorDialog1.CustomColors = New Integer() {&HD7FF}

        'ダイアログを表示する
        Dim R_code As Short
        Dim G_code As Short
        Dim B_code As Short


        ' Only Cancel stops here; any other result is taken as acceptance of ColorDialog1.Color.
        Dim btn As DialogResult = ColorDialog1.ShowDialog()
        'OKボタンがクリックされたとき、選択された色を取得する
        If btn = DialogResult.Cancel Then
            Exit Sub
        End If

        R_code = ColorDialog1.Color.R : G_code = ColorDialog1.Color.G : B_code = ColorDialog1.Color.B

        ' Uses the same checked order as the seeding above, so the swatch written is the one whose
        ' colour opened the dialog. Label99 is set directly because changing BackColor does not
        ' raise CheckedChanged.
        If RadioButton67.Checked = True Then
            RadioButton67.BackColor = Color.FromArgb(R_code, G_code, B_code)
            Label99.Text = "R: " & RadioButton67.BackColor.R & " G: " & RadioButton67.BackColor.G & " B: " & RadioButton67.BackColor.B
        ElseIf RadioButton68.Checked = True Then
            RadioButton68.BackColor = Color.FromArgb(R_code, G_code, B_code)
            Label99.Text = "R: " & RadioButton68.BackColor.R & " G: " & RadioButton68.BackColor.G & " B: " & RadioButton68.BackColor.B
        Else
            RadioButton66.BackColor = Color.FromArgb(R_code, G_code, B_code)
            Label99.Text = "R: " & RadioButton66.BackColor.R & " G: " & RadioButton66.BackColor.G & " B: " & RadioButton66.BackColor.B
        End If

    End Sub
#End Region
    ''' <summary>
    ''' Acts only while an icon is being edited. It marks the entry at Icon_Hen_No as removed
    ''' instead of deleting it from strIcon.
    ''' </summary>
    Private Sub Button86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button86.Click
        If Icon_hennshu_FL = True Then

            strIcon(5, Icon_Hen_No) = "1"     'Icon画像が消した時の印
            ' intKeshi is incremented before it is stored, so each removed icon gets the next
            ' removal number: 1 for the first, 2 for the second.
            intKeshi = intKeshi + 1
            strIcon(6, Icon_Hen_No) = intKeshi '消すときの登録番号を決める
            Icon_hennshu_FL = False
            ' The edit index and flag are cleared before s_Gazou, so the redraw no longer treats
            ' this icon as selected.
            Icon_Hen_No = 0
            Panel7.Visible = False
            s_Gazou()

            If Panel17.Visible = True Then
                ' The preview is refreshed only while Panel17 is shown, using the number held in
                ' Label85 as the preview index.
                s_preview(CInt(Label85.Text), True)       'プレビュー画像の描画
            End If
            f3_datasaveFL = True
        End If
    End Sub

    Private Sub CheckBox56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox56.CheckedChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox58_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox58.CheckedChanged
        ' GroupBox29 is shown exactly while CheckBox58 is checked.
        If CheckBox58.Checked = True Then
            GroupBox29.Visible = True
        Else
            GroupBox29.Visible = False
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub NumericUpDown31_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown31.ValueChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub NumericUpDown30_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown30.ValueChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
        ' Changes made while f3_startFL is False are ignored, so Label62 and the canvas are not
        ' updated for them.
        If f3_startFL = False Then Exit Sub

        ' Label62 holds ComboBox3's number scaled by the spinner's percentage: "40" at 150 gives
        ' 60. Non-numeric text gives 0 through Val.
        Label62.Text = CInt(Val(ComboBox3.Text) * NumericUpDown7.Value / 100)
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Toggles icon mode. Turning it on clears the text and cut modes' flags, button colours and
    ''' checkboxes; turning it off leaves the other modes off.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        If Icon_On = True Then
            Icon_On = False
            ToolStripButton6.BackColor = Color.DodgerBlue
            CheckBox2.Checked = False

        Else
            Icon_On = True
            ToolStripButton6.BackColor = Color.HotPink
            CheckBox2.Checked = True
            Moji_On = False
            ToolStripButton10.BackColor = Color.Green
            CheckBox8.Checked = False
            Kiri_On = False
            ToolStripButton11.BackColor = Color.Purple
            CheckBox1.Checked = False
            ' Besides clearing the other modes, icon mode hides CheckBox19 and clears _stopFl,
            ' CheckBox47 and CheckBox28. Unlike the text and cut toggles, it leaves Icon_Hen_No as
            ' it is.
            CheckBox19.Checked = False
            CheckBox19.BackColor = Color.Navy
            CheckBox19.Visible = False
            _stopFl = False
            CheckBox47.Checked = False
            CheckBox47.BackColor = Color.Sienna
            CheckBox28.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Text mode clears icon and cut mode but, unlike the other two toggles, shows and checks
    ''' CheckBox19 and leaves _stopFl, CheckBox47 and CheckBox28 untouched.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click

        If Moji_On = True Then
            Moji_On = False
            ToolStripButton10.BackColor = Color.Green
            CheckBox8.Checked = False

        Else
            Moji_On = True
            ToolStripButton10.BackColor = Color.HotPink
            CheckBox8.Checked = True
            Icon_On = False
            ToolStripButton6.BackColor = Color.DodgerBlue
            CheckBox2.Checked = False
            Kiri_On = False
            ToolStripButton11.BackColor = Color.Purple
            CheckBox1.Checked = False
            CheckBox19.Visible = True
            CheckBox19.Checked = True

            ' Cut mode sets the same 999 on both of its branches, while Button86 and the
            ' selection-cancel menu set 0 instead.
            Icon_Hen_No = 999   '描画モード
        End If
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        ' Turning cut mode off only clears its own flag, colour and checkbox; no other mode is
        ' turned on.
        If Kiri_On = True Then
            Kiri_On = False
            ToolStripButton11.BackColor = Color.Purple
            CheckBox1.Checked = False
            Icon_Hen_No = 999

        Else
            Kiri_On = True
            ToolStripButton11.BackColor = Color.HotPink
            CheckBox1.Checked = True
            Moji_On = False
            ToolStripButton10.BackColor = Color.Green
            CheckBox8.Checked = False
            Icon_On = False
            ToolStripButton6.BackColor = Color.DodgerBlue
            CheckBox2.Checked = False

            CheckBox19.Checked = False
            CheckBox19.BackColor = Color.Navy
            CheckBox19.Visible = False
            Icon_Hen_No = 999
            _stopFl = False
            CheckBox47.Checked = False
            CheckBox47.BackColor = Color.Sienna
            CheckBox28.Checked = False
        End If

    End Sub

    Private Sub NumericUpDown21_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown21.ValueChanged
        ' While RadioButton31 is checked, TrackBar7 and Label138 are pinned to 10 whatever the
        ' spinner holds. Otherwise they follow it, so the spinner's range must fit within
        ' TrackBar7's Minimum and Maximum or the assignment throws.
        If RadioButton31.Checked = True Then
            TrackBar7.Value = 10
            Label138.Text = 10
        Else
            TrackBar7.Value = NumericUpDown21.Value
            Label138.Text = NumericUpDown21.Value
        End If
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons. Switching between them raises it for the unchecked and
    ''' the checked button, so NumericUpDown21's handler and the repaint run twice.
    ''' </summary>
    Private Sub RadioButton29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton29.CheckedChanged, RadioButton30.CheckedChanged, RadioButton31.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)
        If rb.Checked = True Then
            rb.BackColor = Color.HotPink
        Else
            rb.BackColor = Color.Gainsboro
        End If
        ' 正面立体の間は影の濃度を10に、外れたら高さに合わせる（再描画も NumericUpDown21 側）
        NumericUpDown21_ValueChanged(sender, e)
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' Flips CheckBox11 through its Checked property, so its CheckedChanged event fires just as
        ' for a click.
        CheckBox11.Checked = Not CheckBox11.Checked     '縁文字 ON/OFF
    End Sub

    Private Sub 編集ONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckBox33.Checked = True
    End Sub

    Private Sub 編集OFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckBox33.Checked = False
    End Sub

    Private Sub CheckBox61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox61.CheckedChanged
        ' The checkbox drives ComboBox6 to "100" when checked and "0" when unchecked, so a value
        ' typed in between is overwritten on either change.
        If CheckBox61.Checked = True Then
            CheckBox61.BackColor = Color.HotPink
            CheckBox61.Text = "100% Set"
            ComboBox6.Text = "100"

        Else
            CheckBox61.BackColor = Color.White
            CheckBox61.Text = "100%透明化"
            ComboBox6.Text = "0"
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        ' SelectedIndexChanged also fires when the selection is cleared, so RadioButton70 becomes
        ' checked then as well.
        RadioButton70.Checked = True

    End Sub

    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        ' CheckBox33 pairs with Panel7, the panel that icon deletion and icon deselection hide.
        CheckBox33.Checked = False      '編集Panelを無効に
        Panel7.Enabled = False         '文字編集Panelを無効に
    End Sub
    Private Sub Button95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button95.Click
        ' CheckBox29 pairs with Panel6, the panel that text deselection hides.
        CheckBox29.Checked = False      '編集Panelを無効に
        Panel6.Enabled = False         '文字編集Panelを無効に
    End Sub
    Private Sub NumericUpDown35_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown35.ValueChanged
        If f3_startFL = False Then Exit Sub
        ' Writes to whatever index Icon_Hen_No holds at the time, including the 0 or 999 left by
        ' the mode and cancel handlers. s_Gazou redraws after every change.
        strIcon(8, Icon_Hen_No) = NumericUpDown35.Value      'アングル
        s_Gazou()

    End Sub

    Private Sub NumericUpDown36_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown36.ValueChanged
        If f3_startFL = False Then Exit Sub
        ' Same pattern as the angle spinner, storing into strIcon column 9 for the current icon.
        strIcon(9, Icon_Hen_No) = NumericUpDown36.Value      '透明度
        s_Gazou()


    End Sub

    Private Sub NumericUpDown37_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown37.ValueChanged
        If f3_startFL = False Then Exit Sub
        ' Column 10 of strIcon receives this spinner's value before the redraw.
        strIcon(10, Icon_Hen_No) = NumericUpDown37.Value    '反転

        s_Gazou()
    End Sub

    Private Sub 文字編集ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 文字編集ToolStripMenuItem.Click
        ' Toggles the edit checkbox of the active mode: CheckBox33 when CheckBox2 is checked,
        ' CheckBox29 when CheckBox8 is. CheckBox2 takes precedence, and with neither checked
        ' nothing happens.
        If CheckBox2.Checked = True Then
            If CheckBox33.Checked = True Then
                CheckBox33.Checked = False
            Else
                CheckBox33.Checked = True
            End If
        ElseIf CheckBox8.Checked = True Then
            If CheckBox29.Checked = True Then
                CheckBox29.Checked = False
            Else
                CheckBox29.Checked = True
            End If
        End If

    End Sub

    Private Sub 編集の選択解除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集の選択解除ToolStripMenuItem.Click
        ' Ends editing in the active mode only if its edit checkbox is on. Unlike Button86,
        ' nothing is marked removed and f3_datasaveFL is not set.
        If CheckBox2.Checked = True Then
            If CheckBox33.Checked = True Then
                Icon_hennshu_FL = False '編集は済んだ
                Icon_Hen_No = 0
                Panel7.Visible = False
                Panel7.Enabled = False
                Cursor = Cursors.Default
                If Panel17.Visible = True Then
                    s_preview(CInt(Label85.Text), True)       'プレビュー画像の描画
                End If
            End If
        ElseIf CheckBox8.Checked = True Then
            If CheckBox29.Checked = True Then
                Moji_hennshu_FL = False '編集は済んだ
                Panel6.Visible = False
                Panel6.Enabled = False
                moji_Hen_No = 0
                ' Text deselection also returns the angle and transparency spinners to 0 and
                ' repaints their indicator labels opaque white.
                NumericUpDown16.Value = 0 '角度
                Label43.BackColor = Color.FromArgb(255, 255, 255, 255)

                NumericUpDown38.Value = 0 '透過
                Label133.BackColor = Color.FromArgb(255, 255, 255, 255)

                Cursor = Cursors.Default
                If Panel17.Visible = True Then
                    s_preview(CInt(Label85.Text), True)       'プレビュー画像の描画
                End If
            End If
        End If

    End Sub
#Region "色コード"

    ''' <summary>
    ''' Each palette label has a fixed index, Label120 through Label131 giving 7 through 18. It goes
    ''' to NumericUpDown20 when RadioButton27 is checked, to NumericUpDown29 when RadioButton28 is,
    ''' and otherwise the label's colour goes through s_newIro.
    ''' </summary>
    Private Sub Label120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label120.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 7
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 7
        Else
            ' color_R, color_G and color_B must be set before s_newIro, which reads them to paint
            ' Label132.
            color_R = Label120.BackColor.R : color_G = Label120.BackColor.G : color_B = Label120.BackColor.B

            s_newIro("7")
        End If
    End Sub

    Private Sub Label121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label121.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 8
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 8
        Else
            color_R = Label121.BackColor.R : color_G = Label121.BackColor.G : color_B = Label121.BackColor.B

            s_newIro("8")
        End If
    End Sub

    Private Sub Label122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label122.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 9
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 9
        Else
            color_R = Label122.BackColor.R : color_G = Label122.BackColor.G : color_B = Label122.BackColor.B

            s_newIro("9")
        End If
    End Sub

    Private Sub Label123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label123.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 10
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 10
        Else
            color_R = Label123.BackColor.R : color_G = Label123.BackColor.G : color_B = Label123.BackColor.B

            s_newIro("10")
        End If
    End Sub

    Private Sub Label124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label124.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 11
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 11
        Else
            color_R = Label124.BackColor.R : color_G = Label124.BackColor.G : color_B = Label124.BackColor.B

            s_newIro("11")
        End If
    End Sub

    ''' <summary>
    ''' Label125 is index 12; its colour passes to s_newIro as the text "12".
    ''' </summary>
    Private Sub Label125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label125.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 12
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 12
        Else
            color_R = Label125.BackColor.R : color_G = Label125.BackColor.G : color_B = Label125.BackColor.B

            s_newIro("12")
        End If
    End Sub

    Private Sub Label126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label126.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 13
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 13
        Else
            color_R = Label126.BackColor.R : color_G = Label126.BackColor.G : color_B = Label126.BackColor.B

            s_newIro("13")
        End If
    End Sub

    Private Sub Label127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label127.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 14
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 14
        Else
            color_R = Label127.BackColor.R : color_G = Label127.BackColor.G : color_B = Label127.BackColor.B

            s_newIro("14")
        End If
    End Sub

    Private Sub Label128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label128.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 15
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 15
        Else
            color_R = Label128.BackColor.R : color_G = Label128.BackColor.G : color_B = Label128.BackColor.B

            s_newIro("15")
        End If
    End Sub

    Private Sub Label129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label129.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 16
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 16
        Else
            color_R = Label129.BackColor.R : color_G = Label129.BackColor.G : color_B = Label129.BackColor.B

            s_newIro("16")
        End If
    End Sub

    ''' <summary>
    ''' Label130 is index 17, sent to a spinner or, with its colour, to s_newIro as "17".
    ''' </summary>
    Private Sub Label130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label130.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 17
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 17
        Else
            color_R = Label130.BackColor.R : color_G = Label130.BackColor.G : color_B = Label130.BackColor.B

            s_newIro("17")
        End If
    End Sub

    ''' <summary>
    ''' Label131 is the last palette entry, index 18.
    ''' </summary>
    Private Sub Label131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label131.Click
        If RadioButton27.Checked = True Then
            NumericUpDown20.Value = 18
        ElseIf RadioButton28.Checked = True Then
            NumericUpDown29.Value = 18
        Else
            color_R = Label131.BackColor.R : color_G = Label131.BackColor.G : color_B = Label131.BackColor.B

            s_newIro("18")
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen colour in Label132 with moji_tomei as alpha and the palette index as its
    ''' text. It hides Label19 and raises newiRoFL before the repaint.
    ''' </summary>
    Private Sub s_newIro(ByVal Lb As String)        'もともとある色を再選択した場合
        Label132.Visible = True
        Label19.Visible = False     '選択解除
        newiRoFL = True
        Label132.BackColor = Color.FromArgb(moji_tomei, color_R, color_G, color_B)
        Label132.Text = Lb
        PictureBox1.Invalidate()
    End Sub
#End Region

End Class
