Partial Class Form3
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(129, 95)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(71, 23)
        Me.Button60.TabIndex = 22
        Me.Button60.Text = "元に戻す"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(5, 27)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(31, 12)
        Me.Label113.TabIndex = 17
        Me.Label113.Text = "ﾌｫﾝﾄ"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Info
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(6, 124)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(38, 19)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Label40"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label40.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox1.Location = New System.Drawing.Point(36, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(110, 19)
        Me.TextBox1.TabIndex = 1
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(5, 8)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 12)
        Me.Label114.TabIndex = 17
        Me.Label114.Text = "文章"
        '
        'Button88
        '
        Me.Button88.BackColor = System.Drawing.Color.LavenderBlush
        Me.Button88.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button88.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button88.ForeColor = System.Drawing.Color.Black
        Me.Button88.Image = CType(resources.GetObject("Button88.Image"), System.Drawing.Image)
        Me.Button88.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button88.Location = New System.Drawing.Point(11, 94)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(98, 24)
        Me.Button88.TabIndex = 16
        Me.Button88.Text = "文章Set削除"
        Me.Button88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button88.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label59.Location = New System.Drawing.Point(171, 75)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(12, 12)
        Me.Label59.TabIndex = 21
        Me.Label59.Text = "Y"
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(38, 28)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(99, 15)
        Me.Label100.TabIndex = 14
        Me.Label100.Text = "？？"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label58.Location = New System.Drawing.Point(172, 36)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(12, 12)
        Me.Label58.TabIndex = 20
        Me.Label58.Text = "X"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label47.Location = New System.Drawing.Point(181, 71)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(33, 20)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "1000"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label46.Location = New System.Drawing.Point(183, 32)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 20)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "1000"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.DimGray
        Me.TabPage17.Controls.Add(Me.Button62)
        Me.TabPage17.Controls.Add(Me.Button61)
        Me.TabPage17.Controls.Add(Me.Label112)
        Me.TabPage17.Controls.Add(Me.Label60)
        Me.TabPage17.Controls.Add(Me.Label49)
        Me.TabPage17.Controls.Add(Me.CheckBox37)
        Me.TabPage17.Controls.Add(Me.Button49)
        Me.TabPage17.Controls.Add(Me.Label159)
        Me.TabPage17.Controls.Add(Me.Label134)
        Me.TabPage17.Controls.Add(Me.Label158)
        Me.TabPage17.Controls.Add(Me.Label133)
        Me.TabPage17.Controls.Add(Me.Label41)
        Me.TabPage17.Controls.Add(Me.Label43)
        Me.TabPage17.Controls.Add(Me.Label42)
        Me.TabPage17.Controls.Add(Me.NumericUpDown19)
        Me.TabPage17.Controls.Add(Me.Label44)
        Me.TabPage17.Controls.Add(Me.Label157)
        Me.TabPage17.Controls.Add(Me.NumericUpDown17)
        Me.TabPage17.Controls.Add(Me.Label83)
        Me.TabPage17.Controls.Add(Me.Label20)
        Me.TabPage17.Controls.Add(Me.Label67)
        Me.TabPage17.Controls.Add(Me.Label48)
        Me.TabPage17.Controls.Add(Me.NumericUpDown3)
        Me.TabPage17.Controls.Add(Me.Label118)
        Me.TabPage17.Controls.Add(Me.NumericUpDown38)
        Me.TabPage17.Controls.Add(Me.Label156)
        Me.TabPage17.Controls.Add(Me.NumericUpDown16)
        Me.TabPage17.Controls.Add(Me.Label45)
        Me.TabPage17.Location = New System.Drawing.Point(22, 4)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(224, 132)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.Text = "色/ｻｲｽ他"
        '
        'Button62
        '
        Me.Button62.BackColor = System.Drawing.Color.Violet
        Me.Button62.Location = New System.Drawing.Point(165, 43)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(41, 20)
        Me.Button62.TabIndex = 19
        Me.Button62.Text = "-0.2"
        Me.Button62.UseVisualStyleBackColor = False
        '
        'Button61
        '
        Me.Button61.BackColor = System.Drawing.Color.DarkCyan
        Me.Button61.Location = New System.Drawing.Point(125, 43)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(41, 20)
        Me.Button61.TabIndex = 19
        Me.Button61.Text = "+0.2"
        Me.Button61.UseVisualStyleBackColor = False
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.White
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Location = New System.Drawing.Point(92, 45)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(39, 17)
        Me.Label112.TabIndex = 18
        Me.Label112.Text = "0"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Info
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(47, 45)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(39, 17)
        Me.Label60.TabIndex = 18
        Me.Label60.Text = "1.0"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Info
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(47, 23)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 18)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "0"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button49
        '
        Me.Button49.ForeColor = System.Drawing.Color.Black
        Me.Button49.Location = New System.Drawing.Point(152, 83)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(59, 23)
        Me.Button49.TabIndex = 6
        Me.Button49.Text = "元に戻す"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.SystemColors.Info
        Me.Label159.ForeColor = System.Drawing.Color.Black
        Me.Label159.Location = New System.Drawing.Point(47, 107)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(18, 18)
        Me.Label159.TabIndex = 0
        Me.Label159.Text = "色"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.SystemColors.Info
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(47, 86)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(18, 18)
        Me.Label134.TabIndex = 0
        Me.Label134.Text = "色"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.SystemColors.Window
        Me.Label158.ForeColor = System.Drawing.Color.Black
        Me.Label158.Location = New System.Drawing.Point(75, 107)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(18, 18)
        Me.Label158.TabIndex = 0
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.SystemColors.Window
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(75, 86)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(18, 18)
        Me.Label133.TabIndex = 0
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Info
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(47, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(18, 18)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "色"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Window
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(75, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 18)
        Me.Label43.TabIndex = 0
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Info
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(47, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 18)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "200"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown19.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown19.Location = New System.Drawing.Point(91, 22)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {720, 0, 0, 0})
        Me.NumericUpDown19.Minimum = New Decimal(New Integer() {720, 0, 0, -2147483648})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(46, 19)
        Me.NumericUpDown19.TabIndex = 3
        Me.NumericUpDown19.TabStop = False
        Me.NumericUpDown19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label44.Location = New System.Drawing.Point(10, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 25)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "ﾌｫﾝﾄ"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label157.Location = New System.Drawing.Point(11, 106)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(33, 20)
        Me.Label157.TabIndex = 0
        Me.Label157.Text = "影色"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown17.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown17.Location = New System.Drawing.Point(91, 3)
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown17.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(46, 19)
        Me.NumericUpDown17.TabIndex = 3
        Me.NumericUpDown17.TabStop = False
        Me.NumericUpDown17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown17.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label83.Location = New System.Drawing.Point(11, 85)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(33, 20)
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "縁色"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label20.Location = New System.Drawing.Point(6, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "高さ比"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label67.Location = New System.Drawing.Point(6, 70)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(41, 12)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "文字色"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label48.Location = New System.Drawing.Point(8, 21)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(36, 25)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "角度"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(98, 107)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(39, 19)
        Me.NumericUpDown3.TabIndex = 3
        Me.NumericUpDown3.TabStop = False
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label118.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label118.Location = New System.Drawing.Point(59, 63)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(19, 25)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "➡"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown38
        '
        Me.NumericUpDown38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown38.Location = New System.Drawing.Point(98, 86)
        Me.NumericUpDown38.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.NumericUpDown38.Name = "NumericUpDown38"
        Me.NumericUpDown38.Size = New System.Drawing.Size(39, 19)
        Me.NumericUpDown38.TabIndex = 3
        Me.NumericUpDown38.TabStop = False
        Me.NumericUpDown38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label156.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label156.Location = New System.Drawing.Point(58, 103)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(19, 25)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "➡"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label45.Location = New System.Drawing.Point(58, 82)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(19, 25)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "➡"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(258, 218)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Violet
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.Button15)
        Me.Panel10.Controls.Add(Me.Button13)
        Me.Panel10.Controls.Add(Me.Button10)
        Me.Panel10.Controls.Add(Me.Button4)
        Me.Panel10.Controls.Add(Me.Label98)
        Me.Panel10.Location = New System.Drawing.Point(408, 38)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(221, 125)
        Me.Panel10.TabIndex = 4
        Me.Panel10.Visible = False
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(129, 81)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(64, 24)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = "閉じる"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(103, 31)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(90, 36)
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "印刷"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(17, 31)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(72, 28)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "ページセット"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(17, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 28)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "プレビュー"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Blue
        Me.Label98.Location = New System.Drawing.Point(23, 5)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(57, 15)
        Me.Label98.TabIndex = 0
        Me.Label98.Text = "【印刷】"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.Label85)
        Me.Panel17.Controls.Add(Me.Button73)
        Me.Panel17.Controls.Add(Me.Button72)
        Me.Panel17.Controls.Add(Me.PictureBox3)
        Me.Panel17.Location = New System.Drawing.Point(1074, 37)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(200, 70)
        Me.Panel17.TabIndex = 14
        Me.Panel17.Visible = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(174, 15)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(17, 12)
        Me.Label85.TabIndex = 16
        Me.Label85.Text = "50"
        '
        'Button73
        '
        Me.Button73.BackColor = System.Drawing.Color.SlateBlue
        Me.Button73.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button73.Location = New System.Drawing.Point(105, 7)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(60, 27)
        Me.Button73.TabIndex = 15
        Me.Button73.Text = "閉じる"
        Me.Button73.UseVisualStyleBackColor = False
        '
        'Button72
        '
        Me.Button72.BackColor = System.Drawing.Color.Plum
        Me.Button72.Location = New System.Drawing.Point(40, 8)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(61, 27)
        Me.Button72.TabIndex = 14
        Me.Button72.Text = "再表示"
        Me.Button72.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(7, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(157, 17)
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label53.Location = New System.Drawing.Point(231, 152)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 12)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = "●"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(615, 41)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(124, 20)
        Me.ProgressBar1.TabIndex = 37
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label63.Location = New System.Drawing.Point(746, 44)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(23, 12)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "0件"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.EnableMetric = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(1632, 802)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Button63)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Button90)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.CheckBox34)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.CheckBox26)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "omoshiro_moji"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
