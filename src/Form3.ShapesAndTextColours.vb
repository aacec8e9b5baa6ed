' Builds a clickable thumbnail grid of the image files in the "zukei" folder under Form1.myPath,
' and lets the user import images into that folder, delete one, and adjust shape and text settings
' and colours. The grid builder records each image's path, width and height in hikeiSam and sets
' hionFL so it rebuilds only after an import or delete clears that flag. MouseMove stores the
' pointer position, and MouseUp turns it into a grid index, storing the chosen path in
' resouse_sentaku and setting icon_onFL. Most other handlers change a control or a shared colour
' or size value and then call PictureBox1.Invalidate (or s_Gazou) so the preview is redrawn.
Imports System.Drawing.Drawing2D


Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills hikeiSam with one column per image and draws the thumbnails into PictureBox4, three
    ''' per row, each fitted into a 45 by 45 box inside a KAKUDAI-sized cell.
    ''' </summary>
    Public Sub s_haikeisumnaliMake() '背景図形一覧設定

        ' Once a build has succeeded, later calls do nothing; Button97 and Button98 reset hionFL
        ' to False before calling here so the folder is scanned again.
        If hionFL = True Then Exit Sub

        Try

            Dim strPath As String = Form1.myPath & "\zukei"

            Dim kosuu As Integer = 0
            ' The image index is the second dimension because ReDim Preserve can only grow the
            ' last dimension; row 0 holds the path, row 1 the width and row 2 the height.
            hikeiSam = Nothing

            Dim iTate, iYoko As Int16
            Dim nTatene, nYoko As Integer

            Dim str As String
            '読み込み
            For Each str In System.IO.Directory.GetFiles(strPath)
                ' Only files that F_IsImage accepts are listed; any other file in the folder is
                ' skipped.
                If F_IsImage(str) Then
                    ReDim Preserve hikeiSam(2, kosuu)
                    hikeiSam(0, kosuu) = str
                    Dim bmp As Bitmap
                    ' The bitmap is opened only to read its size and is disposed at once, because
                    ' GDI+ keeps a file locked while a Bitmap built from it is alive.
                    bmp = New Bitmap(str.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    hikeiSam(1, kosuu) = bmp.Width
                    hikeiSam(2, kosuu) = bmp.Height
                    bmp.Dispose()
                    kosuu = kosuu + 1
                End If
            Next

            ' With no images, the array is still given one empty column so UBound in the MouseUp
            ' handler has an array to work on; the drawing loop runs zero times.
            If kosuu = 0 Then ReDim hikeiSam(2, kosuu)

            ' Only the drawing is capped; hikeiSam keeps every file, and the MouseUp handler
            ' rejects indices of 200 and above.
            If kosuu > 200 Then
                MessageBox.Show("背景図形数が多いため、200件までの表示となります")
                kosuu = 200
            End If
            PictureBox4.Width = 155
            ' Height is KAKUDAI times (kosuu / 3 + 1) with floating division, so 7 images give
            ' about 3.33 cell heights, enough for the three rows they fill.
            PictureBox4.Height = CInt(KAKUDAI * (kosuu / 3 + 1))

            Dim g As Graphics

            With PictureBox4
                ' The previous grid bitmap is disposed before it is replaced so repeated rebuilds
                ' do not pile up GDI resources.
                If .Image IsNot Nothing Then .Image.Dispose()
                .Image = New Bitmap(.Size.Width, .Size.Height)
                .SizeMode = PictureBoxSizeMode.Normal

                g = Graphics.FromImage(.Image)
            End With

            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim W1 As Integer

            For W1 = 0 To kosuu - 1
                Dim bmp1 As Bitmap
                bmp1 = New Bitmap(hikeiSam(0, W1).Replace("\"c, IO.Path.DirectorySeparatorChar))

                ' Landscape or square: width becomes 45, height is scaled and the image is centred
                ' vertically. For 200x100, nTatene = CInt(22.5) = 22 under banker's rounding and
                ' iTate = CInt(11.5) = 12.
                If CInt(hikeiSam(1, W1)) >= CInt(hikeiSam(2, W1)) Then
                    nYoko = 45
                    nTatene = CInt(CInt(hikeiSam(2, W1)) / CInt(hikeiSam(1, W1)) * 45)
                    iTate = CInt((45 - nTatene) / 2)
                    iYoko = 0

                Else
                    ' Portrait: height becomes 45, width is scaled and centred horizontally. For
                    ' 100x200 this gives nYoko 22 and iYoko 12.
                    nYoko = CInt(CInt(hikeiSam(1, W1)) / CInt(hikeiSam(2, W1)) * 45)
                    nTatene = 45
                    iYoko = CInt((45 - nYoko) / 2)
                    iTate = 0
                End If

                ' Thumbnail W1 goes to column W1 Mod 3 and row W1 \ 3; for example, W1 = 4 lands
                ' in column 1, row 1, drawn 5 pixels into its cell.
                Dim i2 As Int16 = W1 Mod 3
                Dim i1 As Int16 = W1 \ 3

                g.DrawImage(bmp1, KAKUDAI * i2 + 5 + iYoko, KAKUDAI * i1 + 5 + iTate, nYoko, nTatene)
                bmp1.Dispose()
            Next

            g.Dispose()

            ' The flag is set only after every thumbnail is drawn, so a failure part way leaves it
            ' False and the next call rescans.
            hionFL = True

        Catch ex As Exception
            ' Any failure while reading or drawing a file ends the whole build here, leaving the
            ' grid partly drawn.
            MessageBox.Show("取込みしたファイルで呼び込みできないものがあります。[Gazou]ホルダーから削除してください")

        End Try

    End Sub

    ''' <summary>
    ''' MouseUp reads these stored coordinates rather than its own event arguments.
    ''' </summary>
    Private Sub PictureBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove

        p4_Ichix = e.X
        p4_Ichiy = e.Y

    End Sub

    ''' <summary>
    ''' Picks a thumbnail only while CheckBox2 is on, using the inverse of the drawing layout.
    ''' </summary>
    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp

        If CheckBox2.Checked = True Then
            Dim idx As Integer = 0
            Dim b As Boolean

            CheckBox33.Checked = False
            CheckBox4.Checked = False

            ' Removing the 5-pixel margin and dividing by KAKUDAI gives column and row, and index
            ' = column + row * 3; a click in the second column of the third row gives 1 + 2 * 3 =
            ' 7.
            idx = (p4_Ichix - 5) \ KAKUDAI + ((p4_Ichiy - 5) \ KAKUDAI) * 3

            ' Empty cells after the last thumbnail, or past the 200 drawn, give an index with no
            ' thumbnail, which clears the selection.
            If idx > UBound(hikeiSam, 2) OrElse idx < 0 OrElse idx >= 200 Then
                resouse_sentaku = ""
                icon_onFL = False
                Exit Sub
            End If

            ' The file is checked again because it may have been removed since the grid was built;
            ' a missing file leaves the selection empty.
            resouse_sentaku = hikeiSam(0, idx)
            b = System.IO.File.Exists(resouse_sentaku)

            If b = False Then
                resouse_sentaku = ""
                System.Windows.Forms.MessageBox.Show("図形ファイルが見つかりませんでした")
                Exit Sub
            Else
                icon_onFL = True
                ' The preview is redrawn with icon_onFL now set for the chosen shape.
                PictureBox1.Invalidate()
            End If

        Else
            System.Windows.Forms.MessageBox.Show("IconデザインをONしてから選択してください。")
            Exit Sub

        End If

    End Sub

    'ｱｲｺﾝ図形取込み
    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click

        Try

            ' The dialog offers only common image extensions, and F_IsImage below checks the
            ' chosen file again.
            OpenFileDialog1.Filter = ("画像ファイル|*.jpeg;*.jpg;*.bmp;*.gif;*.png")

            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.FileName = ""

            Dim result As DialogResult = OpenFileDialog1.ShowDialog

            If result = DialogResult.OK Then

                If F_IsImage(OpenFileDialog1.FileName) = False Then

                    System.Windows.Forms.MessageBox.Show("呼び込みできません。適用範囲外のファイルです。 ")

                    Exit Sub
                End If
                Dim S_fileName As String
                S_fileName = OpenFileDialog1.FileName
                ' A clash is detected by file name alone within the zukei folder, whatever the
                ' source folder.
                Dim b As Boolean = System.IO.File.Exists(Form1.myPath & "\zukei\" & OpenFileDialog1.SafeFileName)

                If b = True Then
                    result = System.Windows.Forms.MessageBox.Show("同じファイル名があります。ファイルが書き換えられますがよろしいですか？", "注意", System.Windows.Forms.MessageBoxButtons.OKCancel)
                    If result = DialogResult.Cancel Then Exit Sub

                End If

                Dim fInfo As System.IO.FileInfo = New System.IO.FileInfo(S_fileName)

                ' The size limit only warns; a 500 KB file shows "500(KB)" and is still copied.
                If fInfo.Length / 1024 > 400 Then
                    System.Windows.Forms.MessageBox.Show("ファイルの容量が大きいです。【容量】 " & CStr(CInt(fInfo.Length / 1024)) & "(KB)" & vbNewLine & "　ファイル容量は出来るだけ小さくしてください。")
                End If

                ' Overwrite is allowed because any name clash was already confirmed above.
                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Form1.myPath & "\zukei\" & OpenFileDialog1.SafeFileName, True)

                System.Windows.Forms.MessageBox.Show("ファイルをインポートしました。" & vbNewLine & Form1.myPath & "\zukei\" & OpenFileDialog1.SafeFileName)

            Else
                Exit Sub

            End If

            ' Clearing the flag makes the grid builder actually rescan the folder and pick up the
            ' new file.
            hionFL = False

            s_haikeisumnaliMake()

        Catch ex As Exception

            ' Any exception from the dialog, the size check or the copy lands here, and the grid
            ' is not rebuilt.
            System.Windows.Forms.MessageBox.Show("呼び込みできません。適用範囲外のファイルです。2")
        End Try

    End Sub

    '背景図形削除ボタン
    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click

        ' A shape must first be picked in the grid, which sets both icon_onFL and resouse_sentaku.
        If icon_onFL = False Or resouse_sentaku = "" Then
            System.Windows.Forms.MessageBox.Show("削除するｱｲｺﾝを選択してください。")
            Exit Sub
        End If

        ' Dir returns just the file name of the existing file for the prompt; the DialogResult is
        ' compared with vbNo, which has the same numeric value as DialogResult.No.
        Dim lR As Long = MessageBox.Show(Dir(resouse_sentaku) & " の画像を削除しますがよろしいでしょうか？", " 削除", MessageBoxButtons.YesNo)
        If lR = vbNo Then Exit Sub

        Dim i As Integer

        ' Deletion is refused when the path appears in row 0 of any strIcon column.
        For i = 0 To UBound(strIcon, 2)
            If resouse_sentaku = strIcon(0, i) Then
                MessageBox.Show("現在、作業表示中の画像のため削除できません")
                Exit Sub

            End If
        Next

        Dim b As Boolean = System.IO.File.Exists(resouse_sentaku)

        ' A file already gone is ignored silently, and the selection is kept.
        If b = False Then Exit Sub

        System.IO.File.Delete(resouse_sentaku)
        resouse_sentaku = ""
        icon_onFL = False
        ' The selection is cleared and the grid is forced to rebuild without the deleted file.
        hionFL = False

        s_haikeisumnaliMake()

    End Sub

    '図形線幅
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        ' DownButton and UpButton step by the control's Increment and stay within its Minimum and
        ' Maximum, so the label always mirrors a valid value.
        NumericUpDown5.DownButton()
        Label33.Text = CStr(NumericUpDown5.Value)

    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        NumericUpDown5.UpButton()
        Label33.Text = CStr(NumericUpDown5.Value)

    End Sub
    'Y折り返し初期値ボタン
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ComboBox8.Text = "1.0"

        PictureBox1.Invalidate()
    End Sub
    'Y折り返しのコンボ変更
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged

        ' CSng throws if the combo text is not a number.
        _M = CSng(ComboBox8.Text)

        PictureBox1.Invalidate()

    End Sub


    ''' <summary>
    ''' Both states reset ComboBox8 to 1; only the OFF state re-enables NumericUpDown7 and
    ''' NumericUpDown24.
    ''' </summary>
    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        If CheckBox17.Checked = True Then
            CheckBox17.BackColor = Color.HotPink
            CheckBox17.Text = "ON"
            NumericUpDown7.Enabled = False
            NumericUpDown24.Enabled = False
            ComboBox8.Text = CStr(1)

        Else
            CheckBox17.BackColor = Color.LightGray
            CheckBox17.Text = "OFF"
            NumericUpDown7.Enabled = True
            NumericUpDown24.Enabled = True
            ComboBox8.Text = CStr(1)

        End If

        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Raises the second "/"-separated part of strMoji(14, …) for the text being edited by 0.2, up
    ''' to 5, ignored while dragging or when no text is being edited.
    ''' </summary>
    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click

        If p_Drag = True Then Exit Sub
        If Moji_hennshu_FL = False Then Exit Sub

        Dim strText() As String = strMoji(14, moji_Hen_No).Split(CChar("/"))

        ' A value with no "/" part has no second number to change and is left alone.
        If UBound(strText, 1) < 1 Then Exit Sub

        ' The label is raised first and rolled back if it passes 5; from 4.9 it would reach 5.1,
        ' so it returns to 4.9 and nothing is stored.
        Label112.Text = CStr(Val(Label112.Text) + 0.2)

        If Val(Label112.Text) <= 5 Then
            strMoji(14, moji_Hen_No) = strText(0) & "/" & CStr(Val(strText(1)) + 0.2)
            '連動
            If CheckBox37.Checked = True Then

                ' When linked, every other entry in the same set (strMoji(7) equal to
                ' moji_Hen_setNO) grows too, each capped at 5 on its own value.
                For iC1 = 0 To UBound(strMoji, 2)
                    If strMoji(7, iC1) = moji_Hen_setNO AndAlso iC1 <> moji_Hen_No Then
                        Dim strTexts() As String = strMoji(14, iC1).Split(CChar("/"))
                        If Val(strTexts(1)) + 0.2 <= 5 Then
                            strMoji(14, iC1) = strTexts(0) & "/" & CStr(Val(strTexts(1)) + 0.2)

                        End If
                    End If
                Next
            End If

        Else
            Label112.Text = CStr(Val(Label112.Text) - 0.2)
        End If

        ' s_Gazou redraws with the new sizes.
        s_Gazou()

    End Sub

    ''' <summary>
    ''' Mirror of Button61: lowers the second part by 0.2, no lower than 0.2, with the same rollback
    ''' and linked update.
    ''' </summary>
    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click

        If p_Drag = True Then Exit Sub
        If Moji_hennshu_FL = False Then Exit Sub

        Dim strText() As String = strMoji(14, moji_Hen_No).Split(CChar("/"))

        If UBound(strText, 1) < 1 Then Exit Sub

        Label112.Text = CStr(Val(Label112.Text) - 0.2)

        If Val(Label112.Text) >= 0.2 Then
            strMoji(14, moji_Hen_No) = strText(0) & "/" & CStr(Val(strText(1)) - 0.2)
            '連動
            If CheckBox37.Checked = True Then

                For iC1 = 0 To UBound(strMoji, 2)
                    If strMoji(7, iC1) = moji_Hen_setNO AndAlso iC1 <> moji_Hen_No Then
                        Dim strTexts() As String = strMoji(14, iC1).Split(CChar("/"))
                        If Val(strTexts(1)) - 0.2 >= 0.2 Then
                            strMoji(14, iC1) = strTexts(0) & "/" & CStr(Val(strTexts(1)) - 0.2)

                        End If
                    End If
                Next
            End If

        Else
            Label112.Text = CStr(Val(Label112.Text) + 0.2)

        End If

        s_Gazou()

    End Sub

    'ｵｰﾄ選択時
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged

        PictureBox1.Invalidate()
    End Sub

    'DB同名
    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged

        ' With several items selected, the label ends with the second column of the last one.
        For iC1 = 0 To ListView3.SelectedItems.Count - 1
            Label106.Text = ListView3.SelectedItems.Item(iC1).SubItems(1).Text
        Next

        PictureBox1.Invalidate()

    End Sub

    '追従チェックON off
    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged

        ' The checkbox state chooses which of the two radio buttons is on.
        If CheckBox24.Checked = True Then
            RadioButton12.Checked = True
        Else
            RadioButton11.Checked = True

        End If

    End Sub

    'DB　追従
    Private Sub NumericUpDown24_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown24.ValueChanged

        PictureBox1.Invalidate()

    End Sub

    'DB　ｲﾝﾀｰﾊﾞﾙ
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged

        ' The combo value is scaled by 100 into NumericUpDown7, so "1.5" gives 150, and Label62
        ' becomes ComboBox3's value times that over 100; 40 with 150 gives 60.
        NumericUpDown7.Value = CType(Val(ComboBox9.Text) * 100, Decimal)

        Label62.Text = CStr(CInt(Val(ComboBox3.Text) * NumericUpDown7.Value / 100))

        PictureBox1.Invalidate()

    End Sub

    Private Sub NumericUpDown8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown8.ValueChanged

        PictureBox1.Invalidate()

    End Sub

    'ｶｰｿﾙ表示消し
    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click

        sumX = 999
        Icon_Hen_No = 999
        CheckBox33.Checked = False
        Panel7.Enabled = False

        PictureBox1.Invalidate()

    End Sub


    ''' <summary>
    ''' One handler serves both NumericUpDown12 and NumericUpDown14.
    ''' </summary>
    Private Sub NumericUpDown12_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown12.ValueChanged, NumericUpDown14.ValueChanged

        PictureBox1.Invalidate()
    End Sub

    '球体，円柱イメージ
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        PictureBox1.Invalidate()
    End Sub

    Private Sub NumericUpDown11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown11.ValueChanged

        PictureBox1.Invalidate()

    End Sub

    Private Sub NumericUpDown32_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown32.ValueChanged

        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox59_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox59.CheckedChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox60.CheckedChanged
        PictureBox1.Invalidate()
    End Sub

    Private Sub NumericUpDown9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown9.ValueChanged
        PictureBox1.Invalidate()

    End Sub


    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged

        PictureBox1.Invalidate()

    End Sub

    Private Sub NumericUpDown13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown13.ValueChanged

        PictureBox1.Invalidate()
    End Sub

    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged

        PictureBox1.Invalidate()

    End Sub

    'DB
    Private Sub TrackBar7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll

        Label138.Text = CStr(TrackBar7.Value)
        PictureBox1.Invalidate()

    End Sub

    Private Sub PictureBox5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseUp

        If CheckBox38.Checked = False Then Exit Sub

        Dim mX As Integer = e.X
        Dim mY As Integer = e.Y
        ' The click point is used directly as a pixel of the palette image.
        Dim bitmap As Bitmap = CType(PictureBox5.Image, Bitmap)     '色相パレット（共有の bitmap はスポイトのパレットに替わる）

        ' The guard keeps GetPixel inside the bitmap; MouseUp can report points outside it after a
        ' drag, and GetPixel throws for those.
        If mX >= 0 AndAlso mY >= 0 AndAlso mX < bitmap.Width AndAlso
                       mY < bitmap.Height Then

            Dim col As Color = bitmap.GetPixel(mX, mY)

            Dim R, g, B As Int16

            R = col.R
            g = col.G
            B = col.B

            ' Alpha is forced to 255, so the picked colour is always opaque.
            Label50.BackColor = Color.FromArgb(255, R, g, B)
        End If

        PictureBox1.Invalidate()

    End Sub

    '文字色
    Private Sub NumericUpDown20_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown20.ValueChanged

        ' The up-down is 1-based and the palette index 0-based; a value of 1 selects entry 0, and
        ' 0 gives -1, which does nothing.
        s_fuchiiro(CShort(NumericUpDown20.Value - 1))

    End Sub
    ''' <summary>
    ''' Sets the text inner colour (color_R2, color_G2, color_B2): entries 0 to 5 come from the
    ''' columns of color_Data, entries 6 to 17 are fixed colours.
    ''' </summary>
    Private Sub s_fuchiiro(ByVal _N As Int16)


        Dim R, g, B As Int16

        If _N = -1 Then Exit Sub

        ''---文字内部色--

        Select Case _N
            Case 0 : color_R2 = CShort(color_Data(0, 0)) : color_G2 = CShort(color_Data(1, 0)) : color_B2 = CShort(color_Data(2, 0))
            Case 1 : color_R2 = CShort(color_Data(0, 1)) : color_G2 = CShort(color_Data(1, 1)) : color_B2 = CShort(color_Data(2, 1))
            Case 2 : color_R2 = CShort(color_Data(0, 2)) : color_G2 = CShort(color_Data(1, 2)) : color_B2 = CShort(color_Data(2, 2))
            Case 3 : color_R2 = CShort(color_Data(0, 3)) : color_G2 = CShort(color_Data(1, 3)) : color_B2 = CShort(color_Data(2, 3))
            Case 4 : color_R2 = CShort(color_Data(0, 4)) : color_G2 = CShort(color_Data(1, 4)) : color_B2 = CShort(color_Data(2, 4))
            Case 5 : color_R2 = CShort(color_Data(0, 5)) : color_G2 = CShort(color_Data(1, 5)) : color_B2 = CShort(color_Data(2, 5))


            Case 6 : R = 0 : g = 128 : B = 255
            Case 7 : R = 0 : g = 0 : B = 255
            Case 8 : R = 128 : g = 0 : B = 255
            Case 9 : R = 255 : g = 128 : B = 255
            Case 10 : R = 255 : g = 0 : B = 255
            Case 11 : R = 255 : g = 0 : B = 0
            Case 12 : R = 255 : g = 128 : B = 0
            Case 13 : R = 255 : g = 255 : B = 0
            Case 14 : R = 0 : g = 255 : B = 0
            Case 15 : R = 0 : g = 255 : B = 255
            Case 16 : R = 0 : g = 0 : B = 0
            Case 17 : R = 255 : g = 255 : B = 255
            Case 18
        End Select

        ' Any index from 6 upward takes R, g and B; 18 or higher assigns none of them, so they
        ' keep their default 0 and give black.
        If _N >= 6 Then
            color_R2 = R
            color_G2 = g
            color_B2 = B
        End If

        Label21.BackColor = Color.FromArgb(255, color_R2, color_G2, color_B2)

        ' Marks that a colour was chosen before the preview is redrawn.
        color_ChangeFL = True

        PictureBox1.Invalidate()

    End Sub

    '縁色
    Private Sub NumericUpDown29_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown29.ValueChanged

        ' NumericUpDown29 and NumericUpDown40 mirror each other; ValueChanged fires only on a real
        ' change, so the pair does not loop.
        s_kageiro(CShort(NumericUpDown29.Value - 1))
        NumericUpDown40.Value = NumericUpDown29.Value
    End Sub

    Private Sub NumericUpDown40_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown40.ValueChanged
        NumericUpDown29.Value = NumericUpDown40.Value
    End Sub

    ''' <summary>
    ''' Same mapping as s_fuchiiro, but it sets the edge colour color_R1, color_G1, color_B1 and
    ''' shows it on Label16.
    ''' </summary>
    Private Sub s_kageiro(ByVal _N As Int16)


        Dim R, g, B As Int16

        If _N = -1 Then Exit Sub

        ''---文字縁部色--

        Select Case _N
            Case 0 : color_R1 = CShort(color_Data(0, 0)) : color_G1 = CShort(color_Data(1, 0)) : color_B1 = CShort(color_Data(2, 0))
            Case 1 : color_R1 = CShort(color_Data(0, 1)) : color_G1 = CShort(color_Data(1, 1)) : color_B1 = CShort(color_Data(2, 1))
            Case 2 : color_R1 = CShort(color_Data(0, 2)) : color_G1 = CShort(color_Data(1, 2)) : color_B1 = CShort(color_Data(2, 2))
            Case 3 : color_R1 = CShort(color_Data(0, 3)) : color_G1 = CShort(color_Data(1, 3)) : color_B1 = CShort(color_Data(2, 3))
            Case 4 : color_R1 = CShort(color_Data(0, 4)) : color_G1 = CShort(color_Data(1, 4)) : color_B1 = CShort(color_Data(2, 4))
            Case 5 : color_R1 = CShort(color_Data(0, 5)) : color_G1 = CShort(color_Data(1, 5)) : color_B1 = CShort(color_Data(2, 5))


            Case 6 : R = 0 : g = 128 : B = 255
            Case 7 : R = 0 : g = 0 : B = 255
            Case 8 : R = 128 : g = 0 : B = 255
            Case 9 : R = 255 : g = 128 : B = 255
            Case 10 : R = 255 : g = 0 : B = 255
            Case 11 : R = 255 : g = 0 : B = 0
            Case 12 : R = 255 : g = 128 : B = 0
            Case 13 : R = 255 : g = 255 : B = 0
            Case 14 : R = 0 : g = 255 : B = 0
            Case 15 : R = 0 : g = 255 : B = 255
            Case 16 : R = 0 : g = 0 : B = 0
            Case 17 : R = 255 : g = 255 : B = 255
            Case 18
        End Select

        If _N >= 6 Then
            color_R1 = R
            color_G1 = g
            color_B1 = B
        End If

        Label16.BackColor = Color.FromArgb(255, color_R1, color_G1, color_B1)

        color_ChangeFL = True

        PictureBox1.Invalidate()

    End Sub


    'クレヨン20410度
    Private Sub Label140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label140.Click

        ' Clicking either label copies its background colour into Label50 as the chosen colour.
        Label50.BackColor = Label140.BackColor

        PictureBox1.Invalidate()

    End Sub

    Private Sub Label141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label141.Click

        Label50.BackColor = Label141.BackColor

        PictureBox1.Invalidate()

    End Sub


    Private Sub NumericUpDown39_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown39.ValueChanged

        ' Any value other than 100 switches RadioButton49 on; going back to 100 does not switch it
        ' off.
        If NumericUpDown39.Value <> 100 Then
            RadioButton49.Checked = True
        End If

        PictureBox1.Invalidate()

    End Sub

    Private Sub RadioButton26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton26.CheckedChanged

        ' The background colour shows whether the button is on.
        If RadioButton26.Checked = True Then
            RadioButton26.BackColor = Color.Crimson
        Else
            RadioButton26.BackColor = Color.Black

        End If

    End Sub

    Private Sub RadioButton27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton27.CheckedChanged
        ' Turning it on also opens TabPage11 and checks CheckBox11.
        If RadioButton27.Checked = True Then
            TabControl3.SelectedTab = TabPage11
            CheckBox11.Checked = True
            RadioButton27.BackColor = Color.Crimson
        Else
            RadioButton27.BackColor = Color.Black

        End If

    End Sub




    Private Sub RadioButton28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton28.CheckedChanged
        ' Turning it on also opens TabPage10 and checks CheckBox10.
        If RadioButton28.Checked = True Then
            TabControl3.SelectedTab = TabPage10
            CheckBox10.Checked = True
            RadioButton28.BackColor = Color.Crimson
        Else
            RadioButton28.BackColor = Color.Black

        End If

    End Sub


    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged

        ' While CheckBox28 is on, CheckBox58 is unchecked and hidden; turning it off shows
        ' CheckBox58 again but leaves it unchecked.
        If CheckBox28.Checked = True Then
            CheckBox28.BackColor = Color.HotPink
            CheckBox58.Checked = False
            CheckBox58.Visible = False
        Else
            CheckBox28.BackColor = Color.Lavender
            CheckBox58.Visible = True
        End If
        PictureBox1.Invalidate()

    End Sub

End Class
