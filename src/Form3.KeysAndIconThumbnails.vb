' Maps F1–F6 to buttons, builds a table of measured characters for text layout, and builds a
' clickable strip of image thumbnails. s_sumnaliMake fills mySamunaile with one column per image
' (path, width, height, source flag) and paints the thumbnails side by side into PictureBox2, each
' KAKUDAI pixels wide. MouseMove records the pointer X, and MouseUp turns it into the slot index
' sumX and sets icon_onFL if that file still exists. Paint then outlines that slot and asks
' PictureBox1 to redraw. A sumX of 999 means nothing is selected. pic3_mojisize_get fills
' mojisize_get with per-character width, height, text, running width, order key and an enlarged
' flag, and can reorder the columns.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NumericUpDown40 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' CheckBox2 is tested first, so its button set wins when both boxes are checked. KeyData
    ''' carries modifier bits, so Shift+F1 and the like match no branch and do nothing.
    ''' </summary>
    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If CheckBox2.Checked = True Then
            If e.KeyData = Keys.F1 Then
                Button29.PerformClick()
            ElseIf e.KeyData = Keys.F2 Then
                Button28.PerformClick()
            ElseIf e.KeyData = Keys.F3 Then
                Button38.PerformClick()
            ElseIf e.KeyData = Keys.F4 Then
                Button39.PerformClick()
            ElseIf e.KeyData = Keys.F5 Then
                Button40.PerformClick()
            ElseIf e.KeyData = Keys.F6 Then
                Button32.PerformClick()
            End If
        ElseIf CheckBox8.Checked = True Then
            If e.KeyData = Keys.F1 Then
                Button18.PerformClick()
            ElseIf e.KeyData = Keys.F2 Then
                Button17.PerformClick()
            ElseIf e.KeyData = Keys.F3 Then
                Button22.PerformClick()
            ElseIf e.KeyData = Keys.F4 Then
                Button23.PerformClick()
            ElseIf e.KeyData = Keys.F5 Then
                Button43.PerformClick()
            ElseIf e.KeyData = Keys.F6 Then
                Button44.PerformClick()
            End If
        End If
    End Sub

    Private Sub Label22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label22.TextChanged
        ' PictureBox1 is repainted each time Label22's text changes, so the preview follows that
        ' value.
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Narabi "gaku" reverses the sequence order and "ran" shuffles it; any other value returns
    ''' with the characters in text order. N is the number of times the text is repeated, and it is
    ''' recomputed in the radial mode.
    ''' </summary>
    Public Sub pic3_mojisize_get(ByVal Narabi As String, ByVal N As Short)
        Dim i As Short
        Dim size_Max As Short = sentence_In.Length
        Dim ja As Bitmap
        Dim nn, ok As Integer
        Dim cnt As Short
        Dim HAI_fontQ As Font
        Dim grQA As Graphics

        Dim h As Short
        Dim j As Integer
        Dim bufa1, bufa2, bufa3, bufa4, bufa5, bufa6 As String 'Dimソート用
        Dim Ishi As String = sentence_In
        Dim Mojimei_temp As String

        If RadioButton46.Checked = True Then
            ' In the radial mode the column count follows the angle step, not the text. For
            ' example, a step of 30 gives an upper bound of 24, so 25 columns. N becomes
            ' Ceiling(24 / text length); a 5-character text gives 5 passes.
            ReDim mojisize_get(5, CInt(360 / NumericUpDown13.Value) * 2)
            N = CShort(Math.Ceiling(360 / NumericUpDown13.Value * 2 / RichTextBox1.Text.Length))
        Else
            ' In the other mode there are exactly N copies of the text, one column per character,
            ' and the loops below fill every column.
            ReDim mojisize_get(5, size_Max * N - 1)
        End If

        'ビットマップとGraphicsオブジェクトを作成する
        ja = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        grQA = Graphics.FromImage(ja)

        'Fontオブジェクトを作成する
        HAI_fontQ = New Font(ComboBox2.Text, CInt(ComboBox3.Text), fontS)

        Dim steQ As SizeF
        ' Max_W is only ever raised here and is not reset, so it holds the widest single character
        ' seen so far, including earlier calls. A full-width space is then given that width.
        For i = 0 To Ishi.Length() - 1
            Mojimei_temp = (Ishi(i))
            steQ = grQA.MeasureString(Mojimei_temp, HAI_fontQ, PointF.Empty, StringFormat.GenericTypographic)
            If Max_W < Math.Ceiling(steQ.Width) Then
                Max_W = Math.Ceiling(steQ.Width)
            End If
        Next

        cnt = 0
        Dim p2_key As Integer
        For h = 1 To N
            For j = 0 To Ishi.Length - 1
                ' Once the radial column count is filled, GoTo leaves both loops at once, and
                ' later repetitions are cut off.
                If RadioButton46.Checked = True AndAlso cnt > CInt(360 / NumericUpDown13.Value) * 2 Then
                    GoTo L1111
                End If

                bufa3 = Ishi.Chars(j)

                ' The font is disposed and rebuilt for each character, so the enlarged and normal
                ' sizes can alternate.
                HAI_fontQ.Dispose()
                If CheckBox58.Checked = True AndAlso IsKanji(bufa3) = True Then
                    ' A kanji is enlarged by the NumericUpDown30 percentage: size 20 at 50 gives
                    ' 20 + 10 = 30. Row 5 is then set to 1; other characters keep the empty value
                    ' left by ReDim.
                    HAI_fontQ = New Font(ComboBox2.Text, CInt(Val(ComboBox3.Text)) + CInt(Val(ComboBox3.Text) * CDbl(NumericUpDown30.Value) / 100), fontS)
                    mojisize_get(5, cnt) = 1
                Else
                    HAI_fontQ = New Font(ComboBox2.Text, CInt(ComboBox3.Text), fontS)
                End If

                steQ = grQA.MeasureString(bufa3, HAI_fontQ, PointF.Empty, StringFormat.GenericTypographic)

                If bufa3 = "　" Then
                    mojisize_get(0, cnt) = Max_W
                Else
                    mojisize_get(0, cnt) = Math.Ceiling(steQ.Width)

                End If
                mojisize_get(1, cnt) = Math.Ceiling(steQ.Height)
                mojisize_get(2, cnt) = bufa3

                ' Row 3 is a running total of widths. Widths 10, 12, 8 give 10, 22, 30.
                If cnt = 0 Then
                    mojisize_get(3, cnt) = Val(mojisize_get(0, cnt))
                Else
                    mojisize_get(3, cnt) = Val(mojisize_get(3, cnt - 1)) + Val(mojisize_get(0, cnt))
                End If

                ' The order key starts as the sequence index. The descending sort below therefore
                ' reverses the text for "gaku".
                mojisize_get(4, cnt) = cnt
                cnt = cnt + 1

            Next
        Next
L1111:
        'Fontを解放する
        HAI_fontQ.Dispose()
        'Graphicsを解放する
        grQA.Dispose()
        ja.Dispose()
        ' "gaku" keeps the sequential keys set above.
        If Narabi = "gaku" Then
        ElseIf Narabi = "ran" Then
            '配列ソートランダム(ランダム)

            Randomize()

            For nn = 0 To UBound(mojisize_get, 2)
                ' Rnd(1) gives the next value in the sequence seeded by Randomize, so keys fall in
                ' 0–999. Equal keys can occur, and equal keys are never swapped.
                ok = Int(Rnd(1) * 1000)
                mojisize_get(4, nn) = ok
            Next
        Else
            Exit Sub
        End If
        Dim irekaeFL As Boolean

        Dim lastPos As Integer
        Dim count As Integer
        irekaeFL = False
        ' Each pass swaps column p2 with the last later column whose key is greater. With keys 0,
        ' 1, 2, the first step swaps index 0 with index 2, giving 2, 1, 0. The loop stops after a
        ' pass with no swap, or after 11 passes in any case.
        Do
            irekaeFL = False

            count = count + 1

            Dim p2 As Integer
            For p2 = 0 To UBound(mojisize_get, 2)
                lastPos = p2
                p2_key = Val(mojisize_get(4, p2))
                For nn = p2 + 1 To UBound(mojisize_get, 2)
                    If p2_key < Val(mojisize_get(4, nn)) Then
                        lastPos = nn
                    End If
                Next
                If p2 <> lastPos Then
                    irekaeFL = True
                    bufa1 = mojisize_get(0, p2)
                    bufa2 = mojisize_get(1, p2)
                    bufa3 = mojisize_get(2, p2)
                    bufa4 = mojisize_get(3, p2)
                    bufa5 = mojisize_get(4, p2)
                    bufa6 = mojisize_get(5, p2)

                    mojisize_get(0, p2) = mojisize_get(0, lastPos)
                    mojisize_get(1, p2) = mojisize_get(1, lastPos)
                    mojisize_get(2, p2) = mojisize_get(2, lastPos)
                    mojisize_get(3, p2) = mojisize_get(3, lastPos)
                    mojisize_get(4, p2) = mojisize_get(4, lastPos)
                    mojisize_get(5, p2) = mojisize_get(5, lastPos)

                    mojisize_get(0, lastPos) = bufa1
                    mojisize_get(1, lastPos) = bufa2
                    mojisize_get(2, lastPos) = bufa3
                    mojisize_get(3, lastPos) = bufa4
                    mojisize_get(4, lastPos) = bufa5
                    mojisize_get(5, lastPos) = bufa6

                End If
            Next

        Loop While irekaeFL = True And count <= 10
        ' Running widths are rebuilt after reordering, so row 3 matches the new order rather than
        ' the text order.
        For p2 = 0 To UBound(mojisize_get, 2)
            If p2 = 0 Then
                mojisize_get(3, p2) = Val(mojisize_get(0, p2))
            Else
                mojisize_get(3, p2) = Val(mojisize_get(0, p2)) + Val(mojisize_get(3, p2 - 1))
            End If
        Next
    End Sub

    '   PictureBox2
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        ' MouseUp reads this last pointer X to find the slot that was clicked.
        p2_Ichix = e.X
    End Sub

    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        ' 999 means no item. Clearing Icon_Hen_No and disabling Panel7 ends any edit in progress
        ' before a new thumbnail is picked.
        Icon_Hen_No = 999
        CheckBox33.Checked = False
        Panel7.Enabled = False
        PictureBox1.Invalidate()
        Dim ioFL As Boolean

        If CheckBox2.Checked = True Then
            ' While CheckBox20 or Icon_hennshu_FL is set, clicks only clear the selection.
            If CheckBox20.Checked = True OrElse Icon_hennshu_FL = True Then
                sumX = 999
                PictureBox2.Invalidate()
                Exit Sub

            Else
                CheckBox33.Checked = False
                CheckBox4.Checked = False

            End If
            '幅が５０なので
            sumX = p2_Ichix \ KAKUDAI

            ' A click to the right of the last thumbnail clears the selection.
            If sumX > UBound(mySamunaile, 2) Then

                sumX = 999
                Exit Sub
            End If

            ' The chosen file must still exist on disk before icon_onFL is set.
            ioFL = System.IO.File.Exists(mySamunaile(0, sumX))


            If ioFL = False Then
                sumX = 999
                Exit Sub
            End If

            icon_onFL = True

            PictureBox2.Invalidate()

        Else
            MessageBox.Show("IconデザインをONしてから選択してください。")
        End If
    End Sub


    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox2.Paint
        If sumX < 999 AndAlso CheckBox20.Checked = False Then

            ' The outline is one slot wide and 60 pixels tall. PictureBox1 is also invalidated so
            ' the main view redraws with the chosen image.
            e.Graphics.DrawRectangle(Pens.Red, sumX * KAKUDAI, 1, KAKUDAI, 60)
            PictureBox1.Invalidate()

        End If

    End Sub


    ''' <summary>
    ''' When shshinFL is True, d_Path is read instead of the gazou folder under Form1.myPath, and
    ''' that flag is stored in row 3 of each entry.
    ''' </summary>
    Sub s_sumnaliMake(ByVal shshinFL As Boolean)

        Try

            Dim myPath As String = Form1.myPath & "\gazou"
            '写真枚数-----------------------
            Dim retFileName As String
            Dim sImgFile As String
            Dim sImg As Bitmap
            Dim myFont As Font
            Dim myGrahicA As Graphics
            Dim myImg As Bitmap
            Dim h, w, bufa As Integer
            Dim p As Integer

            If shshinFL = True Then
                myPath = d_Path
                If myPath = "" Then
                    MessageBox.Show("写真フォルダが選択してないため表示できません。一度、本フォームを閉じて写真フォルダの設定をしてください")
                    Exit Sub
                End If
            End If

            bufa = 0
            ' ReDim Preserve can only grow the last dimension, so columns are added one image at a
            ' time.
            mySamunaile = Nothing
            ProgressBar1.Value = 5
            For Each retFileName In System.IO.Directory.GetFiles(myPath)

                If F_IsImage(retFileName) = True Then
                    ReDim Preserve mySamunaile(3, bufa)
                    mySamunaile(0, bufa) = retFileName

                    ' Each image is opened just to read its size and is disposed at once.
                    sImg = New Bitmap(retFileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    mySamunaile(1, bufa) = sImg.Width
                    mySamunaile(2, bufa) = sImg.Height
                    mySamunaile(3, bufa) = shshinFL
                    sImg.Dispose()
                    bufa = bufa + 1
                End If

            Next
            ProgressBar1.Value = 20
            ' An empty folder still leaves one column, so UBound works in MouseUp. File.Exists on
            ' its empty path returns False, so no selection can be made.
            If bufa = 0 Then
                ReDim mySamunaile(3, bufa)
                ProgressBar1.Value = 100
            End If

            ' Only the first 200 are drawn, but mySamunaile keeps every image found, so MouseUp
            ' can still map to columns beyond the strip.
            If bufa > 200 Then
                MessageBox.Show("写真数が多いため、200件までの表示となります")
                bufa = 200
            End If


            ' The strip is one KAKUDAI slot per image plus a margin. The 15 extra pixels of height
            ' leave room for the name caption.
            PictureBox2.Width = KAKUDAI * bufa + 10
            PictureBox2.Height = KAKUDAI + 15
            With PictureBox2
                ' The old strip bitmap is disposed before a new one replaces it.
                If .Image IsNot Nothing Then .Image.Dispose()
                .Image = New Bitmap(.Size.Width, .Size.Height)
                .SizeMode = PictureBoxSizeMode.Normal

                'Graphicsオブジェクトを作成する
                myGrahicA = Graphics.FromImage(.Image)
            End With
            myGrahicA.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

            'Fontオブジェクトを作成する
            myFont = New Font("MS UI Gothic", 8)

            For p = 0 To bufa - 1
                myImg = New Bitmap(mySamunaile(0, p).Replace("\"c, IO.Path.DirectorySeparatorChar))
                ' Dir returns the bare file name, cut to 8 characters for the caption.
                sImgFile = Dir(mySamunaile(0, p), FileAttribute.Normal)
                sImgFile = Strings.Left(sImgFile, 8)

                ' The longer side fits KAKUDAI and the other side keeps the aspect ratio. A
                ' 400×300 image at 50 gives w = 50 and h = 37.5, which rounds to 38 on assignment
                ' to Integer.
                If CInt(mySamunaile(1, p)) >= CInt(mySamunaile(2, p)) Then
                    w = KAKUDAI
                    h = CInt(mySamunaile(2, p)) / CInt(mySamunaile(1, p)) * KAKUDAI
                Else
                    w = CInt(mySamunaile(1, p)) / CInt(mySamunaile(2, p)) * KAKUDAI
                    h = KAKUDAI
                End If

                ' Thumbnails start at y = 10, below the caption drawn at y = 1.
                myGrahicA.DrawImage(myImg, KAKUDAI * p, 10, w, h)
                myGrahicA.DrawRectangle(Pens.Blue, KAKUDAI * p, 10, w, h)

                myGrahicA.DrawString(sImgFile, myFont, Brushes.Black, KAKUDAI * p, 1)
                myImg.Dispose()
                ' Loading took the bar to 20, and drawing spreads the remaining 80 across the
                ' images.
                ProgressBar1.Value = p / bufa * 80 + 20
            Next
            ProgressBar1.Value = 100

            Label63.Text = bufa & "件"
            'Fontを解放する
            myFont.Dispose()
            'Graphicsを解放する
            myGrahicA.Dispose()


        Catch ex As Exception
            ' An error from any step, for example an unreadable image, ends the whole build with
            ' this one message.
            MessageBox.Show("取込みしたファイルで呼び込みできないものがあります。[Gazou]ホルダーから削除してください")
        End Try

    End Sub


End Class
