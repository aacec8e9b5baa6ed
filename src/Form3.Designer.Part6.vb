Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        '
        'Button68
        '
        Me.Button68.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button68.ForeColor = System.Drawing.Color.Black
        Me.Button68.Location = New System.Drawing.Point(54, 38)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(51, 21)
        Me.Button68.TabIndex = 11
        Me.Button68.TabStop = False
        Me.Button68.Text = "後移動"
        Me.ToolTip1.SetToolTip(Me.Button68, "選択した画像を後方に移動します。他画像１枚分下に移動します")
        Me.Button68.UseVisualStyleBackColor = False
        '
        'Button67
        '
        Me.Button67.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Button67.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button67.ForeColor = System.Drawing.Color.Black
        Me.Button67.Location = New System.Drawing.Point(5, 38)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(51, 21)
        Me.Button67.TabIndex = 11
        Me.Button67.TabStop = False
        Me.Button67.Text = "前移動"
        Me.ToolTip1.SetToolTip(Me.Button67, "選択した画像を前方に移動します。他画像の１枚分を移動します")
        Me.Button67.UseVisualStyleBackColor = False
        '
        'Button87
        '
        Me.Button87.BackColor = System.Drawing.Color.PeachPuff
        Me.Button87.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button87.ForeColor = System.Drawing.Color.Black
        Me.Button87.Location = New System.Drawing.Point(11, 42)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(98, 24)
        Me.Button87.TabIndex = 15
        Me.Button87.Text = "文章 Set コピー"
        Me.ToolTip1.SetToolTip(Me.Button87, "セットの文字データとフォント名一括コピーし、文章入力欄にも貼付けします。")
        Me.Button87.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.PowderBlue
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button21.ForeColor = System.Drawing.Color.Black
        Me.Button21.Location = New System.Drawing.Point(149, 3)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(40, 20)
        Me.Button21.TabIndex = 4
        Me.Button21.TabStop = False
        Me.Button21.Text = "変更"
        Me.ToolTip1.SetToolTip(Me.Button21, "変更した文字をセットします。本ボタンを押さないと文字変更は適用されません")
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button82
        '
        Me.Button82.BackColor = System.Drawing.Color.Orange
        Me.Button82.Location = New System.Drawing.Point(5, 132)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(47, 46)
        Me.Button82.TabIndex = 4
        Me.Button82.Text = "ｶﾗｰ表を表示"
        Me.ToolTip1.SetToolTip(Me.Button82, "選択した色でカラーダイアログを表示します。RGB値を変更することができます")
        Me.Button82.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.ForeColor = System.Drawing.Color.Black
        Me.Button48.Location = New System.Drawing.Point(172, 51)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(25, 20)
        Me.Button48.TabIndex = 5
        Me.Button48.TabStop = False
        Me.Button48.Text = "→"
        Me.ToolTip1.SetToolTip(Me.Button48, "マウスのドラックでも移動できます")
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.ForeColor = System.Drawing.Color.Black
        Me.Button47.Location = New System.Drawing.Point(121, 50)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(25, 20)
        Me.Button47.TabIndex = 5
        Me.Button47.TabStop = False
        Me.Button47.Text = "←"
        Me.ToolTip1.SetToolTip(Me.Button47, "マウスのドラックでも移動できます")
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.ForeColor = System.Drawing.Color.Black
        Me.Button46.Location = New System.Drawing.Point(144, 72)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(25, 20)
        Me.Button46.TabIndex = 5
        Me.Button46.TabStop = False
        Me.Button46.Text = "↓"
        Me.ToolTip1.SetToolTip(Me.Button46, "マウスのドラックでも移動できます")
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.ForeColor = System.Drawing.Color.Black
        Me.Button45.Location = New System.Drawing.Point(143, 32)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(25, 20)
        Me.Button45.TabIndex = 5
        Me.Button45.TabStop = False
        Me.Button45.Text = "↑"
        Me.ToolTip1.SetToolTip(Me.Button45, "マウスのドラックでも移動できます")
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button89.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button89.ForeColor = System.Drawing.Color.Black
        Me.Button89.Location = New System.Drawing.Point(5, 63)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(100, 29)
        Me.Button89.TabIndex = 16
        Me.Button89.Text = "重なり選択切替"
        Me.ToolTip1.SetToolTip(Me.Button89, "選択した下側の画像に選択を切替します")
        Me.Button89.UseVisualStyleBackColor = False
        '
        'Button90
        '
        Me.Button90.Location = New System.Drawing.Point(411, 38)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(66, 25)
        Me.Button90.TabIndex = 39
        Me.Button90.Text = "写真reset"
        Me.ToolTip1.SetToolTip(Me.Button90, "現在選択中の写真フォルダをリセットし、別のフォルダが選択できるようになります")
        Me.Button90.UseVisualStyleBackColor = True
        Me.Button90.Visible = False
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.Color.Purple
        Me.Button53.ForeColor = System.Drawing.Color.White
        Me.Button53.Location = New System.Drawing.Point(63, 13)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(55, 21)
        Me.Button53.TabIndex = 6
        Me.Button53.TabStop = False
        Me.Button53.Text = "選択 閉"
        Me.ToolTip1.SetToolTip(Me.Button53, "カーソル表示が選択枠以外の位置クリックでも閉じます")
        Me.Button53.UseVisualStyleBackColor = False
        '
        'Button50
        '
        Me.Button50.BackColor = System.Drawing.Color.Purple
        Me.Button50.ForeColor = System.Drawing.Color.White
        Me.Button50.Location = New System.Drawing.Point(176, 1)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(64, 21)
        Me.Button50.TabIndex = 6
        Me.Button50.Text = "選択 閉"
        Me.ToolTip1.SetToolTip(Me.Button50, "カーソル表示が選択枠以外の位置クリックでも閉じます")
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Button78
        '
        Me.Button78.BackColor = System.Drawing.Color.Orange
        Me.Button78.ForeColor = System.Drawing.Color.Black
        Me.Button78.Location = New System.Drawing.Point(1, 14)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(55, 21)
        Me.Button78.TabIndex = 20
        Me.Button78.Text = "編集 閉"
        Me.ToolTip1.SetToolTip(Me.Button78, "Icon編集を終了")
        Me.Button78.UseVisualStyleBackColor = False
        '
        'Button80
        '
        Me.Button80.BackColor = System.Drawing.Color.Honeydew
        Me.Button80.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button80.ForeColor = System.Drawing.Color.Black
        Me.Button80.Location = New System.Drawing.Point(55, 110)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(51, 21)
        Me.Button80.TabIndex = 15
        Me.Button80.Text = "面切替"
        Me.ToolTip1.SetToolTip(Me.Button80, "「文字上」で文字より前方に表示します")
        Me.Button80.UseVisualStyleBackColor = False
        '
        'Button95
        '
        Me.Button95.BackColor = System.Drawing.Color.Orange
        Me.Button95.ForeColor = System.Drawing.Color.Black
        Me.Button95.Location = New System.Drawing.Point(2, 1)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(55, 21)
        Me.Button95.TabIndex = 20
        Me.Button95.Text = "編集 閉"
        Me.ToolTip1.SetToolTip(Me.Button95, "文字編集を終了")
        Me.Button95.UseVisualStyleBackColor = False
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown16.Location = New System.Drawing.Point(99, 65)
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(38, 19)
        Me.NumericUpDown16.TabIndex = 3
        Me.NumericUpDown16.TabStop = False
        Me.NumericUpDown16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown16, "7番以降は、a~l に変換")
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.PaleGreen
        Me.Button7.BackgroundImage = CType(resources.GetObject("Button7.BackgroundImage"), System.Drawing.Image)
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Location = New System.Drawing.Point(6, 13)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(45, 33)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "復活"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button7, "消しゴムで消したIconを元に戻します")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.PaleGreen
        Me.Button11.BackgroundImage = CType(resources.GetObject("Button11.BackgroundImage"), System.Drawing.Image)
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button11.Location = New System.Drawing.Point(4, 13)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(40, 33)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "復活"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button11, "消しゴムで消した文字を元に戻します")
        Me.Button11.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox15.BackColor = System.Drawing.Color.LightGray
        Me.CheckBox15.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(127, 35)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(65, 20)
        Me.CheckBox15.TabIndex = 32
        Me.CheckBox15.Text = "十字線ON"
        Me.CheckBox15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox16.BackColor = System.Drawing.Color.LightGray
        Me.CheckBox16.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(64, 35)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(65, 20)
        Me.CheckBox16.TabIndex = 33
        Me.CheckBox16.Text = "マス目ON"
        Me.CheckBox16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox26.BackColor = System.Drawing.Color.LightGray
        Me.CheckBox26.Checked = True
        Me.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox26.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(2, 35)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(65, 20)
        Me.CheckBox26.TabIndex = 33
        Me.CheckBox26.Text = "黄金比ON"
        Me.CheckBox26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Black
        Me.GroupBox3.Controls.Add(Me.CheckBox9)
        Me.GroupBox3.Controls.Add(Me.Button19)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.CheckBox27)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(222, 64)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(153, 83)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "文字の削除"
        Me.GroupBox3.Visible = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox9.BackColor = System.Drawing.Color.CadetBlue
        Me.CheckBox9.BackgroundImage = CType(resources.GetObject("CheckBox9.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CheckBox9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox9.Location = New System.Drawing.Point(4, 46)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(81, 33)
        Me.CheckBox9.TabIndex = 10
        Me.CheckBox9.Text = "消ゴム"
        Me.CheckBox9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.DarkBlue
        Me.GroupBox18.Controls.Add(Me.Button8)
        Me.GroupBox18.Controls.Add(Me.Button37)
        Me.GroupBox18.Controls.Add(Me.CheckBox4)
        Me.GroupBox18.Controls.Add(Me.Button7)
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox18.Location = New System.Drawing.Point(223, 62)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(153, 83)
        Me.GroupBox18.TabIndex = 33
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Iconの削除"
        '
        'CheckBox4
        '
        Me.CheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox4.BackColor = System.Drawing.Color.CadetBlue
        Me.CheckBox4.BackgroundImage = CType(resources.GetObject("CheckBox4.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CheckBox4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox4.Location = New System.Drawing.Point(4, 46)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(81, 33)
        Me.CheckBox4.TabIndex = 10
        Me.CheckBox4.Text = "消ゴム"
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Location = New System.Drawing.Point(197, 170)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1423, 635)
        Me.Panel1.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Button78)
        Me.Panel7.Controls.Add(Me.TabControl4)
        Me.Panel7.Controls.Add(Me.Button53)
        Me.Panel7.Location = New System.Drawing.Point(368, 294)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(126, 236)
        Me.Panel7.TabIndex = 2
        Me.Panel7.Visible = False
        '
        'TabControl4
        '
        Me.TabControl4.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl4.Controls.Add(Me.TabPage14)
        Me.TabControl4.Controls.Add(Me.TabPage15)
        Me.TabControl4.Location = New System.Drawing.Point(2, 33)
        Me.TabControl4.Multiline = True
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(120, 196)
        Me.TabControl4.TabIndex = 18
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.Black
        Me.TabPage14.Controls.Add(Me.Button89)
        Me.TabPage14.Controls.Add(Me.Label79)
        Me.TabPage14.Controls.Add(Me.Button86)
        Me.TabPage14.Controls.Add(Me.Button80)
        Me.TabPage14.Controls.Add(Me.Label78)
        Me.TabPage14.Controls.Add(Me.Button67)
        Me.TabPage14.Controls.Add(Me.Label93)
        Me.TabPage14.Controls.Add(Me.Label95)
        Me.TabPage14.Controls.Add(Me.Label94)
        Me.TabPage14.Controls.Add(Me.Label90)
        Me.TabPage14.Controls.Add(Me.Button68)
        Me.TabPage14.Location = New System.Drawing.Point(4, 4)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(112, 170)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "　表示"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(6, 25)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(65, 12)
        Me.Label79.TabIndex = 10
        Me.Label79.Text = "表示順変更"
        '
        'Button86
        '
        Me.Button86.BackColor = System.Drawing.Color.LavenderBlush
        Me.Button86.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button86.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button86.ForeColor = System.Drawing.Color.Black
        Me.Button86.Image = CType(resources.GetObject("Button86.Image"), System.Drawing.Image)
        Me.Button86.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button86.Location = New System.Drawing.Point(8, 139)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(95, 24)
        Me.Button86.TabIndex = 16
        Me.Button86.Text = "画像の削除"
        Me.Button86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button86.UseVisualStyleBackColor = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(86, 22)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(17, 12)
        Me.Label78.TabIndex = 10
        Me.Label78.Text = "10"
        '
        'Label93
        '
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(6, 96)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(84, 15)
        Me.Label93.TabIndex = 8
        Me.Label93.Text = "文字面との位置"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.SystemColors.Info
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(6, 112)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(50, 18)
        Me.Label95.TabIndex = 14
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.SystemColors.Info
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(110, 96)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(44, 18)
        Me.Label94.TabIndex = 14
        Me.Label94.Text = "文字下"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label94.Visible = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Location = New System.Drawing.Point(8, 7)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(29, 12)
        Me.Label90.TabIndex = 12
        Me.Label90.Text = "？？"
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.DimGray
        Me.TabPage15.Controls.Add(Me.NumericUpDown37)
        Me.TabPage15.Controls.Add(Me.NumericUpDown36)
        Me.TabPage15.Controls.Add(Me.NumericUpDown35)
        Me.TabPage15.Controls.Add(Me.Label119)
        Me.TabPage15.Controls.Add(Me.Label91)
        Me.TabPage15.Controls.Add(Me.Label30)
        Me.TabPage15.Controls.Add(Me.Label24)
        Me.TabPage15.Controls.Add(Me.Button56)
        Me.TabPage15.Controls.Add(Me.NumericUpDown10)
        Me.TabPage15.Controls.Add(Me.Button58)
        Me.TabPage15.Controls.Add(Me.Button55)
        Me.TabPage15.Controls.Add(Me.Button57)
        Me.TabPage15.Controls.Add(Me.Button54)
        Me.TabPage15.Controls.Add(Me.Label55)
        Me.TabPage15.Controls.Add(Me.Label92)
        Me.TabPage15.Controls.Add(Me.Label35)
        Me.TabPage15.Controls.Add(Me.Label56)
        Me.TabPage15.Controls.Add(Me.Label57)
        Me.TabPage15.Location = New System.Drawing.Point(4, 4)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(112, 170)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.Text = "移動/ｻｲｽﾞ"
        '
        'NumericUpDown37
        '
        Me.NumericUpDown37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown37.Location = New System.Drawing.Point(43, 123)
        Me.NumericUpDown37.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.NumericUpDown37.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.NumericUpDown37.Name = "NumericUpDown37"
        Me.NumericUpDown37.Size = New System.Drawing.Size(54, 19)
        Me.NumericUpDown37.TabIndex = 20
        Me.NumericUpDown37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown36
        '
        Me.NumericUpDown36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown36.Location = New System.Drawing.Point(28, 83)
        Me.NumericUpDown36.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NumericUpDown36.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown36.Name = "NumericUpDown36"
        Me.NumericUpDown36.Size = New System.Drawing.Size(69, 19)
        Me.NumericUpDown36.TabIndex = 20
        Me.NumericUpDown36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown36.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown35.Location = New System.Drawing.Point(28, 62)
        Me.NumericUpDown35.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NumericUpDown35.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Size = New System.Drawing.Size(69, 19)
        Me.NumericUpDown35.TabIndex = 20
        Me.NumericUpDown35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown35.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label119.Location = New System.Drawing.Point(60, 45)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(12, 12)
        Me.Label119.TabIndex = 19
        Me.Label119.Text = "Y"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label91.Location = New System.Drawing.Point(60, 7)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(12, 12)
        Me.Label91.TabIndex = 19
        Me.Label91.Text = "X"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(71, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "1000"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(70, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "1000"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button56
        '
        Me.Button56.ForeColor = System.Drawing.Color.Black
        Me.Button56.Location = New System.Drawing.Point(29, 39)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(25, 20)
        Me.Button56.TabIndex = 5
        Me.Button56.TabStop = False
        Me.Button56.Text = "↓"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown10.Location = New System.Drawing.Point(27, 21)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(32, 19)
        Me.NumericUpDown10.TabIndex = 7
        Me.NumericUpDown10.TabStop = False
        Me.NumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown10.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Button58
        '
        Me.Button58.ForeColor = System.Drawing.Color.Black
        Me.Button58.Location = New System.Drawing.Point(59, 21)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(25, 20)
        Me.Button58.TabIndex = 5
        Me.Button58.TabStop = False
        Me.Button58.Text = "→"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.ForeColor = System.Drawing.Color.Black
        Me.Button55.Location = New System.Drawing.Point(29, 1)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(25, 20)
        Me.Button55.TabIndex = 5
        Me.Button55.TabStop = False
        Me.Button55.Text = "↑"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.ForeColor = System.Drawing.Color.Black
        Me.Button57.Location = New System.Drawing.Point(2, 20)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(25, 20)
        Me.Button57.TabIndex = 5
        Me.Button57.TabStop = False
        Me.Button57.Text = "←"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.ForeColor = System.Drawing.Color.Black
        Me.Button54.Location = New System.Drawing.Point(19, 146)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(71, 22)
        Me.Button54.TabIndex = 6
        Me.Button54.TabStop = False
        Me.Button54.Text = "元に戻す"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(6, 69)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 12)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "幅"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ForeColor = System.Drawing.Color.White
        Me.Label92.Location = New System.Drawing.Point(62, 107)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(41, 12)
        Me.Label92.TabIndex = 8
        Me.Label92.Text = "(初期 )"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(2, 124)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "角度"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(2, 91)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 12)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "高さ"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Info
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(28, 104)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(33, 19)
        Me.Label57.TabIndex = 8
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.TrackBar3)
        Me.Panel8.Controls.Add(Me.Label154)
        Me.Panel8.Controls.Add(Me.PictureBox6)
        Me.Panel8.Controls.Add(Me.Label160)
        Me.Panel8.Controls.Add(Me.Label110)
        Me.Panel8.Controls.Add(Me.Label155)
        Me.Panel8.Controls.Add(Me.Label161)
        Me.Panel8.Controls.Add(Me.Label102)
        Me.Panel8.Controls.Add(Me.Label80)
        Me.Panel8.Controls.Add(Me.Label109)
        Me.Panel8.Controls.Add(Me.Label107)
        Me.Panel8.Controls.Add(Me.Button82)
        Me.Panel8.Controls.Add(Me.GroupBox30)
        Me.Panel8.Controls.Add(Me.Button83)
        Me.Panel8.Controls.Add(Me.Button16)
        Me.Panel8.Controls.Add(Me.Button85)
        Me.Panel8.Controls.Add(Me.Button84)
        Me.Panel8.Controls.Add(Me.Button94)
        Me.Panel8.Controls.Add(Me.Button93)
        Me.Panel8.Controls.Add(Me.Button92)
        Me.Panel8.Controls.Add(Me.Button91)
        Me.Panel8.Controls.Add(Me.Button79)
        Me.Panel8.Controls.Add(Me.Button81)
        Me.Panel8.Controls.Add(Me.Label101)
        Me.Panel8.Controls.Add(Me.Label99)
        Me.Panel8.Location = New System.Drawing.Point(5, 233)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(295, 345)
        Me.Panel8.TabIndex = 3
        Me.Panel8.Visible = False
        '
        'TrackBar3
        '
        Me.TrackBar3.AutoSize = False
        Me.TrackBar3.BackColor = System.Drawing.Color.LightYellow
        Me.TrackBar3.Location = New System.Drawing.Point(155, 71)
        Me.TrackBar3.Maximum = 30
        Me.TrackBar3.Minimum = -30
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(129, 24)
        Me.TrackBar3.TabIndex = 9
        Me.TrackBar3.TickFrequency = 5
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.Color.White
        Me.Label154.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label154.Location = New System.Drawing.Point(85, 70)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(64, 25)
        Me.Label154.TabIndex = 8
        Me.Label154.Text = "編集色"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.Location = New System.Drawing.Point(10, 24)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(274, 40)
        Me.PictureBox6.TabIndex = 7
        Me.PictureBox6.TabStop = False
        '
        'Label160
        '
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label160.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label160.Location = New System.Drawing.Point(21, 308)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(58, 24)
        Me.Label160.TabIndex = 6
        Me.Label160.Text = "グラディ色"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label110.Location = New System.Drawing.Point(47, 277)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(32, 24)
        Me.Label110.TabIndex = 6
        Me.Label110.Text = "影色"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Transparent
        Me.Label155.ForeColor = System.Drawing.Color.White
        Me.Label155.Location = New System.Drawing.Point(204, 97)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(32, 22)
        Me.Label155.TabIndex = 0
        Me.Label155.Text = "0"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.Transparent
        Me.Label161.ForeColor = System.Drawing.Color.White
        Me.Label161.Location = New System.Drawing.Point(150, 99)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(40, 18)
        Me.Label161.TabIndex = 0
        Me.Label161.Text = "←暗く"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.ForeColor = System.Drawing.Color.White
        Me.Label102.Location = New System.Drawing.Point(237, 100)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(47, 18)
        Me.Label102.TabIndex = 0
        Me.Label102.Text = "明るく→"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.White
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label80.Location = New System.Drawing.Point(10, 70)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(73, 25)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "スポイト色"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label109
        '
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label109.Location = New System.Drawing.Point(47, 246)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(32, 24)
        Me.Label109.TabIndex = 6
        Me.Label109.Text = "縁色"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label107.Location = New System.Drawing.Point(56, 195)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(166, 12)
        Me.Label107.TabIndex = 5
        Me.Label107.Text = "文字色へセット(番号ボタンを押す)"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.RadioButton68)
        Me.GroupBox30.Controls.Add(Me.RadioButton67)
        Me.GroupBox30.Controls.Add(Me.RadioButton66)
        Me.GroupBox30.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox30.Location = New System.Drawing.Point(56, 126)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(228, 53)
        Me.GroupBox30.TabIndex = 2
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "色選択(下記セット適用）"
        '
        'RadioButton68
        '
        Me.RadioButton68.BackColor = System.Drawing.Color.White
        Me.RadioButton68.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton68.ForeColor = System.Drawing.Color.Black
        Me.RadioButton68.Location = New System.Drawing.Point(161, 20)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.Size = New System.Drawing.Size(61, 25)
        Me.RadioButton68.TabIndex = 0
        Me.RadioButton68.Text = "反対色"
        Me.RadioButton68.UseVisualStyleBackColor = False
        '
        'RadioButton67
        '
        Me.RadioButton67.BackColor = System.Drawing.Color.White
        Me.RadioButton67.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton67.ForeColor = System.Drawing.Color.Black
        Me.RadioButton67.Location = New System.Drawing.Point(91, 20)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Size = New System.Drawing.Size(63, 25)
        Me.RadioButton67.TabIndex = 0
        Me.RadioButton67.Text = "補色"
        Me.RadioButton67.UseVisualStyleBackColor = False
        '
        'RadioButton66
        '
        Me.RadioButton66.BackColor = System.Drawing.Color.White
        Me.RadioButton66.Checked = True
        Me.RadioButton66.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton66.ForeColor = System.Drawing.Color.Black
        Me.RadioButton66.Location = New System.Drawing.Point(13, 20)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(70, 25)
        Me.RadioButton66.TabIndex = 0
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.Text = "スポイト色"
        Me.RadioButton66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton66.UseVisualStyleBackColor = False
        '
        'Button83
        '
        Me.Button83.BackColor = System.Drawing.Color.SlateBlue
        Me.Button83.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button83.Location = New System.Drawing.Point(214, 277)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(60, 54)
        Me.Button83.TabIndex = 1
        Me.Button83.Text = "閉じる"
        Me.Button83.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.PapayaWhip
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button16.Location = New System.Drawing.Point(88, 305)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(103, 28)
        Me.Button16.TabIndex = 1
        Me.Button16.Text = "グラディ色へセット"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button85
        '
        Me.Button85.BackColor = System.Drawing.Color.PapayaWhip
        Me.Button85.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button85.Location = New System.Drawing.Point(88, 275)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(103, 28)
        Me.Button85.TabIndex = 1
        Me.Button85.Text = "影色へセット"
        Me.Button85.UseVisualStyleBackColor = False
        '
        'Button84
        '
        Me.Button84.BackColor = System.Drawing.Color.Cornsilk
        Me.Button84.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button84.Location = New System.Drawing.Point(88, 244)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(103, 28)
        Me.Button84.TabIndex = 1
        Me.Button84.Text = "縁色へセット"
        Me.Button84.UseVisualStyleBackColor = False
        '
        'Button94
        '
        Me.Button94.BackColor = System.Drawing.Color.Ivory
        Me.Button94.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button94.Location = New System.Drawing.Point(246, 211)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(29, 28)
        Me.Button94.TabIndex = 1
        Me.Button94.Text = "6"
        Me.Button94.UseVisualStyleBackColor = False
        '
        'Button93
        '
        Me.Button93.BackColor = System.Drawing.Color.Ivory
        Me.Button93.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button93.Location = New System.Drawing.Point(208, 210)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(29, 28)
        Me.Button93.TabIndex = 1
        Me.Button93.Text = "5"
        Me.Button93.UseVisualStyleBackColor = False
        '
        'Button92
        '
        Me.Button92.BackColor = System.Drawing.Color.Ivory
        Me.Button92.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button92.Location = New System.Drawing.Point(170, 210)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(29, 28)
        Me.Button92.TabIndex = 1
        Me.Button92.Text = "4"
        Me.Button92.UseVisualStyleBackColor = False
        '
        'Button91
        '
        Me.Button91.BackColor = System.Drawing.Color.Ivory
        Me.Button91.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button91.Location = New System.Drawing.Point(132, 210)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(29, 28)
        Me.Button91.TabIndex = 1
        Me.Button91.Text = "3"
        Me.Button91.UseVisualStyleBackColor = False
        '
        'Button79
        '
        Me.Button79.BackColor = System.Drawing.Color.Ivory
        Me.Button79.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button79.Location = New System.Drawing.Point(94, 210)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(29, 28)
        Me.Button79.TabIndex = 1
        Me.Button79.Text = "2"
        Me.Button79.UseVisualStyleBackColor = False
        '
        'Button81
        '
        Me.Button81.BackColor = System.Drawing.Color.Ivory
        Me.Button81.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button81.Location = New System.Drawing.Point(56, 210)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(29, 28)
        Me.Button81.TabIndex = 1
        Me.Button81.Text = "1"
        Me.Button81.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label101.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(161, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(114, 21)
        Me.Label101.TabIndex = 0
        Me.Label101.Text = "抽出エリアをクリック"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label99.ForeColor = System.Drawing.Color.White
        Me.Label99.Location = New System.Drawing.Point(12, 99)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(115, 20)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "R：  G：  B："
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Button95)
        Me.Panel6.Controls.Add(Me.TabControl5)
        Me.Panel6.Controls.Add(Me.Button50)
        Me.Panel6.ForeColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(500, 294)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(257, 168)
        Me.Panel6.TabIndex = 1
        Me.Panel6.Visible = False
        '
        'TabControl5
        '
        Me.TabControl5.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl5.Controls.Add(Me.TabPage16)
        Me.TabControl5.Controls.Add(Me.TabPage17)
        Me.TabControl5.Location = New System.Drawing.Point(2, 21)
        Me.TabControl5.Multiline = True
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(250, 140)
        Me.TabControl5.TabIndex = 17
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.Black
        Me.TabPage16.Controls.Add(Me.Button60)
        Me.TabPage16.Controls.Add(Me.Label113)
        Me.TabPage16.Controls.Add(Me.Label40)
        Me.TabPage16.Controls.Add(Me.TextBox1)
        Me.TabPage16.Controls.Add(Me.Label114)
        Me.TabPage16.Controls.Add(Me.Button88)
        Me.TabPage16.Controls.Add(Me.Button21)
        Me.TabPage16.Controls.Add(Me.Label59)
        Me.TabPage16.Controls.Add(Me.Button87)
        Me.TabPage16.Controls.Add(Me.CheckBox31)
        Me.TabPage16.Controls.Add(Me.NumericUpDown18)
        Me.TabPage16.Controls.Add(Me.Label100)
        Me.TabPage16.Controls.Add(Me.Label58)
        Me.TabPage16.Controls.Add(Me.Button48)
        Me.TabPage16.Controls.Add(Me.Button45)
        Me.TabPage16.Controls.Add(Me.Button47)
        Me.TabPage16.Controls.Add(Me.Label47)
        Me.TabPage16.Controls.Add(Me.Label46)
        Me.TabPage16.Controls.Add(Me.Button46)
        Me.TabPage16.Location = New System.Drawing.Point(22, 4)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(224, 132)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Text = "基本部"
        '
        'Button60
        '
        Me.Button60.ForeColor = System.Drawing.Color.Black
    End Sub
End Class
