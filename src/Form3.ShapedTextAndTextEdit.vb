' Event handlers for Form3 keep toggle controls' colours and captions in step with their checked
' state, ask picture boxes to repaint or call s_Gazou to rebuild the image, and edit a table of
' text pieces held in strMoji. strMoji is indexed as (field, piece): field 0 is the text, 1 and 2
' the x and y, 5 a deletion flag where "0" means live, 6 a deletion sequence number and 7 a set
' number shared by pieces that belong together. Edits act on the piece at moji_Hen_No and, where a
' set option is checked, on every piece whose field 7 equals moji_Hen_setNO. Most edit handlers do
' nothing while p_Drag is True. Menu items for shape styles route through bottnchang, which clears
' the shape radio buttons before selecting a tab and one button.
Imports System.IO

Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Highlights the button while it is checked; unchecking it also clears CheckBox58. Unlike
    ''' several handlers below, it does not repaint.
    ''' </summary>
    Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        If RadioButton21.Checked = True Then
            RadioButton21.BackColor = Color.HotPink
        Else
            RadioButton21.BackColor = Color.Ivory
            CheckBox58.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Repaints PictureBox1 on both check and uncheck, so the picture follows the option as soon as
    ''' it flips.
    ''' </summary>
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        If RadioButton17.Checked = True Then
            RadioButton17.BackColor = Color.HotPink
        Else
            RadioButton17.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        If RadioButton18.Checked = True Then
            RadioButton18.BackColor = Color.HotPink
        Else
            RadioButton18.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        If RadioButton22.Checked = True Then
            RadioButton22.BackColor = Color.HotPink
        Else
            RadioButton22.BackColor = Color.Ivory
        End If
    End Sub

    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked = True Then
            RadioButton15.BackColor = Color.HotPink
        Else
            RadioButton15.BackColor = Color.Ivory
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked = True Then
            RadioButton11.BackColor = Color.HotPink
        Else
            RadioButton11.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' This one repaints PictureBox3 rather than PictureBox1.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked = True Then
            RadioButton12.BackColor = Color.HotPink
        Else
            RadioButton12.BackColor = Color.Ivory
        End If
        PictureBox3.Invalidate()
    End Sub

    Private Sub RadioButton24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
        If RadioButton24.Checked = True Then
            RadioButton24.BackColor = Color.HotPink
        Else
            RadioButton24.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' The caption names the opposite state (checked shows the OFF text), so it reads as the action
    ''' the next click performs. s_Gazou rebuilds the whole image instead of only invalidating a
    ''' box.
    ''' </summary>
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then
            CheckBox15.BackColor = Color.HotPink
            CheckBox15.Text = "十字線OFF"
        Else
            CheckBox15.BackColor = Color.MediumAquamarine
            CheckBox15.Text = "十字線ON"
        End If
        s_Gazou()
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        If CheckBox16.Checked = True Then
            CheckBox16.BackColor = Color.HotPink
            CheckBox16.Text = "マス目OFF"
        Else
            CheckBox16.BackColor = Color.MediumAquamarine
            CheckBox16.Text = "マス目ON"
        End If
        s_Gazou()
    End Sub

    Private Sub CheckBox26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        If CheckBox26.Checked = True Then
            CheckBox26.BackColor = Color.HotPink
            CheckBox26.Text = "黄金比OFF"
        Else
            CheckBox26.BackColor = Color.MediumAquamarine
            CheckBox26.Text = "黄金比ON"
        End If
        s_Gazou()
    End Sub


    ''' <summary>
    ''' Turning on shows PictureBox4 and buttons 97 and 98, stops single icon display and turns
    ''' shape display on. It builds the background thumbnails with s_haikeisumnaliMake before asking
    ''' the three picture boxes to repaint. Turning off hides them again and clears resouse_sentaku.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked = True Then
            CheckBox20.BackColor = Color.HotPink
            PictureBox4.Visible = True
            sumX = 999 '再読み込み（icon_disp）を行わないとエラーになるため追加
            Icon_Hen_No = 999
            icon_onFL = False '単一icon表示を停止
            zukei_onFL = True    '図形表示をONにする
            s_haikeisumnaliMake()
            PictureBox4.Invalidate()
            PictureBox2.Invalidate()
            PictureBox1.Invalidate()
            Button97.Visible = True
            Button98.Visible = True
        Else
            CheckBox20.BackColor = Color.Indigo
            PictureBox4.Visible = False
            zukei_onFL = False    '図形表示をOFFにする
            resouse_sentaku = ""
            PictureBox1.Invalidate()
            Button97.Visible = False
            Button98.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CheckBox39 and CheckBox21 exclude each other: checking one unchecks the other. The other's
    ''' handler then runs its Else branch, which only resets a colour, so the two handlers do not
    ''' call each other in a loop.
    ''' </summary>
    Private Sub CheckBox39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox39.CheckedChanged
        If CheckBox39.Checked = True Then
            CheckBox39.BackColor = Color.HotPink
            CheckBox21.Checked = False
        Else
            CheckBox39.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If CheckBox21.Checked = True Then
            CheckBox21.BackColor = Color.HotPink
            CheckBox39.Checked = False
        Else
            CheckBox21.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Saves a cut-out image and only runs after a cut (cutOn True). With CheckBox62 checked it
    ''' moves the ready file En{enSuu}.png from henshu_tmp to the chosen name. Otherwise it draws
    ''' PictureBox1 into a bitmap, saves it to a fixed file in the color folder and moves that file
    ''' over the chosen name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cutOn = False Then
            MessageBox.Show("切り取り操作をしてから実施ください")
            Exit Sub
        End If
        CheckBox34.Checked = False
        Dim gz As String
        Try
            SaveFileDialog1.Filter = "画像ファイル(*.PNG)|*.png|画像ファイル(*.GIF)|*.gif"
            SaveFileDialog1.InitialDirectory = Form1.myPath & "\gazou"
            Dim dtt As Date = Date.Now
            ' ddHHmmss makes an 8-digit stamp: day 14 at 09:05:30 gives 14090530, so the suggested
            ' name is 0C_14090530. The stamp has no dot, so GetFileNameWithoutExtension returns it
            ' unchanged.
            Dim DTnm = dtt.ToString("ddHHmmss")
            Dim savename As String = IO.Path.GetFileNameWithoutExtension(DTnm)
            SaveFileDialog1.FileName = "0C_" & savename
            Dim dr As DialogResult = SaveFileDialog1.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then

                If CheckBox62.Checked = True Then
                    ' MoveFile with overwrite True replaces an existing file of that name, and the
                    ' temporary file is gone from henshu_tmp afterwards.
                    My.Computer.FileSystem.MoveFile(Form1.myPath & "\data\henshu_tmp\" & "En" & enSuu & ".png", SaveFileDialog1.FileName, True)
                Else

                    Dim ww As Integer = PictureBox1.Width
                    Dim hh As Integer = PictureBox1.Height
                    ' The bitmap has the box's current client size, and the Using block disposes
                    ' it once it has been saved.
                    Using bmp1 As New Bitmap(ww, hh)
                        PictureBox1.DrawToBitmap(bmp1, New Rectangle(0, 0, ww, hh))
                        gz = IO.Path.GetExtension(SaveFileDialog1.FileName)
                        If gz = ".png" Then
                            ' The Replace swaps backslashes for the platform separator on the save
                            ' path only; the move that follows uses the path as written.
                            bmp1.Save((Form1.myPath & "\color\bmp1.png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                            My.Computer.FileSystem.MoveFile(Form1.myPath & "\color\bmp1.png", SaveFileDialog1.FileName, True)
                        ElseIf gz = ".gif" Then
                            bmp1.Save((Form1.myPath & "\color\bmp1.gif").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Gif)
                            My.Computer.FileSystem.MoveFile(Form1.myPath & "\color\bmp1.gif", SaveFileDialog1.FileName, True)
                        End If
                    End Using

                End If
                ' The thumbnails are rebuilt only after the file is in place. Clearing cutOn and
                ' Dragging means another cut is needed before the next save.
                s_sumnaliMake("False") '画像追加後サムネール表示を更新
                MessageBox.Show("画像ファイルをIconホルダーへ追加しました。" & vbNewLine & "名前： " & Dir(SaveFileDialog1.FileName))
                cutOn = False
                Dragging = False '切り取り操作フラグを下げる
                RadioButton60.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました")
        End Try

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        renmodishi()
    End Sub

    ''' <summary>
    ''' Checking CheckBox11 lets that box's own CheckedChanged handler apply the change; the menu
    ''' item sets nothing else. The handlers that follow work the same way with their own controls.
    ''' </summary>
    Private Sub 縁文字に変更ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        CheckBox11.Checked = True
    End Sub

    Private Sub 影文字に変更ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        CheckBox10.Checked = True
    End Sub

    Private Sub 番ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton1.Checked = True
    End Sub

    Private Sub 番ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton2.Checked = True
    End Sub

    Private Sub 番ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton3.Checked = True
    End Sub

    Private Sub 番ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton4.Checked = True
    End Sub


    Private Sub 番ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton5.Checked = True
    End Sub

    Private Sub 番ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs)
        RadioButton6.Checked = True
    End Sub

    Private Sub 文章の削除ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        icon_modoshi()
    End Sub

    ''' <summary>
    ''' CheckBox2 is tested first, so if both boxes are checked icon_modoshi runs. With neither
    ''' checked the click does nothing.
    ''' </summary>
    Private Sub 文字の連続削除ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 文字の連続削除ToolStripMenuItem.Click
        If CheckBox2.Checked = True Then
            icon_modoshi()
        ElseIf CheckBox8.Checked = True Then
            renmodishi()
        End If
    End Sub


    ''' <summary>
    ''' Indexes 0 and 1 leave the controls alone. For 2 to 7, it clears the shape radio buttons and
    ''' CheckBox12, checks RadioButton20, then checks the button for the tab. It finishes with
    ''' Button24's click, shows the balloon area and repaints.
    ''' </summary>
    Private Sub TabControl2_selectedindexchanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl2.SelectedIndexChanged
        ' SelectedIndex is -1 when no tab is selected, which also falls under the early exit.
        Dim rut As Short = CType(TabControl2.SelectedIndex, Short)
        If rut <= 1 Then Exit Sub

        RadioButton21.Checked = False
        RadioButton17.Checked = False
        RadioButton18.Checked = False
        RadioButton22.Checked = False
        RadioButton15.Checked = False
        RadioButton14.Checked = False
        RadioButton46.Checked = False
        CheckBox12.Checked = False
        RadioButton20.Checked = True

        ' Tab 6 clears only CheckBox28 and leaves CheckBox17, CheckBox24 and RadioButton11 as they
        ' were; the other tabs also reset those three.
        Select Case rut
            Case 2
                RadioButton21.Checked = True
                CheckBox17.Checked = False
                RadioButton11.Checked = True
                CheckBox24.Checked = False
            ' Tab 3 is the only case that turns CheckBox12 back on, after the general reset
            ' cleared it.
            Case 3
                RadioButton25.Checked = True
                CheckBox12.Checked = True    '指定の弧になるセット
                RadioButton23.Checked = True  '指定の弧になるセット
                NumericUpDown5.Value = 0 '指定の弧になるセット
                Label33.Text = 0 '指定の弧になるセット
                CheckBox17.Checked = False
                RadioButton11.Checked = True
                CheckBox24.Checked = False
                CheckBox28.Checked = False
            Case 4
                RadioButton17.Checked = True
                CheckBox17.Checked = False
                RadioButton11.Checked = True
                CheckBox24.Checked = False
                CheckBox28.Checked = False
            Case 5
                RadioButton22.Checked = True
                CheckBox17.Checked = False
                RadioButton11.Checked = True
                CheckBox24.Checked = False
                CheckBox28.Checked = False
            Case 6
                RadioButton15.Checked = True
                CheckBox28.Checked = False
            Case 7
                RadioButton14.Checked = True
                CheckBox17.Checked = False
                RadioButton11.Checked = True
                CheckBox24.Checked = False
                CheckBox28.Checked = False
        End Select
        Button24.PerformClick() '再表示
        CheckBox5.Checked = True ' （balloon_robe)エリアを表示する
        PictureBox1.Invalidate() '再表示
    End Sub

    ''' <summary>
    ''' Clears all eight shape buttons, RadioButton25 included, selects a tab from Tab_N and then
    ''' checks the button for Radio_N. A Tab_N outside 1 to 6, such as 0, leaves the current tab. A
    ''' Radio_N with no case leaves every shape button cleared.
    ''' </summary>
    Private Sub bottnchang(ByVal Tab_N As Short, ByVal Radio_N As Short)

        RadioButton25.Checked = False
        RadioButton21.Checked = False
        RadioButton17.Checked = False
        RadioButton18.Checked = False
        RadioButton22.Checked = False
        RadioButton15.Checked = False
        RadioButton14.Checked = False
        RadioButton46.Checked = False

        Select Case Tab_N
            Case 1 '塗り
                ' Changing the tab raises SelectedIndexChanged, which resets the shape buttons for
                ' that tab, only when the index actually changes. That reset runs before the Radio_N
                ' button below is checked, so Radio_N is applied last.
                TabControl2.SelectedTab = TabPage4
            Case 2 '図形
                TabControl2.SelectedTab = TabPage5 '図形
            Case 3 'サイン
                TabControl2.SelectedTab = TabPage6 'サイン
            Case 4 '装飾
                TabControl2.SelectedTab = TabPage7 '装飾
            Case 5 'あしらい
                TabControl2.SelectedTab = TabPage8 'あしらい
            Case 6   '立体状
                TabControl2.SelectedTab = TabPage9 '立体状
        End Select

        ' Radio_N uses the button's own number: bottnchang(1, 17) selects TabPage4 and then checks
        ' RadioButton17.
        Select Case Radio_N
            Case 21 '角度
                RadioButton21.Checked = True
            Case 17 '上半円
                RadioButton17.Checked = True
            Case 18 '下半円
                RadioButton18.Checked = True
            Case 22 '波
                RadioButton22.Checked = True
            Case 15 '傾斜
                RadioButton15.Checked = True
            Case 14 '花
                RadioButton14.Checked = True
            Case 46 '竜巻
                RadioButton46.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' These menu items act only while CheckBox19 is checked. The 角度 item passes Tab_N 0, so only
    ''' the buttons change and the tab stays put.
    ''' </summary>
    Private Sub 角度ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(0, 21)
        End If
    End Sub

    Private Sub 上半円ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(1, 17)
        End If
    End Sub

    Private Sub 下半円ToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(1, 18)
        End If
    End Sub

    Private Sub 波形ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(2, 22)
        End If
    End Sub

    Private Sub 傾斜ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(3, 15)
        End If
    End Sub

    ''' <summary>
    ''' Radio_N 16 matches no case in bottnchang, so this item changes the tab and leaves every
    ''' shape button cleared.
    ''' </summary>
    Private Sub 立体ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(5, 16)
        End If
    End Sub

    Private Sub 花模様ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(4, 14)
        End If
    End Sub

    Private Sub 竜巻模様ToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox19.Checked = True Then
            bottnchang(4, 46)
        End If
    End Sub

    ''' <summary>
    ''' Clears both text effects; their handlers do the rest.
    ''' </summary>
    Private Sub 通常文字に戻すToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        CheckBox10.Checked = False
        CheckBox11.Checked = False
    End Sub

    Private Sub RadioButton46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton46.CheckedChanged
        If RadioButton46.Checked = True Then
            RadioButton46.BackColor = Color.HotPink
        Else
            RadioButton46.BackColor = Color.Ivory
        End If
    End Sub


    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        If CheckBox22.Checked = True Then
            CheckBox22.BackColor = Color.HotPink
        Else
            CheckBox22.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub


    Private Sub RadioButton47_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton47.CheckedChanged
        If RadioButton47.Checked = True Then
            RadioButton47.BackColor = Color.HotPink
        Else
            RadioButton47.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub


    Private Sub RadioButton48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton48.CheckedChanged
        If RadioButton48.Checked = True Then
            RadioButton48.BackColor = Color.HotPink
        Else
            RadioButton48.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub RadioButton49_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton49.CheckedChanged
        If RadioButton49.Checked = True Then
            RadioButton49.BackColor = Color.HotPink
        Else
            RadioButton49.BackColor = Color.Ivory
        End If
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' The caption shows which deletion mode is active; this handler changes no data and does not
    ''' repaint.
    ''' </summary>
    Private Sub CheckBox27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked = True Then
            CheckBox27.BackColor = Color.Fuchsia
            CheckBox27.Text = "Set消し"
        Else
            CheckBox27.BackColor = Color.DarkCyan
            CheckBox27.Text = "個別消し"
        End If
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        CheckBox5.Checked = True
    End Sub


    ''' <summary>
    ''' Checking clears CheckBox4. Unchecking clicks Button53, disables Panel7 and restores the
    ''' default cursor. Both paths call s_Gazou, because the change is not picked up any other way.
    ''' </summary>
    Private Sub CheckBox33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged

        If CheckBox33.Checked = True Then
            CheckBox33.BackColor = Color.HotPink
            CheckBox4.Checked = False
            s_Gazou() 'Textloadでは反映されない

        Else
            CheckBox33.BackColor = Color.Orange
            Button53.PerformClick()
            Panel7.Enabled = False
            Cursor = System.Windows.Forms.Cursors.Default
            s_Gazou() 'Textloadでは反映されない

        End If


    End Sub

    ''' <summary>
    ''' Mirrors CheckBox33 with CheckBox9, Button50 and Panel6. Button50 ends the text edit, so
    ''' unchecking closes any open edit.
    ''' </summary>
    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged

        If CheckBox29.Checked = True Then
            CheckBox29.BackColor = Color.HotPink
            CheckBox9.Checked = False
            s_Gazou() 'Textloadでは反映されない

        Else
            CheckBox29.BackColor = Color.Orange
            Button50.PerformClick()
            Panel6.Enabled = False
            Cursor = System.Windows.Forms.Cursors.Default
            s_Gazou() 'Textloadでは反映されない
        End If

    End Sub

    ''' <summary>
    ''' Ends the text edit. It lowers Moji_hennshu_FL, points moji_Hen_No back at piece 0, zeroes
    ''' both spinners and sets their labels to opaque white, then hides Panel6. If Panel17 is
    ''' showing, the preview for the number in Label85 is redrawn.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        Moji_hennshu_FL = False ' 編集フラグを下げる
        moji_Hen_No = 0
        NumericUpDown16.Value = 0
        Label43.BackColor = Color.FromArgb(255, 255, 255, 255)
        NumericUpDown38.Value = 0
        Label133.BackColor = Color.FromArgb(255, 255, 255, 255)
        Panel6.Visible = False
        Panel6.Enabled = False
        Cursor = System.Windows.Forms.Cursors.Default
        If Panel17.Visible = True Then s_preview(CInt(Label85.Text), True)

    End Sub

    ''' <summary>
    ''' Replaces the text of the piece being edited; an empty box is rejected. If the stored text is
    ''' one character, only the first character of TextBox1 is kept, so typing "ABC" over "x" stores
    ''' "A". Longer or empty stored text is replaced by the whole entry.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If p_Drag = True Then Exit Sub
        If TextBox1.Text = "" Then
            MessageBox.Show("変更する文字を入れてください")
            Exit Sub
        End If

        If strMoji(0, moji_Hen_No).Length = 1 Then
            strMoji(0, moji_Hen_No) = TextBox1.Text.Chars(0)
        Else

            strMoji(0, moji_Hen_No) = TextBox1.Text
        End If

        s_Gazou()
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the edited piece and its set. intKeshi_moji is raised first and written into field
    ''' 6, so each deletion carries a higher number than the one before it.
    ''' </summary>
    Private Sub Button88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button88.Click
        strMoji(5, moji_Hen_No) = "1" '削除フラグを立てる
        intKeshi_moji += 1
        strMoji(6, moji_Hen_No) = intKeshi_moji '削除フラグを立てる

        ' The loop runs from the last piece down to 1 and marks "2" on every piece whose field 7
        ' equals the target's, the target included. So the target ends as "2" unless it is piece
        ' 0, which the loop never visits.
        For i As Integer = UBound(strMoji, 2) To 1 Step -1
            If strMoji(7, moji_Hen_No) = strMoji(7, i) Then
                strMoji(5, i) = "2" '同じセットの物も削除フラグを立てる
                strMoji(6, i) = intKeshi_moji '削除フラグを立てる
            End If
        Next
        Moji_hennshu_FL = False
        Panel6.Visible = False
        Panel6.Enabled = False
        moji_Hen_No = 0

        NumericUpDown16.Value = 0
        Label43.BackColor = Color.FromArgb(255, 255, 255, 255)
        NumericUpDown38.Value = 0
        Label133.BackColor = Color.FromArgb(255, 255, 255, 255)
        s_Gazou() 'Textloadでは反映されない
        If Panel17.Visible = True Then s_preview(CInt(Label85.Text), True)
        f3_datasaveFL = True '編集後dataをsave
    End Sub


    ''' <summary>
    ''' If the edited piece has a set number above 0, it joins the text of the live pieces in that
    ''' set in index order: set pieces "A", "B", "C" give "ABC". Otherwise it takes only the edited
    ''' piece's text. The result goes to the clipboard and RichTextBox1.
    ''' </summary>
    Private Sub Button87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button87.Click
        Dim ht As String = ""
        If CInt(strMoji(7, moji_Hen_No)) > 0 Then 'セット物の表示
            For i As Short = 0 To UBound(strMoji, 2)
                If strMoji(7, moji_Hen_No) = strMoji(7, i) And strMoji(5, i) = "0" Then 'セットナンバーで選択
                    ht = ht & strMoji(0, i)
                    ' The two combo boxes are overwritten on each match, so they end with the
                    ' values of the highest-indexed live piece in the set.
                    ComboBox2.Text = strMoji(3, i)
                    ComboBox3.Text = strMoji(4, i)
                End If
            Next
        Else '単体物の表示
            ht = strMoji(0, moji_Hen_No)
        End If

        Clipboard.SetText(ht)
        RichTextBox1.Text = ht
        MessageBox.Show("文章欄およびクリップボードにセットデータをコピーして、フォント名も変更しました")

    End Sub

    ''' <summary>
    ''' Writes the value into field 4 of the edited piece. With CheckBox37 checked, it also writes
    ''' every piece in the set, deleted ones included, because field 5 is not tested. The flag test
    ''' means setting the spinner while no edit is open changes no piece.
    ''' </summary>
    Private Sub NumericUpDown17_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown17.ValueChanged
        If p_Drag = True Then Exit Sub '編集中は無効
        If Moji_hennshu_FL = False Then Exit Sub '編集中は無効
        strMoji(4, moji_Hen_No) = NumericUpDown17.Value
        If CheckBox37.Checked = True Then
            For i As Integer = 0 To UBound(strMoji, 2)
                ' CDbl requires field 7 to hold numeric text and compares it with moji_Hen_setNO
                ' as a number.
                If CDbl(strMoji(7, i)) = moji_Hen_setNO Then
                    strMoji(4, i) = NumericUpDown17.Value
                End If
            Next
        End If
        s_Gazou()
    End Sub
    ''' <summary>
    ''' Field 13 stores the negated spinner value: 15 is written as -15, for the edited piece and,
    ''' with CheckBox37, for every piece in the set.
    ''' </summary>
    Private Sub NumericUpDown19_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown19.ValueChanged
        If p_Drag = True Then Exit Sub '編集中は無効
        If Moji_hennshu_FL = False Then Exit Sub '編集中は無効

        strMoji(13, moji_Hen_No) = -NumericUpDown19.Value

        If CheckBox37.Checked = True Then
            For i As Integer = 0 To UBound(strMoji, 2)
                If CDbl(strMoji(7, i)) = moji_Hen_setNO Then
                    strMoji(13, i) = -NumericUpDown19.Value
                End If
            Next
        End If
        s_Gazou()
    End Sub


    ''' <summary>
    ''' Moves up by the NumericUpDown18 step, with Label47 holding y. With CheckBox31 checked, every
    ''' live piece in the set moves and moji_Henido_y keeps the running offset. Otherwise only the
    ''' edited piece takes the label's value: y 40 with step 5 becomes 35.
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        If p_Drag = True Then Exit Sub '編集中は無効
        Label47.Text = CInt(Label47.Text) - NumericUpDown18.Value
        ' The label is lowered before this test; a step past zero puts it back and no piece
        ' moves. With a label of 3 and a step of 5, it stays 3.
        If Val(Label47.Text) < 0 Then Label47.Text = CInt(Label47.Text) + NumericUpDown18.Value : Exit Sub
        If CheckBox31.Checked = True Then
            For i As Integer = 0 To UBound(strMoji, 2)
                If CDbl(strMoji(7, i)) = moji_Hen_setNO And strMoji(5, i) = "0" Then '削除フラグが立っていない
                    strMoji(2, i) = CInt(strMoji(2, i)) - NumericUpDown18.Value
                End If
            Next
            ' moji_Henido_y sums the set moves: two up-clicks of 5 lower it by 10.
            moji_Henido_y = moji_Henido_y - NumericUpDown18.Value
        Else
            strMoji(2, moji_Hen_No) = CInt(Label47.Text)
        End If

        s_Gazou()

    End Sub

    ''' <summary>
    ''' Moves down. There is no bound check here, so y can grow without limit, unlike the up move.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        If p_Drag = True Then Exit Sub '編集中は無効
        Label47.Text = CInt(Label47.Text) + NumericUpDown18.Value
        If CheckBox31.Checked = True Then
            For i As Integer = 0 To UBound(strMoji, 2)
                If CDbl(strMoji(7, i)) = moji_Hen_setNO And strMoji(5, i) = "0" Then '削除フラグが立っていない
                    strMoji(2, i) = CInt(strMoji(2, i)) + NumericUpDown18.Value
                End If
            Next
            moji_Henido_y = moji_Henido_y + NumericUpDown18.Value
        Else
            strMoji(2, moji_Hen_No) = CInt(Label47.Text)
        End If

        s_Gazou()

    End Sub

    ''' <summary>
    ''' Moves left the same way as the up move, using Label46, field 1 and moji_Henido_x. A step
    ''' that would take x below 0 puts the label back and moves nothing.
    ''' </summary>
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        '左へ
        If p_Drag = True Then Exit Sub '編集中は無効
        Label46.Text = CInt(Label46.Text) - NumericUpDown18.Value
        If Val(Label46.Text) < 0 Then Label46.Text = CInt(Label46.Text) + NumericUpDown18.Value : Exit Sub
        If CheckBox31.Checked = True Then
            For i As Integer = 0 To UBound(strMoji, 2)
                If CDbl(strMoji(7, i)) = moji_Hen_setNO And strMoji(5, i) = "0" Then '削除フラグが立っていない
                    strMoji(1, i) = CInt(strMoji(1, i)) - NumericUpDown18.Value
                End If
            Next
            moji_Henido_x = moji_Henido_x - NumericUpDown18.Value
        Else
            strMoji(1, moji_Hen_No) = CInt(Label46.Text)
        End If

        s_Gazou()

    End Sub

End Class
