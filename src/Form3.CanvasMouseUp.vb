' Handles mouse release over the canvas and chooses one action from the form's checkboxes and
' flags. With the eyedropper box checked, it reads the pixel under the cursor and fills swatches
' with that colour, its complement and its inverse. Otherwise it ends a character or icon drag,
' ends a zoom, records a right click, selects an icon or character for editing or for deletion
' marking, places a new icon, or lays out text along a line, wave, arc, circle or heart. The text
' layout moves p1_Ichix/p1_IchiY and calls s_Moji_Set once per placement. State is shared through
' the column-per-item arrays strMoji and strIcon and flags such as p_Drag, Moji_hennshu_FL,
' Icon_hennshu_FL and f3_datasaveFL, and most paths redraw through s_Gazou.
Option Strict Off
Option Explicit On

Partial Public Class Form3
    Inherits System.Windows.Forms.Form
#Region "PictureBox1_MouseUp"
    ''' <summary>
    ''' The branches are checked in a fixed order, so only one action runs per release. The
    ''' eyedropper comes first, then an active drag, then a zoom, then a right click, then the icon,
    ''' text and cut modes. Most paths end with Exit Sub, so later checks such as the cut block run
    ''' only when an earlier branch falls through without exiting.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ''スポイト
        _KaFL = False

        ' The eyedropper works on whichever PictureBox raised the event, because the image comes
        ' from sender and not from PictureBox1 directly.
        If CheckBox3.Checked = True Then

            TrackBar3.Value = 0 '透過率０

            'リサイズのnothing時は無問題だが、切り取りが存在する場合　bmpがエラーの時ある（プロパティひっくり返すと解消）
            Dim bmp As Bitmap = CType(CType(sender, PictureBox).Image, Bitmap)     'PictureBox1 か、パレットの PictureBox6
            ' GetPixel throws for coordinates outside the bitmap, and the release point can lie
            ' outside the image after a drag. Each bound is therefore checked first. Width and
            ' Height are exclusive: on a 200-pixel-wide image, a release at X = 200 exits and X =
            ' 199 is read.
            If bmp Is Nothing OrElse e.X < 0 OrElse e.Y < 0 OrElse e.X >= bmp.Width OrElse e.Y >= bmp.Height Then
                Exit Sub
            End If
            ' Mouse coordinates are used directly as pixel coordinates. This assumes the image is
            ' drawn at the control's origin and not scaled.
            Dim pickColor As Color = bmp.GetPixel(e.X, e.Y)

            ' The three-argument FromArgb gives alpha 255, so any transparency in the sampled
            ' pixel is dropped from every swatch.
            Label80.BackColor = Color.FromArgb(CInt(pickColor.R), CInt(pickColor.G), CInt(pickColor.B))
            Label154.BackColor = Color.FromArgb(CInt(pickColor.R), CInt(pickColor.G), CInt(pickColor.B))
            RadioButton66.BackColor = Color.FromArgb(CInt(pickColor.R), CInt(pickColor.G), CInt(pickColor.B)) '文字色
            Dim MaxRGB As Integer
            Dim MinRGB As Integer
            Dim SumRGB As Integer
            Dim cmy_R As Integer
            Dim cmy_G As Integer
            Dim cmy_B As Integer
            ' The complement is found by adding the largest and smallest channels and subtracting
            ' each channel from that sum. Each result lies between the minimum and the maximum, so
            ' it always stays in 0..255. Example: (200, 100, 50) gives sum 250 and complement (50,
            ' 150, 200).
            MaxRGB = pickColor.R
            If MaxRGB < pickColor.G Then MaxRGB = pickColor.G
            If MaxRGB < pickColor.B Then MaxRGB = pickColor.B
            MinRGB = pickColor.R
            If MinRGB > pickColor.G Then MinRGB = pickColor.G
            If MinRGB > pickColor.B Then MinRGB = pickColor.B
            SumRGB = MaxRGB + MinRGB
            cmy_R = SumRGB - pickColor.R
            cmy_G = SumRGB - pickColor.G
            cmy_B = SumRGB - pickColor.B
            RadioButton67.BackColor = Color.FromArgb(cmy_R, cmy_G, cmy_B) '補色
            ' The inverse subtracts each channel from 255. For (200, 100, 50) this gives (55, 155,
            ' 205).
            RadioButton68.BackColor = Color.FromArgb(255 - CInt(pickColor.R), 255 - CInt(pickColor.G), 255 - CInt(pickColor.B))

            ' The radio button holding the sampled colour itself is checked, so that colour
            ' becomes the chosen one after the pick.
            RadioButton66.Checked = True
            ' The label text is read from Label80 after its colour was set, so the displayed
            ' values are the opaque colour just picked.
            Label99.Text = "R: " & Label80.BackColor.R & " G: " & Label80.BackColor.G & " B: " & Label80.BackColor.B 'カラーコード表示
            'バナーの部材の移動
        Else
            ' A drag that is still active when the mouse is released is finished here, unless zoom
            ' mode owns the gesture.
            If p_Drag = True AndAlso gazo_kakudai_on = False Then
                ' If the cursor is still Default, no move took place. The matching popup button is
                ' clicked, its panel is disabled, and the method returns without redrawing or
                ' raising f3_datasaveFL.
                If Me.Cursor = Cursors.Default Then
                    p_Drag = False
                    If CheckBox29.Checked = True Then '1文字単位で動かす場合
                        Button50.PerformClick()
                        Panel6.Enabled = False
                    End If
                    If CheckBox33.Checked = True Then 'アイコンを動かす場合
                        Button53.PerformClick()
                        Panel7.Enabled = False
                    End If
                    Exit Sub
                End If
                ' For a character drag, the distance moved is the character's current stored
                ' position minus base_px/base_py, which were taken when the drag began. Example:
                ' base_px = 100 and strMoji(1, n) = 130 give a move of 30.
                If CheckBox29.Checked = True Then
                    ' With grouping on, every other character that is not marked for deletion and
                    ' whose group number (row 7) equals moji_Hen_setNO is shifted by the same
                    ' delta. This loop starts at column 0, unlike the selection loops, which stop
                    ' at 1.
                    If CheckBox31.Checked = True Then
                        '組文字に入っている場合
                        For i = 0 To UBound(strMoji, 2)
                            If CInt(strMoji(7, i)) = moji_Hen_setNO _
                            AndAlso i <> moji_Hen_No _
                            AndAlso strMoji(5, i) = "0" Then
                                ' Option Strict Off lets the string cells take part in arithmetic
                                ' directly, and the Integer result is stored back into the String
                                ' array as text.
                                strMoji(1, i) = CInt(strMoji(1, i)) + (strMoji(1, moji_Hen_No) - base_px)
                                strMoji(2, i) = CInt(strMoji(2, i)) + (strMoji(2, moji_Hen_No) - base_py)
                            End If
                        Next i
                    End If
                    ' The offsets add up over repeated drags of the same selection. They are reset
                    ' to zero only when a character is newly selected.
                    moji_Henido_x = moji_Henido_x + strMoji(1, moji_Hen_No) - base_px
                    moji_Henido_y = moji_Henido_y + strMoji(2, moji_Hen_No) - base_py
                End If
                If CheckBox33.Checked = True AndAlso Me.Cursor <> Cursors.SizeWE Then
                    ' The icon's position is read back from Label24/Label30, which are filled from
                    ' strIcon at selection. Val gives 0 for non-numeric text. After a rotate drag
                    ' base_px/base_py hold the angle, so no offset is taken.
                    Icon_Henido_x = Icon_Henido_x + CInt(Val(Label24.Text)) - base_px
                    Icon_Henido_y = Icon_Henido_y + CInt(Val(Label30.Text)) - base_py
                End If
                ' Redraw first, then clear the drag flag and raise f3_datasaveFL, as every editing
                ' path in this handler does.
                s_Gazou()
                p_Drag = False
                f3_datasaveFL = True
            Else
                ' Releasing after a zoom only redraws and clears both the zoom and drag flags. No
                ' selection or placement happens on that click.
                If gazo_kakudai_on = True Then
                    s_Gazou()
                    gazo_kakudai_on = False
                    p_Drag = False
                    Exit Sub
                End If

                ' A right click records Cursor.Position, which is in screen coordinates and not in
                ' the picture box's client coordinates, and sets migiFL for other handlers to act
                ' on.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    _x = System.Windows.Forms.Cursor.Position.X
                    _y = System.Windows.Forms.Cursor.Position.Y
                    migiFL = True
                Else
                    ' With the icon range lock on, a click either selects an icon (for editing, or
                    ' for marking) or places a new icon. Which one depends on
                    ' CheckBox4/CheckBox33.
                    If CheckBox2.Checked = True Then  'アイコン範囲選択ロック
                        If CheckBox4.Checked = True OrElse CheckBox33.Checked = True Then 'アイコン全選択
                            'アイコン選択
                            For i = UBound(strIcon, 2) To 1 Step -1
                                ' An entry is skipped unless x, y, width and height (rows 1, 2, 8,
                                ' 9) are all numeric, so the CInt calls below cannot fail on them.
                                If IsNumeric(strIcon(1, i)) AndAlso IsNumeric(strIcon(2, i)) _
                                AndAlso IsNumeric(strIcon(8, i)) AndAlso IsNumeric(strIcon(9, i)) Then
                                Else
                                    Continue For
                                End If
                                ' When row 11 is "True", the hit box extends left of the stored x,
                                ' so x - width < px < x. Otherwise it is x < px < x + width. The
                                ' test uses strict inequalities, and only unmarked icons (row 5
                                ' "0") count. Example: x = 100 and width = 40 hit px 101..139
                                ' normally, and 61..99 when flagged.
                                If strIcon(11, i) = "True" Then
                                    If CInt(strIcon(1, i)) > p1_Ichix AndAlso CInt(strIcon(1, i)) - CInt(strIcon(8, i)) < p1_Ichix AndAlso
                                CInt(strIcon(2, i)) < p1_IchiY AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > p1_IchiY _
                                AndAlso strIcon(5, i) = "0" Then
                                    Else
                                        Continue For
                                    End If
                                Else
                                    If CInt(strIcon(1, i)) < p1_Ichix AndAlso CInt(strIcon(1, i)) + CInt(strIcon(8, i)) > p1_Ichix AndAlso
                                CInt(strIcon(2, i)) < p1_IchiY AndAlso CInt(strIcon(2, i)) + CInt(strIcon(9, i)) > p1_IchiY _
                                AndAlso strIcon(5, i) = "0" Then
                                    Else
                                        Continue For
                                    End If
                                End If

                                ' With CheckBox33, the hit icon is opened in the edit popup.
                                ' Otherwise it is marked for deletion.
                                If CheckBox33.Checked = True Then
                                    ' While an icon is being edited, clicks on other icons are
                                    ' ignored until Icon_hennshu_FL is cleared elsewhere.
                                    If Icon_hennshu_FL = True Then
                                        Exit Sub
                                    End If


                                    Dim tmp_Panel_X As Integer = CInt(strIcon(1, i)) - Panel7.Width - 10
                                    Dim tmp_Panel_Y As Integer = Panel7.Height + CInt(strIcon(2, i))
                                    'ポップアップ表示位置の変更
                                    Dim x As Integer
                                    Dim y As Integer
                                    ' The popup is placed in Panel1's visible area by subtracting
                                    ' the vertical scroll. If it would run past the picture
                                    ' bottom, it is pinned to the bottom. If that is negative, it
                                    ' falls back to the icon's y. It is then clamped to 0, and x
                                    ' is always 0. Example: picture height 600, panel 200, icon y
                                    ' 500, scroll 100 gives 700 > 600, so y = 300.
                                    Dim S_y As Integer = Panel1.VerticalScroll.Value
                                    ' The accumulated drag offsets start again from zero for each
                                    ' newly selected icon.
                                    Icon_Henido_x = 0
                                    Icon_Henido_y = 0

                                    If tmp_Panel_Y > PictureBox1.Height Then
                                        y = PictureBox1.Height - Panel7.Height - S_y
                                        If y < 0 Then
                                            y = CInt(strIcon(2, i)) - S_y
                                        End If
                                    Else
                                        y = CInt(strIcon(2, i)) - S_y
                                    End If
                                    x = 0
                                    If y < 0 Then
                                        y = 0
                                    End If
                                    Panel7.Enabled = True
                                    Panel7.Location = New Point(x, y)
                                    Panel7.Visible = True
                                    Label78.Text = i
                                    Label57.Text = strIcon(10, i) 'アイコン角度
                                    Label94.Text = strIcon(12, i)
                                    Label95.Text = strIcon(12, i)
                                    ' Label24/Label30 hold the position at selection. The
                                    ' drag-release code reads them back to work out how far the
                                    ' icon moved.
                                    Label24.Text = strIcon(1, i) ' アイコン停止時x座標
                                    Label30.Text = strIcon(2, i) ' アイコン停止時y座標
                                    ' Rows 3 and 4 receive a copy of the current width and height
                                    ' from rows 8 and 9.
                                    strIcon(3, i) = strIcon(8, i) 'Img_width
                                    strIcon(4, i) = strIcon(9, i) 'Img_height
                                    ' Setting a NumericUpDown's Value raises ValueChanged and
                                    ' throws if the value is outside Minimum..Maximum. f3_startFL
                                    ' is held False only while the three spinners are loaded.
                                    f3_startFL = False
                                    NumericUpDown35.Value = CDec(Val(strIcon(8, i)))
                                    NumericUpDown36.Value = CDec(Val(strIcon(9, i)))
                                    NumericUpDown37.Value = CDec(Val(strIcon(10, i))) 'アイコン回転
                                    f3_startFL = True
                                    ' Dir returns only the file-name part of a path that exists,
                                    ' so nothing is shown when the icon's file can no longer be
                                    ' found.
                                    Label90.Text = Dir(strIcon(0, i)) 'ファイル名表示
                                    ' CShort limits icon indexes to 32767 columns.
                                    Icon_Hen_No = CShort(i)
                                    icon_sentaku_x = CInt(p1_Ichix) 'アイコン選択時x座標
                                    icon_sentaku_y = CInt(p1_IchiY) 'アイコン選択時y座標
                                    Icon_hennshu_FL = True
                                    ' The jump skips past the f3_datasaveFL assignment after the
                                    ' loop, so only opening an icon for editing leaves that flag
                                    ' unchanged.
                                    GoTo Icon_sentaku_end
                                Else
                                    ' Marking stores "1" in row 5, and a running order number from
                                    ' intKeshi in row 6. Only the first hit is marked, because the
                                    ' method exits right after the redraw.
                                    strIcon(5, i) = "1"
                                    intKeshi = intKeshi + 1S
                                    strIcon(6, i) = intKeshi '選択順番号
                                    s_Gazou()
                                    If Panel17.Visible = True Then
                                        s_preview(CShort(Label85.Text), True) 'preview更新
                                    End If
                                    Exit Sub
                                End If

                            Next i
                            ' This point is reached only when no icon was hit, either in marking
                            ' mode or in edit mode.
                            f3_datasaveFL = True
Icon_sentaku_end:
                        Else
                            ' Outside selection mode, a click places a new icon when an icon or a
                            ' shape resource is pending.
                            If icon_onFL OrElse (zukei_onFL AndAlso resouse_sentaku <> "") Then
                                ' The guard passes when either sumX or resouse_sentaku differs
                                ' from the values they are reset to below. So after a reset,
                                ' clicks do nothing until a new resource is chosen.
                                If sumX <> 999 OrElse resouse_sentaku <> "" Then
                                Else
                                    Exit Sub
                                End If

                                gazo_Off = True

                                ' The click point is passed to s_Icon_set through
                                ' gazo_idox/gazo_idoy. Icon_Hen_No then takes the last column of
                                ' strIcon, which assumes s_Icon_set appends the new icon there.
                                gazo_idox = CInt(p1_Ichix)
                                gazo_idoy = CInt(p1_IchiY)
                                s_Icon_set(icon_w, icon_h, CheckBox21.Checked)
                                Icon_Hen_No = CShort(UBound(strIcon, 2))
                                If CheckBox39.Checked = True Then
                                    CheckBox39.Checked = False
                                End If
                                ' Unless CheckBox35 is checked, the pending resource is cleared
                                ' after one placement, so each placement needs a new choice.
                                If CheckBox35.Checked = False Then
                                    sumX = 999
                                    resouse_sentaku = ""
                                    CheckBox20.Checked = False
                                    CheckBox21.Checked = False
                                End If
                                f3_datasaveFL = True
                                Exit Sub
                            End If
                        End If
                    Else
                        ' back_Cange_FL stays True for the whole text branch, and every exit path
                        ' below sets it back to False.
                        If CheckBox8.Checked = True Then  '背景色選択
                            back_Cange_FL = True

                            If CheckBox9.Checked = True OrElse CheckBox29.Checked = True Then ''文字選択 '文字全選択
                                'ダブルクリック
                                For i = UBound(strMoji, 2) To 1 Step -1
                                    If IsNumeric(strMoji(1, i)) AndAlso IsNumeric(strMoji(2, i)) Then
                                    Else
                                        Continue For
                                    End If

                                    If CInt(strMoji(1, i)) - 14 < p1_Ichix AndAlso CInt(strMoji(1, i)) + 14 > p1_Ichix AndAlso
                                    CInt(strMoji(2, i)) - 14 < p1_IchiY AndAlso CInt(strMoji(2, i)) + 14 > p1_IchiY _
                                    AndAlso strMoji(5, i) = "0" Then
                                    Else
                                        Continue For
                                    End If
                                    If CheckBox29.Checked = True Then
                                        ' While a character is being edited, clicks on others are
                                        ' ignored and the method leaves at once.
                                        If Moji_hennshu_FL = True Then
                                            back_Cange_FL = False
                                            Exit Sub
                                        End If
                                        'ポップアップ表示位置の変更

                                        Dim tmp_Panel_X As Integer = Panel6.Width + 40 + CInt(strMoji(1, i))
                                        Dim tmp_Panel_Y As Integer = Panel6.Height + 40 + CInt(strMoji(2, i))

                                        'ポップアップ表示位置の変更
                                        Dim x As Integer
                                        Dim y As Integer
                                        ' The popup is placed in Panel1's visible coordinates.
                                        ' Horizontally, if the popup plus a 40-pixel margin would
                                        ' pass the right edge, it is set 282 pixels in from that
                                        ' edge; otherwise it goes at the character's x.
                                        ' Vertically, it goes 230 above the character when it
                                        ' would overflow, and 60 below when that is negative or
                                        ' there is room. Example: character y 500, panel 150,
                                        ' picture 600, no scroll gives 690 > 600, so y = 270.
                                        Dim S_x As Integer = Panel1.HorizontalScroll.Value
                                        Dim S_y As Integer = Panel1.VerticalScroll.Value
                                        moji_Henido_x = 0
                                        moji_Henido_y = 0
                                        If tmp_Panel_X > PictureBox1.Width Then

                                            x = PictureBox1.Width - 242 - 40 - S_x

                                        Else
                                            x = CInt(strMoji(1, i)) - S_x
                                        End If


                                        If tmp_Panel_Y > PictureBox1.Height Then
                                            y = CInt(strMoji(2, i)) - 140 - 90 - S_y
                                            If y < 0 Then
                                                y = CInt(strMoji(2, i)) + 60 - S_y
                                            End If
                                        Else
                                            y = CInt(strMoji(2, i)) + 60 - S_y
                                        End If
                                        Panel6.Enabled = True
                                        Panel6.Location = New Point(x, y)
                                        Panel6.Visible = True
                                        ' The index and group number are kept so that a later drag
                                        ' can move the character and its group together.
                                        moji_Hen_No = CShort(i)
                                        moji_Hen_setNO = CInt(strMoji(7, i))
                                        Label40.Text = strMoji(0, i)
                                        TextBox1.Text = strMoji(0, i)
                                        moji_Hen_moji = strMoji(0, i)
                                        TextBox1.Select()
                                        ' Colour cells hold four values separated by "/", passed
                                        ' in order as alpha, red, green, blue. Each must parse as
                                        ' an integer in 0..255, or CInt or FromArgb throws.
                                        Dim stArray As String() = strMoji(8, i).Split("/"c)
                                        Label41.BackColor = Color.FromArgb(CInt(stArray(0)), CInt(stArray(1)), CInt(stArray(2)), CInt(stArray(3)))
                                        Label43.BackColor = Color.FromArgb(CInt(stArray(0)), CInt(stArray(1)), CInt(stArray(2)), CInt(stArray(3)))
                                        Dim stArray2 As String() = strMoji(10, i).Split("/"c) '影色
                                        Label134.BackColor = Color.FromArgb(CInt(stArray2(0)), CInt(stArray2(1)), CInt(stArray2(2)), CInt(stArray2(3)))
                                        Label133.BackColor = Color.FromArgb(CInt(stArray2(0)), CInt(stArray2(1)), CInt(stArray2(2)), CInt(stArray2(3)))


                                        Dim stArray1 As String() = strMoji(9, i).Split("/"c) '縁取色
                                        Label158.BackColor = Color.FromArgb(CInt(stArray1(0)), CInt(stArray1(1)), CInt(stArray1(2)), CInt(stArray1(3)))
                                        Label159.BackColor = Color.FromArgb(CInt(stArray1(0)), CInt(stArray1(1)), CInt(stArray1(2)), CInt(stArray1(3)))
                                        ' Row 14 holds "/"-separated fields, and only the second
                                        ' is read here. Option Strict Off turns the string into a
                                        ' number for the comparison, so "0.1" shows as "1".
                                        Dim stArray3 As String() = strMoji(14, i).Split("/"c) '縁取幅
                                        If stArray3(1) < 0.2 Then
                                            Label60.Text = "1"
                                        Else
                                            Label60.Text = stArray3(1)
                                            Label112.Text = stArray3(1)
                                        End If

                                        moji_Hen_iro = strMoji(8, i)
                                        Label100.Text = strMoji(3, i)
                                        Label42.Text = strMoji(4, i)
                                        ' The size must fit in a Short and in NumericUpDown17's
                                        ' range, because both the conversion and the spinner throw
                                        ' otherwise.
                                        moji_Hen_size = CShort(strMoji(4, i))
                                        NumericUpDown17.Value = CInt(strMoji(4, i)) '2014年10月17日追加

                                        Label46.Text = strMoji(1, i)
                                        ' The position is kept both as label text and as Integer
                                        ' fields, and later edits read the fields.
                                        moji_Hen_x = CInt(strMoji(1, i))
                                        Label47.Text = strMoji(2, i)
                                        moji_Hen_y = CInt(strMoji(2, i))
                                        Label49.Text = strMoji(13, i) '文字の角度

                                        ' The angle must fit in a Short and in NumericUpDown19's
                                        ' range. The spinner shows it negated, as its ValueChanged stores it.
                                        moji_Hen_kakudo = CShort(strMoji(13, i))
                                        NumericUpDown19.Value = -CInt(strMoji(13, i))
                                        Moji_hennshu_FL = True
                                    Else
                                        ' CheckBox9 marks the hit character with "1" in row 5 and
                                        ' the next intKeshi_moji order number in row 6.
                                        If CheckBox9.Checked = True Then
                                            strMoji(5, i) = "1"
                                            intKeshi_moji = intKeshi_moji + 1S
                                            strMoji(6, i) = intKeshi_moji  '選択順番号
                                            ' The group pass also visits the clicked character
                                            ' itself, so with CheckBox27 checked every member of
                                            ' the group, the clicked one included, ends up with
                                            ' "2" and the same order number.
                                            If CheckBox27.Checked = True Then '同じ組文字削除
                                                For u = UBound(strMoji, 2) To 1 Step -1
                                                    If strMoji(7, i) = strMoji(7, u) Then
                                                        strMoji(5, u) = "2"
                                                        strMoji(6, u) = CStr(intKeshi_moji)
                                                    End If
                                                Next u
                                            End If
                                            back_Cange_FL = False
                                            s_Gazou()
                                            If Panel17.Visible = True Then
                                                s_preview(CShort(Label85.Text), True) 'preview更新
                                            End If
                                            Exit Sub
                                        End If
                                    End If
                                Next i
                                ' This point is reached only when the scan found no character
                                ' under the cursor.
                                f3_datasaveFL = True
                            Else
                                ' In continuous mode, one click lays out the whole text of
                                ' RichTextBox1 as a single new group. It runs only when CheckBox5
                                ' is checked, and clears it at the end.
                                If CheckBox19.Checked = True AndAlso RichTextBox1.Text <> "" AndAlso CheckBox12.Checked = False Then '連続して追加

                                    If CheckBox5.Checked = False Then
                                        back_Cange_FL = False
                                        Exit Sub
                                    End If


                                    ' Colour index, start point, angle and size are saved here,
                                    ' because the loop overwrites the shared fields for each
                                    ' placement. They are restored after the loop.
                                    Dim i_txtColor As Short = CInt(Label19.Text) - 1 'テキストカラーをもとの色に戻す為
                                    Dim i_p1_Ichix As Integer = p1_Ichix
                                    Dim i_p1_IchiY As Integer = p1_IchiY
                                    Dim iSaveGakudo As Integer = moji_Gakudo
                                    moji_Gakudo = 0
                                    Dim i_writeM As Short = CInt(ComboBox3.Text) '元の文字サイズ
                                    Dim i_ComboBox3 As Short = CInt(ComboBox3.Text) '文字サイズ
                                    ' Every placement made in this click shares one new group
                                    ' number.
                                    kumimoji_No = kumimoji_No + 1
                                    Dim i_Loop As Short = 1 '１文字用の１

                                    If RadioButton22.Checked = True Then

                                        i_Loop = CShort(NumericUpDown11.Value) '二文字Loop
                                    ElseIf RadioButton15.Checked = True Then
                                        i_Loop = 1 '１文字用
                                    End If

                                    ' pic3_mojisize_get fills mojisize_get with one column per
                                    ' character, in a mode picked by the radio buttons. Randomize
                                    ' runs after it, so the reseed affects only the later Rnd
                                    ' colour picks.
                                    If CheckBox28.Checked = False Then
                                        ''てきとう
                                        'ランダム
                                        If RadioButton24.Checked = True Then
                                            pic3_mojisize_get("ran", i_Loop)
                                        ElseIf RadioButton12.Checked = True Then 'グラデーション
                                            pic3_mojisize_get("gaku", i_Loop)
                                        Else
                                            pic3_mojisize_get("sei", i_Loop)
                                        End If
                                        Randomize()
                                    End If



                                    ' The loop runs from 0 to Star_count inclusive. For a full
                                    ' circle with a 30° step that is 360/30 = 12, so 13 placements
                                    ' of the whole text; a heart doubles it to 24, giving 25.
                                    ' CheckBox28 forces a single placement.
                                    Dim Star_count As Integer = UBound(mojisize_get, 2)
                                    If RadioButton14.Checked = True Then '全円
                                        Star_count = CInt(360 / NumericUpDown13.Value)
                                    ElseIf RadioButton46.Checked = True Then '全ハート2014年10月30日追記
                                        Star_count = CInt(360 / NumericUpDown13.Value) * 2
                                    End If

                                    If CheckBox28.Checked = True Then
                                        Star_count = 0
                                    End If
                                    '色数カウントＲｂ
                                    Dim i_RB3 As Short
                                    ' i_RB3 is the size lost per character in size mode: (start
                                    ' size - Label62) / (characters × loops - 1). Example: 40, 10,
                                    ' four characters and one loop give 30 / 3 = 10. Texts shorter
                                    ' than two characters use 0, which avoids dividing by zero.
                                    If RadioButton15.Checked = True Then
                                        If RichTextBox1.Text.Length < 2 Then
                                            i_RB3 = 0
                                        Else
                                            i_RB3 = CShort(CInt((CInt(i_ComboBox3) - Val(Label62.Text))) / (RichTextBox1.Text.Length * i_Loop - 1))
                                        End If
                                    End If
                                    Dim i_RB17 As Short
                                    If RadioButton17.Checked = True OrElse RadioButton18.Checked = True Then
                                        If RichTextBox1.Text.Length < 2 Then
                                            i_RB17 = 0
                                        Else
                                            ' i_RB17 is the per-character shrink for arcs: size ×
                                            ' (1 - NumericUpDown39 / 100) / (characters × loops -
                                            ' 1). Example: size 40, 50 %, five characters gives 20
                                            ' / 4 = 5.
                                            i_RB17 = CShort(CInt(i_ComboBox3 - i_ComboBox3 * NumericUpDown39.Value / 100) / (RichTextBox1.Text.Length * i_Loop - 1))
                                        End If
                                    End If

                                    ' i_MojiWidth scales 22 by NumericUpDown30/50 and by size/44.
                                    ' NumericUpDown30 = 50 with size 44 gives exactly 22.
                                    Dim i_MojiWidth As Short = CShort(CDbl(NumericUpDown30.Value / 50) * (Val(ComboBox3.Text) / 44) * 22)
                                    ' colorstopFl stays True only while the placements are made,
                                    ' and is set back to False after the loop.
                                    colorstopFl = True
                                    Dim iColor As Short = 1 '赤に
                                    For j = 0 To Star_count

                                        ' Random colour draws 1..N and subtracts 1, giving an
                                        ' index 0..N-1. Sequential colour uses (start index + j)
                                        ' mod N. Start 2 with N = 3 gives 2, 0, 1, 2, and so on.
                                        If RadioButton7.Checked = True OrElse RadioButton8.Checked = True OrElse RadioButton19.Checked = True Then '連続 ' #紫色にする
                                            If RadioButton8.Checked = True Then  'ランダム
                                                Dim IC_color As Integer = CInt(Int(Rnd() * NumericUpDown4.Value) + 1)
                                                color_Change(IC_color - 1)
                                            ElseIf RadioButton7.Checked = True Then '連続
                                                iColor = CShort((i_txtColor + j) Mod (NumericUpDown4.Value))
                                                color_Change(iColor)
                                            End If

                                        End If

                                        ' Except in circle and heart modes, the angle is set again
                                        ' on every pass, either to the negated NumericUpDown5
                                        ' value or to 0.
                                        If RadioButton14.Checked = False AndAlso RadioButton46.Checked = False Then
                                            If RadioButton23.Checked = True OrElse RadioButton50.Checked = True Then
                                                moji_Gakudo = -NumericUpDown5.Value
                                            Else
                                                moji_Gakudo = 0
                                            End If
                                        End If
                                        If RadioButton21.Checked = True Then '中心点縮小、拡大
                                            If CheckBox28.Checked = True AndAlso j = 0 Then
                                                moji_Gakudo = -NumericUpDown8.Value
                                            End If
                                            ' In diagonal mode, characters flagged "1" in row 5 of
                                            ' mojisize_get are enlarged by NumericUpDown30
                                            ' percent. Example: base 40 and 25 % give 50.
                                            If CheckBox58.Checked = True AndAlso mojisize_get(5, j) = 1 Then '文字を斜めに
                                                ComboBox3.Text = CInt(Val(i_writeM)) + CInt(Val(i_writeM) * NumericUpDown30.Value / 100)
                                            Else
                                                ComboBox3.Text = CInt(Val(i_writeM))
                                            End If
                                            Dim i_textHabaY As Short = CShort(Val(i_writeM) * NumericUpDown30.Value / 100)
                                            Dim i_textHabaX As Short = NumericUpDown31.Value
                                            ' A flagged first character moves the start point by
                                            ' the two offsets, and the direction of the move
                                            ' depends on whether vertical writing is on.
                                            If j = 0 AndAlso mojisize_get(5, 0) = "1" Then
                                                If CheckBox22.Checked = True Then '縦混
                                                    p1_IchiY = i_p1_IchiY + i_textHabaY
                                                    p1_Ichix = i_p1_Ichix - i_textHabaX
                                                Else
                                                    p1_Ichix = i_p1_Ichix + i_textHabaY
                                                    p1_IchiY = i_p1_IchiY - i_textHabaX
                                                End If
                                            End If
                                            If j > 0 Then
                                                If j = 1 AndAlso CheckBox22.Checked = True AndAlso mojisize_get(5, 0) = "1" Then
                                                    p1_IchiY = i_p1_IchiY + i_textHabaY
                                                    p1_Ichix = i_p1_Ichix '自分で書く場合用
                                                End If

                                                ' In vertical writing, Y advances from the current
                                                ' point by the previous character's height (row 1)
                                                ' times _M, plus the spacing in Label22. Centred
                                                ' modes add another 34 % of that height.
                                                If CheckBox22.Checked = True Then '縦書き

                                                    If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then
                                                        '中心の場合
                                                        p1_IchiY = CLng(CSng(p1_IchiY +
                                                                        CInt(mojisize_get(1, j - 1)) * _M + CInt(mojisize_get(1, j - 1) * 0.34) + CInt(Label22.Text)))
                                                    Else
                                                        If mojisize_get(5, j) = "1" Then
                                                            If mojisize_get(5, j - 1) <> 1 Then '２行目からのみ
                                                                p1_IchiY = CLng(CSng(p1_IchiY +
                                                                     i_MojiWidth * _M + CInt(mojisize_get(1, j - 1)) * _M + CInt(Label22.Text)))
                                                            Else
                                                                p1_IchiY = CLng(CSng(p1_IchiY +
                                                                            CInt(mojisize_get(1, j - 1)) * _M + CInt(Label22.Text)))
                                                            End If
                                                        ElseIf mojisize_get(5, j - 1) = "1" Then
                                                            p1_IchiY = CLng(CSng(p1_IchiY -
                                                                    i_MojiWidth * _M + CInt(mojisize_get(1, j - 1)) * _M + CInt(Label22.Text)))
                                                        Else
                                                            p1_IchiY = CLng(CSng(p1_IchiY +
                                                                    CInt(mojisize_get(1, j - 1)) * _M + CInt(Label22.Text)))
                                                        End If
                                                        If mojisize_get(5, j) = "1" Then
                                                            p1_Ichix = i_p1_Ichix - i_textHabaX
                                                        Else
                                                            p1_Ichix = i_p1_Ichix
                                                        End If
                                                    End If
                                                Else

                                                    ' For a horizontal line at angle -NumericUpDown8, x
                                                    ' is measured from the saved start using row 3 of
                                                    ' the previous column times cos, plus spacing × j. Y
                                                    ' uses cos × tan, which equals sin, plus or minus
                                                    ' spacing × j. When the angle is zero, the plain
                                                    ' branch leaves Y as it is.
                                                    Dim d As Double = -NumericUpDown8.Value
                                                    Dim dr As Double = (d * Math.PI) / 180 'ラジアン。
                                                    'Point計算
                                                    If (RadioButton47.Checked = True OrElse RadioButton48.Checked = True) AndAlso CheckBox58.Checked = False Then '中心の場合

                                                        ' Centred horizontal text advances x from the
                                                        ' current point, not from the start: previous width
                                                        ' (row 0), plus 34 % of this character's width, plus
                                                        ' spacing.
                                                        p1_Ichix = CLng(p1_Ichix + CInt(mojisize_get(0, j - 1)) + Math.Ceiling(CInt(mojisize_get(0, j)) * 0.34) + CInt(Label22.Text))

                                                        If d < 0 Then
                                                            p1_IchiY = CLng(i_p1_IchiY +
                                                                            CInt(CInt(mojisize_get(3, j - 1)) + CInt(mojisize_get(3, j - 1)) * 0.34) * Math.Cos(dr) * Math.Tan(dr) - CInt(Label22.Text) * j)
                                                        ElseIf d > 0 Then
                                                            p1_IchiY = CLng(i_p1_IchiY +
                                                                            CInt(CInt(mojisize_get(3, j - 1)) + CInt(mojisize_get(3, j - 1)) * 0.34) * Math.Cos(dr) * Math.Tan(dr) + CInt(Label22.Text) * j)
                                                        End If
                                                    Else
                                                        ' Diagonal mode adds i_MojiWidth to flagged
                                                        ' characters. It adds a quarter of it to the
                                                        ' character after a flagged one, and raises flagged
                                                        ' characters by i_textHabaX.
                                                        If CheckBox58.Checked = True Then '下部中央
                                                            If mojisize_get(5, j) = "1" Then '文字を斜めに
                                                                If mojisize_get(5, j - 1) <> 1 Then

                                                                    p1_Ichix = CLng(i_p1_Ichix + i_MojiWidth + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) + CInt(Label22.Text) * j)
                                                                Else
                                                                    p1_Ichix = CLng(i_p1_Ichix + i_MojiWidth + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) + CInt(Label22.Text) * j)
                                                                End If
                                                                If d < 0 Then
                                                                    '横練が１の場合
                                                                    p1_IchiY = CLng(i_p1_IchiY - i_textHabaX + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) - CInt(Label22.Text) * j)
                                                                ElseIf d > 0 Then
                                                                    p1_IchiY = CLng(i_p1_IchiY - i_textHabaX + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) + CInt(Label22.Text) * j)
                                                                Else
                                                                    p1_IchiY = CLng(i_p1_IchiY - i_textHabaX)
                                                                End If
                                                            Else
                                                                If mojisize_get(5, j - 1) = "1" Then '２行目の文字がずれる
                                                                    p1_Ichix = CLng(i_p1_Ichix + CInt(i_MojiWidth / 4) + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) + CInt(Label22.Text) * j)
                                                                Else
                                                                    p1_Ichix = CLng(i_p1_Ichix + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) + CInt(Label22.Text) * j)
                                                                End If
                                                                If d < 0 Then
                                                                    '横練が１の場合
                                                                    p1_IchiY = CLng(i_p1_IchiY + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) - CInt(Label22.Text) * j)
                                                                ElseIf d > 0 Then
                                                                    p1_IchiY = CLng(i_p1_IchiY + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) + CInt(Label22.Text) * j)
                                                                Else
                                                                    p1_IchiY = CLng(i_p1_IchiY)
                                                                End If
                                                            End If
                                                        Else
                                                            p1_Ichix = CLng(i_p1_Ichix + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) + CInt(Label22.Text) * j)
                                                            If d < 0 Then
                                                                '横練が１の場合
                                                                p1_IchiY = CLng(i_p1_IchiY + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) - CInt(Label22.Text) * j)
                                                            ElseIf d > 0 Then
                                                                p1_IchiY = CLng(i_p1_IchiY + CInt(mojisize_get(3, j - 1)) * Math.Cos(dr) * Math.Tan(dr) + CInt(Label22.Text) * j)
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' For arcs and circles, r scales the bulge by
                                        ' NumericUpDown12/10 × _M, and each character sits
                                        ' 180/i_moji_Suu × j degrees around. In the "全円" setting
                                        ' with a last column index of 10, i_moji_Suu = 6, so the
                                        ' step is 30°. Otherwise the last column index is used,
                                        ' with a minimum of 1.
                                        If RadioButton17.Checked = True OrElse RadioButton18.Checked = True Then  '円 '文字幅の半分
                                            Dim r As Single = CSng(NumericUpDown12.Value / 10) * _M
                                            Dim i_Chiten_agle As Short = 0
                                            Dim i_moji_Suu As Short
                                            If ComboBox1.Text = "全円" Then
                                                i_moji_Suu = CShort((Math.Floor(UBound(mojisize_get, 2) / 2)) + 1)
                                            Else
                                                i_moji_Suu = UBound(mojisize_get, 2)
                                                If i_moji_Suu = 0 Then
                                                    i_moji_Suu = 1
                                                End If
                                            End If
                                            If j > 0 Then
                                                i_Chiten_agle = CShort(180 / i_moji_Suu * j)
                                            End If
                                            Dim theta As Double = (i_Chiten_agle * Math.PI) / 180
                                            If j = 0 Then
                                            Else
                                                ' After the first character the size drops by i_RB17
                                                ' per step, never below 10.
                                                If CInt(i_ComboBox3 - i_RB17) < 10 Then
                                                    i_ComboBox3 = 10
                                                Else
                                                    i_ComboBox3 = i_ComboBox3 - i_RB17
                                                End If
                                            End If
                                            ComboBox3.Text = CInt(i_ComboBox3)

                                            'ラジアンに直します
                                            Dim d1 As Double = -NumericUpDown14.Value
                                            Dim dr1 As Double = (d1 * Math.PI) / 180
                                            'Point計算
                                            If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then  '中心の場合
                                                ' R1 is derived from row 3 of the last column and
                                                ' the total spacing, divided by π. The "全円" setting
                                                ' halves it and adds half the first width. On the
                                                ' plain circle path, x = start + R1 - R1·cosθ and y
                                                ' = start ∓ R1·sinθ. With R1 = 100 at θ = 90°, that
                                                ' gives x + 100 and y - 100 when rising.
                                                Dim R1 As Integer
                                                If j > 0 Then
                                                    R1 = CInt((Val(mojisize_get(3, UBound(mojisize_get, 2))) / Math.PI) + Val(mojisize_get(3, UBound(mojisize_get, 2)) * 0.34) / Math.PI + CInt(Label22.Text) * UBound(mojisize_get, 2) / Math.PI)
                                                    If ComboBox1.Text = "全円" Then
                                                        R1 = CInt(Math.Ceiling(R1 / 2) + Val(mojisize_get(0, 0)) / 2)
                                                    End If
                                                    If RadioButton17.Checked = True Then '上に盛り上がる
                                                        If ComboBox1.Text = "円弧" Then
                                                            ' In the "円弧" setting, x advances by 1.34 times row
                                                            ' 3 of the previous column. It is pulled back by the
                                                            ' shrink already applied (i_writeM / current size ×
                                                            ' i_RB17 × j), and the tilt NumericUpDown14 adds a
                                                            ' sin offset to Y.
                                                            p1_Ichix = CLng(i_p1_Ichix + CInt(Val(mojisize_get(3, j - 1)) * 1.34) - ((i_writeM / i_ComboBox3) * i_RB17 * j) + CInt(Label22.Text) * j)
                                                            p1_IchiY = CLng(i_p1_IchiY - R1 * Math.Sin(theta) * r + CInt(mojisize_get(3, j - 1)) * Math.Sin(dr1))
                                                        Else
                                                            p1_Ichix = CLng(i_p1_Ichix + R1 - R1 * Math.Cos(theta))
                                                            p1_IchiY = CLng(i_p1_IchiY - R1 * Math.Sin(theta))
                                                        End If
                                                    Else
                                                        If ComboBox1.Text = "円弧" Then
                                                            p1_Ichix = CLng(i_p1_Ichix + CInt(Val(mojisize_get(3, j - 1)) * 1.34) - ((i_writeM / i_ComboBox3) * i_RB17 * j) + CInt(Label22.Text) * j)
                                                            p1_IchiY = CLng(i_p1_IchiY + R1 * Math.Sin(theta) * r + CInt(mojisize_get(3, j - 1)) * Math.Sin(dr1))
                                                        Else
                                                            p1_Ichix = CLng(i_p1_Ichix + R1 - R1 * Math.Cos(theta))
                                                            p1_IchiY = CLng(i_p1_IchiY + R1 * Math.Sin(theta))
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                Dim R1 As Integer = CInt(Val(mojisize_get(3, UBound(mojisize_get, 2))) / Math.PI + CInt(Label22.Text) * UBound(mojisize_get, 2) / Math.PI)
                                                If ComboBox1.Text = "全円" Then
                                                    R1 = CInt(Math.Ceiling(R1 / 2) + Val(mojisize_get(0, 0)) / 2)
                                                End If
                                                If j > 0 Then
                                                    If RadioButton17.Checked = True Then '上に盛り上がる
                                                        If ComboBox1.Text = "円弧" Then
                                                            p1_Ichix = CLng(i_p1_Ichix + CInt(mojisize_get(3, j - 1)) - ((i_writeM / i_ComboBox3) * i_RB17 * j) + CInt(Label22.Text) * j)
                                                            p1_IchiY = CLng(i_p1_IchiY - R1 * Math.Sin(theta) * r + CInt(mojisize_get(3, j - 1)) * Math.Sin(dr1) - ((i_writeM / i_ComboBox3) * i_RB17 * j))
                                                        Else
                                                            p1_Ichix = CLng(i_p1_Ichix + R1 - R1 * Math.Cos(theta))
                                                            p1_IchiY = CLng(i_p1_IchiY - R1 * Math.Sin(theta))
                                                        End If
                                                    Else
                                                        '下に下がる
                                                        If ComboBox1.Text = "円弧" Then
                                                            p1_Ichix = CLng(i_p1_Ichix + CInt(mojisize_get(3, j - 1)) - ((i_writeM / i_ComboBox3) * i_RB17 * j) + CInt(Label22.Text) * j)
                                                            p1_IchiY = CLng(i_p1_IchiY + R1 * Math.Sin(theta) * r + CInt(mojisize_get(3, j - 1)) * Math.Sin(dr1) + ((i_writeM / i_ComboBox3) * i_RB17 * j))
                                                        Else
                                                            p1_Ichix = CLng(i_p1_Ichix + R1 - R1 * Math.Cos(theta))
                                                            p1_IchiY = CLng(i_p1_IchiY + R1 * Math.Sin(theta))
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                        If RadioButton22.Checked = True Then '波モード
                                            If j > 0 Then '波 二行目から
                                                ' In wave mode the phase is -NumericUpDown32 × 5 × j
                                                ' degrees, and the amplitude is NumericUpDown9 × 10
                                                ' plus spacing. Example: NumericUpDown32 = 6 at j =
                                                ' 3 gives -90°, so sin = -1 and the character sits
                                                ' one amplitude above the start.
                                                Dim d1 As Double = -NumericUpDown32.Value * 5 * j

                                                Dim dr1 As Double = (d1 * Math.PI) / 180 'ラジアン。


                                                Dim r As Integer = CInt(NumericUpDown9.Value * 10)
                                                If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then '中心の場合
                                                    If CheckBox22.Checked = True Then '縦書き''縦書き中心
                                                        p1_Ichix = CLng(i_p1_Ichix + (r + CInt(Label22.Text)) * Math.Sin(dr1))
                                                        p1_IchiY = CLng(CSng(p1_IchiY +
                                                                        CInt(mojisize_get(1, j - 1)) * _M + CInt(mojisize_get(1, j - 1) * 0.34) + CInt(Label22.Text)))
                                                    Else
                                                        '''横書き中心
                                                        p1_Ichix = CLng(p1_Ichix + CInt(mojisize_get(0, j - 1)) + CInt(mojisize_get(0, j - 1) * 0.34) + CInt(Label22.Text))
                                                        p1_IchiY = CLng(i_p1_IchiY + (r + CInt(Label22.Text)) * Math.Sin(dr1))
                                                    End If
                                                Else
                                                    If CheckBox22.Checked = True Then '縦書き''縦書き中心
                                                        p1_Ichix = CLng(i_p1_Ichix + (r + CInt(Label22.Text)) * Math.Sin(dr1))
                                                        p1_IchiY = CLng(CSng(p1_IchiY +
                                                                        CInt(mojisize_get(1, j - 1)) * _M + CInt(Label22.Text)))
                                                    Else
                                                        '''横書き
                                                        If CheckBox59.Checked = True Then '上下に移動
                                                            ' With CheckBox59 the phase runs from 0 to π over
                                                            ' the columns, so size = i_writeM - r·sin is
                                                            ' smallest mid-text. Base 40 with NumericUpDown9 = 4
                                                            ' (r = 20) reaches 20 at the middle. Sizes of 4 or
                                                            ' less are not applied. The first half advances x
                                                            ' before the size changes, and the second half
                                                            ' after.
                                                            dr1 = (j / UBound(mojisize_get, 2) * 180 * Math.PI) / 180
                                                            r = CInt(NumericUpDown9.Value * 5)
                                                            If j < (Star_count / 2) + 1 Then
                                                                p1_Ichix = CLng(p1_Ichix + CInt(mojisize_get(0, j - 1)) * (i_ComboBox3 / i_writeM) + CInt(Label22.Text)) '前半 '4/18変更（１行目にも適用の為)
                                                                p1_IchiY = i_p1_IchiY
                                                                If i_writeM - (r * Math.Sin(dr1)) > 4 Then
                                                                    i_ComboBox3 = CShort(i_writeM - (r * Math.Sin(dr1)))
                                                                End If
                                                                ' CheckBox60 raises Y by the width times the
                                                                ' fraction of size lost, so shrunken characters
                                                                ' shift upward instead of keeping the same line.
                                                                If CheckBox60.Checked = True Then p1_IchiY = CLng(i_p1_IchiY - (CInt(mojisize_get(0, j)) * (1 - (i_ComboBox3 / i_writeM))))
                                                            Else
                                                                If i_writeM - (r * Math.Sin(dr1)) > 4 Then
                                                                    i_ComboBox3 = CShort(i_writeM - (r * Math.Sin(dr1)))
                                                                End If
                                                                p1_Ichix = CLng(p1_Ichix + CInt(mojisize_get(0, j - 1)) * (i_ComboBox3 / i_writeM) + CInt(Label22.Text)) '前半 '4/18変更（１行目にも適用の為)
                                                                p1_IchiY = i_p1_IchiY

                                                                If CheckBox60.Checked = True Then p1_IchiY = CLng(i_p1_IchiY - (CInt(mojisize_get(0, j)) * (1 - (i_ComboBox3 / i_writeM))))
                                                            End If
                                                            ComboBox3.Text = CInt(i_ComboBox3)
                                                        Else
                                                            p1_Ichix = CLng(p1_Ichix + CInt(mojisize_get(0, j - 1)) + CInt(Label22.Text))
                                                            p1_IchiY = CLng(i_p1_IchiY + (r + CInt(Label22.Text)) * Math.Sin(dr1))
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If

                                        ' In size mode, each character after the first is smaller
                                        ' by i_RB3, never below 10, unless the ratio input
                                        ' (CheckBox17) is in charge.
                                        If RadioButton15.Checked = True Then 'サイズ
                                            If CheckBox17.Checked = True Then
                                            Else
                                                If j = 0 Then
                                                Else
                                                    If CInt(i_ComboBox3 - i_RB3) < 10 Then
                                                        i_ComboBox3 = 10
                                                    Else
                                                        i_ComboBox3 = i_ComboBox3 - i_RB3
                                                    End If
                                                End If
                                                ComboBox3.Text = CInt(i_ComboBox3)

                                                If j = 0 Then
                                                    If CheckBox22.Checked = True Then p1_IchiY = p1_IchiY + i_RB3  '縦書き
                                                Else
                                                    p1_IchiY = p1_IchiY
                                                End If

                                            End If

                                            If CheckBox17.Checked = False AndAlso j > 0 Then
                                                ' NumericUpDown24 tilts the run. Horizontal text
                                                ' steps x by the previous width minus the cumulative
                                                ' shrink, leftward when CheckBox24 is checked, and Y
                                                ' follows tan of the tilt.
                                                Dim d_theta1 As Double = -NumericUpDown24.Value
                                                Dim theta1 As Double = (d_theta1 * Math.PI) / 180

                                                If CheckBox22.Checked = True Then
                                                    p1_IchiY = CInt(p1_IchiY + CInt(Val(mojisize_get(1, j)) * _M * CSng(i_ComboBox3 / (i_writeM - i_RB3))) - (i_RB3 * j) + CInt(Label22.Text))
                                                    p1_Ichix = CLng(i_p1_Ichix + (CInt(Val(mojisize_get(3, j - 1)))) * Math.Tan(theta1) + CInt(Label22.Text) * Math.Tan(theta1) * j)
                                                Else
                                                    If CheckBox24.Checked = True Then
                                                        p1_Ichix = CInt(p1_Ichix) - CInt(Val(mojisize_get(0, j - 1)) - (i_RB3 * j) + CInt(Label22.Text))
                                                    Else
                                                        p1_Ichix = CInt(p1_Ichix) + CInt(Val(mojisize_get(0, j - 1)) - (i_RB3 * j) + CInt(Label22.Text))
                                                    End If
                                                    Dim cont As Integer = CInt((CInt(Val(mojisize_get(3, j - 1)))) * Math.Tan(theta1) + CInt(Label22.Text) * Math.Tan(theta1) * j)
                                                    p1_IchiY = CLng(i_p1_IchiY + cont + i_RB3 * j * 0.2)
                                                End If
                                            End If

                                        End If
                                        ' The ratio input sets the shared _M to i_penta × j + 1,
                                        ' going from 1 at j = 0 to the entered value at the last
                                        ' column. Entry 2 with last index 4 gives 1.5 at j = 2. An
                                        ' entry of 1 leaves _M unchanged, and _M is reset to 1
                                        ' after the loop.
                                        If CheckBox17.Checked = True Then '比率入力ペタ
                                            If j = 0 Then
                                                p1_IchiY = CLng(i_p1_IchiY - CInt(Val(mojisize_get(0, j))) * 0.1)
                                            Else
                                                If Val(ComboBox9.Text) - 1 = 0 Then
                                                Else
                                                    Dim i_penta As Single
                                                    i_penta = CSng((Val(ComboBox9.Text) - 1) / UBound(mojisize_get, 2))
                                                    _M = i_penta * (j + 1) + 1
                                                    _M = _M - i_penta
                                                    p1_IchiY = CLng(i_p1_IchiY - CInt(Val(mojisize_get(0, j))) * _M * 0.13)
                                                End If
                                            End If
                                            If j > 0 Then
                                                If CheckBox24.Checked = True Then
                                                    p1_Ichix = CInt(p1_Ichix - CInt(Val(mojisize_get(0, j))) + CInt(Label22.Text))
                                                Else
                                                    p1_Ichix = CInt(p1_Ichix + CInt(Val(mojisize_get(0, j - 1))) + CInt(Label22.Text))
                                                End If
                                            End If
                                        End If

                                        ' Each full-circle placement writes the whole text,
                                        ' prefixed by NumericUpDown6 spaces, and turns
                                        ' NumericUpDown13 degrees further than the one before it.
                                        If RadioButton14.Checked = True Then '全円
                                            If j > 0 Then
                                                moji_Gakudo = moji_Gakudo - NumericUpDown13.Value '前の色用文字と45度ずらしダブらないように
                                            End If
                                            sentence_In = Space(NumericUpDown6.Value) + RichTextBox1.Text
                                            ' In front/back mode, placements before the midpoint
                                            ' pass "0", the midpoint passes "E", and later ones
                                            ' are skipped. CInt uses banker's rounding, so a
                                            ' Star_count of 12 gives a midpoint of 6.
                                            If CheckBox23.Checked = True Then '全円裏表
                                                If j = CInt(Star_count / 2) Then '真ん中で裏表
                                                    s_Moji_Set(kumimoji_No, 0, 0, "E")
                                                    Continue For
                                                Else
                                                    If j < CInt(Star_count / 2) Then
                                                        s_Moji_Set(kumimoji_No, 0, 0, "0")
                                                        Continue For
                                                    End If
                                                    Continue For
                                                End If
                                            End If
                                            ' Only the last placement passes "E", and the earlier
                                            ' ones pass "0", as the single-placement calls below
                                            ' also do.
                                            If j = Star_count Then ''２行目の表示の時追記
                                                s_Moji_Set(kumimoji_No, 0, 0, "E")
                                            Else
                                                s_Moji_Set(kumimoji_No, 0, 0, "0")
                                            End If

                                        ElseIf RadioButton46.Checked = True Then '全ハート2014年10月30日追記
                                            ' Heart placements shrink by j/5 from the current
                                            ' size, never below 10, and take their text from row 2
                                            ' of the matching column.
                                            If j > 0 Then
                                                If CInt(Val(ComboBox3.Text) - (j / 5)) < 10 Then
                                                    ComboBox3.Text = CStr(10)
                                                Else
                                                    ComboBox3.Text = CStr(CInt(Val(ComboBox3.Text) - (j / 5)))
                                                End If
                                                moji_Gakudo = moji_Gakudo - NumericUpDown13.Value  '前の色用文字と45度ずらしダブらないように
                                            End If
                                            sentence_In = Space(NumericUpDown6.Value + 2) + mojisize_get(2, j)
                                            If CheckBox23.Checked = True Then '全円裏表
                                                If j = CInt(Star_count / 2) Then '真ん中で裏表
                                                    s_Moji_Set(kumimoji_No, 0, 0, "E")
                                                    Continue For
                                                Else
                                                    If j < CInt(Star_count / 2) Then
                                                        s_Moji_Set(kumimoji_No, 0, 0, "0")
                                                        Continue For
                                                    End If
                                                    Continue For
                                                End If
                                            End If
                                            If j = Star_count Then ''２行目の表示の時追記
                                                s_Moji_Set(kumimoji_No, 0, 0, "E")
                                            Else
                                                s_Moji_Set(kumimoji_No, 0, 0, "0")
                                            End If

                                        Else
                                            If CheckBox28.Checked = True Then
                                                sentence_In = RichTextBox1.Text
                                            Else
                                                sentence_In = mojisize_get(2, j)
                                            End If
                                            '左右、円以外に半角スペースをはさませない

                                            If (sentence_In = " " OrElse sentence_In = "　") AndAlso j <> Star_count Then
                                                If RadioButton17.Checked = True OrElse RadioButton18.Checked = True Then Continue For

                                            End If

                                            If j <> Star_count AndAlso CheckBox28.Checked = False Then
                                                s_Moji_Set(kumimoji_No, mojisize_get(0, j), mojisize_get(1, j), "0")
                                            Else
                                                s_Moji_Set(kumimoji_No, mojisize_get(0, j), mojisize_get(1, j), "E")
                                            End If

                                        End If
                                    Next j
                                    ' The saved colour, start point, angle and size are restored,
                                    ' so the next click starts from what the user set and not from
                                    ' the last placed character.
                                    colorstopFl = False
                                    If RichTextBox1.Text <> "" Then
                                        sentence_In = RichTextBox1.Text
                                    End If
                                    color_Change(i_txtColor)
                                    p1_Ichix = i_p1_Ichix
                                    p1_IchiY = i_p1_IchiY
                                    moji_Gakudo = iSaveGakudo
                                    ComboBox3.Text = CInt(i_writeM)
                                    If CheckBox17.Checked = True Then
                                        _M = 1
                                    End If
                                    ' Clearing CheckBox5 means another continuous layout needs the
                                    ' box checked again.
                                    CheckBox5.Checked = False

                                Else
                                    ' One-at-a-time mode places the current character, then moves
                                    ' the Label10 counter on and highlights the part already used.
                                    ' For "ABC", the counter goes 1 (next "B"), then 2 ("C"), then
                                    ' 3. That is past the end, so it wraps to 0 with "A", clears
                                    ' the highlight, beeps and starts a new group.
                                    If CheckBox12.Checked = True AndAlso RichTextBox1.Text <> "" Then '１文字ずつ追加

                                        s_Moji_Set(kumimoji_No, mojisize_get(0, 0), mojisize_get(1, 0), "E")
                                        If RadioButton7.Checked = True OrElse RadioButton8.Checked = True Then
                                            ' iroCounter keeps counting across clicks, so colours
                                            ' cycle 0..N-1 in order.
                                            Dim IC_color As Short = CShort(iroCounter Mod (NumericUpDown4.Value))
                                            color_Change(IC_color)
                                            iroCounter = iroCounter + 1
                                        End If
                                        Label10.Text = CInt(Label10.Text) + 1
                                        If RichTextBox1.Text.Length < CInt(Label10.Text) + 1 Then
                                            RichTextBox1.Select(0, RichTextBox1.Text.Length) '全選択
                                            RichTextBox1.SelectionBackColor = Color.White
                                            sentence_In = Mid(RichTextBox1.Text, 1, 1)
                                            Label10.Text = CStr(0)
                                            Beep()
                                            kumimoji_No = kumimoji_No + 1
                                            back_Cange_FL = False
                                        Else
                                            RichTextBox1.Select(0, CInt(Label10.Text))
                                            RichTextBox1.SelectionBackColor = Color.HotPink
                                            sentence_In = RichTextBox1.Text(CInt(Label10.Text))
                                        End If

                                    Else
                                        ' A single placement needs CheckBox5 checked. It creates
                                        ' its own group and clears the box again, so each click
                                        ' places at most once.
                                        If CheckBox5.Checked = False Then
                                            back_Cange_FL = False
                                            Exit Sub
                                        End If
                                        kumimoji_No = kumimoji_No + 1
                                        s_Moji_Set(kumimoji_No, 0, 0, "E")
                                        CheckBox5.Checked = False
                                    End If
                                End If
                            End If
                            back_Cange_FL = False
                            f3_datasaveFL = True
                        End If
                    End If
                    If CheckBox1.Checked = True Then  '切り取り選択

                        ' The cut block runs after any text or icon action that fell through
                        ' without exiting; RadioButton60 turns it off.
                        If RadioButton60.Checked = True Then

                            Exit Sub
                        End If
                        'お気に入り用
                        requireClip = True '選択範囲を切り出してクリップボードへコピー
                        CheckBox15.Checked = True  '角取扱チェック
                        CheckBox16.Checked = True  '丸扱いを優先チェック
                        CheckBox26.Checked = True

                        PictureBox1.Refresh() '一旦更新
                        Dragging = False
                        requireClip = False
                        ' The prefix is added each time a cut is made, so two cuts give "Cut_Cut_"
                        ' followed by the name.
                        saveName = "Cut_" & saveName '保存コードを変える
                        If Panel17.Visible = True Then
                            s_preview(CShort(Label85.Text), True) 'preview更新
                        End If
                    End If

                    ' A set _stopFl is cleared here, and its toggle box is unchecked and
                    ' recoloured.
                    If _stopFl = True Then
                        CheckBox47.BackColor = Color.Sienna
                        CheckBox47.Checked = False
                        _stopFl = False
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
