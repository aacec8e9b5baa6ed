' Paints the overlays on PictureBox1 at every repaint: a crosshair at p1_Ichix and p1_IchiY, an
' optional centred guide grid and ratio lines, and then at most one preview, chosen by CheckBox2,
' CheckBox8 or CheckBox1 in that order. The icon preview draws frames, labels and an edit handle
' from the strIcon table, or draws the selected image rotated under the pointer. The text preview
' draws strMoji overlays, or lays out the current text glyph by glyph from mojisize_get, turning
' each glyph into a GraphicsPath that is shadowed, outlined and filled. The cut preview shows the
' selection and, when requireClip is set, crops the picture into a new, smaller bitmap. The
' handler reads and writes many Form3 fields shared with other code, such as _M, sentence_In,
' p_Drag, cutOn and waku_FL, and it moves p1_Ichix and p1_IchiY for each glyph before restoring
' them; any exception shows a Yes/No box, and No ends the program.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every repaint of PictureBox1. The icon and text branches end the repaint themselves,
    ''' so at most one of the icon (CheckBox2), text (CheckBox8) and cut (CheckBox1) previews is
    ''' drawn per repaint, in that order of precedence, after the shared crosshair and guide lines.
    ''' </summary>
    Public Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
   Handles PictureBox1.Paint
        ' Nothing at all is drawn while CheckBox3 is checked or Panel10 is shown, and the Label53
        ' toggle below is skipped as well.
        If CheckBox3.Checked = True OrElse Panel10.Visible = True Then
            '作業しないので終了
        Else
            ' p_dosa flips on each repaint that passes the check above, so Label53 alternates
            ' between HotPink and Gray from one repaint to the next.
            If p_dosa = False Then
                p_dosa = True
                Label53.ForeColor = Color.HotPink
            Else
                p_dosa = False
                Label53.ForeColor = Color.Gray
            End If


            ' One handler at the end catches any failure in the drawing below, including CInt or
            ' Font errors from ComboBox3, Label19 or Label22 text that is not a number.
            Try
                ' A pointer position left of or above the box ends the repaint before anything is
                ' drawn, crosshair, grid and previews included. The next check does the same past
                ' the right or bottom edge, where a position equal to Width or Height still counts
                ' as inside.
                If (p1_IchiY < 0 OrElse p1_Ichix < 0) Then

                    Exit Sub
                End If
                If (p1_IchiY > PictureBox1.Height OrElse p1_Ichix > PictureBox1.Width) Then

                    Exit Sub
                End If

                ' The crosshair spans the whole box through the stored pointer position unless
                ' CheckBox15 hides it.
                If CheckBox15.Checked = False Then
                    e.Graphics.DrawLine(Pens.HotPink, 0, p1_IchiY, PictureBox1.Width, p1_IchiY)
                    e.Graphics.DrawLine(Pens.HotPink, p1_Ichix, 0, p1_Ichix, PictureBox1.Height)
                End If


                ' The three pens are shared by the grid and the ratio lines, so this block runs
                ' when either CheckBox16 or CheckBox26 is unchecked, and each sub-block tests its
                ' own box. The pens are disposed at the end of this block.
                If CheckBox16.Checked = False OrElse CheckBox26.Checked = False Then

                    Dim grid_pen As New Pen(Color.FromArgb(210, 210, 210), 1)
                    grid_pen.DashStyle = Drawing2D.DashStyle.DashDotDot
                    Dim center_pen As New Pen(Color.FromArgb(210, 210, 210), 2)
                    Dim ratio_pen As New Pen(Color.FromArgb(180, 180, 180), 3)
                    ratio_pen.DashStyle = Drawing2D.DashStyle.Dot
                    Dim icon_size_X As Single
                    Dim icon_size_Y As Single
                    ' Grid cells are 75.6 pixels square.
                    icon_size_X = 10.8 * 7
                    icon_size_Y = 10.8 * 7
                    Dim tate_max As Int16
                    Dim yoko_max As Int16
                    ' The \ operator turns the Single divisor into a whole number first, so an 800
                    ' by 600 box gives 800 \ 76 = 10 columns and 600 \ 76 = 7 rows.
                    tate_max = PictureBox1.Width \ icon_size_X
                    yoko_max = PictureBox1.Height \ icon_size_Y
                    ' Both counts are made even (7 rows become 6), so half the count is a whole
                    ' index and one line falls on the middle of the grid.
                    If tate_max Mod 2 = 0 Then
                    Else
                        tate_max = tate_max - 1
                    End If
                    If yoko_max Mod 2 = 0 Then

                    Else
                        yoko_max = yoko_max - 1
                    End If

                    Dim ura_X As Int32
                    Dim ura_Y As Int32
                    ' The leftover space is split evenly as a margin so the grid is centred: (800
                    ' - 10 * 75.6) / 2 = 22, and (600 - 6 * 75.6) / 2 = 73.2, stored as 73.
                    ura_X = (PictureBox1.Width - (tate_max * icon_size_X)) / 2
                    ura_Y = (PictureBox1.Height - (yoko_max * icon_size_Y)) / 2
                    If CheckBox16.Checked = False Then

                        For a1 As Int32 = 0 To tate_max + 1
                            If a1 = tate_max / 2 Then
                                e.Graphics.DrawLine(center_pen, CInt(icon_size_X * a1) + ura_X, 0, CInt(icon_size_X * a1) + ura_X, PictureBox1.Height)

                            Else
                                e.Graphics.DrawLine(grid_pen, CInt(icon_size_X * a1) + ura_X, 0, CInt(icon_size_X * a1) + ura_X, PictureBox1.Height)
                            End If

                        Next a1
                        For a2 As Int32 = 0 To yoko_max + 1
                            ' The same rule for horizontal lines. The division is exact because
                            ' the row count is even, so exactly one line matches.
                            If a2 = yoko_max / 2 Then
                                e.Graphics.DrawLine(center_pen, 0, CInt(icon_size_Y * a2) + ura_Y, PictureBox1.Width, CInt(icon_size_Y * a2) + ura_Y)

                            Else
                                e.Graphics.DrawLine(grid_pen, 0, CInt(icon_size_Y * a2) + ura_Y, PictureBox1.Width, CInt(icon_size_Y * a2) + ura_Y)
                            End If

                        Next a2

                    End If
                    If CheckBox26.Checked = False Then
                        Dim taniX As Int32
                        Dim taniX1 As Int32
                        Dim taniY As Int32
                        Dim taniY1 As Int32

                        ' Two lines per axis, each placed Width / 2.618 in from an edge and
                        ' rounded on assignment. An 800-pixel box gets vertical lines at 306 and
                        ' 494, mirror images about the centre.
                        taniX = PictureBox1.Width / 2.618
                        taniX1 = PictureBox1.Width - taniX
                        taniY = PictureBox1.Height / 2.618
                        taniY1 = PictureBox1.Height - taniY

                        e.Graphics.DrawLine(ratio_pen, taniX, 0, taniX, PictureBox1.Height)
                        e.Graphics.DrawLine(ratio_pen, taniX1, 0, taniX1, PictureBox1.Height)
                        e.Graphics.DrawLine(ratio_pen, 0, taniY, PictureBox1.Width, taniY)
                        e.Graphics.DrawLine(ratio_pen, 0, taniY1, PictureBox1.Width, taniY1)

                    End If


                    grid_pen.Dispose()
                    center_pen.Dispose()
                    ratio_pen.Dispose()

                End If


                ' Icon branch. The overlay part runs when CheckBox4 or CheckBox33 is checked, or
                ' when the last strIcon entry is the one being edited while the cursor is not the
                ' default one. Otherwise the image selected for placement is previewed under the
                ' pointer.
                If CheckBox2.Checked = True Then
                    If CheckBox4.Checked = True OrElse CheckBox33.Checked = True OrElse (Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default) Then

                        '編集中のアイコンがある場合
                        Dim IconFL As Boolean
                        IconFL = False

                        Dim Str_Icon As String
                        ' Caption above the pointer. With CheckBox33, a blue edit caption appears
                        ' only while no icon is open for editing. Otherwise the pink eraser
                        ' caption is shown, except in the last-entry drag state, where nothing is
                        ' written.
                        Str_Icon = "Iconの消ゴム"
                        Dim Fo1 As New Font("MS UI Gothic", 18, FontStyle.Bold)
                        If CheckBox33.Checked = True Then
                            If Icon_hennshu_FL = False Then
                                Str_Icon = "Iconの編集"
                                e.Graphics.DrawString(Str_Icon, Fo1, Brushes.Blue, p1_Ichix, p1_IchiY - 24)
                            End If
                        Else
                            If Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default Then
                            Else
                                e.Graphics.DrawString(Str_Icon, Fo1, Brushes.HotPink, p1_Ichix, p1_IchiY - 24)

                            End If
                        End If


                        Dim p3 As New Pen(Color.Blue, 3)
                        Dim Fo2 As New Font("MS UI Gothic", 10)

                        p3.DashStyle = Drawing2D.DashStyle.DashDot

                        ' strIcon is indexed (field, entry). In this loop, field 0 is a file path,
                        ' 1 and 2 the top-left position, 5 must be "0" for the entry to be shown,
                        ' 8 and 9 the size, 10 an angle and 11 a "True" flag. The loop never
                        ' visits entry 0.
                        For a1 As Integer = 1 To UBound(strIcon, 2)
                            ' Entries with an empty path or a field 5 other than "0" get neither a
                            ' frame nor a label.
                            If strIcon(0, a1) = "" OrElse strIcon(5, a1) <> "0" Then Continue For
                            Dim hen_x As Integer
                            hen_x = 10
                            ' hen_x is the left edge of the icon being edited, or 10 when
                            ' Icon_Hen_No is past the end. When row 11 is "True", the left edge is
                            ' row 1 minus the row 8 width.
                            If Icon_Hen_No <= UBound(strIcon, 2) Then
                                hen_x = strIcon(1, Icon_Hen_No)

                                If strIcon(11, Icon_Hen_No) = "True" Then
                                    hen_x = CInt(strIcon(1, Icon_Hen_No)) - CInt(strIcon(8, Icon_Hen_No))
                                End If
                            End If

                            ' Same left-edge rule as hen_x, per entry: x "300", width "120" and
                            ' field 11 "True" give 180.
                            Dim icon_x As Int32
                            icon_x = strIcon(1, a1)
                            If strIcon(11, a1) = "True" Then
                                icon_x = CInt(strIcon(1, a1)) - CInt(strIcon(8, a1))

                            End If


                            ' The edit state and the last-entry drag state draw blue frames and
                            ' the edit overlay. The eraser state (CheckBox4 alone) draws a red
                            ' frame and label on every shown entry.
                            If CheckBox33.Checked = True OrElse (Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default) Then
                                ' Blue frames with an "(index)name" label are left out while
                                ' Panel7 is visible and in the last-entry drag state. Dir returns
                                ' the bare file name when the file exists and an empty string when
                                ' it does not, so a missing file leaves only the index.
                                If Panel7.Visible = False AndAlso (Icon_Hen_No <> UBound(strIcon, 2) OrElse Me.Cursor = Cursors.Default) Then

                                    e.Graphics.DrawRectangle(Pens.Blue, icon_x, CInt(strIcon(2, a1)), CInt(strIcon(8, a1)), CInt(strIcon(9, a1)))
                                    e.Graphics.DrawString("(" & a1 & ")" & Dir(strIcon(0, a1)), Fo2, Brushes.Blue, icon_x + 10, CInt(strIcon(2, a1)) + 10)
                                End If

                                ' The edit overlay is drawn once, for the entry being edited, and
                                ' Exit For then ends the loop, so entries after it get no blue
                                ' frame. In the last-entry drag state the condition is true on the
                                ' first shown entry, so the overlay appears at once and no blue
                                ' frames are drawn.
                                If (Icon_hennshu_FL = True AndAlso Icon_Hen_No = a1) OrElse (Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default) Then '編集画面を開いている場合

                                    ' A dashed frame 5 pixels smaller than the icon, and a
                                    ' 30-pixel square inset 5 pixels from its bottom-right corner.
                                    ' Both are measured from hen_x and the edited entry's fields,
                                    ' not from the loop entry.
                                    e.Graphics.DrawRectangle(p3, hen_x, CInt(strIcon(2, Icon_Hen_No)), CInt(strIcon(8, Icon_Hen_No)) - 5, CInt(strIcon(9, Icon_Hen_No)) - 5)


                                    e.Graphics.DrawRectangle(p3, hen_x + CInt(strIcon(8, Icon_Hen_No)) - 35, CInt(strIcon(2, Icon_Hen_No)) + CInt(strIcon(9, Icon_Hen_No)) - 35, 30, 30)

                                    Dim x1 As Int32
                                    ' A 210-pixel bar is centred over the icon in the 30 pixels
                                    ' above its top. Width 120 gives x1 = hen_x - 45, so the bar
                                    ' reaches 45 pixels past each side of the icon.
                                    x1 = hen_x - CInt((210 - CInt(Val(strIcon(8, Icon_Hen_No)))) / 2)

                                    e.Graphics.FillRectangle(Brushes.PowderBlue, x1, CInt(strIcon(2, Icon_Hen_No)) - 30, 210, 30)


                                    ' The 34-pixel knob moves along the bar by half the angle in
                                    ' field 10. At 0 its left edge is x1 + 88, which centres it at
                                    ' x1 + 105, the middle of the bar. +90 moves it 45 pixels
                                    ' right, and it stays inside the bar from -176 to +176.
                                    e.Graphics.FillEllipse(Brushes.Black, x1 + CInt(Val(strIcon(10, Icon_Hen_No)) / 2) + 88, CInt(strIcon(2, Icon_Hen_No)) - 34, 34, 34)

                                    ' The angle label is zero-padded to three digits with an
                                    ' explicit sign: 5 becomes "+005" and -5 becomes "-005", and
                                    ' exactly 0 is replaced by the "０度" text. Val reads only a
                                    ' leading number, so text that is not numeric counts as 0.
                                    Dim kakudo As Int32
                                    kakudo = Val(strIcon(10, Icon_Hen_No))
                                    Dim Str_kakudo As String
                                    Str_kakudo = kakudo.ToString("000")
                                    If kakudo > 0 Then
                                        Str_kakudo = "+" & Str_kakudo

                                    End If
                                    If kakudo = 0 Then
                                        Str_kakudo = "０度"

                                    End If

                                    e.Graphics.DrawString(Str_kakudo, Fo2, Brushes.White, x1 + CInt(Val(strIcon(10, Icon_Hen_No)) / 2) + 90, CInt(strIcon(2, Icon_Hen_No)) - 23)

                                    ' When the edited icon's stored top-left lies left of or above
                                    ' the box, an extra frame is clipped to start 10 pixels in
                                    ' from that edge. With x = -40 and width 120, it starts at 10
                                    ' and is 120 - 40 - 15 = 65 wide, ending at 75. That is the
                                    ' dashed frame's right edge when field 11 is not "True".
                                    If CInt(strIcon(1, Icon_Hen_No)) <= 0 AndAlso CInt(strIcon(2, Icon_Hen_No)) <= 0 Then
                                        e.Graphics.DrawRectangle(p3, 10, 10, CInt(strIcon(8, Icon_Hen_No)) + CInt(strIcon(1, Icon_Hen_No)) - 15, CInt(strIcon(9, Icon_Hen_No)) + CInt(strIcon(2, Icon_Hen_No)) - 15)
                                    ElseIf CInt(strIcon(1, Icon_Hen_No)) < 0 Then '左にある場合1上の10に合わせる
                                        e.Graphics.DrawRectangle(p3, 10, CInt(strIcon(2, Icon_Hen_No)), CInt(strIcon(8, Icon_Hen_No)) + CInt(strIcon(1, Icon_Hen_No)) - 15, CInt(strIcon(9, Icon_Hen_No))) '青枠　横長
                                    ElseIf CInt(strIcon(2, Icon_Hen_No)) < 0 Then '上にある場合1上のxに合わせる
                                        e.Graphics.DrawRectangle(p3, CInt(strIcon(1, Icon_Hen_No)), 10, CInt(strIcon(8, Icon_Hen_No)), CInt(strIcon(9, Icon_Hen_No)) + CInt(strIcon(2, Icon_Hen_No)) - 15) '青枠　横長


                                    End If


                                    ' IconFL records that the overlay was drawn, and it decides
                                    ' below whether s_Gazou is called.
                                    IconFL = True
                                    Exit For
                                End If


                            Else

                                ' In the eraser state, every shown entry is outlined in red with
                                ' its label.
                                e.Graphics.DrawRectangle(Pens.Red, icon_x, CInt(strIcon(2, a1)), CInt(strIcon(8, a1)), CInt(strIcon(9, a1)))
                                e.Graphics.DrawString("(" & a1 & ")" & Dir(strIcon(0, a1)), Fo2, Brushes.Red, icon_x + 10, CInt(strIcon(2, a1)) + 10)

                            End If

                        Next


                        ' Disposed here because every path out of this block leaves the Sub.
                        p3.Dispose()
                        Fo1.Dispose()
                        Fo2.Dispose()

                        ' After the overlay, s_Gazou is called during a drag with a non-default
                        ' cursor, either when the overlay was drawn or in the last-entry drag
                        ' state. Either way the repaint ends here, so the image preview below is
                        ' never drawn on top of an overlay.
                        If IconFL = True AndAlso p_Drag = True AndAlso Me.Cursor <> Cursors.Default Then

                            s_Gazou()

                        ElseIf p_Drag = True AndAlso Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default Then
                            s_Gazou()
                            Exit Sub
                        End If
                        Exit Sub
                    End If
                    ' Preview path. sumX of 999 with an empty resouse_sentaku means there is
                    ' nothing to preview, and gazo_Off suppresses the preview.
                    If sumX = 999 AndAlso resouse_sentaku = "" Then Exit Sub
                    If gazo_Off = True Then Exit Sub
                    ' With CheckBox20, the source is the path in resouse_sentaku and pname_Kubn is
                    ' "0". Otherwise the source is entry sumX of mySamunaile, whose field 0 is the
                    ' path and field 3 the value copied into pname_Kubn. Both are form fields, so
                    ' they keep the last previewed selection after this repaint.
                    If CheckBox20.Checked = True Then
                        If resouse_sentaku = "" Then Exit Sub
                        pname = resouse_sentaku
                        pname_Kubn = "0"
                    Else
                        ' An index past the end of mySamunaile, or a path that no longer exists,
                        ' ends the repaint without drawing.
                        If sumX > UBound(mySamunaile, 2) Then Exit Sub

                        pname = mySamunaile(0, sumX)
                        pname_Kubn = mySamunaile(3, sumX)
                        If File.Exists(pname) = False Then Exit Sub
                    End If
                    Dim picX As Bitmap
                    ' Backslashes in the stored path are changed to the platform separator before
                    ' loading. The Bitmap keeps the file open until it is disposed at the end of
                    ' this branch.
                    picX = New Bitmap(pname.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    ' Preview size is the image's pixel size times icon_Kakudai, with the height
                    ' also multiplied by ic_tate_Kakudai. A 200 by 100 image at 0.5 and 1.2
                    ' previews at 100 by 60.
                    If CheckBox34.Checked = True AndAlso CheckBox20.Checked = False Then
                        icon_w = picX.Width * icon_Kakudai
                        icon_h = picX.Height * icon_Kakudai * ic_tate_Kakudai
                    Else
                        icon_w = picX.Width * icon_Kakudai
                        icon_h = picX.Height * icon_Kakudai * ic_tate_Kakudai
                    End If
                    ' A zero width or height is raised to 1, because the Bitmap constructor
                    ' rejects a zero size and would otherwise throw into the handler.
                    If icon_w = 0 Then icon_w = 1
                    If icon_h = 0 Then icon_h = 1
                    Dim newPic As Bitmap
                    newPic = New Bitmap(picX, icon_w, icon_h)

                    ' White turns transparent only for files whose extension is exactly ".png".
                    ' The comparison is case-sensitive, so a ".PNG" file keeps its white.
                    If CheckBox57.Checked = True AndAlso System.IO.Path.GetExtension(pname) = ".png" Then
                        newPic.MakeTransparent(Color.White)
                    End If

                    ' The origin moves to the pointer and is rotated by 180 minus TrackBar2, in
                    ' GDI+ degrees, which turn clockwise on screen. A TrackBar2 value of 180 gives
                    ' no rotation and 90 gives a quarter turn clockwise. The image is then drawn
                    ' centred on the origin.
                    e.Graphics.ResetTransform()
                    e.Graphics.TranslateTransform(p1_Ichix, p1_IchiY)
                    Dim sita As Single
                    sita = 180 - TrackBar2.Value
                    e.Graphics.RotateTransform(sita)

                    ' With CheckBox21, the image is mirrored left to right: the destination starts
                    ' at +w/2 with width -w, which GDI+ draws flipped.
                    If CheckBox21.Checked = True Then
                        e.Graphics.DrawImage(newPic, CInt((icon_w) / 2), CInt((0 - icon_h) / 2), 0 - icon_w, icon_h)

                    Else
                        e.Graphics.DrawImage(newPic, CInt((0 - icon_w) / 2), CInt((0 - icon_h) / 2), icon_w, icon_h)
                    End If

                    ' The transform is reset so that nothing drawn later with this Graphics is
                    ' rotated.
                    e.Graphics.ResetTransform()


                    picX.Dispose()
                    newPic.Dispose()
                    Exit Sub
                End If


                ' Text branch. gazo_Off suppresses it, as it does the image preview.
                If CheckBox8.Checked = True Then

                    If gazo_Off = True Then Exit Sub
                    ' Overlay for text already placed in strMoji, shown for CheckBox29 (edit) or
                    ' CheckBox9 (eraser). strMoji is indexed (field, entry): field 0 is the text,
                    ' 1 and 2 the anchor, 4 the size, 5 is "0" for shown entries, and 7 is a set
                    ' number.
                    If CheckBox9.Checked = True OrElse CheckBox29.Checked = True Then

                        '編集中の文字がある場合
                        Dim moji_hen As String
                        moji_hen = "文字の消ゴム"
                        Dim fo As New Font("MS UI Gothic", 18, FontStyle.Bold)
                        If CheckBox29.Checked = True Then
                            If Moji_hennshu_FL = False Then

                                moji_hen = "文字の編集"
                                e.Graphics.DrawString(moji_hen, fo, Brushes.Blue, p1_Ichix, p1_IchiY - 24)

                            End If
                        Else
                            e.Graphics.DrawString(moji_hen, fo, Brushes.HotPink, p1_Ichix, p1_IchiY - 24)

                        End If

                        Dim mojiSize As Single
                        ' Frames are sized from field 4 times 1.5. Size 40 with three characters
                        ' gives a 180 by 60 dashed frame whose corner is 40 pixels left of and
                        ' above the anchor, plus a red frame inset 3 pixels and 6 pixels smaller.
                        mojiSize = 1.5

                        Dim p3 As New Pen(Color.Blue, 2)
                        p3.DashStyle = Drawing2D.DashStyle.DashDot

                        For m1 As Int32 = 1 To UBound(strMoji, 2)
                            If strMoji(0, m1) = "" OrElse strMoji(5, m1) <> "0" Then Continue For
                            If CheckBox29.Checked = True Then

                                If (Moji_hennshu_FL = True AndAlso moji_Hen_No = m1) Then

                                    ' The entry being edited gets a pink anchor dot on a white
                                    ' ring. In edit mode the other entries get blue dots only
                                    ' while no entry is open, and eraser mode marks every shown
                                    ' entry with a red dot.
                                    e.Graphics.FillEllipse(Brushes.White, CInt(strMoji(1, m1)) - 10, CInt(strMoji(2, m1)) - 10, 20, 20)
                                    e.Graphics.FillEllipse(Brushes.HotPink, CInt(strMoji(1, m1)) - 8, CInt(strMoji(2, m1)) - 8, 16, 16)
                                    Dim moji_len As Int16
                                    moji_len = strMoji(0, m1).Length
                                    e.Graphics.DrawRectangle(p3, CInt(strMoji(1, m1)) - CInt(strMoji(4, m1)), CInt(strMoji(2, m1)) - CInt(strMoji(4, m1)), CSng(Val(strMoji(4, m1)) * mojiSize * moji_len), CSng(Val(strMoji(4, m1)) * mojiSize))

                                    e.Graphics.DrawRectangle(Pens.Red, CInt(strMoji(1, m1)) - CInt(strMoji(4, m1)) + 3, CInt(strMoji(2, m1)) - CInt(strMoji(4, m1)) + 3, CSng(Val(strMoji(4, m1)) * mojiSize * moji_len - 6), CSng(Val(strMoji(4, m1)) * mojiSize - 6))

                                    ' x and y are the edited entry's anchor minus base_px and
                                    ' base_py, forced to zero when p_Drag is False. They are added
                                    ' to every set frame drawn below.
                                    Dim x As Int32
                                    Dim y As Int32
                                    x = CInt(strMoji(1, m1)) - base_px '移動量を加算
                                    y = CInt(strMoji(2, m1)) - base_py
                                    If p_Drag = False Then
                                        x = 0
                                        y = 0
                                    End If

                                    ' With CheckBox31, every other shown entry whose field 7
                                    ' equals moji_Hen_setNO is framed as well. This loop starts at
                                    ' entry 0, and each frame takes its width from the edited
                                    ' entry's character count, not from its own text.
                                    If CheckBox31.Checked = True Then

                                        For m2 As Int32 = 0 To UBound(strMoji, 2)
                                            If strMoji(7, m2) = moji_Hen_setNO AndAlso m2 <> moji_Hen_No AndAlso strMoji(5, m2) = "0" Then
                                                '指定番号と違う場合赤枠
                                                e.Graphics.DrawRectangle(p3, CInt(strMoji(1, m2)) - CInt(strMoji(4, m2)) + x, CInt(strMoji(2, m2)) - CInt(strMoji(4, m2)) + y, CSng(Val(strMoji(4, m2)) * mojiSize * moji_len), CSng(Val(strMoji(4, m2)) * mojiSize))
                                                e.Graphics.DrawRectangle(Pens.Red, CInt(strMoji(1, m2)) - CInt(strMoji(4, m2)) + x + 3, CInt(strMoji(2, m2)) - CInt(strMoji(4, m2)) + y + 3, CSng(Val(strMoji(4, m2)) * mojiSize * moji_len - 6), CSng(Val(strMoji(4, m2)) * mojiSize - 6))

                                            End If
                                        Next
                                    End If
                                Else

                                    If Moji_hennshu_FL = False Then
                                        e.Graphics.FillEllipse(Brushes.White, CInt(strMoji(1, m1)) - 10, CInt(strMoji(2, m1)) - 10, 20, 20)
                                        e.Graphics.FillEllipse(Brushes.Blue, CInt(strMoji(1, m1)) - 8, CInt(strMoji(2, m1)) - 8, 16, 16)

                                    End If
                                End If


                            Else
                                e.Graphics.FillEllipse(Brushes.Red, CInt(strMoji(1, m1)) - 8, CInt(strMoji(2, m1)) - 8, 16, 16)
                            End If

                        Next m1

                        fo.Dispose()

                        p3.Dispose()

                        ' The overlay replaces the live text preview, so the repaint ends here.
                        Exit Sub
                    End If
                    ' Until the text is set up (sentence_In and RichTextBox1 filled, CheckBox5
                    ' checked), only a prompt is drawn at the pointer.
                    If sentence_In = "" OrElse RichTextBox1.Text = "" OrElse CheckBox5.Checked = False Then
                        Dim fo3 As Font
                        fo3 = New Font("MS UI Gothic", 18, FontStyle.Bold)
                        e.Graphics.DrawString("文字入力/文章セットボタンを押す", fo3, Brushes.Blue, p1_Ichix, p1_IchiY - 24)
                        fo3.Dispose()
                        Exit Sub
                    End If

                    Dim font2 As System.Drawing.Font
                    ' font2 uses the family named in ComboBox2, the whole-number size in ComboBox3
                    ' and the form's fontS style. Size text that is not a number fails here and
                    ' goes to the error handler.
                    font2 = New System.Drawing.Font(ComboBox2.Text, CInt(ComboBox3.Text), fontS)
                    Dim moji_Color, kage_color As SolidBrush

                    moji_Color = New SolidBrush(Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B))
                    ' kage_color is a half-transparent white, or black with CheckBox40. It paints
                    ' the offset copy drawn with CheckBox40 or CheckBox44.
                    kage_color = New SolidBrush(Color.FromArgb(120, 255, 255, 255))

                    If CheckBox40.Checked = True Then
                        kage_color.Dispose()
                        kage_color = New SolidBrush(Color.FromArgb(120, 0, 0, 0))
                    End If
                    Dim kage_moji2 As Int16 = 0
                    Dim hatch_R, hatch_G, hatch_B As Int16
                    hatch_R = Module2.color_R1
                    hatch_G = Module2.color_G1
                    hatch_B = Module2.color_B1
                    ' A Label86 value below 53 is used as the hatch style, and it switches the
                    ' hatch foreground from the color_R1 set to the color_R set. Any other value
                    ' leaves style 0. Both hatch colours use the alpha kage_tomei.
                    If Val(Label86.Text) < 53 Then
                        kage_moji2 = Val(Label86.Text)
                        hatch_R = Module2.color_R
                        hatch_G = Module2.color_G
                        hatch_B = Module2.color_B
                    End If
                    Dim kage_moji As HatchBrush
                    kage_moji = New HatchBrush(kage_moji2, Color.FromArgb(CInt(kage_tomei), hatch_R, hatch_G, hatch_B), Color.FromArgb(CInt(kage_tomei), color_R1, color_G1, color_B1))
                    ' kage_ura and DA_ura are the wide pens for the outline shadow. kage_ura is
                    ' twice kage_size wide, and DA_ura is kage_size times 2.4 rounded up, so
                    ' kage_size 5 gives widths of 10 and 12 pixels.
                    Dim kage_ura As Pen
                    kage_ura = New Pen(Color.FromArgb(CInt(kage_tomei), color_R1, color_G1, color_B1), kage_size * 2)
                    If kage_moji2 < 53 Then
                        kage_ura.Dispose()
                        kage_ura = New Pen(kage_moji, kage_size * 2)
                    End If

                    Dim DA_ura As Pen
                    DA_ura = New Pen(Color.FromArgb(CInt(kage_tomei), color_R, color_G, color_B), Math.Ceiling(kage_size * 2.4))

                    Dim kage As Int16
                    kage = kage_size
                    Dim moji_size_get, moji_Wide_get As Int16
                    moji_size_get = CInt(ComboBox3.Text)
                    moji_Wide_get = CInt(ComboBox3.Text)
                    ' The rest of the live text preview runs only with CheckBox19 checked. It lays
                    ' the text out glyph by glyph from mojisize_get, one loop pass per entry.
                    If CheckBox19.Checked = True Then

                        Dim moji_Color3 As New Pen(Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), 4)
                        ' mojiGahou is the colour index the preview starts from.
                        ' color_Change(mojiGahou) after the loop puts the colours back to it.
                        Dim mojiGahou As Int16 = (CInt(Label19.Text) - 1)

                        ' The anchor is saved because the loop moves p1_Ichix and p1_IchiY to each
                        ' glyph's position, and they are restored after the loop. An exception
                        ' inside the loop skips the restore and leaves the shared position at the
                        ' last glyph.
                        Dim p1_m1 As Int32 = p1_Ichix
                        Dim p2_m1 As Int32 = p1_IchiY
                        moji_Gakudo = 0

                        ' moji_shuki is the NumericUpDown11 value with RadioButton22 and 1
                        ' otherwise. It multiplies the text length in the size-step divisors below
                        ' and is passed to pic3_mojisize_get.
                        Dim moji_shuki As Int16 = 1
                        If RadioButton22.Checked = True Then '拡大率
                            moji_shuki = Convert.ToInt16(NumericUpDown11.Value)
                        ElseIf RadioButton15.Checked = True Then '入力
                            moji_shuki = 1
                        End If

                        ' Unless CheckBox28 is checked, pic3_mojisize_get is called with "ran",
                        ' "gaku" or "sei", depending on the radio buttons. The loop reads
                        ' mojisize_get by (field, entry): field 2 is the glyph text, fields 0, 1
                        ' and 3 feed the position steps, and field 5 "1" marks glyphs given the
                        ' extra shifts.
                        If CheckBox28.Checked = False Then
                            If RadioButton24.Checked = True Then 'ランダム
                                pic3_mojisize_get("ran", moji_shuki)
                            ElseIf RadioButton12.Checked = True Then  '文字割合（拡大）
                                pic3_mojisize_get("gaku", moji_shuki)

                            Else
                                pic3_mojisize_get("sei", moji_shuki)
                            End If
                        End If

                        Dim moji_Wide2, moji_size2 As Int16

                        moji_Wide2 = CInt(ComboBox3.Text)
                        moji_size2 = CInt(ComboBox3.Text)
                        Dim moji_Wide3, moji_size3, moji_size4 As Int16
                        ' moji_size3 is the size drop per glyph for RadioButton15: (size -
                        ' Label62) / (length * moji_shuki - 1). Size 40, Label62 10 and four
                        ' characters give 10, so the glyphs are 40, 30, 20 and 10 points. A single
                        ' character gives 0, which avoids a zero divisor.
                        If RadioButton15.Checked = True Then
                            If RichTextBox1.Text.Length < 2 Then
                                moji_size3 = 0
                            Else

                                moji_size3 = CInt(moji_size_get - Val(Label62.Text)) / (RichTextBox1.Text.Length * moji_shuki - 1)

                            End If

                        End If
                        If RadioButton17.Checked = True OrElse RadioButton18.Checked = True Then
                            If RichTextBox1.Text.Length < 2 Then
                                moji_size4 = 0
                            Else

                                ' moji_size4 does the same for the arc modes, aiming
                                ' NumericUpDown39 percent lower. Size 40, 25 percent and five
                                ' characters give 30 / 4 = 7.5, stored as 8, so the sizes run 40,
                                ' 32, 24, 16 and then 10, the floor.
                                moji_size4 = CInt(moji_size_get - (moji_size_get * NumericUpDown39.Value / 100)) / (RichTextBox1.Text.Length * moji_shuki - 1)

                            End If

                        End If
                        ' moji_Wide3 is the extra gap around glyphs flagged in field 5:
                        ' (NumericUpDown30 / 50) * (size / 44) * 22. So 50 with size 44 gives 22,
                        ' and 25 with size 40 gives 10.
                        moji_Wide3 = (NumericUpDown30.Value / 50) * (Val(ComboBox3.Text) / 44) * 22



                        ' colorstopFl stays True for the whole loop and is cleared after it.
                        colorstopFl = True
                        Dim moji_Ran_setKaisu As Int16
                        ' One pass per mojisize_get entry, or a single pass with CheckBox28, which
                        ' draws the whole RichTextBox1 text as one string.
                        moji_Ran_setKaisu = UBound(mojisize_get, 2)
                        If CheckBox28.Checked = True Then moji_Ran_setKaisu = 0
                        For m1 As Int16 = 0 To moji_Ran_setKaisu
                            'コード全体が異なる処理を中に入れて使い回し
                            '【横書き（直線）のやり方
                            If RadioButton7.Checked = True OrElse RadioButton8.Checked = True OrElse RadioButton19.Checked = True Then
                                If RadioButton8.Checked = True Then
                                    Dim setMoji As Int32
                                    setMoji = Int(Rnd(1) * NumericUpDown4.Value) + 1
                                    color_Change(setMoji - 1)
                                ElseIf RadioButton7.Checked = True Then
                                    Dim iticalc As Int16
                                    iticalc = (mojiGahou + m1) Mod NumericUpDown4.Value
                                    color_Change(iticalc)

                                End If


                                moji_Color.Dispose() : moji_Color3.Dispose()
                                moji_Color = New SolidBrush(Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B))
                                moji_Color3 = New Pen(Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), 4)

                            End If

                            ' moji_Gakudo is the rotation each glyph is drawn with. It is kept as
                            ' is for RadioButton14 and 46, set to minus NumericUpDown5 for
                            ' RadioButton23 and 50, and set to 0 otherwise.
                            If RadioButton14.Checked = True OrElse RadioButton46.Checked = True Then
                            Else
                                If RadioButton23.Checked = True OrElse RadioButton50.Checked = True Then
                                    moji_Gakudo = -NumericUpDown5.Value
                                Else

                                    moji_Gakudo = 0

                                End If

                            End If

                            ' Straight layout (RadioButton21). With CheckBox58, a glyph flagged in
                            ' field 5 gets a font NumericUpDown30 percent larger, so size 40 at 20
                            ' percent becomes 48.
                            If RadioButton21.Checked = True Then
                                If CheckBox28.Checked = True AndAlso m1 = 0 Then
                                    moji_Gakudo = -NumericUpDown8.Value

                                End If

                                If CheckBox58.Checked = True AndAlso mojisize_get(5, m1) = 1 Then
                                    font2 = New System.Drawing.Font(ComboBox2.Text, CInt(Val(ComboBox3.Text)) + CInt(Val(ComboBox3.Text) * NumericUpDown30.Value / 100), fontS)
                                    moji_size_get = CInt(Val(ComboBox3.Text)) + CInt(Val(ComboBox3.Text) * NumericUpDown30.Value / 100)
                                Else
                                    font2 = New System.Drawing.Font(ComboBox2.Text, CInt(Val(ComboBox3.Text)), fontS)
                                    moji_size_get = CInt(Val(ComboBox3.Text))
                                End If

                                ' Point_Pram is that percentage of the size, and Point_Pram2 is
                                ' the NumericUpDown31 value. A flagged first glyph is moved by
                                ' them: down and left when stacking vertically (CheckBox22), right
                                ' and up otherwise.
                                Dim Point_Pram As Int16
                                Point_Pram = Val(ComboBox3.Text) * NumericUpDown30.Value / 100
                                Dim Point_Pram2 As Int16
                                Point_Pram2 = NumericUpDown31.Value
                                '縦書き
                                If (m1 = 0 AndAlso (mojisize_get(5, 0) = "1")) Then
                                    If CheckBox22.Checked = True Then

                                        p1_IchiY = p2_m1 + Point_Pram
                                        p1_Ichix = p1_m1 - Point_Pram2
                                    Else
                                        p1_Ichix = p1_m1 + Point_Pram

                                        p1_IchiY = p2_m1 - Point_Pram2
                                    End If
                                End If

                                ' Vertical stacking: each glyph moves down by the previous glyph's
                                ' field 1 times _M plus the Label22 spacing. Frame modes add
                                ' another 34 percent, matching the 1.34 frames drawn later. Field
                                ' 1 of 30, _M of 1 and spacing 2 give a step of 32 pixels, or 42
                                ' in a frame mode. Moving into or out of a flagged glyph adds or
                                ' removes moji_Wide3.
                                If m1 > 0 Then

                                    If CheckBox22.Checked = True Then

                                        If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then
                                            p1_IchiY = (p1_IchiY + (CInt(mojisize_get(1, m1 - 1)) * _M) + CInt(mojisize_get(1, m1 - 1) * 0.34)) + CInt(Label22.Text)
                                        Else

                                            If mojisize_get(5, m1) = "1" Then
                                                If mojisize_get(5, m1 - 1) <> 1 Then
                                                    p1_IchiY = ((p1_IchiY + (moji_Wide3 * _M)) + (CInt(mojisize_get(1, m1 - 1)) * _M)) + CInt(Label22.Text)
                                                Else
                                                    p1_IchiY = ((p1_IchiY + (CInt(mojisize_get(1, m1 - 1)) * _M)) + CInt(Label22.Text))
                                                End If

                                            ElseIf mojisize_get(5, m1 - 1) = "1" Then
                                                p1_IchiY = ((p1_IchiY - (moji_Wide3 * _M)) + (CInt(mojisize_get(1, m1 - 1)) * _M)) + CInt(Label22.Text)

                                            Else
                                                p1_IchiY = (p1_IchiY + (CInt(mojisize_get(1, m1 - 1)) * _M)) + CInt(Label22.Text)

                                            End If
                                        End If

                                        ' The column stays at the anchor x, and flagged glyphs sit
                                        ' Point_Pram2 to its left.
                                        If mojisize_get(5, m1) = "1" Then
                                            p1_Ichix = p1_m1 - Point_Pram2
                                        Else
                                            p1_Ichix = p1_m1

                                        End If
                                    Else
                                        ' Horizontal layout along the angle -NumericUpDown8.
                                        ' Outside the frame and CheckBox58 cases, x = anchor +
                                        ' field 3 * cos + spacing * index, and y = anchor + field
                                        ' 3 * cos * tan, which is field 3 * sin. NumericUpDown8 30
                                        ' with field 3 of 100 puts the glyph 87 right and 50 up.
                                        ' Field 3 is measured from the anchor, not from the
                                        ' previous glyph.
                                        Dim angleInDegrees2 As Double '度単位の角度
                                        Dim angleInRadians2 As Double
                                        angleInDegrees2 = -NumericUpDown8.Value
                                        angleInRadians2 = angleInDegrees2 * Math.PI / 180
                                        ' Frame modes without CheckBox58 step x on from the
                                        ' previous glyph, by its field 0 plus 34 percent of the
                                        ' current glyph's field 0. y changes only for a non-zero
                                        ' angle.
                                        If (RadioButton47.Checked = True OrElse RadioButton48.Checked = True) AndAlso CheckBox58.Checked = False Then
                                            p1_Ichix = (p1_Ichix + CInt(mojisize_get(0, m1 - 1)) + Math.Ceiling(CInt(mojisize_get(0, m1)) * 0.34)) + CInt(Label22.Text)


                                            If angleInDegrees2 < 0 Then
                                                p1_IchiY = p2_m1 + CInt(CInt(mojisize_get(3, m1 - 1)) + (CInt(mojisize_get(3, m1 - 1)) * 0.34)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) - (CInt(Label22.Text) * m1)

                                            ElseIf angleInDegrees2 > 0 Then
                                                p1_IchiY = p2_m1 + CInt(CInt(mojisize_get(3, m1 - 1)) + (CInt(mojisize_get(3, m1 - 1)) * 0.34)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) + (CInt(Label22.Text) * m1)

                                            End If

                                        ElseIf CheckBox58.Checked = True Then
                                            If mojisize_get(5, m1) = "1" Then
                                                If mojisize_get(5, m1 - 1) <> 1 Then
                                                    p1_Ichix = p1_m1 + moji_Wide3 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) + (CInt(Label22.Text) * m1)
                                                Else
                                                    p1_Ichix = p1_m1 + moji_Wide3 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) + CInt(Label22.Text) * m1
                                                End If


                                                If angleInDegrees2 < 0 Then
                                                    p1_IchiY = p2_m1 - Point_Pram2 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) - (CInt(Label22.Text) * m1)

                                                ElseIf angleInDegrees2 > 0 Then
                                                    p1_IchiY = p2_m1 - Point_Pram2 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) + (CInt(Label22.Text) * m1)

                                                Else
                                                    p1_IchiY = p2_m1 - Point_Pram2
                                                End If
                                            Else
                                                If mojisize_get(5, m1 - 1) = "1" Then
                                                    p1_Ichix = p1_m1 + CInt(moji_Wide3 / 4) + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) + CInt(Label22.Text) * m1
                                                Else
                                                    p1_Ichix = p1_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) + CInt(Label22.Text) * m1
                                                End If

                                                If angleInDegrees2 < 0 Then
                                                    p1_IchiY = p2_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) - (CInt(Label22.Text) * m1)

                                                ElseIf angleInDegrees2 > 0 Then
                                                    p1_IchiY = p2_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) + (CInt(Label22.Text) * m1)

                                                Else
                                                    p1_IchiY = p2_m1
                                                End If
                                            End If

                                        Else
                                            p1_Ichix = p1_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) + CInt(Label22.Text) * m1
                                            If angleInDegrees2 < 0 Then
                                                p1_IchiY = p2_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) - (CInt(Label22.Text) * m1)

                                            ElseIf angleInDegrees2 > 0 Then
                                                p1_IchiY = p2_m1 + CInt(mojisize_get(3, m1 - 1)) * Math.Cos(angleInRadians2) * Math.Tan(angleInRadians2) + (CInt(Label22.Text) * m1)

                                            End If


                                        End If
                                    End If
                                End If

                            End If
                            ' Arc layout (RadioButton17 or 18). neime, NumericUpDown12 / 10 times
                            ' _M, scales the vertical swing of the "円弧" shape.
                            If RadioButton17.Checked = True OrElse RadioButton18.Checked = True Then
                                Dim neime As Single
                                neime = (NumericUpDown12.Value / 10) * _M


                                ' ichikata is the number of angular steps: normally the last
                                ' index, half of it plus one for "全円", and never less than 1. Each
                                ' glyph sits at 180 / ichikata * index degrees, so seven glyphs
                                ' give 30-degree steps from 0 to 180, and with "全円" 45-degree
                                ' steps from 0 to 270.
                                Dim kakudo_p As Int16 = 0
                                Dim ichikata As Int16
                                ichikata = UBound(mojisize_get, 2)
                                If ComboBox1.Text = "全円" Then
                                    ichikata = Int(UBound(mojisize_get, 2) / 2) + 1


                                ElseIf ichikata = 0 Then
                                    ichikata = 1


                                End If
                                If m1 > 0 Then
                                    kakudo_p = 180 / (ichikata) * m1
                                End If

                                Dim sita2 As Double
                                sita2 = CDbl(kakudo_p) * Math.PI / 180
                                Dim angleInDegrees As Double '度単位の角度
                                Dim angleInRadians As Double
                                angleInDegrees = -NumericUpDown14.Value
                                angleInRadians = angleInDegrees * Math.PI / 180

                                If m1 = 0 Then
                                Else
                                    ' From the second glyph on, the size drops by moji_size4,
                                    ' never below 10, and a new font2 is made.
                                    If (moji_size_get - moji_size4) < 10 Then

                                        moji_size_get = 10
                                    Else

                                        moji_size_get = (moji_size_get - moji_size4)

                                    End If

                                    font2 = New System.Drawing.Font(ComboBox2.Text, moji_size_get, fontS)

                                End If

                                If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then
                                    If m1 > 0 Then
                                        Dim rot_m1 As Int32
                                        ' The radius is the last entry's field 3 (plus 34 percent
                                        ' in frame modes, plus the total spacing) divided by pi.
                                        ' That is the radius of a half circle with that arc
                                        ' length, which fits the 0 to 180 degree sweep. For "全円"
                                        ' it is halved, and half the first glyph's field 0 is
                                        ' added.
                                        rot_m1 = Val(mojisize_get(3, UBound(mojisize_get, 2))) / Math.PI + Val(mojisize_get(3, UBound(mojisize_get, 2)) * 0.34) / Math.PI + CInt(Label22.Text) * UBound(mojisize_get, 2) / Math.PI
                                        If ComboBox1.Text = "全円" Then

                                            rot_m1 = Math.Ceiling(rot_m1 / 2) + (Val(mojisize_get(0, 0)) / 2)

                                        End If


                                        ' For shapes other than "円弧", x = anchor + r - r cos and y
                                        ' = anchor - r sin for RadioButton17, or + r sin for
                                        ' RadioButton18. With r 100, 90 degrees is 100 right and
                                        ' 100 up, and 180 degrees is 200 right on the anchor line,
                                        ' so RadioButton17 arches upward and RadioButton18
                                        ' downward.
                                        If RadioButton17.Checked = True Then '文末揃え
                                            ' The "円弧" shape instead steps x along field 3 (times
                                            ' 1.34 in frame modes), pulls x back by the
                                            ' accumulated size drop, and offsets y by r sin times
                                            ' neime plus field 3 times the sine of
                                            ' -NumericUpDown14.
                                            If ComboBox1.Text = "円弧" Then
                                                p1_Ichix = p1_m1 + CInt(Val(mojisize_get(3, m1 - 1)) * 1.34) - ((moji_Wide_get / moji_size_get) * moji_size4 * m1) + (CInt(Label22.Text) * m1)

                                                p1_IchiY = p2_m1 - rot_m1 * Math.Sin(sita2) * neime + (CInt(mojisize_get(3, m1 - 1)) * Math.Sin(angleInRadians))
                                            Else

                                                p1_Ichix = p1_m1 + rot_m1 - (rot_m1 * Math.Cos(sita2))


                                                p1_IchiY = p2_m1 - rot_m1 * Math.Sin(sita2)
                                            End If
                                        Else
                                            If ComboBox1.Text = "円弧" Then
                                                p1_Ichix = p1_m1 + CInt(Val(mojisize_get(3, m1 - 1)) * 1.34) - ((moji_Wide_get / moji_size_get) * moji_size4 * m1) + (CInt(Label22.Text) * m1)

                                                p1_IchiY = p2_m1 + rot_m1 * Math.Sin(sita2) * neime + (CInt(mojisize_get(3, m1 - 1)) * Math.Sin(angleInRadians))
                                            Else

                                                p1_Ichix = p1_m1 + rot_m1 - (rot_m1 * Math.Cos(sita2))


                                                p1_IchiY = p2_m1 + rot_m1 * Math.Sin(sita2)
                                            End If
                                        End If
                                    End If
                                Else


                                    Dim rot_m1 As Int32
                                    ' The unframed radius uses field 3 and spacing only. Here the
                                    ' "円弧" shape also shifts y by the accumulated size drop.
                                    rot_m1 = Val(mojisize_get(3, UBound(mojisize_get, 2))) / Math.PI + (CInt(Label22.Text) * UBound(mojisize_get, 2) / Math.PI)
                                    If ComboBox1.Text = "全円" Then

                                        rot_m1 = Math.Ceiling(rot_m1 / 2) + (Val(mojisize_get(0, 0)) / 2)

                                    End If
                                    If m1 > 0 Then
                                        If RadioButton17.Checked = True Then '文末揃え
                                            If ComboBox1.Text = "円弧" Then
                                                p1_Ichix = p1_m1 + CInt(mojisize_get(3, m1 - 1)) - ((moji_Wide_get / moji_size_get) * moji_size4 * m1) + (CInt(Label22.Text) * m1)
                                                p1_IchiY = p2_m1 - rot_m1 * Math.Sin(sita2) * neime + (CInt(mojisize_get(3, m1 - 1)) * Math.Sin(angleInRadians)) - ((moji_Wide_get / moji_size_get) * moji_size4 * m1)
                                            Else

                                                p1_Ichix = p1_m1 + rot_m1 - (rot_m1 * Math.Cos(sita2))


                                                p1_IchiY = p2_m1 - rot_m1 * Math.Sin(sita2)
                                            End If
                                        Else
                                            If ComboBox1.Text = "円弧" Then
                                                p1_Ichix = p1_m1 + CInt(mojisize_get(3, m1 - 1)) - ((moji_Wide_get / moji_size_get) * moji_size4 * m1) + (CInt(Label22.Text) * m1)

                                                p1_IchiY = p2_m1 + rot_m1 * Math.Sin(sita2) * neime + (CInt(mojisize_get(3, m1 - 1)) * Math.Sin(angleInRadians)) + ((moji_Wide_get / moji_size_get) * moji_size4 * m1)

                                            Else

                                                p1_Ichix = p1_m1 + rot_m1 - (rot_m1 * Math.Cos(sita2))


                                                p1_IchiY = p2_m1 + rot_m1 * Math.Sin(sita2)
                                            End If

                                        End If
                                    End If
                                End If


                            End If
                            ' Wave layout (RadioButton22). Glyph m1 is at phase -NumericUpDown32 *
                            ' 5 * m1 degrees and is offset across the line by (NumericUpDown9 * 10
                            ' + spacing) times the sine of that phase. NumericUpDown32 6,
                            ' NumericUpDown9 2 and spacing 0 put glyph 1 at -30 degrees, 10 pixels
                            ' up on a horizontal line.
                            If RadioButton22.Checked = True Then
                                If m1 > 0 Then
                                    Dim rot_m1 As Double
                                    rot_m1 = -(NumericUpDown32.Value * 5 * m1)


                                    Dim sita2 As Double

                                    sita2 = rot_m1 * Math.PI / 180


                                    Dim point_PramR As Int32
                                    point_PramR = NumericUpDown9.Value * 10
                                    If RadioButton47.Checked = True OrElse RadioButton48.Checked = True Then
                                        ' Frame modes advance along the line by the previous
                                        ' glyph's extent plus 34 percent and the spacing. Vertical
                                        ' lines (CheckBox22) put the wave on x, and horizontal
                                        ' lines put it on y.
                                        If CheckBox22.Checked = True Then

                                            p1_Ichix = p1_m1 + (((point_PramR) + (CInt(Label22.Text))) * Math.Sin(sita2))
                                            p1_IchiY = (p1_IchiY + (CInt(mojisize_get(1, m1 - 1)) * _M) + CInt(mojisize_get(1, m1 - 1) * 0.34)) + CInt(Label22.Text)

                                        Else
                                            p1_Ichix = p1_Ichix + CInt(mojisize_get(0, m1 - 1)) + CInt(mojisize_get(0, m1 - 1) * 0.34) + CInt(Label22.Text)

                                            p1_IchiY = p2_m1 + (((point_PramR) + (CInt(Label22.Text))) * Math.Sin(sita2))



                                        End If

                                    Else
                                        If CheckBox22.Checked = True Then

                                            p1_Ichix = p1_m1 + (((point_PramR) + (CInt(Label22.Text))) * Math.Sin(sita2))

                                            p1_IchiY = (p1_IchiY + (CInt(mojisize_get(1, m1 - 1)) * _M) + CInt(Label22.Text))
                                        Else
                                            ' CheckBox59 replaces the wave with a size swell. The
                                            ' phase is index / last index * 180, the amplitude
                                            ' NumericUpDown9 * 5, and the size original -
                                            ' amplitude * sine, applied only while it stays above
                                            ' 4. With five glyphs, NumericUpDown9 4 and size 40,
                                            ' the middle glyph is 20 points and the end glyphs 40.
                                            If CheckBox59.Checked = True Then
                                                rot_m1 = (m1 / UBound(mojisize_get, 2)) * 180

                                                sita2 = rot_m1 * Math.PI / 180


                                                point_PramR = NumericUpDown9.Value * 5
                                                ' In the first half, x advances by the previous
                                                ' field 0 scaled with the size ratio before the size
                                                ' is updated; in the second half, the size is
                                                ' updated first. CheckBox60 lifts the glyph by field
                                                ' 0 times the fraction of size lost, which is half
                                                ' of field 0 at 20 of 40 points.
                                                If m1 < (UBound(mojisize_get, 2) / 2) + 1 Then

                                                    p1_Ichix = p1_Ichix + CInt(mojisize_get(0, m1 - 1)) * (moji_size_get / moji_Wide_get) + CInt(Label22.Text)
                                                    If (moji_Wide_get - (point_PramR * Math.Sin(sita2))) > 4 Then moji_size_get = moji_Wide_get - (point_PramR * Math.Sin(sita2))

                                                    If CheckBox60.Checked = True Then
                                                        p1_IchiY = p2_m1 - CInt(mojisize_get(0, m1)) * (1 - (moji_size_get / moji_Wide_get))

                                                    End If

                                                Else
                                                    If (moji_Wide_get - (point_PramR * Math.Sin(sita2))) > 4 Then moji_size_get = moji_Wide_get - (point_PramR * Math.Sin(sita2))

                                                    p1_Ichix = p1_Ichix + CInt(mojisize_get(0, m1 - 1)) * (moji_size_get / moji_Wide_get) + CInt(Label22.Text)

                                                    If CheckBox60.Checked = True Then
                                                        p1_IchiY = p2_m1 - CInt(mojisize_get(0, m1)) * (1 - (moji_size_get / moji_Wide_get))

                                                    End If

                                                End If
                                                font2 = New System.Drawing.Font(ComboBox2.Text, moji_size_get, fontS)


                                            Else


                                                p1_Ichix = p1_Ichix + CInt(mojisize_get(0, m1 - 1)) + CInt(Label22.Text)

                                                p1_IchiY = p2_m1 + (((point_PramR) + (CInt(Label22.Text))) * Math.Sin(sita2))


                                            End If
                                        End If
                                    End If


                                End If
                            End If
                            ' Gradual size (RadioButton15), unless CheckBox17 is checked. From the
                            ' second glyph the size drops by moji_size3, with a floor of 10. The
                            ' first glyph is moved down by the step when vertical, or by the gap
                            ' between moji_Wide_get and moji_size_get when horizontal.
                            If RadioButton15.Checked = True Then
                                If CheckBox17.Checked = True Then
                                Else
                                    If m1 = 0 Then
                                    Else

                                        If (moji_size_get - moji_size3) < 10 Then

                                            moji_size_get = 10
                                        Else

                                            moji_size_get = (moji_size_get - moji_size3)

                                        End If

                                    End If
                                    font2.Dispose()
                                    font2 = New System.Drawing.Font(ComboBox2.Text, moji_size_get, fontS)
                                    If m1 = 0 Then
                                        If CheckBox22.Checked = True Then
                                            p1_Ichix = p1_Ichix
                                            p1_IchiY = p1_IchiY + moji_size3
                                        Else
                                            p1_Ichix = p1_Ichix
                                            p1_IchiY = p1_IchiY + moji_Wide_get - moji_size_get
                                        End If

                                    End If

                                End If
                                ' Later glyphs follow a slant of -NumericUpDown24 degrees.
                                ' Vertical text shifts x by field 3 times the tangent, and
                                ' horizontal text shifts y the same way plus a fifth of the
                                ' accumulated size drop. CheckBox24 runs horizontal text leftward.
                                If CheckBox17.Checked = True OrElse m1 <= 0 Then

                                Else


                                    Dim moji_rotDo, sita3 As Double
                                    moji_rotDo = -NumericUpDown24.Value
                                    sita3 = moji_rotDo * Math.PI / 180

                                    If CheckBox22.Checked = True Then
                                        p1_IchiY = CInt(p1_IchiY) + CInt(Val(mojisize_get(1, m1)) * _M * CSng(moji_size_get / (moji_Wide_get - moji_size3))) - (moji_size3 * m1) + CInt(Label22.Text)

                                        p1_Ichix = p1_m1 + CInt(Val(mojisize_get(3, m1 - 1))) * Math.Tan(sita3) + CInt(Label22.Text) * Math.Tan(sita3) * m1

                                    Else
                                        If CheckBox24.Checked = True Then
                                            p1_Ichix = CInt(p1_Ichix) - CInt(Val(mojisize_get(0, m1 - 1)) - (moji_size3 * m1) + CInt(Label22.Text))


                                        Else

                                            p1_Ichix = CInt(p1_Ichix) + CInt(Val(mojisize_get(0, m1 - 1)) - (moji_size3 * m1) + CInt(Label22.Text))
                                        End If
                                        Dim kaku1 As Int32
                                        kaku1 = CInt(Val(mojisize_get(3, m1 - 1))) * Math.Tan(sita3) + (CInt(Label22.Text) * Math.Tan(sita3) * m1)
                                        p1_IchiY = p2_m1 + kaku1 + (moji_size3 * m1) * 0.2


                                    End If
                                End If
                            End If

                            ' CheckBox17 stretches glyphs vertically through _M, the
                            ' ScaleTransform below. The first glyph is lifted by a tenth of its
                            ' field 0, and when ComboBox9 is not 1 each glyph is lifted by field 0
                            ' * _M * 0.13.
                            If CheckBox17.Checked = True Then
                                If m1 = 0 Then
                                    p1_IchiY = p2_m1 - (CInt(Val(mojisize_get(0, m1))) * 0.1)

                                End If
                                If Val(ComboBox9.Text) - 1 = 0 Then

                                Else


                                    Dim W_setKaisu As Single

                                    W_setKaisu = (Val(ComboBox9.Text) - 1) / Math.Max(1, UBound(mojisize_get, 2))

                                    ' _M grows linearly from 1 at the first character to ComboBox9
                                    ' at the last, since W*(m1+1)+1-W equals W*m1+1. With
                                    ' ComboBox9 = 3 and five characters (UBound 4), W is 0.5 and
                                    ' _M runs 1, 1.5, 2, 2.5, 3; a single character stays at 1. _M
                                    ' is a shared field and is put back to 1 after the loop only
                                    ' when CheckBox17 is checked.
                                    _M = W_setKaisu * (m1 + 1) + 1
                                    _M = _M - W_setKaisu
                                    p1_IchiY = p2_m1 - (CInt(Val(mojisize_get(0, m1))) * _M * 0.13)
                                End If

                                ' x then advances by the previous glyph's field 0 plus spacing.
                                ' With CheckBox24 it steps left by the current glyph's field 0
                                ' instead, with the spacing added back.
                                If m1 > 0 Then
                                    If CheckBox24.Checked = True Then
                                        p1_Ichix = CInt(p1_Ichix) - CInt(Val(mojisize_get(0, m1))) + CInt(Label22.Text)

                                    Else
                                        p1_Ichix = CInt(p1_Ichix) + CInt(Val(mojisize_get(0, m1 - 1))) + CInt(Label22.Text)

                                    End If
                                End If

                            End If

                            ' RadioButton14 and 46 draw the text once, on the first pass, as a
                            ' plain string prefixed with NumericUpDown6 spaces and shifted up and
                            ' left by the size; RadioButton46 draws only the first character.
                            ' Later passes jump to c_am, and RadioButton46 with RadioButton24
                            ' skips the outline even on the first pass. sentence_In is overwritten
                            ' here and restored after the loop unless CheckBox12 is checked.
                            If RadioButton14.Checked = True OrElse RadioButton46.Checked = True Then
                                If m1 = 0 Then
                                    If RadioButton46.Checked = True Then
                                        sentence_In = Space(CInt(NumericUpDown6.Value)) & RichTextBox1.Text.Chars(0)
                                        e.Graphics.DrawString(sentence_In, font2, moji_Color, p1_Ichix - CInt(ComboBox3.Text), p1_IchiY - CInt(ComboBox3.Text)) 'Vbcrlfは反応しない
                                        If RadioButton24.Checked = True Then
                                            GoTo c_am
                                        End If

                                    Else
                                        sentence_In = Space(CInt(NumericUpDown6.Value)) & RichTextBox1.Text
                                        e.Graphics.DrawString(sentence_In, font2, moji_Color, p1_Ichix - CInt(ComboBox3.Text), p1_IchiY - CInt(ComboBox3.Text)) 'Vbcrlfは反応しない

                                    End If
                                End If
                                If m1 > 0 Then
                                    GoTo c_am
                                End If


                            End If

                            ' The glyph to draw is the whole RichTextBox1 text with CheckBox28,
                            ' and field 2 of the current entry otherwise.
                            If CheckBox28.Checked = True Then
                                sentence_In = RichTextBox1.Text
                            Else
                                sentence_In = mojisize_get(2, m1)
                            End If


                            ' Routing: the flagged vertical straight layout, and every layout
                            ' other than the two frame modes (RadioButton47 ellipse, RadioButton48
                            ' rectangle), go straight to c_pp. The frame modes draw a frame first.
                            If RadioButton21.Checked = True AndAlso CheckBox58.Checked = True Then '縦書き
                                GoTo c_pp
                            End If
                            '角枠
                            If (RadioButton47.Checked = False AndAlso RadioButton48.Checked = False) OrElse (RadioButton14.Checked = True OrElse RadioButton15.Checked = True OrElse RadioButton46.Checked = True) Then
                                '横書き
                                GoTo c_pp
                            End If


                            ' Rectangle frames, skipped for a full-width space. The box starts
                            ' moji_Wide2 left of the anchor and the size plus 17 percent of field
                            ' 1 above it, and measures 1.34 times fields 0 and 1: anchor (200,
                            ' 300), size 40 and fields of 40 give (160, 253) and 54 by 54.
                            ' CheckBox7 fills it with the hatch brush; otherwise the 4-pixel
                            ' moji_Color3 pen outlines it.
                            If RadioButton48.Checked = True Then

                                If CheckBox7.Checked = True Then


                                    If sentence_In <> "　" Then
                                        If CheckBox36.Checked = True Then
                                            GoTo c_pp
                                        End If
                                        e.Graphics.FillRectangle(kage_moji, p1_Ichix - moji_Wide2, p1_IchiY - moji_size2 - CInt(mojisize_get(1, m1) * 0.17), CInt(Math.Ceiling(Val(mojisize_get(0, m1)) * 1.34)), CInt(mojisize_get(1, m1) * 1.34))
                                        ' CheckBox25 draws the frame alone and skips the glyph;
                                        ' CheckBox36 above skips the frame and keeps the glyph.
                                        If CheckBox25.Checked = False Then
                                            GoTo c_pp
                                        End If
                                        If CheckBox25.Checked = True Then
                                            GoTo c_am
                                        End If
                                    End If
                                Else
                                    If sentence_In <> "　" Then
                                        If CheckBox36.Checked = True Then
                                            GoTo c_pp
                                        End If
                                        e.Graphics.DrawRectangle(moji_Color3, p1_Ichix - moji_Wide2, p1_IchiY - moji_size2 - CInt(mojisize_get(1, m1) * 0.17), CInt(mojisize_get(0, m1) * 1.34 - 4), CInt(mojisize_get(1, m1) * 1.34))
                                        If CheckBox25.Checked = True Then
                                            GoTo c_am
                                        End If
                                    End If

                                End If

                                GoTo c_pp


                            End If

                            ' Ellipse frames for RadioButton47, with the same box and the same
                            ' CheckBox7, CheckBox36 and CheckBox25 rules.
                            If CheckBox7.Checked = True Then


                                If sentence_In <> "　" Then
                                    If CheckBox36.Checked = True Then
                                        GoTo c_pp
                                    End If
                                    e.Graphics.FillEllipse(kage_moji, p1_Ichix - moji_Wide2, p1_IchiY - moji_size2 - CInt(mojisize_get(1, m1) * 0.17), CInt(mojisize_get(0, m1) * 1.34), CInt(mojisize_get(1, m1) * 1.34))
                                    If CheckBox25.Checked = False Then
                                        GoTo c_pp
                                    End If
                                    If CheckBox25.Checked = True Then
                                        GoTo c_am
                                    End If
                                End If

                            Else
                                If sentence_In <> "　" Then
                                    If CheckBox36.Checked = True Then
                                        GoTo c_pp
                                    End If
                                    e.Graphics.DrawEllipse(moji_Color3, p1_Ichix - moji_Wide2, p1_IchiY - moji_size2 - CInt(mojisize_get(1, m1) * 0.17), CInt(mojisize_get(0, m1) * 1.34 - 4), CInt(mojisize_get(1, m1) * 1.34))
                                    If CheckBox25.Checked = True Then
                                        GoTo c_am
                                    End If
                                End If
                            End If

c_pp:

                            ' c_pp: the glyph becomes a GraphicsPath so it can be outlined,
                            ' shadowed and filled. The path, font family and pens made here are
                            ' disposed at the end of the pass.
                            Dim gra_moji As GraphicsPath
                            gra_moji = New GraphicsPath

                            Dim FontFamily_mj As FontFamily
                            FontFamily_mj = New FontFamily(ComboBox2.Text)

                            Dim moji_yoko As Int32
                            ' The path's em size is the point size times 1.335, so 40 becomes 53.
                            ' Its layout origin is one size up and left of the anchor, because
                            ' moji_xichi - p1_Ichix is just -moji_size_get.
                            moji_yoko = moji_size_get * 1.335
                            Dim moji_xichi, moji_yichi As Int32
                            moji_xichi = p1_Ichix - moji_size_get
                            moji_yichi = p1_IchiY - moji_size_get
                            ' moji_Wide4 is the drop-shadow offset: size / 28 plus half of
                            ' fuchi_size, so 40 and 4 give 3.43, stored as 3.
                            Dim moji_Wide4 As Int16 = (Val(ComboBox3.Text) / 28) + (fuchi_size / 2)
                            Dim necho_mojisize As Single
                            ' necho_mojisize scales the texture tile: TrackBar6 4 gives 0.5, a
                            ' 20-pixel tile for size 40.
                            necho_mojisize = (11 - TrackBar6.Value) / 14


                            ' Gold and white 2-pixel outlines for CheckBox55 and CheckBox49.
                            ' fuch_color is the fuchi_size outline in the color_R2 set, and
                            ' moji_Color6 is a band twice as wide in the text colour, drawn under
                            ' it.
                            Dim moji_Color4 As Pen = New Pen(Color.Gold, 2)
                            Dim moji_Color5 As Pen = New Pen(Color.White, 2)

                            Dim fuch_color, moji_Color6 As Pen
                            fuch_color = New Pen(Color.FromArgb(fuchi_tomei, color_R2, color_G2, color_B2), fuchi_size)
                            moji_Color6 = New Pen(Color.FromArgb(CInt(fuchi_tomei), color_R, color_G, color_B), fuchi_size * 2)

                            ' DA_ura is rebuilt on each pass in the color_R2 set, replacing the
                            ' text-colour pen made before the loop.
                            DA_ura.Dispose()
                            DA_ura = New Pen(Color.FromArgb(CInt(kage_tomei), color_R2, color_G2, color_B2), Math.Ceiling(kage_size * 2.4))

                            ' Each glyph is drawn in its own frame: the origin at its position,
                            ' rotated by moji_Gakudo, then stretched vertically by _M. Because
                            ' each call prepends, the stretch acts along the glyph's own rotated
                            ' axis.
                            e.Graphics.ResetTransform()
                            e.Graphics.TranslateTransform(p1_Ichix, p1_IchiY)
                            Dim sita As Single
                            sita = moji_Gakudo
                            e.Graphics.RotateTransform(sita)

                            e.Graphics.ScaleTransform(1, _M)


                            ' CheckBox28 with CheckBox22 lays the whole string out vertically.
                            If CheckBox28.Checked = True AndAlso CheckBox22.Checked = True Then
                                Dim sf As New StringFormat
                                sf.FormatFlags = StringFormatFlags.DirectionVertical
                                gra_moji.AddString(sentence_In, FontFamily_mj, fontS, moji_yoko, New Point(moji_xichi - p1_Ichix, moji_yichi - p1_IchiY), sf)

                                sf.Dispose()
                            Else


                                'GraphicsPath.AddString( String, FontFamily, Int32, Single, Point, StringFormat )

                                '　GraphicsPath.AddString(文字列, 文字列の位置、フォント、フォントサイズ、、場所、形式) パスに文字を記録する
                                gra_moji.AddString(sentence_In, FontFamily_mj, fontS, moji_yoko, New Point(moji_xichi - p1_Ichix, moji_yichi - p1_IchiY), StringFormat.GenericDefault)

                            End If

                            ' Shadow (CheckBox10): RadioButton10 strokes the path with the wide
                            ' pens, with DA_ura first only when CheckBox53 is checked. Otherwise
                            ' the text is drawn with the hatch brush, kage pixels up and left of
                            ' the glyph box.
                            If CheckBox10.Checked = True Then
                                If RadioButton10.Checked = True Then
                                    If CheckBox53.Checked = True Then e.Graphics.DrawPath(DA_ura, gra_moji) '袋文字かどうか判定
                                    e.Graphics.DrawPath(kage_ura, gra_moji) '袋文字かどうか判定
                                Else

                                    e.Graphics.DrawString(sentence_In, font2, kage_moji, moji_xichi - p1_Ichix - kage, moji_yichi - p1_IchiY - kage)

                                End If
                            End If
                            ' CheckBox40 or CheckBox44 adds an offset copy in kage_color,
                            ' moji_Wide4 pixels down and right. It is drawn before the glyph fill,
                            ' so the glyph covers it.
                            If CheckBox40.Checked = True OrElse CheckBox44.Checked = True Then
                                '文字影
                                e.Graphics.DrawString(sentence_In, font2, kage_color, moji_xichi - p1_Ichix + moji_Wide4, moji_yichi - p1_IchiY + moji_Wide4)
                            End If

                            ' RadioButton30 builds a stepped extrusion of NumericUpDown21 layers,
                            ' each moving the path itself one pixel up and left and filling it a
                            ' little lighter. The path is transformed in place, so the outlines
                            ' and fill drawn afterwards sit on the last layer, NumericUpDown21
                            ' pixels up and left of the start.
                            If RadioButton30.Checked = True Then
                                Dim fuchi_Val_win As SolidBrush
                                fuchi_Val_win = New SolidBrush(Color.FromArgb(255, color_R1, color_G1, color_B1))
                                Dim layer_R, layer_G, layer_B As Int16
                                layer_R = color_R1
                                layer_G = color_G1
                                layer_B = color_B1
                                Dim fuchi_Val As Int16
                                ' Each layer is fuchi_Val = 30 - TrackBar7 lighter than the last,
                                ' starting Porder below color_R1; Porder is 30, or 150 when the
                                ' channel sum is over 200. Colour (100, 50, 50) with TrackBar7 20
                                ' gives red values of 80, 90 and 100 for three layers. Channels
                                ' are clamped to 0..255.
                                fuchi_Val = 30 - TrackBar7.Value
                                Dim Porder As Int16
                                Dim Porder_W As Int16
                                Porder_W = layer_R + layer_G + layer_B
                                Porder = 30
                                If Porder_W > 200 Then
                                    Porder = 150
                                End If
                                For i As Int16 = 1 To NumericUpDown21.Value
                                    layer_R = (color_R1 - Porder) + (fuchi_Val * i)
                                    If layer_R < 0 Then layer_R = 0
                                    If layer_R > 255 Then layer_R = 255
                                    layer_G = (color_G1 - Porder) + (fuchi_Val * i)
                                    If layer_G < 0 Then layer_G = 0
                                    If layer_G > 255 Then layer_G = 255
                                    layer_B = (color_B1 - Porder) + (fuchi_Val * i)
                                    If layer_B < 0 Then layer_B = 0
                                    If layer_B > 255 Then layer_B = 255
                                    fuchi_Val_win.Dispose()
                                    fuchi_Val_win = New SolidBrush(Color.FromArgb(255, layer_R, layer_G, layer_B))


                                    Dim m3 As Matrix = New Matrix()
                                    m3.Translate(-1, -1)
                                    gra_moji.Transform(m3)
                                    m3.Dispose()
                                    e.Graphics.FillPath(fuchi_Val_win, gra_moji)
                                Next
                                fuchi_Val_win.Dispose()
                            Else
                                ' RadioButton31 strokes graded outlines from the widest,
                                ' fuchi_size3 + NumericUpDown21, down to fuchi_size3 + 1, so each
                                ' narrower stroke stays visible on top. Colour is color_R1 plus
                                ' Porder (150 for dark colours, channel sum under 200) minus
                                ' (TrackBar7 - 3) * i. Grey 40, TrackBar7 13 and three layers give
                                ' 160, 170 and 180 from outside in.
                                If RadioButton31.Checked = True Then

                                    Dim fuchi3 As Pen
                                    fuchi3 = New Pen(Color.FromArgb(255, color_R1, color_G1, color_B1), 2)
                                    Dim layer_R, layer_G, layer_B As Int16
                                    layer_R = color_R1
                                    layer_G = color_G1
                                    layer_B = color_B1
                                    Dim fuchi_Val As Int16
                                    fuchi_Val = TrackBar7.Value - 3
                                    Dim Porder, Porder_W, fuchi_size3 As Int16
                                    Porder_W = layer_R + layer_G + layer_B
                                    Porder = 30
                                    If Porder_W < 200 Then
                                        Porder = 150
                                    End If
                                    fuchi_size3 = fuchi_size

                                    ' Without CheckBox11, the stroke widths start from 1.
                                    If CheckBox11.Checked = False Then
                                        fuchi_size3 = 0
                                    End If

                                    For i As Int16 = NumericUpDown21.Value To 1 Step -1
                                        layer_R = (color_R1 + Porder)
                                        layer_G = (color_G1 + Porder)
                                        layer_B = (color_B1 + Porder)
                                        layer_R = (layer_R - (fuchi_Val * i))
                                        If layer_R < 0 Then layer_R = 0
                                        If layer_R > 255 Then layer_R = 255
                                        layer_G = (layer_G - (fuchi_Val * i))
                                        If layer_G < 0 Then layer_G = 0
                                        If layer_G > 255 Then layer_G = 255
                                        layer_B = (layer_B - (fuchi_Val * i))
                                        If layer_B < 0 Then layer_B = 0
                                        If layer_B > 255 Then layer_B = 255

                                        fuchi3.Dispose()
                                        fuchi3 = New Pen(Color.FromArgb(255, layer_R, layer_G, layer_B), (fuchi_size3 + i))

                                        e.Graphics.DrawPath(fuchi3, gra_moji)
                                    Next
                                    fuchi3.Dispose()
                                End If
                            End If
                            ' Fill styles: CheckBox38 with RadioButton63 uses a gradient,
                            ' CheckBox38 alone tries a texture, and without CheckBox38 the fill is
                            ' the solid text colour.
                            If CheckBox38.Checked = True Then
                                If RadioButton63.Checked = True Then
                                    Dim border1, border2, bordel As Single
                                    border1 = 1.5
                                    border2 = 1.3
                                    bordel = (TrackBar6.Value / 10)
                                    Dim rec1 As Rectangle
                                    ' The gradient box is the point size times 1.5 by 1.3, placed
                                    ' at the glyph origin. Both end colours are the text colour,
                                    ' and the ColorBlend puts Label50's back colour at position
                                    ' TrackBar6 / 10, so 5 puts it in the middle. ComboBox10 "縦"
                                    ' turns the sweep horizontal and "斜" diagonal; anything else
                                    ' keeps it vertical.
                                    rec1 = New Rectangle(moji_xichi - p1_Ichix, moji_yichi - p1_IchiY, Val(ComboBox3.Text) * border1, Val(ComboBox3.Text) * border2)
                                    Dim grad_brush As LinearGradientBrush
                                    grad_brush = New LinearGradientBrush(rec1, Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), LinearGradientMode.Vertical)

                                    If ComboBox10.Text = "縦" Then
                                        grad_brush = New LinearGradientBrush(rec1, Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), LinearGradientMode.Horizontal)
                                    ElseIf ComboBox10.Text = "斜" Then
                                        grad_brush = New LinearGradientBrush(rec1, Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), LinearGradientMode.ForwardDiagonal)

                                    End If

                                    If RadioButton63.Checked = True Then
                                        grad_brush.InterpolationColors = New ColorBlend(3) With {
                                            .Colors = New Color() {Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B), Label50.BackColor, Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B)},
                                            .Positions = New Single() {0.0F, bordel, 1.0F}}
                                    End If

                                    ' Outlines go on before the fill. Pens straddle the path, so
                                    ' the fill covers the inner half of each stroke and leaves the
                                    ' outer half as a rim, and the double-width moji_Color6 band
                                    ' shows as a ring outside fuch_color. The gold and white lines
                                    ' go on after the fill and stay fully visible.
                                    If CheckBox56.Checked = True AndAlso CheckBox11.Checked = True Then
                                        e.Graphics.DrawPath(moji_Color6, gra_moji)

                                    End If
                                    If CheckBox11.Checked = True Then
                                        e.Graphics.DrawPath(fuch_color, gra_moji)
                                    End If

                                    e.Graphics.FillPath(grad_brush, gra_moji)
                                    If CheckBox55.Checked = True Then
                                        e.Graphics.DrawPath(moji_Color4, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                    End If
                                    If CheckBox49.Checked = True Then
                                        e.Graphics.DrawPath(moji_Color5, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                    End If

                                    grad_brush.Dispose()
                                Else
                                    If CheckBox56.Checked = True AndAlso CheckBox11.Checked = True Then
                                        e.Graphics.DrawPath(moji_Color6, gra_moji)
                                    End If
                                    If CheckBox11.Checked = True Then
                                        e.Graphics.DrawPath(fuch_color, gra_moji)
                                    End If

                                    e.Graphics.FillPath(moji_Color, gra_moji)

                                    ' The texture is the PNG in zukei\sph under Form1.myPath,
                                    ' named by Label106. If it is missing, only the solid fill
                                    ' above shows. It is scaled to a square tile, mirrored as it
                                    ' repeats (TileFlipXY), and drawn over the solid fill, so
                                    ' transparent parts of the tile show the text colour.
                                    Dim imgfile_Flag As Boolean = File.Exists(Form1.myPath & "\zukei\sph\" & Label106.Text & ".png")
                                    If imgfile_Flag = False Then
                                    Else

                                        Dim bmp2 As Bitmap
                                        bmp2 = New Bitmap((Form1.myPath & "\zukei\sph\" & Label106.Text & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))

                                        Dim newPic As Bitmap
                                        newPic = New Bitmap(bmp2, Val(ComboBox3.Text) * necho_mojisize, Val(ComboBox3.Text) * necho_mojisize)

                                        Dim tb As TextureBrush = New TextureBrush(newPic,
                                        System.Drawing.Drawing2D.WrapMode.TileFlipXY)
                                        e.Graphics.FillPath(tb, gra_moji)

                                        If CheckBox55.Checked = True Then
                                            e.Graphics.DrawPath(moji_Color4, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                        End If
                                        If CheckBox49.Checked = True Then
                                            e.Graphics.DrawPath(moji_Color5, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                        End If
                                        bmp2.Dispose()
                                        tb.Dispose()
                                        newPic.Dispose()
                                    End If
                                End If
                            Else
                                If CheckBox56.Checked = True AndAlso CheckBox11.Checked = True Then
                                    e.Graphics.DrawPath(moji_Color6, gra_moji)
                                End If
                                If CheckBox11.Checked = True Then
                                    e.Graphics.DrawPath(fuch_color, gra_moji)
                                End If

                                e.Graphics.FillPath(moji_Color, gra_moji)
                                If CheckBox55.Checked = True Then
                                    e.Graphics.DrawPath(moji_Color4, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                End If
                                If CheckBox49.Checked = True Then
                                    e.Graphics.DrawPath(moji_Color5, gra_moji) 'fuchi_sizeの色と１番外側（フチ）は同じ色
                                End If
                            End If

                            ' The transform is reset before the next glyph sets its own, and the
                            ' objects made for this pass are disposed.
                            e.Graphics.ResetTransform()
                            fuch_color.Dispose()
                            FontFamily_mj.Dispose()
                            gra_moji.Dispose()

                            moji_Color4.Dispose()
                            moji_Color5.Dispose()
                            moji_Color6.Dispose()

' c_am is the target of the frame-only and draw-once jumps; the current entry is finished here.
c_am:
                        Next m1

                        ' After the loop the shared state is put back: sentence_In to the full
                        ' text (unless CheckBox12 is checked), the anchor, the starting colour,
                        ' and _M to 1 for CheckBox17.
                        If CheckBox12.Checked = True Then
                        Else
                            sentence_In = RichTextBox1.Text
                        End If

                        p1_Ichix = p1_m1
                        p1_IchiY = p2_m1
                        color_Change(mojiGahou)
                        If CheckBox17.Checked = True Then _M = 1

                        font2.Dispose()
                        moji_Color.Dispose()
                        moji_Color3.Dispose()
                        kage_moji.Dispose()
                        kage_color.Dispose()
                        kage_ura.Dispose()
                        DA_ura.Dispose()
                        colorstopFl = False
                        ' With _stopFl, the anchor gets a pink box one size wide and half a size
                        ' high, starting 0.6 of the size left and a full size above the anchor. A
                        ' lime box 2 pixels larger on each side surrounds it.
                        If _stopFl = True Then
                            e.Graphics.DrawRectangle(Pens.HotPink, p1_Ichix - CInt(Val(ComboBox3.Text) * 0.6), p1_IchiY - CInt(Val(ComboBox3.Text)), CInt(ComboBox3.Text), CInt(Val(ComboBox3.Text) / 2))
                            e.Graphics.DrawRectangle(Pens.Lime, p1_Ichix - CInt(Val(ComboBox3.Text) * 0.6) - 2, p1_IchiY - CInt(Val(ComboBox3.Text)) - 2, CInt(ComboBox3.Text) + 4, CInt(Val(ComboBox3.Text) / 2) + 4)

                        End If

                    End If

                    Exit Sub
                End If


                ' Cut branch. Once cutOn is set, later repaints leave this branch at this first
                ' check.
                If CheckBox1.Checked = True Then

                    If cutOn = True Then
                        Exit Sub
                    End If
                    Dim p6 As New Pen(Color.Blue, 3)

                    ' With RadioButton59 and RadioButton51, before a framed cut, the fixed
                    ' NumericUpDown22 by NumericUpDown23 shape (an ellipse with CheckBox62)
                    ' follows the pointer from its top-left corner.
                    If RadioButton59.Checked = True AndAlso RadioButton51.Checked = True AndAlso waku_FL = False Then
                        If CheckBox62.Checked = True Then
                            e.Graphics.DrawEllipse(p6, p1_Ichix, p1_IchiY, NumericUpDown22.Value, NumericUpDown23.Value)
                        Else
                            e.Graphics.DrawRectangle(p6, p1_Ichix, p1_IchiY, NumericUpDown22.Value, NumericUpDown23.Value)
                        End If

                    End If


                    ' While dragging, RadioButton13 chooses a rubber band from MousePos1 to the
                    ' current mouse position; otherwise a fixed frame sits at the pointer.
                    If Dragging Then
                        If RadioButton13.Checked = True Then

                            '範囲指定
                            MousePos2 = PictureBox1.PointToClient(MousePosition)

                            ' Min and Abs normalise the rectangle so any drag direction works: a
                            ' drag from (300, 200) to (100, 250) gives x 100, y 200, 200 wide and
                            ' 50 high.
                            Dim rect As New Rectangle(Math.Min(MousePos1.X, MousePos2.X),
                                                    Math.Min(MousePos1.Y, MousePos2.Y),
                                                    Math.Abs(MousePos1.X - MousePos2.X),
                                                    Math.Abs(MousePos1.Y - MousePos2.Y))
                            If CheckBox62.Checked = True Then
                                e.Graphics.DrawEllipse(p6, rect)
                            Else
                                e.Graphics.DrawRectangle(p6, rect)
                            End If

                            ' Selections of 10 pixels or less in either direction are ignored.
                            ' Without requireClip only a focus rectangle is drawn; with it, the
                            ' picture is cropped.
                            If (rect.Width > 10 AndAlso rect.Height > 10) Then
                                If requireClip = False Then
                                    '机上でのテスト
                                    ControlPaint.DrawFocusRectangle(e.Graphics, rect)

                                Else
                                    '画像を切り抜く
                                    Dim newImg As New Bitmap(rect.Width, rect.Height)
                                    Dim newG As Graphics = Graphics.FromImage(newImg)
                                    ' The source is Image, or BackgroundImage if Image is not set;
                                    ' with neither, the crop is filled with BackColor. The
                                    ' selection is used directly as source pixel coordinates.
                                    Dim img As Image = PictureBox1.Image
                                    If img Is Nothing Then
                                        img = PictureBox1.BackgroundImage
                                    End If

                                    If img Is Nothing Then
                                        newG.Clear(PictureBox1.BackColor)
                                    Else
                                        newG.DrawImage(img,
                                        New Rectangle(Point.Empty, newImg.Size),
                                        rect,
                                        GraphicsUnit.Pixel)
                                        '切り抜きが元画面を狂わせるため
                                        '元のサイズの保存
                                    End If
                                    ' The old box size is kept in moto_p1_w and moto_p1_h. The box
                                    ' then shrinks to the selection and gets a blank bitmap of
                                    ' that size.
                                    moto_p1_w = PictureBox1.Width
                                    moto_p1_h = PictureBox1.Height
                                    PictureBox1.Width = rect.Width

                                    PictureBox1.Height = rect.Height
                                    '新しいImageをPictureBox1に表示
                                    newG.Dispose()
                                    With PictureBox1
                                        .Image = New Bitmap(.Size.Width, .Size.Height)
                                        .SizeMode = PictureBoxSizeMode.Normal
                                        newG = Graphics.FromImage(.Image)
                                    End With
                                    newG.InterpolationMode = InterpolationMode.HighQualityBicubic
                                    ' CheckBox62 crops to a circle through files under
                                    ' data\henshu_tmp. The rectangle is saved as enSuu.png,
                                    ' reloaded, passed to CropToCircle and saved with an En
                                    ' prefix, and that file replaces newImg. enSuu grows on each
                                    ' cut, so each cut writes new names; image3 is disposed
                                    ' afterwards, which releases the file that FromFile keeps
                                    ' open.
                                    If CheckBox62.Checked = True Then
                                        enSuu = enSuu + 1
                                        newImg.Save((Form1.myPath & "\data\henshu_tmp\" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                                        Dim image3, image4 As Image
                                        image3 = System.Drawing.Image.FromFile((Form1.myPath & "\data\henshu_tmp\" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
                                        image4 = CropToCircle(image3)
                                        image4.Save((Form1.myPath & "\data\henshu_tmp\En" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                                        newImg.Dispose()
                                        newImg = New Bitmap((Form1.myPath & "\data\henshu_tmp\En" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
                                        image3.Dispose() : image4.Dispose()

                                    End If
                                    ' newImg is drawn at its own pixel size, so it can be disposed
                                    ' on the next line.
                                    newG.DrawImage(newImg, 0, 0, newImg.Width, newImg.Height)
                                    newImg.Dispose()
                                    ' Image was replaced above before img is disposed next, so
                                    ' when img came from Image, the bitmap released is no longer
                                    ' the one shown.
                                    newG.Dispose()
                                    '古い画像を破棄
                                    If img IsNot Nothing Then img.Dispose()
                                    ' cutOn makes later repaints leave this branch at its first
                                    ' check, and RadioButton60 is disabled.
                                    cutOn = True
                                    RadioButton60.Enabled = False

                                End If

                            End If

                        Else
                            '枠指定
                            Dim rect As New Rectangle(p1_Ichix,
                                                p1_IchiY,
                                                NumericUpDown22.Value,
                                                NumericUpDown23.Value)


                            ' Frame cut: the same crop, using the fixed NumericUpDown22 by
                            ' NumericUpDown23 rectangle at the pointer. waku_FL is set afterwards,
                            ' which stops the fixed-shape preview above.
                            If (rect.Width > 10 AndAlso rect.Height > 10) Then
                                If requireClip = False Then
                                    ControlPaint.DrawFocusRectangle(e.Graphics, rect)
                                Else
                                    Dim newImg As New Bitmap(rect.Width, rect.Height)
                                    Dim newG As Graphics = Graphics.FromImage(newImg)
                                    Dim img As Image = PictureBox1.Image
                                    If img Is Nothing Then
                                        img = PictureBox1.BackgroundImage
                                    End If
                                    If img Is Nothing Then
                                        newG.Clear(PictureBox1.BackColor)
                                    Else
                                        newG.DrawImage(img,
                                        New Rectangle(Point.Empty, newImg.Size),
                                        rect,
                                        GraphicsUnit.Pixel)
                                    End If

                                    PictureBox1.Width = rect.Width
                                    PictureBox1.Height = rect.Height
                                    newG.Dispose()
                                    With PictureBox1
                                        .Image = New Bitmap(.Size.Width, .Size.Height)
                                        .SizeMode = PictureBoxSizeMode.Normal
                                        newG = Graphics.FromImage(.Image)
                                    End With
                                    newG.InterpolationMode = InterpolationMode.HighQualityBicubic
                                    If CheckBox62.Checked = True Then
                                        enSuu = enSuu + 1
                                        newImg.Save((Form1.myPath & "\data\henshu_tmp\" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                                        Dim image3, image4 As Image
                                        image3 = System.Drawing.Image.FromFile((Form1.myPath & "\data\henshu_tmp\" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
                                        image4 = CropToCircle(image3)
                                        image4.Save((Form1.myPath & "\data\henshu_tmp\En" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                                        newImg.Dispose()
                                        newImg = New Bitmap((Form1.myPath & "\data\henshu_tmp\En" & enSuu & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
                                        image3.Dispose() : image4.Dispose()
                                    End If

                                    newG.DrawImage(newImg, 0, 0, newImg.Width, newImg.Height)
                                    newImg.Dispose()
                                    newG.Dispose()
                                    '古い画像を破棄
                                    If img IsNot Nothing Then img.Dispose()
                                    waku_FL = True
                                    cutOn = True
                                    RadioButton60.Enabled = False

                                End If


                            End If

                        End If

                        ' henshu_FL is set on any repaint while dragging in this branch, whether
                        ' or not a crop happened.
                        henshu_FL = True
                    End If
                    p6.Dispose()


                End If


            Catch ex As Exception
                ' MessageBox.Show returns a DialogResult that is compared with vbNo, and choosing
                ' No ends the program at once through End. Yes ignores the error, and any shared
                ' state changed before the failure, such as a moved p1_Ichix, stays changed.
                Dim errerper As Int64
                errerper = MessageBox.Show("エラーが発生しました。継続して動作できない場合は、" &
                                            "「NO」を選択するとアプリは完全終了します", "注意", MessageBoxButtons.YesNo)
                If errerper = vbNo Then
                    End
                End If

            End Try


        End If


    End Sub


End Class
