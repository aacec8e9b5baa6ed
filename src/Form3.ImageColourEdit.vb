' Edits one selected image through a chain of numbered snapshot files in the data\henshu_tmp
' working folder. s_Hengazou_ch empties that folder, copies the single selected strIcon entry
' there as a resized PNG working copy and points the entry at it. Each s_iroHen call reads the
' latest step (the working copy when _repeat is 0, else change_<_repeat>), applies
' semi-transparency, line extraction or colour replacement, writes change_<_repeat+1> and repoints
' the entry. Button77 steps back one snapshot, Button75 returns to the working copy, and Button70
' saves the newest snapshot beside the original under the next free numeric suffix and clears the
' entry table. Hen_gazou_name, _repeat, _no and motofile are shared by all of these, so
' s_Hengazou_ch must run before any edit, undo or save.
Imports System.IO
Imports System.Drawing.Imaging


Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set back to False when Button70_Click registers an edited image.
    ''' </summary>
    Dim cutOn As Boolean

    ''' <summary>
    ''' Full path of the resized PNG working copy made by s_Hengazou_ch. Reset and undo fall back to
    ''' it, and its extension is given to every change_ snapshot.
    ''' </summary>
    Private Hen_gazou_name As String

    ''' <summary>
    ''' Shows the current TrackBar6 value as text.
    ''' </summary>
    Friend WithEvents Label97 As System.Windows.Forms.Label


    ''' <summary>
    ''' Starts an edit session. Exactly one strIcon entry must have column 5 equal to "0". Otherwise
    ''' CheckBox41 is cleared and nothing else changes.
    ''' </summary>
    Private Sub s_Hengazou_ch()
        '選択前一枚化してお
        Dim i As Short
        Dim sentakuSuu As Short
        Dim im1 As Bitmap
        Dim im2 As Bitmap
        Dim strHen_name As String
        Dim myFiles As String()
        '------------------------2015.06.08---------------------------
        sentakuSuu = 0
        For i = 1 To UBound(strIcon, 2)
            If strIcon(5, i) = "0" Then
                sentakuSuu = sentakuSuu + 1
            End If
        Next
        ' Zero selections and several selections both abort here.
        If sentakuSuu <> 1 Then
            MessageBox.Show("画像が正しく選択されていません。色編集する画像１枚のみとしてください")
            CheckBox41.Checked = False
            Exit Sub
        End If

        '---------------------------------------------------------------
        If Not Directory.Exists(Form1.myPath & "\data\henshu_tmp") Then
            MessageBox.Show("作業用フォルダーが削除されています")
            Exit Sub
        End If

        ' Every file in the working folder is deleted, so change_ snapshots from an earlier
        ' session cannot be read as steps of this one.
        myFiles = System.IO.Directory.GetFiles(Form1.myPath & "\data\henshu_tmp")
        For Each strHen_name In myFiles
            File.Delete(strHen_name)
        Next

        ' Takes the first selected entry, which after the count above is the only one. motofile
        ' and _no keep the original path and the entry index for the later save, undo and reset.
        For i = 1 To UBound(strIcon, 2)
            If strIcon(5, i) = "0" Then
                motofile = strIcon(0, i)
                _no = i
                Exit For
            End If
        Next

        im1 = New Bitmap(motofile.Replace("\"c, IO.Path.DirectorySeparatorChar))
        ' Resizes to the width and height held in columns 8 and 9 of the entry. A non-numeric
        ' value in either column makes CInt throw.
        im2 = New Bitmap(im1, CInt(strIcon(8, _no)), CInt(strIcon(9, _no)))
        strHen_name = System.IO.Path.GetFileNameWithoutExtension(motofile)
        ' The copy is always saved as PNG under the original base name. This keeps an alpha
        ' channel even when the source is a JPEG, and every later snapshot inherits the .png
        ' extension.
        im2.Save((Form1.myPath & "\data\henshu_tmp\" & strHen_name & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), ImageFormat.Png)
        Hen_gazou_name = Form1.myPath & "\data\henshu_tmp\" & strHen_name & ".png"

        ' Disposing both bitmaps releases the lock GDI+ holds on the source file before the entry
        ' is repointed.
        im1.Dispose()
        im2.Dispose()
        strIcon(0, _no) = Hen_gazou_name
        s_Gazou()
    End Sub
    ''' <summary>
    ''' Applies one edit step to the latest snapshot. To_Fl chooses between making matching pixels
    ''' transparent (False) and painting them with alpha Hen_iro_to and colour color_R3/G3/B3
    ''' (True). p_x and p_y are the clicked pixel and matter only in colour-change mode. Only one
    ''' mode runs, tested in the order semi-transparency, line extraction, colour change. With no
    ''' mode checked, the image is still saved as a new, unchanged step.
    ''' </summary>
    Private Sub s_iroHen(ByVal To_Fl As Boolean, ByVal p_x As Integer, ByVal p_y As Integer)
        Dim im1 As Bitmap
        Dim strExt As String
        Dim strMoto_gazou As String
        Dim intToleranceValue As Integer
        Dim intToleranceValue2 As Integer
        Dim intAlph_value As Integer
        strExt = System.IO.Path.GetExtension(Hen_gazou_name)
        strMoto_gazou = ""

        '半透明化の    半透明化レベル
        intAlph_value = Convert.ToInt32(255 - NumericUpDown34.Value * 255 / 100)
        '色の許容範囲
        intToleranceValue = Convert.ToInt32(Me.NumericUpDown27.Value)

        '線抽出  　抽出レベル
        intToleranceValue2 = Convert.ToInt32(Me.NumericUpDown28.Value)
        ' Step 0 reads the working copy, and step n reads change_n, which is the output of the
        ' previous call.
        If _repeat = 0 Then
            strMoto_gazou = Hen_gazou_name
        Else
            strMoto_gazou = Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat & strExt
        End If
        im1 = New Bitmap(strMoto_gazou.Replace("\"c, IO.Path.DirectorySeparatorChar))
        '----------------------------------------------------------
        Try
            If CheckBox46.Checked = True Then
                Dim i As Integer
                Dim j As Integer
                For i = 0 To im1.Width - 1
                    For j = 0 To im1.Height - 1
                        Dim pcB As Color
                        pcB = im1.GetPixel(i, j)
                        ' '透明度をsetします
                        If pcB.A > 0 Then
                            im1.SetPixel(i, j, Color.FromArgb(intAlph_value, CInt(pcB.R), CInt(pcB.G), CInt(pcB.B)))
                        End If
                    Next
                Next

            ElseIf CheckBox45.Checked = True Then
                Dim i As Integer
                Dim j As Integer
                Dim pcA As Color
                Dim pcB As Color
                Dim intResult_x As Integer
                ' Vertical pass: each pixel is compared with the one above it by the sum of
                ' absolute R, G and B differences. The upper pixel turns black when the sum
                ' reaches the threshold. With threshold 30, (200,200,200) above (180,190,200)
                ' gives 20+10+0 = 30 and is blackened.
                For i = 0 To im1.Width - 1
                    For j = 1 To im1.Height - 1
                        pcA = im1.GetPixel(i, j - 1)
                        pcB = im1.GetPixel(i, j)
                        intResult_x = System.Math.Abs(CInt(pcB.R) - CInt(pcA.R)) + System.Math.Abs(CInt(pcB.G) - CInt(pcA.G)) + System.Math.Abs(CInt(pcB.B) - CInt(pcA.B))
                        If intResult_x >= intToleranceValue2 Then
                            im1.SetPixel(i, j - 1, Color.Black)
                        End If
                    Next j
                Next i
                ' Horizontal pass with the same rule, blackening the left pixel of each differing
                ' pair. Writes are in place, so this pass compares against pixels the vertical
                ' pass already blackened.
                For j = 0 To im1.Height - 1
                    For i = 1 To im1.Width - 1
                        pcA = im1.GetPixel(i - 1, j)
                        pcB = im1.GetPixel(i, j)
                        intResult_x = System.Math.Abs(CInt(pcB.R) - CInt(pcA.R)) + System.Math.Abs(CInt(pcB.G) - CInt(pcA.G)) + System.Math.Abs(CInt(pcB.B) - CInt(pcA.B))
                        If intResult_x >= intToleranceValue2 Then
                            im1.SetPixel(i - 1, j, Color.Black)
                        End If
                    Next i
                Next j
                ' Optionally keeps only near-black pixels. Anything with all three channels above
                ' 1 becomes transparent, so the black edge marks remain, along with any pixel
                ' having a channel of 0 or 1.
                If CheckBox52.Checked = True Then
                    For i = 0 To im1.Width - 1
                        For j = 0 To im1.Height - 1
                            Dim pcD As Color
                            pcD = im1.GetPixel(i, j)
                            If pcD.R > 1 AndAlso pcD.G > 1 AndAlso pcD.B > 1 Then
                                im1.SetPixel(i, j, Color.Transparent)
                            End If
                        Next
                    Next
                End If

            ElseIf CheckBox48.Checked = True Then
                Dim pcA As Color
                Dim interR As Integer
                Dim interG As Integer
                Dim interB As Integer
                Dim intResult_gakusan As Integer
                ' The reference colour is the clicked pixel, and a click outside the bitmap throws
                ' here. Alpha plays no part in the colour distance.
                pcA = im1.GetPixel(p_x, p_y)
                interR = pcA.R
                interG = pcA.G
                interB = pcA.B

                ' Global mode: every pixel whose summed RGB difference from the reference is
                ' within the tolerance is replaced, wherever it lies. With tolerance 20 and
                ' reference (100,100,100), the pixel (110,95,100) gives 15 and is replaced,
                ' (120,100,100) gives 20 and is replaced, and (121,100,100) is kept.
                If RadioButton62.Checked = True Then
                    Dim i As Integer
                    Dim j As Integer
                    Dim pcD As Color
                    For i = 0 To im1.Width - 1
                        For j = 0 To im1.Height - 1
                            pcD = im1.GetPixel(i, j)
                            intResult_gakusan = System.Math.Abs(pcD.R - interR) + System.Math.Abs(pcD.G - interG) + System.Math.Abs(pcD.B - interB)
                            If intResult_gakusan <= intToleranceValue Then
                                If To_Fl = False Then
                                    im1.SetPixel(i, j, Color.Transparent)
                                Else
                                    im1.SetPixel(i, j, Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3))
                                End If
                            End If
                        Next
                    Next

                Else
                    ' Local mode runs four quadrant sweeps around the click. Each sweep walks
                    ' columns outward from the click. In each column it walks rows outward from
                    ' the click row and stops that column at its first non-matching pixel.
                    Dim intNo As Int16
                    Dim intTate As Int16
                    Dim i As Integer
                    Dim j As Integer
                    Dim pcD As Color
                    intNo = 0
                    ' intTate counts columns that hit a mismatch right at their start, and a sweep
                    ' stops once the count exceeds 3. It starts at 2 here, so two such columns end
                    ' this sweep, while the other three sweeps start at 0 and need four. The
                    ' clicked pixel has distance 0, so column p_x matches at its start whenever
                    ' the tolerance is not negative.
                    intTate = 2
                    ' Right and up: columns from p_x to the right edge, rows from p_y to the top.
                    For i = p_x To im1.Width - 1
                        For j = p_y To 0 Step -1
                            pcD = im1.GetPixel(i, j)
                            intResult_gakusan = System.Math.Abs(pcD.R - interR) + System.Math.Abs(pcD.G - interG) + System.Math.Abs(pcD.B - interB)
                            If intResult_gakusan <= intToleranceValue Then
                                If To_Fl = False Then
                                    im1.SetPixel(i, j, Color.Transparent)
                                Else
                                    im1.SetPixel(i, j, Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3))
                                End If
                            Else
                                intNo = intNo + 1
                                ' True only when j equals p_y, the first row scanned in the
                                ' column.
                                If p_y - j <= 0 Then
                                    intTate = intTate + 1
                                End If
                            End If
                            ' intNo only serves to end the column at its first mismatch, and it is
                            ' reset for the next column.
                            If intNo > 0 Then
                                intNo = 0
                                Exit For
                            End If
                        Next
                        If intTate > 3 Then
                            Exit For
                        End If
                    Next

                    intNo = 0
                    intTate = 0
                    ' Left and up: columns left of p_x, rows from p_y to the top. Here a first
                    ' mismatch at row p_y or at row p_y - 1 counts toward intTate. When p_x is 0
                    ' this sweep does nothing.
                    For i = p_x - 1 To 0 Step -1
                        For j = p_y To 0 Step -1
                            pcD = im1.GetPixel(i, j)
                            intResult_gakusan = System.Math.Abs(pcD.R - interR) + System.Math.Abs(pcD.G - interG) + System.Math.Abs(pcD.B - interB)
                            If intResult_gakusan <= intToleranceValue Then
                                If To_Fl = False Then
                                    im1.SetPixel(i, j, Color.Transparent)
                                Else
                                    im1.SetPixel(i, j, Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3))
                                End If
                            Else
                                intNo = intNo + 1
                                If p_y - 1 - j <= 0 Then
                                    intTate = intTate + 1
                                End If
                            End If
                            If intNo > 0 Then
                                intNo = 0
                                Exit For
                            End If
                        Next
                        If intTate > 3 Then
                            Exit For
                        End If
                    Next

                    intNo = 0
                    intTate = 0
                    ' Left and down: columns left of p_x, rows from p_y + 1 to the bottom, since
                    ' row p_y was covered by the upward sweeps. Only a mismatch at row p_y + 1
                    ' counts toward intTate. When p_y is the last row the inner loop is empty.
                    For i = p_x - 1 To 0 Step -1
                        For j = p_y + 1 To im1.Height - 1
                            pcD = im1.GetPixel(i, j)
                            intResult_gakusan = System.Math.Abs(pcD.R - interR) + System.Math.Abs(pcD.G - interG) + System.Math.Abs(pcD.B - interB)
                            If intResult_gakusan <= intToleranceValue Then
                                If To_Fl = False Then
                                    im1.SetPixel(i, j, Color.Transparent)
                                Else
                                    im1.SetPixel(i, j, Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3))
                                End If
                            Else
                                intNo = intNo + 1
                                If j - p_y <= 1 Then
                                    intTate = intTate + 1
                                End If
                            End If
                            If intNo > 0 Then
                                intNo = 0
                                Exit For
                            End If
                        Next
                        If intTate > 3 Then
                            Exit For
                        End If
                    Next

                    intNo = 0
                    intTate = 0
                    ' Right and down: columns from p_x to the right edge, rows from p_y + 1
                    ' downward, counted the same way as the sweep before.
                    For i = p_x To im1.Width - 1
                        For j = p_y + 1 To im1.Height - 1
                            pcD = im1.GetPixel(i, j)
                            intResult_gakusan = System.Math.Abs(pcD.R - interR) + System.Math.Abs(pcD.G - interG) + System.Math.Abs(pcD.B - interB)
                            If intResult_gakusan <= intToleranceValue Then
                                If To_Fl = False Then
                                    im1.SetPixel(i, j, Color.Transparent)
                                Else
                                    im1.SetPixel(i, j, Color.FromArgb(Hen_iro_to, color_R3, color_G3, color_B3))
                                End If
                            Else
                                intNo = intNo + 1
                                If j - p_y <= 1 Then
                                    intTate = intTate + 1
                                End If
                            End If
                            If intNo > 0 Then
                                intNo = 0
                                Exit For
                            End If
                        Next
                        If intTate > 3 Then
                            Exit For
                        End If
                    Next
                End If
            End If
            '------------------------------------------------
            '-------------------------------------------------
            _repeat = _repeat + 1
            ' _repeat was incremented first, so this writes change_ with the new count and the
            ' working copy's extension. The entry is then pointed at that file.
            im1.Save((Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat & strExt).Replace("\"c, IO.Path.DirectorySeparatorChar))
            im1.Dispose()
            strIcon(0, _no) = Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat & strExt
            s_Gazou()
            ' Colour-change steps finish without a message.
            If CheckBox45.Checked = True OrElse CheckBox46.Checked = True Then
                MessageBox.Show("処理しました")
            End If
        Catch
            ' Neither _repeat nor the entry has changed at this point, so a failed step leaves no
            ' new snapshot.
            im1.Dispose()
            MessageBox.Show("画像内をクリックしてください")
            Exit Try
        End Try
        '----------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Reset points the entry back at the working copy and deletes every other file in the folder.
    ''' Both sides of the comparison are brought to the host's separator, since GetFiles may join
    ''' the folder and the file name with another separator than Hen_gazou_name holds.
    ''' </summary>
    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        Dim tmp_file As String
        Dim myFiles As String()
        Try
            strIcon(0, _no) = Hen_gazou_name
            myFiles = System.IO.Directory.GetFiles(Form1.myPath & "\data\henshu_tmp")
            For Each tmp_file In myFiles
                If tmp_file.Replace("\"c, IO.Path.DirectorySeparatorChar) <> Hen_gazou_name.Replace("\"c, IO.Path.DirectorySeparatorChar) Then
                    File.Delete(tmp_file)
                End If
            Next
            ' Back to step 0, so the next edit reads the working copy and writes change_1 again.
            _repeat = 0
            s_Gazou()
        Catch
            MessageBox.Show("やり直しできませんでした")
            Exit Try
        End Try
    End Sub
    ''' <summary>
    ''' Undo removes only the newest snapshot. With _repeat 3, the entry moves to change_2 and
    ''' change_3 is deleted. With _repeat 1, the entry returns to the working copy and change_1 is
    ''' deleted. At step 0 it does nothing.
    ''' </summary>
    Private Sub Button77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button77.Click
        Dim strExt As String
        Dim tmp_file As String
        Dim myFiles As String()
        If _repeat = 0 Then
            Exit Sub
        End If

        strExt = System.IO.Path.GetExtension(Hen_gazou_name)
        _repeat = _repeat - 1

        If _repeat = 0 Then
            strIcon(0, _no) = Hen_gazou_name

        Else
            strIcon(0, _no) = Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat & strExt
        End If
        myFiles = System.IO.Directory.GetFiles(Form1.myPath & "\data\henshu_tmp")
        For Each tmp_file In myFiles
            ' In this concatenation + binds tighter than &, so _repeat + 1 is added numerically
            ' before joining, which names the step just undone.
            If tmp_file.Replace("\"c, IO.Path.DirectorySeparatorChar) = (Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat + 1 & strExt).Replace("\"c, IO.Path.DirectorySeparatorChar) Then
                File.Delete(tmp_file)
            End If
        Next
        s_Gazou()
    End Sub
    ''' <summary>
    ''' Registers the newest snapshot as a new file beside the original, then resets the editor. At
    ''' least one edit step is required.
    ''' </summary>
    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        Dim strExt As String
        Dim strName As String
        Dim strName2 As String
        Dim strName3 As String
        Dim tmp_file As String
        Dim strMoto_gazou As String
        Dim im1 As Bitmap
        Dim strNameX As String
        Dim intPlace As Short
        Dim tmpNum2 As Short
        Dim myFiles As String()
        If _repeat = 0 Then
            MessageBox.Show("編集したファイルはありません")
            Exit Sub
        End If

        Try

            strName3 = System.IO.Path.GetDirectoryName(motofile)
            ' Originals from a folder whose path contains "zukei" are saved to the program's gazou
            ' folder instead.
            If strName3.Contains("zukei") = True Then
                strName3 = Form1.myPath & "\gazou"
            End If
            strExt = System.IO.Path.GetExtension(motofile)
            strName = System.IO.Path.GetFileNameWithoutExtension(motofile)

            intPlace = 0


            ' Finds the highest numeric suffix among files in the target folder whose path
            ' contains the original base name. Only suffixes of one or two characters after the
            ' last underscore count. For base photo, photo_12 gives 12 and photo_123 is skipped.
            ' Names without an underscore get index -1 and drop out.
            myFiles = System.IO.Directory.GetFiles(strName3)
            For Each tmp_file In myFiles
                If tmp_file.Contains(strName) = True Then
                    '---------------------
                    strNameX = System.IO.Path.GetFileNameWithoutExtension(tmp_file)
                    tmpNum2 = CShort(strNameX.LastIndexOf("_"))
                    If strNameX.Length - tmpNum2 > 3 Then
                        Continue For
                    End If

                    If tmpNum2 > 0 Then
                        If Not IsNumeric(strNameX.Substring(tmpNum2 + 1)) Then
                            Continue For
                        End If
                        Dim numX As Short
                        numX = CShort(CInt(strNameX.Substring(tmpNum2 + 1)))
                        If intPlace < numX Then
                            intPlace = numX
                        End If
                    End If
                End If
            Next
            ' With a highest suffix of 12 the new name ends in _13.png, and with none found it
            ' ends in _1.png. The output is always PNG, whatever the original extension.
            strName2 = strName3 & "\" & strName & "_" & intPlace + 1 & ".png"
            ' The .png here matches the extension s_Hengazou_ch gives the working copy, which
            ' every snapshot inherits.
            strMoto_gazou = Form1.myPath & "\data\henshu_tmp\" & "change_" & _repeat & ".png"

            im1 = New Bitmap(strMoto_gazou.Replace("\"c, IO.Path.DirectorySeparatorChar))

            im1.Save(strName2.Replace("\"c, IO.Path.DirectorySeparatorChar), ImageFormat.Png)
            im1.Dispose()
            ' Re-dimensioning without Preserve drops every entry. Only index 0 of the second
            ' dimension remains, and its 14 fields are unset.
            ReDim strIcon(13, 0)
            _repeat = 0
            cutOn = False
            CheckBox2.Checked = True
            Icon_On = True
            ToolStripButton6.BackColor = Color.HotPink
            Kiri_On = False
            ToolStripButton11.BackColor = Color.Purple

            s_Gazou()
            ' CheckBox34 supplies the s_sumnaliMake flag and picks the message. Dir returns just
            ' the file name of the saved image.
            If CheckBox34.Checked = True Then
                s_sumnaliMake(True)

                MessageBox.Show("登録しました。登録ホルダ：写真ホルダに登録" & strName2)
            Else
                s_sumnaliMake(False)
                MessageBox.Show("登録しました。登録ホルダ：Icon欄に登録：" & Dir(strName2))
            End If
            RadioButton59.Enabled = True
            ' Clearing motofile ends the session. The working folder keeps its files until
            ' s_Hengazou_ch empties it on the next start.
            motofile = ""
        Catch
            MessageBox.Show("登録エラーが発生しました")
            Exit Try
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Changing this option, or CheckBox43, only re-runs s_Gazou.
    ''' </summary>
    Private Sub CheckBox42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox42.CheckedChanged
        s_Gazou()
    End Sub
    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.CheckedChanged
        s_Gazou()
    End Sub
    ''' <summary>
    ''' The three edit modes are kept exclusive: turning one on clears the other two, whose own
    ''' handlers then give them the OFF look. Turning a mode on while CheckBox41 is off is refused,
    ''' and clearing it here re-enters this handler with Checked False.
    ''' </summary>
    Private Sub CheckBox45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox45.CheckedChanged
        If CheckBox45.Checked = True Then

            If CheckBox41.Checked = False Then
                MessageBox.Show("開始ボタンをONしてください")
                CheckBox45.Checked = False
                Exit Sub
            End If
            Me.CheckBox45.BackColor = Color.HotPink
            Me.CheckBox45.Text = "線抽出ON"
            CheckBox46.Checked = False
            CheckBox48.Checked = False
        Else
            Me.CheckBox45.BackColor = Color.SpringGreen
            Me.CheckBox45.Text = "〇線抽出OFF"
        End If

    End Sub
    ''' <summary>
    ''' Same rule as CheckBox45, applied to the semi-transparency mode.
    ''' </summary>
    Private Sub CheckBox46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox46.CheckedChanged
        If CheckBox46.Checked = True Then
            If CheckBox41.Checked = False Then
                MessageBox.Show("開始ボタンをONしてください")
                CheckBox46.Checked = False
                Exit Sub
            End If
            Me.CheckBox46.BackColor = Color.HotPink
            Me.CheckBox46.Text = "半透明化ON"
            CheckBox45.Checked = False
            CheckBox48.Checked = False
        Else
            Me.CheckBox46.BackColor = Color.SpringGreen
            Me.CheckBox46.Text = "〇半透明化OFF"
        End If

    End Sub
    ''' <summary>
    ''' Same rule as CheckBox45, applied to the colour-change mode.
    ''' </summary>
    Private Sub CheckBox48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox48.CheckedChanged
        If CheckBox48.Checked = True Then
            If CheckBox41.Checked = False Then
                MessageBox.Show("開始ボタンをONしてください")
                CheckBox48.Checked = False
                Exit Sub
            End If
            Me.CheckBox48.BackColor = Color.HotPink
            Me.CheckBox48.Text = "色変更ON"
            CheckBox45.Checked = False
            CheckBox46.Checked = False
        Else
            Me.CheckBox48.BackColor = Color.SpringGreen
            Me.CheckBox48.Text = "〇色変更OFF"
        End If
    End Sub
    ''' <summary>
    ''' CheckBox49 and CheckBox55 exclude each other, and any change to either repaints PictureBox1.
    ''' </summary>
    Private Sub CheckBox49_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox49.CheckedChanged
        If CheckBox49.Checked = True Then
            CheckBox55.Checked = False
        End If
        Me.PictureBox1.Invalidate()
    End Sub
    Private Sub CheckBox55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox55.CheckedChanged
        If CheckBox55.Checked = True Then
            CheckBox49.Checked = False
        End If
        Me.PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' The list is cleared first so that toggling does not duplicate names. Only families offering
    ''' a Regular style are listed. When CheckBox50 is checked, only those whose name passes
    ''' ContainsJapaneseCharacters are added.
    ''' </summary>
    Private Sub CheckBox50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox50.CheckedChanged
        'normal  font select 
        Me.ComboBox2.Items.Clear()

        Dim ifc As New System.Drawing.Text.InstalledFontCollection()
        Dim ff As FontFamily
        Dim f As FontFamily
        Dim fArr As FontFamily() = ifc.Families
        If CheckBox50.Checked = True Then
            For Each ff In fArr
                If ff.IsStyleAvailable(FontStyle.Regular) Then
                    If ContainsJapaneseCharacters(ff.Name) = True Then
                        Me.ComboBox2.Items.Add(ff.Name)
                    End If
                End If
            Next
        Else
            For Each f In fArr
                If f.IsStyleAvailable(FontStyle.Regular) Then
                    Me.ComboBox2.Items.Add(f.Name)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Changes only the caption and colour, then repaints PictureBox1.
    ''' </summary>
    Private Sub CheckBox31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox31.CheckedChanged
        If Me.CheckBox31.Checked Then
            Me.CheckBox31.BackColor = Color.DarkCyan
            Me.CheckBox31.Text = "Setで移動"
        Else
            Me.CheckBox31.BackColor = Color.Fuchsia
            Me.CheckBox31.Text = "個別に移動"
        End If
        Me.PictureBox1.Invalidate()
    End Sub
    Private Sub RadioButton63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton63.CheckedChanged
        Me.PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Mirrors the slider value in Label97 and repaints.
    ''' </summary>
    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        Label97.Text = CStr(TrackBar6.Value)
        Me.PictureBox1.Invalidate()
    End Sub
    Private Sub CheckBox53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox53.CheckedChanged
        Me.PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Clears CheckBox3 and restores the normal cursor.
    ''' </summary>
    Private Sub Button83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button83.Click
        CheckBox3.Checked = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Buttons 81, 79, 91, 92, 93 and 94 call s_hosoku_set with codes 1 to 6, in that order.
    ''' </summary>
    Private Sub Button81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button81.Click
        s_hosoku_set(1)
    End Sub
    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        s_hosoku_set(2)
    End Sub
    Private Sub Button91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button91.Click
        s_hosoku_set(3)
    End Sub
    Private Sub Button92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button92.Click
        s_hosoku_set(4)
    End Sub
    Private Sub Button93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button93.Click
        s_hosoku_set(5)
    End Sub
    Private Sub Button94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button94.Click
        s_hosoku_set(6)
    End Sub
    ''' <summary>
    ''' Button84 and Button85 switch TabControl3 to a page before calling s_hosoku_set with 12 or
    ''' 13.
    ''' </summary>
    Private Sub Button84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button84.Click


        TabControl3.SelectedTab = TabPage11
        s_hosoku_set(12)
    End Sub
    Private Sub Button85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button85.Click

        TabControl3.SelectedTab = TabPage10
        s_hosoku_set(13)
    End Sub

    ''' <summary>
    ''' CheckBox38 is cleared before the tab switch and s_hosoku_set(14), and is always checked
    ''' again afterwards, whatever its state on entry.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        CheckBox38.Checked = False
        TabControl2.SelectedTab = TabPage13
        s_hosoku_set(14)
        CheckBox38.Checked = True
    End Sub


End Class
