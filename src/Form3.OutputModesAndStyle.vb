' Handles image output, printing and the editor's mode and text-style controls on this form.
' Saving captures PictureBox1 as drawn into a bitmap, writes it to a temporary file under the data
' folder, then moves it onto the path picked in the save dialog. Printing scales PictureBox1.Image
' into the page margins. The design, text and cut/colour-change check boxes are kept mutually
' exclusive by unchecking each other, which re-enters their handlers. Shared fields such as cutOn,
' _repeat, gazo_Off, fontS and the colour table link these handlers to drawing code elsewhere in
' the class.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new bitmap of Source turned clockwise by Degree, sized to the bounding box of the
    ''' turned image; Source itself is cloned, not changed. Whole quarter turns are done with
    ''' RotateFlip and only the leftover angle goes through a transform matrix. Example: Degree -30
    ''' becomes 330, (330 \ 90) Mod 4 = 3 so the clone is turned 270, and the remaining 60 degrees
    ''' is drawn with the matrix.
    ''' </summary>
    Public Function Rotate(ByVal Source As Image, ByVal _
     Degree As Integer, ByVal BackColor As Color) As Image

        'Check variable.
        If IsNothing(Source) Then
            ' BackColor is not used below; the area outside the turned image is left as the new
            ' bitmap's default pixels.
            Throw New NullReferenceException( _
             "Sourceに値が設定されていません。")

        End If

        'Rotate degree 0-360.
        If Degree < 0 Then
            ' Maps a negative angle into the positive range, e.g. -450 gives 360 - 90 = 270.
            Degree = 360 - ((-Degree) Mod 360)
        End If

        'Rotate 90 * X degree.
        Dim newImage As Image = CType(Source.Clone(), Image)
        ' Selects the number of whole quarter turns; each handled case then keeps only the
        ' remainder, e.g. 100 turns 90 and leaves 10.
        Select Case (Degree \ 90) Mod 4
            Case 1
                newImage.RotateFlip( _
                 RotateFlipType.Rotate90FlipNone)
                Degree = Degree Mod 90

            Case 2
                newImage.RotateFlip( _
                 RotateFlipType.Rotate180FlipNone)
                Degree = Degree Mod 90

            Case 3
                newImage.RotateFlip( _
                 RotateFlipType.Rotate270FlipNone)
                Degree = Degree Mod 90

        End Select

        'Declaration variables.
        Dim plusWidth As Single = newImage.Height * Math.Sin(ToRadian(Degree))
        ' Bounding box of a W x H image turned by t: width W*cos t + H*sin t, height H*cos t +
        ' W*sin t, using the size after the quarter turn. The Single results are rounded to whole
        ' pixels when stored as Integer.
        Dim newWidth As Integer = _
         (newImage.Width * Math.Cos(ToRadian(Degree)) + _
         plusWidth)
        Dim newHeight As Integer = _
         (newImage.Height * Math.Cos(ToRadian(Degree)) + _
         newImage.Width * Math.Sin(ToRadian(Degree)))

        'Create bitmap.
        Dim rotated As New Bitmap(newWidth, newHeight)

        'Create canvas.
        Dim g As Graphics = Graphics.FromImage(rotated)

        'Create matrix.
        Dim mtx As New System.Drawing.Drawing2D.Matrix()
        ' Matrix calls prepend by default, so points are rotated first and then shifted right.
        ' Turning clockwise about the top-left corner swings the bottom-left corner to x = -H*sin
        ' t, and the shift by plusWidth brings it back to x = 0.
        mtx.Translate(plusWidth, 0.0F)
        mtx.Rotate(Degree)

        'Rotate.
        g.Transform = mtx

        'Draw image.
        g.DrawImage(newImage, New Point(0, 0))

        ' The clone and the drawing objects are released here; the caller owns the returned
        ' bitmap.
        g.Dispose() : mtx.Dispose() : newImage.Dispose()
        'Retrun bitmap.
        Return rotated

    End Function


    ''' <summary>
    ''' Degrees to radians, e.g. 90 gives Math.PI / 2 and 180 gives Math.PI.
    ''' </summary>
    Public Shared Function ToRadian(ByVal Degrees As Double) As _
     Double
        Return (Math.PI / 180) * Degrees

    End Function

    ''' <summary>
    ''' Hides the output options panel that ToolStripButton3 opens.
    ''' </summary>
    Private Sub Button59_Click(sender As System.Object, e As System.EventArgs) Handles Button59.Click
        Panel11.Visible = False
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        '旧⇒Toolstrip
        Panel11.Visible = True
        ' Places the panel at a fixed spot in form coordinates every time it is opened.
        Panel11.Top = 34
        Panel11.Left = 950
    End Sub


    ''' <summary>
    ''' Runs the image export using the format and options currently set on the output panel.
    ''' </summary>
    Private Sub Button52_Click(sender As System.Object, e As System.EventArgs) Handles Button52.Click
        s_gazouOut()

    End Sub

    ''' <summary>
    ''' Shows the print panel; Button15 hides it again.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        Panel10.Visible = True      '印刷パネル
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        'プレビュー
        Dim pc As Printing.PrintController = PrintDocument1.PrintController   'プレビュー後も印刷できるよう元に戻す
        ' Each preview is built from the same PrintDocument1, so page setup and printer choices
        ' made on this panel carry over to it.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = pc
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        PageSetupDialog1.ShowDialog()     'ページセット
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        '印刷
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings   'Documentを渡すとMonoは次のプレビューを印刷してしまう
        ' Printing only starts on OK; each page is drawn by PrintDocument1_PrintPage.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        Panel10.Visible = False
    End Sub

    ''' <summary>
    ''' Scales by the smaller of the two margin/image ratios so the whole image fits. Example:
    ''' margins 650 x 900 and an image 1300 x 900 give ratios 0.5 and 1.0, so the image is drawn 650
    ''' x 450 at the top-left of the margins.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '余白の内側に、縦横比を保って画像を収める
        Dim s As Single = Math.Min(e.MarginBounds.Width / PictureBox1.Image.Width, e.MarginBounds.Height / PictureBox1.Image.Height)
        e.Graphics.DrawImage(PictureBox1.Image, e.MarginBounds.X, e.MarginBounds.Y, PictureBox1.Image.Width * s, PictureBox1.Image.Height * s)
    End Sub

    ''' <summary>
    ''' Exports PictureBox1 as shown on screen, overlays included, to a JPEG, PNG or GIF file. Order
    ''' of steps: choose format, confirm, set gazo_Off, ask for a path, capture, save to a temporary
    ''' file, move it. gazo_Off is cleared again on the normal path and in the Catch block, whether
    ''' the dialog was accepted or not.
    ''' </summary>
    Private Sub s_gazouOut()
        Dim result2 As Long
        Dim kakutyou As String
        Dim result As DialogResult
        Dim baseName As String

        Dim bm As Bitmap = Nothing
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim g As Graphics

        ' When cut/colour-change mode is off, these three boxes are checked before the capture;
        ' they are cleared again below when design or text mode is on.
        If CheckBox1.Checked = False Then
            CheckBox15.Checked = True
            CheckBox16.Checked = True
            CheckBox26.Checked = True
        End If
        kakutyou = ""

        ' If none of the three format buttons is checked, kakutyou stays empty and none of the
        ' save branches below run.
        If RadioButton32.Checked = True Then
            kakutyou = "jpg"
            SaveFileDialog1.Filter = "画像ファイル(*.JPEG)|*.jpg"
        ElseIf RadioButton33.Checked = True Then
            kakutyou = "png"
            SaveFileDialog1.Filter = "画像ファイル(*.PNG)|*.png"
        ElseIf RadioButton34.Checked = True Then
            kakutyou = "gif"
            SaveFileDialog1.Filter = "画像ファイル(*.GIF)|*.gif"
        End If
        result2 = MessageBox.Show("表示中の画像を " & kakutyou & " 形式で出力しますがよろしいでしょうか", "", MessageBoxButtons.YesNo)

        If result2 = DialogResult.No Then
            Exit Sub
        End If

        ' Requests a repaint with gazo_Off set, so drawing code can check this flag while the
        ' export is in progress.
        PictureBox1.Invalidate()
        gazo_Off = True

        ' Opens at the Desktop the first time, then at the folder used for the last export.
        If My.Settings.gazo_save = "" Then
            SaveFileDialog1.InitialDirectory = _
       My.Computer.FileSystem.SpecialDirectories.Desktop
        Else
            SaveFileDialog1.InitialDirectory = My.Settings.gazo_save
        End If

        Try
            ' Suggests a file name built from the base name of saveName, prefixed with "Gazo_".
            baseName = System.IO.Path.GetFileNameWithoutExtension(saveName)
            SaveFileDialog1.FileName = "Gazo_" & baseName

            result = SaveFileDialog1.ShowDialog()

            If result = DialogResult.OK Then
                My.Settings.gazo_save = Path.GetDirectoryName(SaveFileDialog1.FileName)

                ' The capture uses the control's size, not the size of PictureBox1.Image, so it
                ' matches what is on screen.
                imgWidth = PictureBox1.Width
                imgHeight = PictureBox1.Height
                bm = New Bitmap(imgWidth, imgHeight)
                g = Graphics.FromImage(bm)
                Try
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

                    ' Fills the bitmap with white before DrawToBitmap, so any area the control
                    ' leaves unpainted saves as white.
                    g.Clear(Color.White)
                    PictureBox1.DrawToBitmap(bm, New Rectangle(0, 0, imgWidth, imgHeight))
                Finally
                    If g IsNot Nothing Then
                        g.Dispose()
                    End If
                End Try
                ' Only values above 70 change the DPI stored in the file, e.g. "300" sets 300 x
                ' 300. Lower or non-numeric text keeps the bitmap's default resolution. The pixel
                ' size is the same either way.
                If Val(ComboBox11.Text) > 70 Then
                    Dim c As Short = CShort(Val(ComboBox11.Text))
                    bm.SetResolution(c, c)
                End If

                ' Each format is first saved under the fixed name bmp1 in the data folder, then
                ' moved onto the chosen path with overwrite on.
                If kakutyou = "jpg" Then
                    ' With CheckBox63 checked, GIF encoding is written to the path chosen under
                    ' the JPEG filter.
                    If CheckBox63.Checked = True Then
                        bm.Save((Form1.myPath & "\data\bmp1.gif").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Gif)

                        My.Computer.FileSystem.MoveFile(Form1.myPath & "\data\bmp1.gif", SaveFileDialog1.FileName, True)
                    Else
                        bm.Save((Form1.myPath & "\data\bmp1.jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

                        My.Computer.FileSystem.MoveFile(Form1.myPath & "\data\bmp1.jpg", SaveFileDialog1.FileName, True)
                    End If

                ElseIf kakutyou = "png" Then
                    ' With CheckBox30 checked, pixels that are exactly white, including the
                    ' cleared background, become fully transparent in the PNG.
                    If CheckBox30.Checked = True Then
                        bm.MakeTransparent(Color.White)
                    End If
                    bm.Save((Form1.myPath & "\data\bmp1.png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

                    My.Computer.FileSystem.MoveFile(Form1.myPath & "\data\bmp1.png", SaveFileDialog1.FileName, True)
                ElseIf kakutyou = "gif" Then
                    bm.Save((Form1.myPath & "\data\bmp1.gif").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Gif)

                    My.Computer.FileSystem.MoveFile(Form1.myPath & "\data\bmp1.gif", SaveFileDialog1.FileName, True)
                End If
                bm.Dispose()
                MessageBox.Show("画像ファイルを次のホルダーへ出力しました。" & ControlChars.CrLf _
                   & "出力先： " & SaveFileDialog1.FileName)
                ' After a successful export these edit flags are cleared, so the editing state
                ' starts over.
                cutOn = False
                icon_onFL = False
                moji_onFL = False
                henshu_FL = False
            End If
            ' This runs whether the dialog was accepted or cancelled. It clears the three boxes
            ' set at the start when design or text mode is on. CheckBox30 is reset so the
            ' transparency option must be chosen for each export.
            If CheckBox2.Checked = True Or CheckBox8.Checked = True Then
                CheckBox15.Checked = False
                CheckBox16.Checked = False
                CheckBox26.Checked = False
            End If
            CheckBox30.Checked = False

            Panel11.Visible = False
            gazo_Off = False
        Catch ex As Exception
            ' Any failure in the dialog, capture, save or move ends here. The bitmap is released,
            ' the flag is cleared and the message is shown, but the panel stays open.
            If bm IsNot Nothing Then bm.Dispose()
            gazo_Off = False
            System.Windows.Forms.MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Writes a PNG copy of the input in which only pixels with R, G and B all 255 become
    ''' transparent; near-white pixels are left as they are. The new Bitmap(width, height) has an
    ''' alpha channel, so transparent pixels survive the save. The PNG format is used whatever
    ''' extension outputImagePath has.
    ''' </summary>
    Private Sub ConvertWhiteToTransparent(inputImagePath As String, outputImagePath As String)
        Using srcBitmap As New Bitmap(inputImagePath)
            ' ビットマップの背景を透明にする（別のビットマップを作成して背景を描画する）
            Using transparentBitmap As New Bitmap(srcBitmap.Width, srcBitmap.Height)
                Using gr As Graphics = Graphics.FromImage(transparentBitmap)
                    gr.DrawImage(srcBitmap, New Rectangle(0, 0, srcBitmap.Width, srcBitmap.Height))

                    ' 白色のピクセルを透明に変更
                    For x As Integer = 0 To transparentBitmap.Width - 1
                        For y As Integer = 0 To transparentBitmap.Height - 1
                            Dim pixelColor As Color = transparentBitmap.GetPixel(x, y)
                            If pixelColor.R = 255 AndAlso pixelColor.G = 255 AndAlso pixelColor.B = 255 Then
                                transparentBitmap.SetPixel(x, y, Color.Transparent)
                            End If
                        Next
                    Next
                End Using

                ' 透明色を含む新しい画像を保存
                transparentBitmap.Save(outputImagePath, ImageFormat.Png)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Turns design mode on or off. The other handlers set this box, so this code also runs for
    ''' their changes.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Design mode cannot start while a cut or colour change is pending. Setting Checked back
        ' to False raises this event again, and that second call runs the OFF branch before this
        ' one exits.
        If cutOn = True Or _repeat > 0 Then
            If CheckBox2.Checked = True Then
                MessageBox.Show("切取り作業/色変更処理中は本デザイン機能は使えません。切取り作業/色変更の作業をリセットしてください。")
                CheckBox2.Checked = False
                Exit Sub
            End If
        End If

        ' CheckBox29 is also cleared when CheckBox9 is turned on, so these two boxes exclude each
        ' other.
        If CheckBox29.Checked = True Then
            If CheckBox2.Checked = True Then
                CheckBox29.Checked = False
            End If
        End If

        If CheckBox2.Checked = True Then
            CheckBox2.BackColor = Color.HotPink
            CheckBox2.Text = "ﾃﾞｻﾞｲﾝ　　　ON"
            GroupBox5.Visible = True
            GroupBox5.Top = 70
            GroupBox5.Left = 2
            ' Unchecking the other two mode boxes runs their OFF branches, so only one of the
            ' three modes is on at a time.
            CheckBox1.Checked = False
            CheckBox8.Checked = False
            GroupBox18.Visible = True
            GroupBox18.Top = 64
            GroupBox18.Left = 222
            CheckBox34.Visible = True
            ProgressBar1.Visible = True
            Label63.Visible = True
            ' Button25 and Button26 are only shown when CheckBox34 is unchecked.
            If CheckBox34.Checked = False Then
                Button25.Visible = True
                Button26.Visible = True
            End If
            Button90.Visible = True

        Else
            ' Resets sumX and the icon flag, then repaints both picture boxes so design overlays
            ' are removed from the screen.
            sumX = 999
            icon_onFL = False
            PictureBox1.Invalidate()
            PictureBox2.Invalidate()
            CheckBox2.BackColor = Color.Blue
            CheckBox2.Text = "ﾃﾞｻﾞｲﾝ　　　OFF"
            GroupBox5.Visible = False
            GroupBox18.Visible = False
            CheckBox20.Checked = False
            Button25.Visible = False
            Button26.Visible = False
            CheckBox34.Visible = False
            ProgressBar1.Visible = False
            Label63.Visible = False
            Button90.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Turns text mode on or off. It follows the same pattern as CheckBox2, including the guard
    ''' that refuses to turn on while a cut or colour change is pending.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox8.CheckedChanged

        If cutOn = True Or _repeat > 0 Then
            If CheckBox8.Checked = True Then
                MessageBox.Show("切取り作業/色変更処理中は本デザイン機能は使えません。切取り作業/色変更の作業をリセットしてください。")
                CheckBox8.Checked = False
                Exit Sub
            End If
        End If

        ' CheckBox33 is also cleared when CheckBox4 is turned on, so these two boxes exclude each
        ' other.
        If CheckBox33.Checked = True Then
            If CheckBox8.Checked = True Then
                CheckBox33.Checked = False
            End If
        End If

        If CheckBox8.Checked = True Then
            CheckBox8.BackColor = Color.HotPink
            CheckBox8.Text = "文字　　　　　ON"
            ' moji_onFL tells other code that text mode is active; it is cleared in the OFF branch
            ' and after an export.
            moji_onFL = True
            ' Panel3 is hidden while text mode is on and shown again when it is turned off.
            Panel3.Visible = False
            GroupBox6.Visible = True
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            GroupBox6.Top = 55
            GroupBox6.Left = 2
            GroupBox3.Visible = True
            CheckBox19.Checked = False
        Else
            PictureBox1.Invalidate()
            CheckBox8.BackColor = Color.Green
            CheckBox8.Text = "文字　　　　　OFF"
            moji_onFL = False
            Panel9.Visible = False
            GroupBox6.Visible = False
            Panel3.Visible = True
            GroupBox3.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Turns cut/colour-change mode on or off. Both radio buttons are enabled in either state.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        RadioButton59.Enabled = True
        RadioButton60.Enabled = True
        If CheckBox1.Checked = True Then
            CheckBox1.BackColor = Color.HotPink
            CheckBox1.Text = "切取/色変更 ON"
            GroupBox2.Visible = True
            ' Turning this mode on switches off design and text mode through their own handlers.
            CheckBox2.Checked = False
            CheckBox8.Checked = False
            GroupBox2.Top = 70
            GroupBox2.Left = 2

        Else
            CheckBox1.BackColor = Color.Indigo
            CheckBox1.Text = "切取/色変更 OFF"
            GroupBox2.Visible = False

            ' Turning the mode off clears its option boxes, including the three that s_gazouOut
            ' may have set.
            CheckBox15.Checked = False
            CheckBox16.Checked = False
            CheckBox26.Checked = False
            CheckBox41.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Restarts editing from the original picture. The size is restored before s_Gazou, so the
    ''' image is rebuilt at the original dimensions. The cut state is then cleared.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        'やり直し用
        gazo_Off = False
        PictureBox1.Width = moto_p1_w
        PictureBox1.Height = moto_p1_h
        s_Gazou()
        cutOn = False
        CheckBox15.Checked = False
        CheckBox16.Checked = False
        CheckBox26.Checked = False
        waku_FL = False
        Dragging = False
        If Panel17.Visible = True Then
            ' The preview panel, when visible, is redrawn for the number currently shown in
            ' Label85.
            s_preview(CInt(Label85.Text), False)
        End If
    End Sub

    ''' <summary>
    ''' Clears all editing; Button71 and Button76 share this handler. It asks for confirmation only
    ''' when a cut is pending or _repeat is above zero.
    ''' </summary>
    Private Sub Button71_Click(sender As System.Object, e As System.EventArgs) Handles Button71.Click, Button76.Click
        Dim result As Long
        If cutOn = True Or _repeat > 0 Then
            result = MessageBox.Show("全てクリアされます。編集画像のICON登録や出力などがされてませんが、よろしいでしょうか", "", MessageBoxButtons.YesNo)
            If result = DialogResult.No Then
                Exit Sub

            End If

        End If
        gazo_Off = False
        PictureBox1.Width = moto_p1_w
        PictureBox1.Height = moto_p1_h
        ' The ReDim drops every stored entry of strIcon and leaves a 14 x 1 array. This happens
        ' only if edits were repeated or motofile was set; motofile is cleared further down.
        If _repeat > 0 Or motofile <> "" Then
            ReDim strIcon(13, 0)
        End If
        ' cutOn and _repeat are zeroed before CheckBox2 is checked below, so CheckBox2's guard
        ' lets design mode turn on.
        cutOn = False
        _repeat = 0

        s_Gazou()
        CheckBox15.Checked = False
        CheckBox16.Checked = False
        CheckBox26.Checked = False
        waku_FL = False
        ' Ends the reset in design mode, with the Icon_On and Kiri_On flags and their toolbar
        ' colours set to match.
        CheckBox2.Checked = True
        Icon_On = True
        ToolStripButton6.BackColor = Color.HotPink
        Kiri_On = False
        ToolStripButton11.BackColor = Color.Purple
        CheckBox1.Checked = False
        Dragging = False
        RadioButton59.Enabled = True
        RadioButton60.Enabled = True
        motofile = ""
        If Panel17.Visible = True Then
            s_preview(CInt(Label85.Text), False)
        End If


    End Sub

    ''' <summary>
    ''' Resets the icon scale to 1.0, i.e. TrackBar1 at 100.
    ''' </summary>
    Private Sub Button30_Click(sender As System.Object, e As System.EventArgs) Handles Button30.Click
        TrackBar1.Value = 100
        Label2.Text = TrackBar1.Value / 100
        icon_Kakudai = TrackBar1.Value / 100
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Steps the icon scale down by 0.01. The lower limit is 5, i.e. 0.05, so the step never goes
    ''' below it.
    ''' </summary>
    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click


        If TrackBar1.Value - 1 < 5 Then

            Exit Sub
        End If

        TrackBar1.Value = TrackBar1.Value - 1

        ' The button steps round to two decimals, e.g. value 123 gives 1.23.
        Label2.Text = Math.Round(TrackBar1.Value / 100, 2)
        icon_Kakudai = Math.Round(TrackBar1.Value / 100, 2)
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Steps the icon scale up by 0.01, up to 500, i.e. 5.00.
    ''' </summary>
    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click


        If TrackBar1.Value + 1 > 500 Then
            Exit Sub
        End If

        TrackBar1.Value = TrackBar1.Value + 1

        Label2.Text = Math.Round(TrackBar1.Value / 100, 2)
        icon_Kakudai = Math.Round(TrackBar1.Value / 100, 2)
        PictureBox1.Invalidate()


    End Sub

    ''' <summary>
    ''' Dragging rounds to one decimal, so 123 gives 1.2 here. Math.Round rounds halves to even by
    ''' default, so 125 also gives 1.2.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll
        Label2.Text = Math.Round(TrackBar1.Value / 100, 1)
        icon_Kakudai = Math.Round(TrackBar1.Value / 100, 1)
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Same stepping as Button29, but for the vertical scale ic_tate_Kakudai, with a lower limit of
    ''' 5.
    ''' </summary>
    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs) Handles Button38.Click


        If TrackBar5.Value - 1 < 5 Then

            Exit Sub
        End If

        TrackBar5.Value = TrackBar5.Value - 1

        Label34.Text = Math.Round(TrackBar5.Value / 100, 2)
        ic_tate_Kakudai = Math.Round(TrackBar5.Value / 100, 2)
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Steps the vertical scale up by 0.01; its upper limit is 200, i.e. 2.00, lower than the 500
    ''' used for TrackBar1.
    ''' </summary>
    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click


        If TrackBar5.Value + 1 > 200 Then
            Exit Sub
        End If

        TrackBar5.Value = TrackBar5.Value + 1

        Label34.Text = Math.Round(TrackBar5.Value / 100, 2)
        ic_tate_Kakudai = Math.Round(TrackBar5.Value / 100, 2)
        PictureBox1.Invalidate()


    End Sub

    ''' <summary>
    ''' Resets the vertical scale to 1.0.
    ''' </summary>
    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        TrackBar5.Value = 100
        Label34.Text = TrackBar5.Value / 100
        ic_tate_Kakudai = TrackBar5.Value / 100
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Like TrackBar1_Scroll, the value is rounded to one decimal here, while the buttons use two.
    ''' </summary>
    Private Sub TrackBar5_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar5.Scroll
        Label34.Text = Math.Round(TrackBar5.Value / 100, 1)
        ic_tate_Kakudai = Math.Round(TrackBar5.Value / 100, 1)
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Erase mode for icons. It cannot be turned on while Icon_hennshu_FL is set; unchecking the
    ''' box raises this event again, and that call takes the OFF branch.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If Icon_hennshu_FL = True Then
            CheckBox4.Checked = False
            Exit Sub
        End If
        If CheckBox4.Checked = True Then
            CheckBox4.BackColor = Color.HotPink
            CheckBox4.Text = "消しON"
            CheckBox33.Checked = False
        Else
            CheckBox4.BackColor = Color.CadetBlue
            CheckBox4.Text = "消しOFF"
        End If
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Erase mode for text. It is blocked while Moji_hennshu_FL is set and clears CheckBox29 when
    ''' turned on.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If Moji_hennshu_FL = True Then
            CheckBox9.Checked = False
            Exit Sub
        End If
        If CheckBox9.Checked = True Then
            CheckBox9.BackColor = Color.HotPink
            CheckBox9.Text = "消しON"
            CheckBox29.Checked = False
        Else
            CheckBox9.BackColor = Color.CadetBlue
            CheckBox9.Text = "消しOFF"
        End If
        PictureBox1.Invalidate()
    End Sub


    ''' <summary>
    ''' Replaces the text box contents with text from the clipboard. Nothing happens if no data
    ''' object could be read or it holds no text.
    ''' </summary>
    Private Sub Button69_Click(sender As System.Object, e As System.EventArgs) Handles Button69.Click
        Dim iData As IDataObject = Nothing
        Try
            iData = Clipboard.GetDataObject()
        Catch ex As ExecutionEngineException    'Mono: an owner that answers every format with a picture's bytes
        End Try

        'クリップボードに文字列型のデータがあるかを調べる
        If Not iData Is Nothing AndAlso iData.GetDataPresent(DataFormats.Text) Then
            'クリップボードから文字列を取り出し、テキストボックスに表示
            RichTextBox1.Text = Clipboard.GetText()
            'テキストボックスのカーソルを文字列の末尾まで移動する
            RichTextBox1.SelectionStart = RichTextBox1.Text.Length
            ' The caret is moved to the end before Focus and ScrollToCaret, so the view scrolls to
            ' the last line of the pasted text.
            RichTextBox1.Focus()
            RichTextBox1.ScrollToCaret()

            ' CheckBox5 is cleared after each paste, the same as when the text is cleared.
            CheckBox5.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the text box and sentence_In, then repaints so text drawn on the picture disappears.
    ''' </summary>
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        RichTextBox1.Text = ""
        RichTextBox1.Focus()
        sentence_In = ""
        CheckBox5.Checked = False
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Changes are ignored until f3_startFL is set, so filling the list at startup does not
    ''' overwrite the saved font.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If f3_startFL = False Then
            Exit Sub
        End If
        My.Settings.Mojifont = ComboBox2.Text

        PictureBox1.Invalidate()
        PictureBox3.Invalidate()
    End Sub

    ''' <summary>
    ''' Font size handler. The 500 cap and the shadow and outline sizes are applied even before
    ''' f3_startFL is set. Writing ComboBox3.Text inside this handler raises TextChanged again.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.TextChanged

        If Val(ComboBox3.Text) > 500 Then
            ComboBox3.Text = CStr(500)
        End If
        ' Shadow and outline sizes are percentages of the font size, e.g. size 40 with
        ' NumericUpDown1 at 10 gives a shadow size of 4.
        kage_size = CShort(Val(ComboBox3.Text) * NumericUpDown1.Value / 100)
        fuchi_size = CShort(Val(ComboBox3.Text) * NumericUpDown2.Value / 100)
        If f3_startFL = False Then
            Exit Sub
        End If
        ' The minimum size of 8 is only enforced after startup.
        If Val(ComboBox3.Text) < 8 Then
            ComboBox3.Text = CStr(8)
        End If
        My.Settings.Mojisize = CInt(Val(ComboBox3.Text))

        Label31.Text = ComboBox3.Text

        ' Label62 shows the font size scaled by the NumericUpDown7 percentage, e.g. 40 at 50 gives
        ' 20.
        Label62.Text = CStr(CInt(Val(ComboBox3.Text) * NumericUpDown7.Value / 100))

        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Adds or removes the Bold bit in fontS. This arithmetic assumes the bit is absent when the
    ''' box is checked and present when it is unchecked. The startup guard keeps the initial setting
    ''' of the box from applying it a second time.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox6.CheckedChanged

        If f3_startFL = False Then
            Exit Sub
        End If
        If CheckBox6.Checked = True Then
            fontS = fontS + FontStyle.Bold
        Else
            fontS = fontS - FontStyle.Bold
        End If
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Same pattern for Italic, and the choice is also saved to My.Settings.
    ''' </summary>
    Private Sub CheckBox13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox13.CheckedChanged
        If f3_startFL = False Then
            Exit Sub
        End If
        If CheckBox13.Checked = True Then
            fontS = fontS + FontStyle.Italic
            My.Settings.moji_shatai = True

        Else
            fontS = fontS - FontStyle.Italic
            My.Settings.moji_shatai = False
        End If
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Same pattern for Underline, saved to My.Settings.
    ''' </summary>
    Private Sub CheckBox14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox14.CheckedChanged
        If f3_startFL = False Then
            Exit Sub
        End If
        If CheckBox14.Checked = True Then
            fontS = fontS + FontStyle.Underline
            My.Settings.moji_under = True
        Else
            fontS = fontS - FontStyle.Underline
            My.Settings.moji_under = False
        End If
        PictureBox1.Invalidate()
    End Sub


    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Color_Set()
    End Sub


    Private Sub Button74_Click(sender As System.Object, e As System.EventArgs) Handles Button74.Click
        Color_Set_Heniro()
    End Sub

    ''' <summary>
    ''' Loads colour N from the table into color_R, color_G and color_B, then shows it in the
    ''' Label19 swatch.
    ''' </summary>
    Sub color_Change(ByVal N As Short)

        ' In this combination of flags the current colour is left unchanged.
        If newiRoFL = True AndAlso Panel6.Visible = False AndAlso RadioButton19.Checked = True Then
            Exit Sub
        End If

        color_R = color_Data(0, N)
        color_G = color_Data(1, N)
        color_B = color_Data(2, N)
        ' When colorstopFl is set, the colour values are updated but the swatch and the repaint
        ' are skipped.
        If colorstopFl = True Then
            Exit Sub
        End If

        Label132.Visible = False

        Label19.Visible = True

        ' The swatch uses moji_tomei as alpha, so it shows the text colour at its current
        ' transparency.
        Label19.BackColor = Color.FromArgb(CInt(moji_tomei), color_R, color_G, color_B)
        PictureBox1.Invalidate()
        ' The label shows the 1-based number N + 1; Color_Set reads it back and subtracts 1 to
        ' find the table entry.
        Label19.Text = N + 1

    End Sub

    ''' <summary>
    ''' Lets the user pick a new colour for the entry currently shown in Label19, stores it in
    ''' color_Data, and updates the matching radio button.
    ''' </summary>
    Private Sub Color_Set()
        If newiRoFL = True Then
            Exit Sub
        End If
        Dim iro_No As Integer
        Dim result As DialogResult

        'ColorDialogの初期色を指定する
        ColorDialog1.Color = Label19.BackColor

        '作成済みカスタム色を表示する（省略可能）
        ColorDialog1.FullOpen = True
        '純正の色を使用可能にする（省略可能）
        ColorDialog1.AnyColor = True
        ColorDialog1.CustomColors = New Integer() {55295}
        'ダイアログの表示
        iro_No = CInt(Label19.Text) - 1

        result = ColorDialog1.ShowDialog()
        'キャンセルされた場合は終了
        If result = DialogResult.Cancel Then
            Exit Sub
        End If

        'オブジェクトの背景色を変更する
        color_Data(0, iro_No) = ColorDialog1.Color.R
        color_Data(1, iro_No) = ColorDialog1.Color.G
        color_Data(2, iro_No) = ColorDialog1.Color.B

        ' Only entries 0 to 5 have a radio button. Any other entry is stored in the table but no
        ' button colour changes.
        Select Case iro_No
            Case 0
                RadioButton1.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
            Case 1
                RadioButton2.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
            Case 2
                RadioButton3.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
            Case 3
                RadioButton4.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
            Case 4
                RadioButton5.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
            Case 5
                RadioButton6.BackColor = Color.FromArgb(CInt(ColorDialog1.Color.R), _
                CInt(ColorDialog1.Color.G), CInt(ColorDialog1.Color.B))
        End Select
        ' Calling color_Change makes the new colour current and redraws the swatch; Label19 then
        ' shows the same number again.
        color_Change(iro_No)
        color_ChangeFL = True

    End Sub

End Class
