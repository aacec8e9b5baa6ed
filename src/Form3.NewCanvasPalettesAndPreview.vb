' Runs the canvas-setup and preview side of Form3: starting a new canvas at a preset or typed
' pixel size, dragging floating panels, building hue palettes, and showing a scaled copy of the
' canvas. Starting a canvas resizes PictureBox1, wipes strIcon and strMoji and redraws through
' s_Gazou. Dragging shares one grab point between the MouseDown and MouseMove handlers of several
' panels. The palettes are drawn pixel by pixel through ColorFromHSB. The preview copies
' PictureBox1 into PictureBox3 at a percentage and stores that percentage in Label85 for later
' redraws. Paired check boxes clear each other and invalidate PictureBox1 so the canvas repaints
' with the new choice.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to 999 whenever CheckBox35 is cleared.
    ''' </summary>
    Dim sumX As Short             '文字間隔用

    ''' <summary>
    ''' Cleared to an empty string together with sumX when CheckBox35 is cleared.
    ''' </summary>
    Dim resouse_sentaku As String           '画像形状変換

    Public f3openFilename As String '表題バーと開始条件にFileName使用

    ''' <summary>
    ''' Offset of the mouse inside the panel at left-button press, shared by the Panel6, Panel7,
    ''' Panel8 and Panel17 drag handlers; each MouseDown overwrites it.
    ''' </summary>
    Dim Click_sholiLocation As Point


    ''' <summary>
    ''' Used as the second index of strIcon when CheckBox41 stores motofile, so it must lie within
    ''' strIcon's second bound.
    ''' </summary>
    Dim _no As Short    'strIcon()の行
    ''' <summary>
    ''' Any value above zero makes CheckBox41 ask before discarding strIcon; that handler sets it
    ''' back to 0.
    ''' </summary>
    Dim _repeat As Short 'strIcon()の列
    ''' <summary>
    ''' Copied into strIcon(0, _no) when CheckBox41 is checked, but only if it is not empty.
    ''' </summary>
    Dim motofile As String 'PictureBox5のzoomに必要
    ''' <summary>
    ''' Shared by s_parett and s_parett2; each call points it at a new Bitmap, which then becomes
    ''' the Image of PictureBox5 or PictureBox6.
    ''' </summary>
    Dim bitmap As Bitmap


    '創作メニュー　繰り返し回数
    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        ' Asks for confirmation only while f3_datasaveFL is True, takes the size from the
        ' ListView2 preset or from the two up-downs, then resets the drawing arrays and redraws.
        Dim res As DialogResult

        Dim menu As String
        Dim w2 As Integer
        Dim h2 As Integer
        Dim i As Integer

        'データ保存されていない時、確認する
        If f3_datasaveFL = True Then
            ' Answering No leaves size and data untouched; Yes falls through to the reset below.
            res = MessageBox.Show("新規設定を行います。作成中のデータは破棄されますがよろしいですか？", _
                                  "注意", _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Warning)

            '何が選択されたか調べる 
            If res = DialogResult.No Then
                'Noなら作成中のデータは破棄されません
                Exit Sub
            End If
        End If


        '新規データの編集作成。データ消去します。
        '指定サイズで表示する
        If RadioButton70.Checked Then
            'プリセットサイズの時
            menu = ""
            ' Zero means nothing picked: with no selected item the loop below never runs and the
            ' zero check stops the handler before anything is changed.
            w2 = 0
            h2 = 0

            ' With several items selected, each pass overwrites menu, w2 and h2, so the last
            ' selected item decides the size.
            For i = 0 To ListView2.SelectedItems.Count - 1
                menu = ListView2.SelectedItems(i).SubItems(0).Text
                w2 = CInt(ListView2.SelectedItems(i).SubItems(1).Text)
                h2 = CInt(ListView2.SelectedItems(i).SubItems(2).Text)
            Next

            If w2 = 0 OrElse h2 = 0 Then
                MessageBox.Show("サイズをリストから選択ください")
                Exit Sub
            End If

            MessageBox.Show("設定サイズ：" & menu)   'メニュー表示

            PictureBox1.Width = w2
            PictureBox1.Height = h2

        Else

            'アップダウン指定サイズ
            MessageBox.Show("横サイズ(ピクセル）：" & NumericUpDown25.Value & vbNewLine & _
                            "縦サイズ(ピクセル）：" & NumericUpDown26.Value)

            PictureBox1.Width = CInt(NumericUpDown25.Value)
            PictureBox1.Height = CInt(NumericUpDown26.Value)

        End If


        '作成途中ファイルの廃棄
        moto_p1_w = PictureBox1.Width
        ' Records the new canvas size in moto_p1_w and moto_p1_h before the arrays are reset.
        moto_p1_h = PictureBox1.Height

        Label69.Text = PictureBox1.Width      '現在のサイズ（横）
        Label70.Text = PictureBox1.Height    '現在のサイズ（縦）

        ' 0.26458333… is 25.4 / 96, millimetres per pixel at 96 dpi; for example, an 800 px width
        ' gives 211.666… and shows as 211.7 mm.
        Label75.Text = Math.Round(PictureBox1.Width * 0.26458333333333334, 1) & "x" & Math.Round(PictureBox1.Height * 0.26458333333333334, 1) & " mm"

        ' Label76 always reflects the up-down values, even when the canvas size came from a
        ' preset.
        Label76.Text = Math.Round(NumericUpDown25.Value * 0.26458333333333334, 1) & "x" & Math.Round(NumericUpDown26.Value * 0.26458333333333334, 1) & " mm"

        ' ReDim without Preserve drops every stored entry; strIcon keeps rows 0–13 and strMoji
        ' rows 0–20, each with the single column 0.
        ReDim strIcon(13, 0)
        ReDim strMoji(20, 0)
        ' An empty file name and window title show that the new canvas is not yet tied to any
        ' file.
        f3openFilename = "" '表題バーと開始条件にFileName使用
        Me.Text = ""

        ' Panel14 is both hidden and disabled, so it takes no input after the canvas is created.
        Panel14.Visible = False
        Panel14.Enabled = False

        '画像の初期化 
        s_Gazou()
        '作成開始！


    End Sub

    'サイズ
    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click       'サイズを指定に戻る
        ' Hides Panel14 and redraws without changing the canvas size or its data.
        Panel14.Visible = False
        s_Gazou()
    End Sub


    Private Sub NumericUpDown25_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown25.ValueChanged
        ' While f3_startFL is False, a change updates neither the saved setting nor the label.
        If f3_startFL = False Then Exit Sub
        '幅から
        My.Settings.new_w = CInt(NumericUpDown25.Value)
        ' Rounded here to whole millimetres, unlike the one decimal used after a canvas is
        ' created; for example, 1000 px gives 264.58 and shows as 265.
        Label76.Text = Math.Round(NumericUpDown25.Value * 0.26458333333333334, 0) & "x" & Math.Round(NumericUpDown26.Value * 0.26458333333333334, 0) & " mm"

    End Sub

    Private Sub NumericUpDown26_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown26.ValueChanged
        If f3_startFL = False Then Exit Sub
        '縦から
        My.Settings.new_h = CInt(NumericUpDown26.Value)
        Label76.Text = Math.Round(NumericUpDown25.Value * 0.26458333333333334, 0) & "x" & Math.Round(NumericUpDown26.Value * 0.26458333333333334, 0) & " mm"

    End Sub


    '文字作成

    Private Sub CheckBox35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
        ' The check state is saved every time; only clearing it resets sumX and resouse_sentaku,
        ' and checking leaves them as they were.
        My.Settings.Iconrenhai = CheckBox35.Checked
        If CheckBox35.Checked = False Then
            sumX = 999   '文字間隔用
            resouse_sentaku = ""         '画像形状変換
        End If
    End Sub

    Private Sub Panel6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel6.MouseDown
        ' Only the left button starts a drag; the press point, in panel coordinates, is kept for
        ' MouseMove.
        If e.Button = MouseButtons.Left Then
            Click_sholiLocation = e.Location
        End If
    End Sub

    Private Sub Panel6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel6.MouseEnter
        ' Restores the normal arrow that PictureBox1_MouseEnter may have changed to Cross or
        ' SizeAll.
        Cursor = Cursors.Default
    End Sub

    Private Sub Panel6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel6.MouseMove
        If e.Button = MouseButtons.Left Then
            ' e is relative to the panel, so adding the movement since the press to the current
            ' Location keeps the grabbed point under the cursor; for example, a press at (10,5)
            ' and a move to (14,5) shifts the panel 4 px right. sender is an Object, so location
            ' is resolved by late binding, which needs Option Strict Off.
            sender.location = New Point(e.X - Click_sholiLocation.X + sender.location.x, _
                                e.Y - Click_sholiLocation.Y + sender.location.y)
        End If
    End Sub

    Private Sub Panel7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel7.MouseDown
        If e.Button = MouseButtons.Left Then
            Click_sholiLocation = e.Location
        End If
    End Sub

    Private Sub Panel7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel7.MouseEnter
        Cursor = Cursors.Default
    End Sub

    Private Sub Panel7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel7.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Same grab-offset move as Panel6.
            sender.location = New Point(e.X - Click_sholiLocation.X + sender.location.x, _
                                e.Y - Click_sholiLocation.Y + sender.location.y)
        End If
    End Sub

    Private Sub Panel8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel8.MouseDown
        If e.Button = MouseButtons.Left Then
            Click_sholiLocation = e.Location
        End If
    End Sub

    Private Sub Panel8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel8.MouseEnter
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The checks run in order, so when several panels are visible the last one wins: Panel7 or
    ''' Panel6 give SizeAll over Panel8's Cross, and with none visible the cursor is left as it was.
    ''' </summary>
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        '枠線移動中のカーソル変更
        If Panel8.Visible Then Cursor = Cursors.Cross
        If Panel6.Visible Then Cursor = Cursors.SizeAll
        If Panel7.Visible Then Cursor = Cursors.SizeAll

    End Sub

    Private Sub Panel8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel8.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Same grab-offset move as Panel6.
            sender.location = New Point(e.X - Click_sholiLocation.X + sender.location.x, _
                                e.Y - Click_sholiLocation.Y + sender.location.y)
        End If
    End Sub 'パレット

    Private Sub Panel17_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel17.MouseDown
        If e.Button = MouseButtons.Left Then
            Click_sholiLocation = e.Location
        End If
    End Sub

    Private Sub Panel17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel17.MouseMove
        '縮小表示、移動
        If e.Button = MouseButtons.Left Then
            ' Same grab-offset move as Panel6, applied to the preview panel.
            sender.location = New Point(e.X - Click_sholiLocation.X + sender.location.x, _
                                e.Y - Click_sholiLocation.Y + sender.location.y)
        End If
    End Sub


    '文字間隔
    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        ' Checking this box clears CheckBox36; that raises CheckBox36's handler, which only
        ' invalidates because its own box is now False, so the two handlers do not loop.
        If CheckBox25.Checked = True Then
            CheckBox36.Checked = False
        End If
        PictureBox1.Invalidate()        '文字指定再描画

    End Sub

    Private Sub CheckBox36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox36.CheckedChanged

        ' Mirror of CheckBox25: at most one of the two boxes stays checked.
        If CheckBox36.Checked = True Then
            CheckBox25.Checked = False
        End If
        PictureBox1.Invalidate()        '文字指定ゴミが

    End Sub



    '繰り返し回数
    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click  '＞
        '倍数（指定）　ボタン
        Dim gyou(13) As String
        ' Moves the column numbered in Label78 one place right by swapping strIcon columns n and
        ' n+1, then raises Label78 and Icon_Hen_No by one so both still point at the moved column.
        Dim i As Integer
        ' Stops when n is already the last column, since n+1 would be out of range; with UBound 3,
        ' n = 3 exits and n = 2 swaps columns 2 and 3.
        If Val(Label78.Text) >= UBound(strIcon, 2) Then Exit Sub

        ' gyou saves column n+1 before it is overwritten; the three loops together form the swap.
        For i = 0 To 13
            gyou(i) = strIcon(i, CInt(Val(Label78.Text) + 1))
        Next

        For i = 0 To 13
            strIcon(i, CInt(Val(Label78.Text) + 1)) = strIcon(i, CInt(Val(Label78.Text)))
        Next

        For i = 0 To 13
            strIcon(i, CInt(Val(Label78.Text))) = gyou(i)
        Next

        Label78.Text = Val(Label78.Text) + 1        '1つ増やす

        Icon_Hen_No = CShort(Icon_Hen_No + 1)       '変換済み番号

        Call s_Gazou() '表示

    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click  '＜
        '倍数（指定） ボタン

        Dim gyou(13) As String
        Dim i As Integer

        ' Requires n ≥ 2, so column 0 never takes part in a swap; n = 1 exits, and n = 2 swaps
        ' columns 1 and 2 and leaves Label78 at 1.
        If Val(Label78.Text) < 2 Then Exit Sub

        For i = 0 To 13
            ' Mirror of Button67's swap, using column n−1 in place of n+1.
            gyou(i) = strIcon(i, CInt(Val(Label78.Text) - 1))    '１つ前の行を記録する。
        Next

        For i = 0 To 13
            strIcon(i, CInt(Val(Label78.Text) - 1)) = strIcon(i, CInt(Val(Label78.Text)))    '今の行を１つ前にコピー
        Next

        For i = 0 To 13
            strIcon(i, CInt(Val(Label78.Text))) = gyou(i)      '記録した行を今のへコピー
        Next

        Label78.Text = Val(Label78.Text) - 1        '1つ減らす

        Icon_Hen_No = CShort(Icon_Hen_No - 1)       '変換済み番号

        Call s_Gazou() '表示

    End Sub

    'バックグラウンド
    Private Sub RadioButton52_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton52.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so ListView3 is enabled only while this
        ' button is selected.
        If RadioButton52.Checked = True Then
            ListView3.Enabled = True
        Else
            ListView3.Enabled = False
        End If
        PictureBox1.Invalidate()

    End Sub

    Private Sub CheckBox38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox38.CheckedChanged
        ' Checking rebuilds the PictureBox5 hue strip each time; unchecking leaves the last strip
        ' in place.
        If CheckBox38.Checked = True Then
            CheckBox38.BackColor = Color.HotPink
            CheckBox38.Text = "模様 ON"
            Call s_parett()    'パレット作成　色相
        Else
            CheckBox38.BackColor = Color.Lavender
            CheckBox38.Text = "模様 OFF"
        End If
        PictureBox1.Invalidate()

    End Sub


    '色相
    Private Sub s_parett()
        ' Fills a 160×20 strip with hue rising from 0 toward 360 across the columns at full
        ' saturation and brightness, so every row of a column has the same colour.
        Dim i As Integer
        Dim c2 As Color
        Dim W As Single
        Dim L As Single
        Dim j As Integer

        ' The size is forced so the hue-per-column mapping always spans 160 px.
        PictureBox5.Size = New Size(160, 20)

        PictureBox5.BorderStyle = BorderStyle.FixedSingle

        bitmap = New Bitmap(PictureBox5.Width, PictureBox5.Height)

        For i = 0 To bitmap.Width - 1

            For j = 0 To bitmap.Height - 1

                ' Column 80 gives 80 / 160 × 360 = 180, which ColorFromHSB turns into cyan
                ' (0,255,255).
                W = CSng(i / bitmap.Width * 360)

                L = 1
                c2 = ColorFromHSB(W, 1, L)
                bitmap.SetPixel(i, j, c2)

            Next j

        Next i

        PictureBox5.Image = bitmap
    End Sub

    '色相2
    Private Sub s_parett2()
        ' Like s_parett but on a 230×40 strip whose brightness also falls from top to bottom,
        ' giving shades of each hue.
        Dim i As Integer
        Dim c2 As Color
        Dim W As Single
        Dim L As Single
        Dim j As Integer

        PictureBox6.Size = New Size(230, 40)

        PictureBox6.BorderStyle = BorderStyle.FixedSingle

        bitmap = New Bitmap(PictureBox6.Width, PictureBox6.Height)

        For i = 0 To bitmap.Width - 1

            For j = 0 To bitmap.Height - 1

                W = CSng(i / bitmap.Width * 360)

                ' Brightness runs from 1 at row 0 down to 1 − 39/160 ≈ 0.756 at row 39; row 20
                ' gives 0.875, so hue 0 there is red (223,0,0).
                L = CSng((1 - j / bitmap.Height / 4))
                c2 = ColorFromHSB(W, 1, L)
                bitmap.SetPixel(i, j, c2)

            Next j

        Next i

        PictureBox6.Image = bitmap

        PictureBox1.Invalidate()
    End Sub

    'パレットをクリック：キャンバスのスポイトと同じく色を拾う
    Private Sub PictureBox6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseUp
        ' Reuses the canvas pick-up handler; PictureBox6 is passed as sender and e.X, e.Y are
        ' relative to PictureBox6, not the canvas.
        PictureBox1_MouseUp(sender, e)
    End Sub

    '編集色の明るさ　スポイト色(Label80)を -30 で黒、+30 で白へ寄せる
    Private Sub TrackBar3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll, TrackBar3.ValueChanged
        ' Each channel moves a fraction k = |value| / 30 of the way from the picked colour toward
        ' t, which is 255 for positive values and 0 otherwise; R = 100 at +15 gives k = 0.5 and
        ' 100 + 155 × 0.5 = 177.5, which CInt rounds to 178. Value 0 leaves the colour unchanged.
        Dim c As Color = Label80.BackColor
        Dim k As Single = Math.Abs(TrackBar3.Value) / 30
        Dim t As Integer = If(TrackBar3.Value > 0, 255, 0)

        Label155.Text = CStr(TrackBar3.Value)
        Label154.BackColor = Color.FromArgb(CInt(c.R + (t - c.R) * k), CInt(c.G + (t - c.G) * k), CInt(c.B + (t - c.B) * k))
        RadioButton66.BackColor = Label154.BackColor      'セットに使う色
        ' The RGB readout is refreshed only while RadioButton66 is the selected option.
        If RadioButton66.Checked Then Label99.Text = "R: " & Label154.BackColor.R & " G: " & Label154.BackColor.G & " B: " & Label154.BackColor.B
    End Sub

    Private Function ColorFromHSB(ByVal hue As Single, _
        ByVal saturation As Single, _
        ByVal brightness As Single) As Color
        ' Converts hue, saturation and brightness to RGB: chroma C = V·S, X = C·(1 − |(H/60 mod 2)
        ' − 1|) and m = V − C; the 60° sector picks the order of C, X and 0, then m is added and
        ' the result scaled to 255.
        Dim Chroma As Single
        Dim HueDash As Single
        Dim X As Single
        Dim R1 As Single, G1 As Single, B1 As Single
        Dim m As Single

        Chroma = brightness * saturation
        HueDash = hue / 60
        ' VB's Mod keeps the fraction on Single values; hue 90 gives 1.5 Mod 2 = 1.5, so X = 0.5
        ' and the result is (128,255,0).
        X = Chroma * (1 - Math.Abs(HueDash Mod 2 - 1))
        m = brightness - Chroma


        Select Case True
            Case 0 <= hue AndAlso hue < 60
                R1 = Chroma : G1 = X : B1 = 0
            Case 60 <= hue AndAlso hue < 120
                R1 = X : G1 = Chroma : B1 = 0
            Case 120 <= hue AndAlso hue < 180
                R1 = 0 : G1 = Chroma : B1 = X
            Case 180 <= hue AndAlso hue < 240
                R1 = 0 : G1 = X : B1 = Chroma
            Case 240 <= hue AndAlso hue < 300
                R1 = X : G1 = 0 : B1 = Chroma
            ' Any hue outside 0 up to 360, such as 360 or a negative value, falls here and is
            ' treated like the 300–360 sector.
            Case Else
                R1 = Chroma : G1 = 0 : B1 = X
        End Select

        ' The Single sums are converted implicitly to Integer, rounding to the nearest value.
        Return Color.FromArgb((R1 + m) * 255, (G1 + m) * 255, (B1 + m) * 255)
    End Function


    '表示比率
    Private Sub s_preview(ByVal PS As Short, ByVal repre As Boolean)

        '全体表示
        ' formW holds Me.Width, so the Left set below counts in from the form's right edge.
        Dim formW As Integer = Me.Width      '画面サイズ

        ' Draws PictureBox1 at PS percent into a fresh PictureBox3 bitmap. When repre is False it
        ' also sizes, places and shows Panel17; when True only the image is redrawn and the panel
        ' keeps its size and position.
        Dim bmp As Bitmap
        Dim g As Graphics = Nothing
        Dim SS_W As Integer
        Dim SS_H As Integer


        ' The panel is the scaled canvas plus a 14 px and 47 px margin; an 800×600 canvas at 30
        ' percent gives 254×227.
        SS_W = CInt(PictureBox1.Width * PS / 100 + 14)       'タイトルバーと境界線
        SS_H = CInt(PictureBox1.Height * PS / 100 + 47)     'フォームバー、メニューバー、コマンドコードバー

        ' A very small preview still gets a panel of at least 200×70.
        If SS_W < 200 Then SS_W = 200
        If SS_H < 70 Then SS_H = 70

        PictureBox3.Width = CInt(PictureBox1.Width * PS / 100)
        PictureBox3.Height = CInt(PictureBox1.Height * PS / 100)


        If repre = False Then
            Panel17.Top = 160
            ' With formW = 1200 and a 254 px panel, Left becomes 916.
            Panel17.Left = formW - SS_W - 30  '全体表示時、右寄せ
            Panel17.Width = SS_W
            Panel17.Height = SS_H
            Panel17.Visible = True
        End If

        With PictureBox3

            ' The previous preview bitmap is disposed before being replaced, so repeated previews
            ' do not keep old images alive.
            If .Image IsNot Nothing Then .Image.Dispose()
            .Image = New Bitmap(.Size.Width, .Size.Height)
            .SizeMode = PictureBoxSizeMode.Normal
            g = Graphics.FromImage(.Image)      '描画先とするImageオブジェクトを作成する

        End With


        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias       'ぼかし

        ' SS_W and SS_H now hold the image target size, no longer the panel size.
        SS_W = PictureBox3.Width
        SS_H = PictureBox3.Height

        bmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)

        ' DrawToBitmap captures the canvas at full size; DrawImage with a width and height then
        ' scales that capture down into the preview bitmap.
        PictureBox1.DrawToBitmap(bmp, New Rectangle(0, 0, PictureBox1.Width, PictureBox1.Height))

        g.DrawImage(bmp, 0, 0, SS_W, SS_H)

        'メモリを開放する
        bmp.Dispose()
        g.Dispose()

        ' Stored so Button72 can redraw at the same ratio.
        Label85.Text = CStr(PS)

    End Sub

    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
        '表示比率
        Call s_preview(CShort(CInt(Label85.Text)), True)

    End Sub

    Private Sub Cm表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cm表示ToolStripMenuItem.Click
        Dim PS1 As Short
        Dim PS2 As Short

        ' The percentage makes the side fit 113.39 px; an 800×600 canvas gives PS1 = 14 and PS2 =
        ' 19.
        PS1 = CShort(Math.Round(113.38582677165356 / PictureBox1.Width * 100))        '横にあわせる
        PS2 = CShort(Math.Round(113.38582677165356 / PictureBox1.Height * 100))        '縦にあわせる
        ' The smaller ratio is used, so the longer side is the one that fits.
        If PS1 > PS2 Then
            Call s_preview(PS2, False)      '比率  表示 　大きい方から全体を表示
        Else
            Call s_preview(PS1, False)      '比率  表示 　大きい方から全体を表示
        End If
    End Sub

    Private Sub 表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示ToolStripMenuItem.Click
        ' Fixed 50 percent preview; the menu items below differ only in the ratio they pass (30,
        ' 20, 40, 10).
        Call s_preview(50, False)
    End Sub

    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        ' Only hides the panel; the PictureBox3 image stays until the next s_preview call.
        Panel17.Visible = False
    End Sub

    Private Sub 表示ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示ToolStripMenuItem1.Click
        Call s_preview(30, False)
    End Sub

    Private Sub 表示ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示ToolStripMenuItem2.Click
        Call s_preview(20, False)
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Call s_preview(40, False)
    End Sub

    Private Sub 表示ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示ToolStripMenuItem3.Click
        Call s_preview(10, False)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim selRow As Short
        Dim sel As Integer
        Dim i As Short

        ' A cleared selection keeps the highlight on the pattern still in use.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        'すべての色を変更
        For i = 0 To ListView1.Items.Count - 1
            ' Every row is reset to white on black first, so only one row stays highlighted
            ' afterward.
            ListView1.Items(i).BackColor = Color.White
            ListView1.Items(i).ForeColor = Color.Black
        Next

        ' Only the first selected item is used; Exit For ignores the rest.
        For i = 0 To ListView1.SelectedItems.Count - 1
            Label86.Text = ListView1.SelectedItems(i).Text
            sel = ListView1.SelectedIndices(i)  '選択した行番号を取得

            selRow = CShort((sel).ToString())

            Exit For
        Next

        ' A selection was made (a cleared one returned above), so selRow is its row.
        ListView1.Items(selRow).BackColor = Color.Blue
        ListView1.Items(selRow).ForeColor = Color.White

        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Shows GroupBox10 and Button74 on both check and uncheck; nothing here hides them again.
    ''' </summary>
    Private Sub RadioButton58_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton58.CheckedChanged
        GroupBox10.Visible = True
        Button74.Visible = True

    End Sub

    Private Sub RadioButton59_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton59.CheckedChanged
        ' Checking shows GroupBox23 and hides GroupBox9, so this handler never leaves both groups
        ' visible.
        If RadioButton59.Checked = True Then
            RadioButton59.BackColor = Color.HotPink
            RadioButton59.Text = "切取りON"
            GroupBox23.Visible = True       'メニュー
            GroupBox9.Visible = False
        Else
            RadioButton59.BackColor = Color.Transparent
            RadioButton59.Text = "切取り"
            GroupBox23.Visible = False       'メニュー
        End If
    End Sub

    Private Sub RadioButton60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton60.CheckedChanged
        ' Checking shows GroupBox9 at (6,72) and hides GroupBox23; Label84 takes Hen_iro_to as
        ' alpha with color_R3, color_G3 and color_B3.
        If RadioButton60.Checked = True Then
            RadioButton60.BackColor = Color.HotPink
            RadioButton60.Text = "画像色ON"
            GroupBox9.Visible = True
            GroupBox23.Visible = False

            GroupBox9.Left = 6      '配置してみる
            GroupBox9.Top = 72

            '記録色変更、画像色スライダ
            Label84.BackColor = Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3)    '色閾値の背景色変更
        Else
            RadioButton60.BackColor = Color.Transparent
            RadioButton60.Text = "画像色変更"
            GroupBox9.Visible = False
            ' Clearing CheckBox41 runs its handler, which may ask about unsaved strIcon data.
            CheckBox41.Checked = False
        End If
    End Sub

    Private Sub CheckBox40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox40.CheckedChanged
        ' Same mutual exclusion as CheckBox25 and CheckBox36, applied to CheckBox40 and
        ' CheckBox44.
        If CheckBox40.Checked = True Then
            CheckBox44.Checked = False
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox44.CheckedChanged
        If CheckBox44.Checked = True Then
            CheckBox40.Checked = False
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox41.CheckedChanged
        ' res holds the DialogResult as a number; vbYes has the same value as DialogResult.Yes.
        Dim res As Long

        ' When _repeat is above zero, any toggle asks first; Yes wipes strIcon and continues to
        ' the normal branch below, while No restores the previous state and returns.
        If _repeat > 0 Then
            res = MessageBox.Show("変更した画像が保存されてません。クリアされますがよろしいでしょうか？", _
                                  "注意", _
                                  MessageBoxButtons.YesNo)
            If res = vbYes Then
                '消去
                ReDim strIcon(13, 0)
                _repeat = 0     'データ初期値
                CheckBox2.Checked = True    '原図 表示開始
                Icon_On = True
                ToolStripButton6.BackColor = Color.HotPink
                Kiri_On = False
                ToolStripButton11.BackColor = Color.Purple
                s_Gazou()   '表示

            Else
                'もとに戻す
                RemoveHandler CheckBox41.CheckedChanged, AddressOf CheckBox41_CheckedChanged
                CheckBox41.Checked = True   '原図 表示開始
                AddHandler CheckBox41.CheckedChanged, AddressOf CheckBox41_CheckedChanged
                CheckBox41.BackColor = Color.HotPink
                CheckBox41.Text = "開始ON"        '名称　開始

                RadioButton59.Checked = False
                RadioButton59.BackColor = Color.SpringGreen
                RadioButton59.Text = "切取り"
                GroupBox23.Visible = False       'メニュー


                ' If RadioButton60 was unchecked, setting it again runs its handler, which shows
                ' GroupBox9 again.
                RadioButton60.Checked = True
                Exit Sub
            End If
        End If

        ' The checked branch stores motofile, resets _repeat, locks RadioButton59 and hands off to
        ' s_Hengazou_ch for display.
        If CheckBox41.Checked = True Then
            CheckBox41.BackColor = Color.HotPink
            CheckBox41.Text = "開始ON"        '名称　開始

            If motofile <> "" Then
                ' Right after a ReDim strIcon(13, 0), only _no = 0 is in range.
                strIcon(0, _no) = motofile  '画像制作形状変換関連の制御処理用
            End If

            _repeat = 0     'データ初期値

            RadioButton59.Enabled = False     '選択　変更なし
            CheckBox48.Checked = True   '変換
            Call s_Hengazou_ch()      '表示

        Else
            CheckBox41.BackColor = Color.SpringGreen    '開始
            CheckBox41.Text = "〇開始"        '名称　開始

            ' Clearing these boxes runs their own CheckedChanged handlers for any that were
            ' checked.
            CheckBox45.Checked = False  '元に戻す
            CheckBox46.Checked = False  '未加工
            CheckBox48.Checked = False  '画像色変換

        End If

    End Sub

End Class
