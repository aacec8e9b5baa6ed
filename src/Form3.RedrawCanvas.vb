' Rebuilds the image in PictureBox1 from scratch: it creates a fresh bitmap, fills it with the
' background colour, and then layers icons and text items held in the strIcon and strMoji tables.
' Drawing runs in three passes over one Graphics object, so each later pass covers the earlier
' ones: icons tagged 文字下, then each visible text entry, then icons tagged 文字上. Every table cell is
' stored as a string and converted where it is used. Many text settings are slash-separated lists
' that are split into arrays, whose indexes pick colours, flags and sizes. Checkbox states choose
' the smoothing mode, the icon placement and which passes run. Any exception is caught and asks
' the user Yes or No, and No ends the application.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Text
Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Does nothing while myStart is False. Otherwise each call redraws the whole image, whatever
    ''' changed.
    ''' </summary>
    Sub s_Gazou()

        If myStart = False Then Exit Sub


        ' These fields are updated before the Try block, so they take the new canvas size even if
        ' the drawing below fails.
        zuWidth = PictureBox1.Width
        zuHeight = PictureBox1.Height


        Try
            Dim g As Graphics

            With PictureBox1
                ' The previous image is disposed before it is replaced, so repeated redraws do not
                ' pile up bitmaps. Normal size mode shows the new bitmap unscaled at the top-left.
                If .Image IsNot Nothing Then .Image.Dispose()
                .Image = New Bitmap(.Size.Width, .Size.Height)
                .SizeMode = PictureBoxSizeMode.Normal


                ' Everything below draws into this in-memory bitmap. The control only repaints
                ' when Invalidate is called at the end.
                g = Graphics.FromImage(.Image)
            End With

            ' CheckBox30 checked selects default smoothing, and unchecked selects HighQuality
            ' antialiasing for shapes. The text, interpolation and pixel offset settings are fixed
            ' either way.
            If CheckBox30.Checked = True Then
                g.SmoothingMode = Drawing2D.SmoothingMode.Default
            Else
                g.SmoothingMode = SmoothingMode.HighQuality
            End If

            g.TextRenderingHint = TextRenderingHint.AntiAlias
            g.InterpolationMode = InterpolationMode.HighQualityBicubic

            g.PixelOffsetMode = PixelOffsetMode.HighQuality


            Dim br As SolidBrush
            ' FromArgb with three arguments gives alpha 255, so the background always covers the
            ' whole canvas opaquely.
            br = New SolidBrush(Color.FromArgb(back_R, back_G, back_B))
            g.FillRectangle(br, 0, 0, PictureBox1.Width, PictureBox1.Height)
            br.Dispose()


            'フラグがFALSEならば余計なコードを実行せずに戻る
            If f3_startFL = False Then
                ' When f3_startFL is False, only the background is drawn. The Graphics is disposed
                ' here because the disposal at the end of the method is skipped.
                g.Dispose() : Exit Sub
            End If

            'アイコンの配置に関するステートメント
            If CheckBox29.Checked = True AndAlso CheckBox43.Checked = True Then
            Else
                ' The below-text icon pass is skipped when CheckBox29 and CheckBox43 are both
                ' checked. It walks strIcon columns from 1 to the upper bound, so column 0 is
                ' never drawn. An icon is drawn here, underneath the text, only when row 5 is "0"
                ' and row 12 is "文字下".
                For i As Integer = 1 To UBound(strIcon, 2)
                    If strIcon(5, i) = "0" AndAlso strIcon(12, i) = "文字下" Then
                        ' For a missing file, a message names it and only that icon is skipped;
                        ' the loop continues with the next entry.
                        Dim fe As Boolean = System.IO.File.Exists(strIcon(0, i))

                        '画像の大きさが変更されていた場合の処理に関するステートメント
                        If fe = False Then
                            MessageBox.Show(Path.GetFileName(strIcon(0, i).Replace("\"c, IO.Path.DirectorySeparatorChar)) + "のファイルが見つかりませんでした。スキップします")
                        Else

                            Dim icon_img As Bitmap = New Bitmap(strIcon(0, i).Replace("\"c, IO.Path.DirectorySeparatorChar))
                            Dim ko_Icon As Bitmap
                            Dim kakudo As Single
                            ' The icon is resampled to width strIcon(8) and height strIcon(9), and
                            ' all the offsets below are worked out from these scaled sizes.
                            ko_Icon = New Bitmap(icon_img, CInt(strIcon(8, i)), CInt(strIcon(9, i)))

                            '白色を透過処理する特定パス、特定拡張子ファイル
                            If CheckBox57.Checked = True AndAlso Path.GetExtension(strIcon(0, i)) = ".png" Then
                                ' With CheckBox57 checked, pure white pixels in ".png" icons
                                ' become transparent. Other formats keep their white.
                                ko_Icon.MakeTransparent(Color.White)
                            End If


                            ' The transform is reset so that each icon starts from identity,
                            ' whatever the previous item left behind.
                            g.ResetTransform()
                            If CBool(strIcon(11, i)) = True Then
                                ' A mirrored icon (row 11 True) gets its origin at x minus half
                                ' the width and y plus half the height. For example, x=100, y=50
                                ' and size 40x20 translate to (80,60). The draw at (20,-10) with
                                ' width -40 then covers x 60 to 100 and y 50 to 70, flipped.
                                g.TranslateTransform(CInt(strIcon(1, i)) - CInt(CDbl(strIcon(8, i)) / 2), CInt(strIcon(2, i)) + CInt(CDbl(strIcon(9, i)) / 2))
                            Else
                                If CheckBox41.Checked = True Then
                                    ' CheckBox41 ignores the stored coordinates and pins the icon
                                    ' to the canvas corner. The origin sits at the icon's centre
                                    ' so that the rotation pivots there.
                                    g.TranslateTransform(CInt(CDbl(strIcon(8, i)) / 2), CInt(CDbl(strIcon(9, i)) / 2))
                                Else
                                    ' The origin is moved to the icon's centre so that the
                                    ' RotateTransform below turns the icon about its middle. For
                                    ' example, x=100, y=50 and size 40x20 give (120,60), and the
                                    ' draw at (-20,-10) covers x 100 to 140.
                                    g.TranslateTransform(CInt(strIcon(1, i)) + CInt(CDbl(strIcon(8, i)) / 2), CInt(strIcon(2, i)) + CInt(CDbl(strIcon(9, i)) / 2))
                                End If
                            End If

                            ' Row 10 is the rotation angle in degrees, converted implicitly from
                            ' its string.
                            kakudo = strIcon(10, i)
                            g.RotateTransform(kakudo + 0)

                            If CBool(strIcon(11, i)) = True Then
                                ' The negative width flips the image horizontally. Starting at
                                ' +w/2 keeps it centred on the same origin as the unmirrored draw.
                                g.DrawImage(ko_Icon, CInt(CDbl(strIcon(8, i)) / 2), -CInt(CDbl(strIcon(9, i)) / 2), -CInt(strIcon(8, i)), CInt(strIcon(9, i)))
                            Else
                                g.DrawImage(ko_Icon, -CInt(CDbl(strIcon(8, i)) / 2), -CInt(CDbl(strIcon(9, i)) / 2), CInt(strIcon(8, i)), CInt(strIcon(9, i)))
                            End If

                            ' The transform is reset before the next item, and both bitmaps are
                            ' disposed because new ones are loaded for every icon on every redraw.
                            g.ResetTransform()
                            icon_img.Dispose()
                            ko_Icon.Dispose()
                        End If
                    End If
                Next i


                ' When CheckBox33 and CheckBox42 are both checked, the jump skips the whole text
                ' pass and goes to the above-text icons. This test is only reached when the
                ' below-text icon pass ran.
                If CheckBox33.Checked = True AndAlso CheckBox42.Checked = True Then GoTo icon_Ue
            End If
            'アイコンの配置に関するステートメントここまで


            'テキストの配置に関するステートメント
            Dim fStyle As FontStyle
            ' The fonts, brushes, pens and paths declared here are created anew for each text
            ' entry and disposed at skip_Moji, so no drawing object carries over from one entry to
            ' the next.
            Dim myFont As Font
            Dim Shadow() As String
            Dim font_Koutai() As String
            Dim Shadow_jyoutai() As String
            Dim mySaku() As String
            Dim jyoutai_OutLine() As String
            Dim sideA() As String
            Dim st_Joutai() As String

            Dim mySaku2 As Integer
            Dim myHatch As HatchBrush
            Dim Text_Brush, Text_Brush_white, Text_Brush_Shadow As SolidBrush
            Dim waku_Outline, fuchi_Outline, hatch_Outline, Onaga_Outline, Onaga_Outline2 As Pen
            Dim Text_Color_Outline, Text_Color_Outline2 As Pen
            Dim myGpath As GraphicsPath
            Dim myFontFamily As FontFamily
            Dim OX As Short
            Dim OnagaSide As Boolean
            Dim yoko_Bairitu, tate_Bairitu, RateKanbairitu As Single
            Dim kagamiRect As Rectangle

            ' Text pass. A strMoji column is drawn when row 5 is "0" and row 0 (the text) is not
            ' empty. Rows 1 and 2 give the position, row 3 the font family and row 4 the size that
            ' is also used for the offsets below.
            For i As Integer = 1 To UBound(strMoji, 2)
                If strMoji(5, i) = "0" AndAlso strMoji(0, i) <> "" Then
                    ' "$bcf$" markers become line breaks. The result is written back into strMoji,
                    ' so later redraws see the line breaks rather than the markers.
                    Dim check_bcf0 As Boolean = strMoji(0, i).Contains("$bcf$")
                    If check_bcf0 = True Then strMoji(0, i) = strMoji(0, i).Replace("$bcf$", vbNewLine)

                    ' Row 12 is converted implicitly into FontStyle flags. The same value is
                    ' passed to AddString later.
                    fStyle = strMoji(12, i)
                    myFont = New Font(strMoji(3, i), CInt(strMoji(4, i)), fStyle)


                    ' mySaku, font_Koutai and sideA each hold ARGB components at indexes 0 to 3,
                    ' with flags after them: font_Koutai at 4 and 5, sideA at 4 to 7.
                    mySaku = strMoji(8, i).Split("/"c)
                    font_Koutai = strMoji(9, i).Split("/"c)
                    sideA = strMoji(10, i).Split("/"c)
                    ' The hatch foreground starts as the font_Koutai RGB. If moji_style1(1) is
                    ' below 53, it becomes the hatch style and the foreground switches to the
                    ' mySaku RGB. Otherwise the style stays 0 and both hatch colours are equal, so
                    ' the hatch looks solid. Both colours use alpha font_Koutai(0).
                    Dim jyoutaiRed As Short = CInt(font_Koutai(1))
                    Dim jyoutaiGreen As Short = CInt(font_Koutai(2))
                    Dim jyoutaiBlue As Short = CInt(font_Koutai(3))
                    Dim moji_style1() As String = strMoji(16, i).Split("/"c)
                    Dim style_Settei As Short = 0
                    If CInt(moji_style1(1)) < 53 Then
                        style_Settei = CInt(moji_style1(1))
                        jyoutaiRed = CInt(mySaku(1))
                        jyoutaiGreen = CInt(mySaku(2))
                        jyoutaiBlue = CInt(mySaku(3))
                    End If
                    myHatch = New HatchBrush(CType(style_Settei, Drawing2D.HatchStyle), Color.FromArgb(CInt(font_Koutai(0)), jyoutaiRed, jyoutaiGreen, jyoutaiBlue), Color.FromArgb(CInt(font_Koutai(0)), CInt(font_Koutai(1)), CInt(font_Koutai(2)), CInt(font_Koutai(3))))

                    Text_Brush = New SolidBrush(Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))))
                    Text_Brush_white = New SolidBrush(Color.FromArgb(255, 255, 255, 255))
                    waku_Outline = New Pen(Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), 4)

                    Shadow = strMoji(17, i).Split("/"c)
                    OX = CInt(Shadow(0))
                    OnagaSide = CBool(Shadow(2))
                    ' The pen width is twice Shadow(0), so Shadow(0)=3 gives a 6-pixel pen. With a
                    ' real hatch style, the plain pen is disposed and replaced by one that paints
                    ' with myHatch.
                    hatch_Outline = New Pen(Color.FromArgb(CInt(font_Koutai(0)), CInt(font_Koutai(1)), CInt(font_Koutai(2)), CInt(font_Koutai(3))), CInt(Shadow(0)) * 2)
                    If style_Settei < 53 Then
                        hatch_Outline.Dispose()
                        hatch_Outline = New Pen(myHatch, CInt(Shadow(0)) * 2)
                    End If
                    ' Onaga_Outline is 2.4 times Shadow(0), rounded up: 3 gives 7.2 and then 8. It
                    ' is therefore wider than hatch_Outline and shows as a band around it.
                    Onaga_Outline = New Pen(Color.FromArgb(CInt(font_Koutai(0)), CInt(sideA(1)), CInt(sideA(2)), CInt(sideA(3))), CInt(Math.Ceiling(Val(Shadow(0)) * 2.4)))

                    Shadow_jyoutai = strMoji(18, i).Split("/"c)
                    jyoutai_OutLine = strMoji(11, i).Split("/"c)
                    st_Joutai = strMoji(20, i).Split("/"c)

                    ' mySaku2 is the em size for AddString: the font size times 1.335, converted
                    ' to Integer. For example, 12 gives 16.02 and then 16.
                    mySaku2 = CInt(strMoji(4, i)) * 1.335
                    myGpath = New System.Drawing.Drawing2D.GraphicsPath
                    myFontFamily = New System.Drawing.FontFamily(strMoji(3, i))

                    ' Flip mode applies when Shadow_jyoutai(0) or (1) is "True" and neither
                    ' outline flag jyoutai_OutLine(0) nor (1) is set. The text is drawn into an
                    ' offscreen bitmap of Shadow_jyoutai(2) by (3) pixels and copied flipped,
                    ' skipping every other effect and transform for this entry.
                    If (Shadow_jyoutai(0) = "True" OrElse Shadow_jyoutai(1) = "True") AndAlso Not (CBool(jyoutai_OutLine(0)) OrElse CBool(jyoutai_OutLine(1))) Then
                        Dim bmp As Bitmap = New Bitmap(CInt(Val(Shadow_jyoutai(2))), CInt(Val(Shadow_jyoutai(3))))
                        Dim g2 As Graphics = Graphics.FromImage(bmp)
                        g2.DrawString(strMoji(0, i), myFont, Text_Brush, 0, 0)

                        If Shadow_jyoutai(0) = "True" Then
                            ' Horizontal flip: the destination starts at x plus the width with a
                            ' negative width. For x=10 and width 200, the image spans 10 to 210,
                            ' mirrored.
                            g.DrawImage(bmp, CInt(strMoji(1, i)) + CInt(Val(Shadow_jyoutai(2))), CInt(strMoji(2, i)), -CInt(Val(Shadow_jyoutai(2))), CInt(Val(Shadow_jyoutai(3))))
                        Else
                            ' Vertical flip: the negative height draws upward from y. For y=50 and
                            ' height 40, the image spans y 10 to 50, upside down.
                            g.DrawImage(bmp, CInt(strMoji(1, i)), CInt(strMoji(2, i)), CInt(Val(Shadow_jyoutai(2))), -CInt(Val(Shadow_jyoutai(3))))
                        End If

                        g2.Dispose()
                        bmp.Dispose()
                    Else
                        If CBool(jyoutai_OutLine(7)) = True Then
                            'フチ部分の描画の対象を線と影に同時にするステートメント
                        ElseIf CBool(jyoutai_OutLine(1)) = True Then
                            'フチ部分に関するステートメント
                            If CBool(jyoutai_OutLine(4)) = True Then
                                If strMoji(0, i) <> "　" Then
                                    If CBool(jyoutai_OutLine(6)) = True Then GoTo skip_Shadow
                                    ' The rectangle grows from the base size at jyoutai_OutLine(2)
                                    ' and (3). With x=100, y=50, size 20 and base 200x40: left 80,
                                    ' top 50-20-7=23, width 200+68=268, height CInt(53.6)=54.
                                    g.FillRectangle(myHatch, CInt(Val(strMoji(1, i))) - CInt(Val(strMoji(4, i))), CInt(strMoji(2, i)) - CInt(strMoji(4, i)) - Math.Ceiling(CInt(CDbl(jyoutai_OutLine(3)) * 0.17)), CInt(Val(jyoutai_OutLine(2))) + CInt(Math.Ceiling(Val(CDbl(jyoutai_OutLine(2)) * 0.34))), CInt(CDbl(jyoutai_OutLine(3)) * 1.34))
                                    ' After a filled rectangle, flag 5 False continues to the text
                                    ' and flag 5 True jumps to skip_Moji, leaving only the shape.
                                    If CBool(jyoutai_OutLine(5)) = False Then GoTo skip_Shadow

                                    If CBool(jyoutai_OutLine(5)) = True Then GoTo skip_Moji
                                End If
                            Else
                                If strMoji(0, i) <> "　" Then
                                    If CBool(jyoutai_OutLine(6)) = True Then GoTo skip_Shadow
                                    ' The 4 subtracted from the width equals the waku_Outline
                                    ' pen width.
                                    g.DrawRectangle(waku_Outline, CInt(strMoji(1, i)) - CInt(Val(strMoji(4, i))), CInt(strMoji(2, i)) - CInt(strMoji(4, i)) - CInt(CDbl(jyoutai_OutLine(3)) * 0.17), CInt(CDbl(jyoutai_OutLine(2)) * 1.34 - 4), CInt(CDbl(jyoutai_OutLine(3)) * 1.34))
                                    If CBool(jyoutai_OutLine(5)) = True Then GoTo skip_Moji
                                End If

                            End If

                        ElseIf CBool(jyoutai_OutLine(0)) = True Then
                            If CBool(jyoutai_OutLine(4)) = True Then
                                If strMoji(0, i) <> "　" Then
                                    If CBool(jyoutai_OutLine(6)) = True Then GoTo skip_Shadow
                                    ' The filled ellipse uses the same top-left as the rectangle,
                                    ' but its width is simply the base times 1.34, rounded once.
                                    g.FillEllipse(myHatch, CInt(strMoji(1, i)) - CInt(Val(strMoji(4, i))), CInt(strMoji(2, i)) - CInt(strMoji(4, i)) - CInt(CDbl(jyoutai_OutLine(3)) * 0.17), CInt(CDbl(jyoutai_OutLine(2)) * 1.34), CInt(CDbl(jyoutai_OutLine(3)) * 1.34))
                                    If CBool(jyoutai_OutLine(5)) = False Then GoTo skip_Shadow

                                    If CBool(jyoutai_OutLine(5)) = True Then GoTo skip_Moji
                                End If
                            Else
                                If strMoji(0, i) <> "　" Then
                                    If CBool(jyoutai_OutLine(6)) = True Then GoTo skip_Shadow
                                    ' The outlined ellipse uses the same 4-pixel width reduction
                                    ' as the outlined rectangle.
                                    g.DrawEllipse(waku_Outline, CInt(strMoji(1, i)) - CInt(Val(strMoji(4, i))), CInt(strMoji(2, i)) - CInt(strMoji(4, i)) - CInt(CDbl(jyoutai_OutLine(3)) * 0.17), CInt(CDbl(jyoutai_OutLine(2)) * 1.34 - 4), CInt(CDbl(jyoutai_OutLine(3)) * 1.34))
                                    If CBool(jyoutai_OutLine(5)) = True Then GoTo skip_Moji
                                End If

                            End If
                        End If

' Main text rendering starts here, reached either by falling through or by a jump from the shape
' code.
skip_Shadow:

                        Dim myJyoutai_Seijyou As Single = 1
                        Dim st_jyoutai As String() = strMoji(14, i).Split("/"c)

                        ' Row 14 is "width/scale". Without a second part, the vertical scale
                        ' defaults to 1. The first part is used below as the pen width for
                        ' fuchi_Outline.
                        If UBound(st_jyoutai) = 0 Then
                            myJyoutai_Seijyou = 1
                        Else
                            myJyoutai_Seijyou = CSng(st_jyoutai(1))
                        End If

                        ' For example, st_Joutai(3)=4 gives (11-4)/14 = 0.5, so the texture tiles
                        ' later are half the font size.
                        Dim my_jyoutai_ahu As Single = CSng((11 - Val(st_Joutai(3))) / 14)
                        Dim jyoutai0() As String = strMoji(15, i).Split("/"c)
                        Dim jyoutai_OutLine2() As String = strMoji(19, i).Split("/"c)
                        Dim Moji_jyoutai() As String = strMoji(14, i).Split("/"c)

                        ' The drop-shadow offset is size/28 plus half of row 14's first value. For
                        ' size 28 and width 4, that gives 1+2, a 3-pixel offset right and down.
                        Dim shadow_4Delay As Short = CInt(Val(strMoji(4, i)) / 28 + Val(Moji_jyoutai(0)) / 2)

                        Text_Color_Outline = New Pen(Color.Gold, 2)
                        Text_Color_Outline2 = New Pen(Color.White, 2)

                        ' fuchi_Outline uses the sideA colour at the row 14 width. Onaga_Outline2
                        ' is twice as wide in the text colour and is drawn first, so it shows as
                        ' an outer band.
                        fuchi_Outline = New Pen(Color.FromArgb(CInt(sideA(0)), CInt(sideA(1)), CInt(sideA(2)), CInt(sideA(3))), CInt(st_jyoutai(0)))
                        Onaga_Outline2 = New Pen(Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), CInt(CDbl(st_jyoutai(0)) * 2))
                        ' The drop shadow is translucent black at alpha 120, and sideA(5) True
                        ' switches it to translucent white.
                        Text_Brush_Shadow = New SolidBrush(Color.FromArgb(120, 0, 0, 0))

                        If CBool(sideA(5)) = True Then
                            Text_Brush_Shadow.Dispose()
                            Text_Brush_Shadow = New SolidBrush(Color.FromArgb(120, 255, 255, 255))
                        End If

                        ' Because Graphics transforms prepend, points are scaled vertically first,
                        ' then rotated by row 13 degrees, then moved to the text position, so the
                        ' rotation pivots on that position.
                        g.ResetTransform()
                        g.TranslateTransform(CInt(strMoji(1, i)), CInt(strMoji(2, i)))

                        Dim Kaiten As Single = CSng(strMoji(13, i))
                        g.RotateTransform(Kaiten + 0)
                        g.ScaleTransform(1, myJyoutai_Seijyou + 0)

                        ' st_Joutai(2) True lays out the path text vertically. Both layouts start
                        ' at (-size,-size), the same offset the DrawString calls use, so the path
                        ' and the strings line up.
                        If CBool(st_Joutai(2)) = True Then
                            Dim f22 As New StringFormat
                            f22.FormatFlags = StringFormatFlags.DirectionVertical
                            myGpath.AddString(strMoji(0, i), myFontFamily, fStyle, mySaku2, New Point(-CInt(strMoji(4, i)), -CInt(strMoji(4, i))), f22)
                            f22.Dispose()

                        Else
                            myGpath.AddString(strMoji(0, i), myFontFamily, fStyle, mySaku2, New Point(-CInt(strMoji(4, i)), -CInt(strMoji(4, i))), StringFormat.GenericDefault)
                        End If

                        ' Of the two path outlines, the wide Onaga pen is drawn first so
                        ' hatch_Outline stays visible on top. Otherwise the hatch text is drawn
                        ' offset OX pixels up-left as a shadow.
                        If CBool(moji_style1(0)) = True Then
                            If CBool(Shadow(2)) = True Then
                                ' font_Koutai(4) decides whether the wider band is drawn under the
                                ' hatch outline.
                                If CBool(font_Koutai(4)) = True Then
                                    g.DrawPath(Onaga_Outline, myGpath)
                                End If

                                g.DrawPath(hatch_Outline, myGpath)

                            Else
                                ' The hatched copy is drawn OX pixels further up and left. With
                                ' size 20 and OX 3, it starts at (-23,-23).
                                g.DrawString(strMoji(0, i), myFont, myHatch, -CInt(strMoji(4, i)) - OX, -CInt(strMoji(4, i)) - OX)
                            End If
                        End If

                        ' The drop shadow is drawn before any fill, so the later fills sit on top
                        ' of it.
                        If CBool(sideA(4)) = True OrElse CBool(sideA(5)) = True Then
                            g.DrawString(strMoji(0, i), myFont, Text_Brush_Shadow, -CInt(strMoji(4, i)) + CInt(shadow_4Delay), -CInt(strMoji(4, i)) + CInt(shadow_4Delay))
                        End If

                        ' Stacked fill. Each of the jyoutai0(4) steps moves the path itself by
                        ' (-1,-1) and fills it. Each channel gets base minus saAt2 plus
                        ' (30-jyoutai0(3))*j, clamped to 0..255. For example, base (200,100,50)
                        ' sums above 200, so saAt2 is 150; with a step of 10, j=1 gives (60,0,0).
                        If CBool(jyoutai0(1)) = True Then
                            'パステルカラー・ピンク
                            Dim textBrush5 As SolidBrush = New SolidBrush(Color.FromArgb(255, CInt(font_Koutai(1)), CInt(font_Koutai(2)), CInt(font_Koutai(3))))
                            Dim and_color1, and_color2, and_color3, j As Short
                            and_color1 = CShort(font_Koutai(1)) : and_color2 = CShort(font_Koutai(2)) : and_color3 = CShort(font_Koutai(3))
                            Dim sa_Shadow3 As Short = CShort(30 - Val(jyoutai0(3)))
                            Dim andSum As Short = and_color1 + and_color2 + and_color3
                            Dim saAt2 As Short = 30
                            If andSum > 200 Then saAt2 = 150

                            For j = 1 To CShort(Val(jyoutai0(4)))
                                and_color1 = CShort(CDbl(font_Koutai(1)) - saAt2 + sa_Shadow3 * j)
                                If and_color1 < 0 Then and_color1 = 0
                                If and_color1 > 255 Then and_color1 = 255

                                and_color2 = CShort(CDbl(font_Koutai(2)) - saAt2 + sa_Shadow3 * j)
                                If and_color2 < 0 Then and_color2 = 0
                                If and_color2 > 255 Then and_color2 = 255

                                and_color3 = CShort(CDbl(font_Koutai(3)) - saAt2 + sa_Shadow3 * j)
                                If and_color3 < 0 Then and_color3 = 0
                                If and_color3 > 255 Then and_color3 = 255

                                textBrush5.Dispose()
                                textBrush5 = New SolidBrush(Color.FromArgb(255, and_color1, and_color2, and_color3))

                                Dim myMatrix3 As New Drawing2D.Matrix
                                myMatrix3.Translate(-1, -1)
                                ' The path keeps this offset, so every later fill and outline for
                                ' this entry lands at the final shifted position.
                                myGpath.Transform(myMatrix3)
                                myMatrix3.Dispose()
                                g.FillPath(textBrush5, myGpath)
                            Next j
                            textBrush5.Dispose()
                        ElseIf CBool(jyoutai0(2)) = True Then
                            'パステルカラー綺麗色
                            Dim textBrush5 As Pen = New Pen(Color.FromArgb(255, CInt(font_Koutai(1)), CInt(font_Koutai(2)), CInt(font_Koutai(3))), 2)
                            Dim and_color1, and_color2, and_color3, j As Short
                            and_color1 = CShort(font_Koutai(1)) : and_color2 = CShort(font_Koutai(2)) : and_color3 = CShort(font_Koutai(3))
                            ' Ring outlines are drawn from the widest (j=jyoutai0(4)) down to
                            ' width bai_asu+1, each narrower ring on top. Each channel is base
                            ' plus saAt2 minus (jyoutai0(3)-3)*j, clamped. Unlike the stacked
                            ' fill, saAt2 is 150 when the RGB sum is below 200. For base
                            ' (50,50,50) and a step of 10, j=3 gives 170 per channel.
                            Dim sa_Shadow3 As Short = CShort(Val(jyoutai0(3)) - 3)
                            Dim andSum As Short = and_color1 + and_color2 + and_color3
                            Dim saAt2 As Short = 30
                            If andSum < 200 Then saAt2 = 150
                            Dim bai_asu As Short = CInt(Moji_jyoutai(0))
                            ' The row 14 width is added to the ring widths only when the edge flag
                            ' jyoutai0(0) is set.
                            If CBool(jyoutai0(0)) = False Then bai_asu = 0

                            For j = CShort(Val(jyoutai0(4))) To 1 Step -1
                                and_color1 = CShort(CDbl(font_Koutai(1)) + saAt2)
                                and_color2 = CShort(CDbl(font_Koutai(2)) + saAt2)
                                and_color3 = CShort(CDbl(font_Koutai(3)) + saAt2)
                                and_color1 = and_color1 - (sa_Shadow3 * j)
                                If and_color1 < 0 Then and_color1 = 0
                                If and_color1 > 255 Then and_color1 = 255

                                and_color2 = and_color2 - (sa_Shadow3 * j)
                                If and_color2 < 0 Then and_color2 = 0
                                If and_color2 > 255 Then and_color2 = 255

                                and_color3 = and_color3 - (sa_Shadow3 * j)
                                If and_color3 < 0 Then and_color3 = 0
                                If and_color3 > 255 Then and_color3 = 255

                                textBrush5.Dispose()
                                textBrush5 = New Pen(Color.FromArgb(255, and_color1, and_color2, and_color3), bai_asu + j)
                                g.DrawPath(textBrush5, myGpath)
                            Next j
                            textBrush5.Dispose()
                        End If


                        ' Final fill. st_Joutai(0) and (4) both True give a gradient; (0) True
                        ' with (4) False gives a solid fill plus a texture; (0) False gives a
                        ' solid fill. Each case draws Onaga_Outline2 (when font_Koutai(5) and
                        ' jyoutai0(0) are set), then fuchi_Outline, then the fill, then the
                        ' optional gold and white 2-pixel edges.
                        If CBool(st_Joutai(0)) = True Then
                            If CBool(st_Joutai(4)) = True Then
                                yoko_Bairitu = 1.5
                                tate_Bairitu = 1.3
                                ' For example, st_Joutai(3)=4 gives 0.4, the position of the
                                ' middle colour in the blend below.
                                RateKanbairitu = CSng(Val(st_Joutai(3)) / 10)
                                ' The gradient box is 1.5 by 1.3 times the font size and starts at
                                ' the path origin. Size 20 gives 30x26 at (-20,-20), and the brush
                                ' repeats beyond it.
                                kagamiRect = New Rectangle(-CInt(strMoji(4, i)), -CInt(strMoji(4, i)), CInt(Val(strMoji(4, i)) * yoko_Bairitu), CInt(Val(strMoji(4, i)) * tate_Bairitu))
                                ' Both end colours are the text colour, so any visible gradient
                                ' comes from the ColorBlend below. The direction defaults to
                                ' Vertical; "縦" selects Horizontal and "斜" selects
                                ' ForwardDiagonal.
                                Dim lgBrush3 As New LinearGradientBrush(kagamiRect, Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), LinearGradientMode.Vertical)
                                If st_Joutai(1) = "縦" Then
                                    lgBrush3.Dispose()
                                    lgBrush3 = New LinearGradientBrush(kagamiRect, Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), LinearGradientMode.Horizontal)
                                ElseIf st_Joutai(1) = "斜" Then
                                    lgBrush3.Dispose()
                                    lgBrush3 = New LinearGradientBrush(kagamiRect, Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), LinearGradientMode.ForwardDiagonal)
                                End If

                                If CBool(st_Joutai(4)) = True Then
                                    ' The middle colour is taken from jyoutai_OutLine2's ARGB
                                    ' through Label97, so that label's background changes to this
                                    ' colour too.
                                    Label97.BackColor = Color.FromArgb(CInt(jyoutai_OutLine2(0)), CInt(jyoutai_OutLine2(1)), CInt(jyoutai_OutLine2(2)), CInt(jyoutai_OutLine2(3)))
                                    Dim ccb As New ColorBlend(3)
                                    ccb.Colors = New Color() {Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3))), Me.Label97.BackColor, Color.FromArgb(CInt(mySaku(0)), CInt(mySaku(1)), CInt(mySaku(2)), CInt(mySaku(3)))}
                                    ccb.Positions = New Single() {0.0F, RateKanbairitu + 0, 1.0F}
                                    lgBrush3.InterpolationColors = ccb
                                End If

                                If CBool(font_Koutai(5)) = True AndAlso CBool(jyoutai0(0)) = True Then g.DrawPath(Onaga_Outline2, myGpath)


                                If CBool(jyoutai0(0)) = True Then
                                    g.DrawPath(fuchi_Outline, myGpath)
                                End If

                                g.FillPath(lgBrush3, myGpath)

                                If CBool(sideA(7)) = True Then g.DrawPath(Text_Color_Outline, myGpath) 'このブロックはフチ

                                If CBool(sideA(6)) = True Then g.DrawPath(Text_Color_Outline2, myGpath) 'このブロックはフチ

                                lgBrush3.Dispose()

                            Else
                                If CBool(font_Koutai(5)) = True AndAlso CBool(jyoutai0(0)) = True Then g.DrawPath(Onaga_Outline2, myGpath)


                                If CBool(jyoutai0(0)) = True Then
                                    g.DrawPath(fuchi_Outline, myGpath)
                                End If

                                g.FillPath(Text_Brush, myGpath)

                                ' The texture comes from a .png under Form1.myPath\zukei\sph,
                                ' named by moji_style1(2). If the file is missing, only the solid
                                ' fill remains, and the gold and white edges are not drawn in this
                                ' branch.
                                Dim f_fLag As Boolean = System.IO.File.Exists(My.Forms.Form1.myPath & "\zukei\sph\" & moji_style1(2) & ".png")
                                If f_fLag = False Then
                                Else
                                    Dim myImg1 As Bitmap = New Bitmap((My.Forms.Form1.myPath & "\zukei\sph\" & moji_style1(2) & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
                                    ' The tile is a square of font size times my_jyoutai_ahu (size
                                    ' 20 at 0.5 gives 10 pixels), repeated with alternating flips
                                    ' across the path.
                                    Dim myImg11 As Bitmap = New Bitmap(myImg1, CInt(Val(strMoji(4, i)) * my_jyoutai_ahu), CInt(Val(strMoji(4, i)) * my_jyoutai_ahu))
                                    Dim txBr As TextureBrush = New TextureBrush(myImg11, Drawing2D.WrapMode.TileFlipXY)
                                    g.FillPath(txBr, myGpath)

                                    If CBool(sideA(7)) = True Then g.DrawPath(Text_Color_Outline, myGpath) 'このブロックはフチ

                                    If CBool(sideA(6)) = True Then g.DrawPath(Text_Color_Outline2, myGpath) 'このブロックはフチ

                                    myImg1.Dispose() : txBr.Dispose()
                                    myImg11.Dispose()
                                End If

                            End If

                        Else
                            If CBool(font_Koutai(5)) = True AndAlso CBool(jyoutai0(0)) = True Then g.DrawPath(Onaga_Outline2, myGpath)


                            If CBool(jyoutai0(0)) = True Then
                                g.DrawPath(fuchi_Outline, myGpath)
                            End If

                            g.FillPath(Text_Brush, myGpath)

                            If CBool(sideA(7)) = True Then g.DrawPath(Text_Color_Outline, myGpath) 'このブロックはフチ

                            If CBool(sideA(6)) = True Then g.DrawPath(Text_Color_Outline2, myGpath) 'このブロックはフチ

                        End If

                        ' These pens and the shadow brush exist only in the non-flip branch, so
                        ' they are disposed here rather than at skip_Moji.
                        g.ResetTransform()

                        fuchi_Outline.Dispose()
                        Text_Color_Outline.Dispose()
                        Text_Color_Outline2.Dispose()
                        Text_Brush_Shadow.Dispose()
                        Onaga_Outline2.Dispose()
                    End If

' Objects created before the branching are disposed here for every drawn entry, including entries
' that jumped here from the shape code.
skip_Moji:
                    myFontFamily.Dispose()
                    myGpath.Dispose()
                    myFont.Dispose()
                    Text_Brush.Dispose()
                    Text_Brush_white.Dispose()
                    myHatch.Dispose()
                    hatch_Outline.Dispose()
                    Onaga_Outline.Dispose()
                    waku_Outline.Dispose()
                End If
            Next i


' The above-text icon pass runs whenever f3_startFL is True, even when the checkboxes skipped the
' first icon pass or the text. Row 12 must be "文字上".
icon_Ue:
            'ここはアイコン上命令
            For i As Integer = 1 To UBound(strIcon, 2)
                If strIcon(5, i) = "0" AndAlso strIcon(12, i) = "文字上" Then
                    Dim fe As Boolean = System.IO.File.Exists(strIcon(0, i))

                    '画像の大きさが変更されていた場合の処理に関するステートメント
                    If fe = False Then
                        MessageBox.Show(Path.GetFileName(strIcon(0, i).Replace("\"c, IO.Path.DirectorySeparatorChar)) + "のファイルが見つかりませんでした。スキップします")
                    Else

                        Dim icon_img As Bitmap = New Bitmap(strIcon(0, i).Replace("\"c, IO.Path.DirectorySeparatorChar))
                        Dim ko_Icon As Bitmap
                        ko_Icon = New Bitmap(icon_img, CInt(strIcon(8, i)), CInt(strIcon(9, i)))

                        '白色を透過処理する特定パス、特定拡張子ファイル
                        If CheckBox57.Checked = True AndAlso Path.GetExtension(strIcon(0, i)) = ".png" Then
                            ko_Icon.MakeTransparent(Color.White)
                        End If

                        ' Row 11 is compared with the exact string "True" here. The first pass
                        ' uses CBool instead, so other true spellings only mirror below-text
                        ' icons.
                        If strIcon(11, i) = "True" Then
                            ' Rotation comes from the Rotate helper rather than from transforms. A
                            ' mirrored icon is squeezed into the scaled size and drawn leftward
                            ' from x, so x=100 and width 40 cover 60 to 100. Unmirrored icons are
                            ' drawn at whatever size Rotate returns.
                            g.DrawImage(Me.Rotate(ko_Icon, CInt(strIcon(10, i)), Color.White), CInt(strIcon(1, i)), CInt(strIcon(2, i)), -CInt(strIcon(8, i)), CInt(strIcon(9, i)))
                        Else
                            If CheckBox41.Checked = True Then
                                ' As in the first pass, CheckBox41 pins the icon to the canvas
                                ' corner instead of its stored position.
                                g.DrawImage(Me.Rotate(ko_Icon, CInt(strIcon(10, i)), Color.White), 0, 0)
                            Else
                                g.DrawImage(Me.Rotate(ko_Icon, CInt(strIcon(10, i)), Color.White), CInt(strIcon(1, i)), CInt(strIcon(2, i)))
                            End If
                        End If

                        icon_img.Dispose()
                        ko_Icon.Dispose()
                    End If
                End If
            Next i

            ' The Graphics is released, and Invalidate makes the control repaint with the new
            ' bitmap.
            g.Dispose() : PictureBox1.Invalidate()

        Catch ex As Exception
            ' Any exception stops the rest of the redraw. Yes keeps the application running, and
            ' No calls End, which terminates the whole process at once.
            Dim result As Long = MessageBox.Show("エラーが発生しました。継続して動作できない場合は、「NO」を選択するとアプリは完全終了します", "注意", MessageBoxButtons.YesNo)
            If result = vbNo Then End
        End Try

    End Sub

End Class
