Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Label142
        '
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(65, 36)
        Me.Label142.TabIndex = 13
        Me.Label142.Text = "【凹凸文字】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×枠付き" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×縦書き"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.CheckBox60)
        Me.GroupBox31.Controls.Add(Me.CheckBox59)
        Me.GroupBox31.Controls.Add(Me.Label108)
        Me.GroupBox31.Location = New System.Drawing.Point(113, 2)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(169, 56)
        Me.GroupBox31.TabIndex = 4
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "凸凹文字"
        Me.ToolTip1.SetToolTip(Me.GroupBox31, "枠付き文字には適用されません")
        '
        'CheckBox60
        '
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Location = New System.Drawing.Point(48, 36)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(113, 16)
        Me.CheckBox60.TabIndex = 14
        Me.CheckBox60.Text = "膨らみ方向の変更"
        Me.ToolTip1.SetToolTip(Me.CheckBox60, "「凸凹型並びに変更」にチェックを入れた状態にてしておき、チェックします")
        Me.CheckBox60.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Location = New System.Drawing.Point(11, 18)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(115, 16)
        Me.CheckBox59.TabIndex = 13
        Me.CheckBox59.Text = "凹凸型並びに変更"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(26, 38)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(21, 12)
        Me.Label108.TabIndex = 6
        Me.Label108.Text = " →"
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown32.Location = New System.Drawing.Point(58, 60)
        Me.NumericUpDown32.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown32.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Size = New System.Drawing.Size(39, 22)
        Me.NumericUpDown32.TabIndex = 12
        Me.NumericUpDown32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown32.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown11.Location = New System.Drawing.Point(58, 33)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(39, 22)
        Me.NumericUpDown11.TabIndex = 5
        Me.NumericUpDown11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown11, "文章の繰り返し回数を変更します。（0から5に変更可能）")
        Me.NumericUpDown11.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(18, 65)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(37, 12)
        Me.Label61.TabIndex = 6
        Me.Label61.Text = "波長さ"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(237, 67)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(93, 12)
        Me.Label111.TabIndex = 6
        Me.Label111.Text = "（ﾏｲﾅｽ値で凸型）"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(106, 67)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 12)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "波高さ/凹凸量"
        '
        'RadioButton22
        '
        Me.RadioButton22.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton22.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton22.Location = New System.Drawing.Point(7, 1)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(70, 27)
        Me.RadioButton22.TabIndex = 10
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = " 波/凸凹"
        Me.RadioButton22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton22.UseVisualStyleBackColor = False
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown9.Location = New System.Drawing.Point(187, 62)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown9.TabIndex = 11
        Me.NumericUpDown9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown9, "波の高さを変更します。（0から20に変更可能）")
        Me.NumericUpDown9.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 38)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 12)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "波繰返し"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage7.Controls.Add(Me.Label143)
        Me.TabPage7.Controls.Add(Me.NumericUpDown7)
        Me.TabPage7.Controls.Add(Me.GroupBox20)
        Me.TabPage7.Controls.Add(Me.Label62)
        Me.TabPage7.Controls.Add(Me.CheckBox24)
        Me.TabPage7.Controls.Add(Me.RadioButton15)
        Me.TabPage7.Controls.Add(Me.NumericUpDown24)
        Me.TabPage7.Controls.Add(Me.ComboBox9)
        Me.TabPage7.Controls.Add(Me.Label68)
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Location = New System.Drawing.Point(4, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(371, 88)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "5)傾斜"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.White
        Me.Label143.Location = New System.Drawing.Point(315, 6)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(50, 12)
        Me.Label143.TabIndex = 13
        Me.Label143.Text = "×枠付き"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown7.Location = New System.Drawing.Point(9, 62)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(52, 22)
        Me.NumericUpDown7.TabIndex = 5
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown7, "最小文字フォントを指定します。（30から200％に変更可能）")
        Me.NumericUpDown7.Value = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown7.Visible = False
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.SkyBlue
        Me.GroupBox20.Controls.Add(Me.CheckBox17)
        Me.GroupBox20.Controls.Add(Me.Label4)
        Me.GroupBox20.Location = New System.Drawing.Point(197, 21)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(140, 62)
        Me.GroupBox20.TabIndex = 12
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "文字高さ変化(幅一定）"
        '
        'CheckBox17
        '
        Me.CheckBox17.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox17.BackColor = System.Drawing.Color.LightGray
        Me.CheckBox17.Location = New System.Drawing.Point(20, 13)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(98, 30)
        Me.CheckBox17.TabIndex = 2
        Me.CheckBox17.Text = "OFF"
        Me.CheckBox17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "・縦書きはできない"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(62, 64)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 19)
        Me.Label62.TabIndex = 11
        Me.Label62.Text = "60"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label62.Visible = False
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(123, 64)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(66, 16)
        Me.CheckBox24.TabIndex = 7
        Me.CheckBox24.Text = "左上がり"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton15.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton15.Location = New System.Drawing.Point(6, 3)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(60, 30)
        Me.RadioButton15.TabIndex = 3
        Me.RadioButton15.Text = "大/小"
        Me.RadioButton15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton15.UseVisualStyleBackColor = False
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown24.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown24.Location = New System.Drawing.Point(146, 40)
        Me.NumericUpDown24.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown24.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(45, 19)
        Me.NumericUpDown24.TabIndex = 5
        Me.NumericUpDown24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"0.2", "0.4", "0.6", "0.8", "1.0", "1.5", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0"})
        Me.ComboBox9.Location = New System.Drawing.Point(146, 14)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(45, 20)
        Me.ComboBox9.TabIndex = 1
        Me.ComboBox9.Text = "2.0"
        Me.ToolTip1.SetToolTip(Me.ComboBox9, "文字高さを変化させる比率値")
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(92, 43)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(53, 12)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "回転角度"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(75, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(71, 12)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "拡大・縮小比"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Thistle
        Me.TabPage8.Controls.Add(Me.Label145)
        Me.TabPage8.Controls.Add(Me.NumericUpDown13)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.NumericUpDown6)
        Me.TabPage8.Controls.Add(Me.CheckBox23)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.RadioButton14)
        Me.TabPage8.Controls.Add(Me.RadioButton46)
        Me.TabPage8.Location = New System.Drawing.Point(4, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(371, 88)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "6)模様"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.White
        Me.Label145.Location = New System.Drawing.Point(317, 5)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(50, 24)
        Me.Label145.TabIndex = 13
        Me.Label145.Text = "×枠付き" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×縦書き"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown13.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown13.Location = New System.Drawing.Point(214, 49)
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown13.TabIndex = 5
        Me.NumericUpDown13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown13, "回転角度を変更します。（15度から45度に変更可能）")
        Me.NumericUpDown13.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(171, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 12)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "回転円"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown6.Location = New System.Drawing.Point(214, 20)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown6.TabIndex = 5
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown6, "回転円の半径を変更します。（0から20に変更可能）")
        Me.NumericUpDown6.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(87, 20)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox23.TabIndex = 10
        Me.CheckBox23.Text = "半円表示"
        Me.ToolTip1.SetToolTip(Me.CheckBox23, "花火模様の時、チェックすると半円になります")
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(171, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 12)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "回転角"
        '
        'RadioButton14
        '
        Me.RadioButton14.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton14.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton14.Location = New System.Drawing.Point(10, 3)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(60, 30)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = "花火"
        Me.RadioButton14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton14.UseVisualStyleBackColor = False
        '
        'RadioButton46
        '
        Me.RadioButton46.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton46.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton46.Location = New System.Drawing.Point(10, 33)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(60, 30)
        Me.RadioButton46.TabIndex = 13
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Text = "竜巻"
        Me.RadioButton46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton46.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightSalmon
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.CheckBox30)
        Me.Panel11.Controls.Add(Me.Label54)
        Me.Panel11.Controls.Add(Me.Label27)
        Me.Panel11.Controls.Add(Me.ComboBox11)
        Me.Panel11.Controls.Add(Me.Button59)
        Me.Panel11.Controls.Add(Me.Button52)
        Me.Panel11.Controls.Add(Me.CheckBox63)
        Me.Panel11.Controls.Add(Me.RadioButton34)
        Me.Panel11.Controls.Add(Me.RadioButton33)
        Me.Panel11.Controls.Add(Me.RadioButton32)
        Me.Panel11.Location = New System.Drawing.Point(1372, 40)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(221, 124)
        Me.Panel11.TabIndex = 4
        Me.Panel11.Visible = False
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(33, 82)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox30.TabIndex = 6
        Me.CheckBox30.Text = "透明化"
        Me.ToolTip1.SetToolTip(Me.CheckBox30, "文字のギザギザが少し目立つようになります")
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(15, 3)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 15)
        Me.Label54.TabIndex = 5
        Me.Label54.Text = "【画像出力】"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(142, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 12)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "出力解像度"
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"72", "96", "200", "300", "400", "500"})
        Me.ComboBox11.Location = New System.Drawing.Point(144, 22)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(63, 20)
        Me.ComboBox11.TabIndex = 4
        Me.ComboBox11.Text = "default"
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(155, 93)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(54, 25)
        Me.Button59.TabIndex = 3
        Me.Button59.Text = "閉じる"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(134, 64)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(74, 28)
        Me.Button52.TabIndex = 2
        Me.Button52.Text = "画像出力"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'CheckBox63
        '
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Location = New System.Drawing.Point(32, 48)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(115, 16)
        Me.CheckBox63.TabIndex = 1
        Me.CheckBox63.Text = "文字多い時綺麗に"
        Me.ToolTip1.SetToolTip(Me.CheckBox63, "出力画像を減色しますので、画像が少し荒れますので注意ください")
        Me.CheckBox63.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton34.Location = New System.Drawing.Point(19, 97)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(44, 17)
        Me.RadioButton34.TabIndex = 0
        Me.RadioButton34.Text = "Gif"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Checked = True
        Me.RadioButton33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton33.Location = New System.Drawing.Point(17, 65)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "Png"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton32.Location = New System.Drawing.Point(17, 29)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(47, 17)
        Me.RadioButton32.TabIndex = 0
        Me.RadioButton32.Text = "Jpg"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.DarkRed
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.Button65)
        Me.Panel14.Controls.Add(Me.Label71)
        Me.Panel14.Controls.Add(Me.Button66)
        Me.Panel14.Controls.Add(Me.GroupBox24)
        Me.Panel14.Controls.Add(Me.Label72)
        Me.Panel14.Controls.Add(Me.Label70)
        Me.Panel14.Controls.Add(Me.Label75)
        Me.Panel14.Controls.Add(Me.Label69)
        Me.Panel14.Location = New System.Drawing.Point(1, 34)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(323, 353)
        Me.Panel14.TabIndex = 3
        Me.Panel14.Visible = False
        '
        'Button65
        '
        Me.Button65.BackColor = System.Drawing.Color.Lime
        Me.Button65.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button65.Location = New System.Drawing.Point(246, 49)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(62, 55)
        Me.Button65.TabIndex = 2
        Me.Button65.Text = "設定"
        Me.Button65.UseVisualStyleBackColor = False
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label71.Location = New System.Drawing.Point(4, 4)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(115, 31)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "現Baseの大きさ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（横幅×縦幅）ピクセル"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button66
        '
        Me.Button66.Location = New System.Drawing.Point(246, 133)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(63, 25)
        Me.Button66.TabIndex = 2
        Me.Button66.Text = "閉じる"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox24.Controls.Add(Me.ListView2)
        Me.GroupBox24.Controls.Add(Me.RadioButton70)
        Me.GroupBox24.Controls.Add(Me.NumericUpDown26)
        Me.GroupBox24.Controls.Add(Me.NumericUpDown25)
        Me.GroupBox24.Controls.Add(Me.Label76)
        Me.GroupBox24.Controls.Add(Me.Label74)
        Me.GroupBox24.Controls.Add(Me.Label73)
        Me.GroupBox24.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox24.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(228, 300)
        Me.GroupBox24.TabIndex = 2
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "新規設定サイズ"
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.SystemColors.Info
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(9, 40)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(213, 187)
        Me.ListView2.TabIndex = 3
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'RadioButton70
        '
        Me.RadioButton70.AutoSize = True
        Me.RadioButton70.Checked = True
        Me.RadioButton70.Location = New System.Drawing.Point(9, 21)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.Size = New System.Drawing.Size(89, 16)
        Me.RadioButton70.TabIndex = 2
        Me.RadioButton70.TabStop = True
        Me.RadioButton70.Text = "リストから選択"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown26.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown26.Location = New System.Drawing.Point(165, 247)
        Me.NumericUpDown26.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NumericUpDown26.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(58, 20)
        Me.NumericUpDown26.TabIndex = 0
        Me.NumericUpDown26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown26.Value = New Decimal(New Integer() {560, 0, 0, 0})
        Me.NumericUpDown26.Visible = False
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown25.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown25.Location = New System.Drawing.Point(58, 247)
        Me.NumericUpDown25.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown25.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(58, 20)
        Me.NumericUpDown25.TabIndex = 0
        Me.NumericUpDown25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown25.Value = New Decimal(New Integer() {790, 0, 0, 0})
        Me.NumericUpDown25.Visible = False
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label76.Location = New System.Drawing.Point(50, 270)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(97, 19)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "cm"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label76.Visible = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(119, 251)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(47, 12)
        Me.Label74.TabIndex = 1
        Me.Label74.Text = "x 縦(px)"
        Me.Label74.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(19, 252)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(37, 12)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "横(px)"
        Me.Label73.Visible = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label72.Location = New System.Drawing.Point(170, 12)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(11, 12)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "ｘ"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(184, 9)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 20)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "1000"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label75.Location = New System.Drawing.Point(226, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(90, 19)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "300×300cm"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.White
        Me.Label69.Location = New System.Drawing.Point(127, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(40, 20)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "1000"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox19
        '
        Me.CheckBox19.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox19.BackColor = System.Drawing.Color.Navy
        Me.CheckBox19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox19.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox19.Location = New System.Drawing.Point(220, 36)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(125, 25)
        Me.CheckBox19.TabIndex = 31
        Me.CheckBox19.Text = "おもしろ入力へ"
        Me.CheckBox19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox19.UseVisualStyleBackColor = False
        Me.CheckBox19.Visible = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.DarkViolet
        Me.Button37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button37.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button37.Location = New System.Drawing.Point(85, 36)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(66, 44)
        Me.Button37.TabIndex = 30
        Me.Button37.Text = "最後消し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Button37, "最後に入力したIcon/図形から連続で削除していきます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右クリックでも同じ動作ができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Moccasin
        Me.Button26.Location = New System.Drawing.Point(882, 38)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(91, 25)
        Me.Button26.TabIndex = 14
        Me.Button26.Text = "Icon削除"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button8.Location = New System.Drawing.Point(85, 12)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 23)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "全クリア"
        Me.ToolTip1.SetToolTip(Me.Button8, "設定したすべてのIconを削除します")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button12.Location = New System.Drawing.Point(86, 14)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(62, 23)
        Me.Button12.TabIndex = 9
        Me.Button12.Text = "全クリア"
        Me.ToolTip1.SetToolTip(Me.Button12, "設定したすべての文字を削除します")
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.GreenYellow
        Me.Button25.Location = New System.Drawing.Point(790, 38)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(91, 25)
        Me.Button25.TabIndex = 14
        Me.Button25.Text = "Icon取込み"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.DarkBlue
        Me.GroupBox5.Controls.Add(Me.Button98)
        Me.GroupBox5.Controls.Add(Me.Button97)
        Me.GroupBox5.Controls.Add(Me.Panel16)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.GroupBox34)
        Me.GroupBox5.Controls.Add(Me.CheckBox39)
        Me.GroupBox5.Controls.Add(Me.CheckBox42)
        Me.GroupBox5.Controls.Add(Me.CheckBox21)
        Me.GroupBox5.Controls.Add(Me.CheckBox33)
        Me.GroupBox5.Controls.Add(Me.CheckBox20)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 734)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(190, 728)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'Button98
        '
        Me.Button98.BackColor = System.Drawing.Color.Moccasin
        Me.Button98.Location = New System.Drawing.Point(135, 501)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(45, 23)
        Me.Button98.TabIndex = 40
        Me.Button98.Text = "削除"
        Me.Button98.UseVisualStyleBackColor = False
        Me.Button98.Visible = False
        '
        'Button97
        '
        Me.Button97.BackColor = System.Drawing.Color.Lime
        Me.Button97.Location = New System.Drawing.Point(90, 501)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(48, 23)
        Me.Button97.TabIndex = 40
        Me.Button97.Text = "取込み"
        Me.Button97.UseVisualStyleBackColor = False
        Me.Button97.Visible = False
        '
        'Panel16
        '
        Me.Panel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel16.AutoScroll = True
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Controls.Add(Me.PictureBox4)
        Me.Panel16.Location = New System.Drawing.Point(6, 529)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(182, 193)
        Me.Panel16.TabIndex = 39
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Location = New System.Drawing.Point(1, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(175, 147)
        Me.PictureBox4.TabIndex = 39
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Lime
        Me.Label17.Location = New System.Drawing.Point(6, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Icon"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.CheckBox35)
        Me.GroupBox34.Controls.Add(Me.CheckBox51)
        Me.GroupBox34.Controls.Add(Me.CheckBox57)
        Me.GroupBox34.ForeColor = System.Drawing.Color.White
        Me.GroupBox34.Location = New System.Drawing.Point(15, 68)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(159, 69)
        Me.GroupBox34.TabIndex = 37
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Icon表示設定"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox35.ForeColor = System.Drawing.Color.White
        Me.CheckBox35.Location = New System.Drawing.Point(25, 16)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox35.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox35.TabIndex = 34
        Me.CheckBox35.Text = "連続配置"
        Me.ToolTip1.SetToolTip(Me.CheckBox35, "選択したIconを連続でクリックして絵画できます")
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox51.ForeColor = System.Drawing.Color.White
        Me.CheckBox51.Location = New System.Drawing.Point(25, 32)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox51.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox51.TabIndex = 34
        Me.CheckBox51.Text = "文字の上に表示"
        Me.ToolTip1.SetToolTip(Me.CheckBox51, "文字の上側にIcon/写真が表示されます")
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.ForeColor = System.Drawing.Color.White
        Me.CheckBox57.Location = New System.Drawing.Point(25, 48)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(119, 19)
        Me.CheckBox57.TabIndex = 36
        Me.CheckBox57.Text = "白を透明化(png時)"
        Me.ToolTip1.SetToolTip(Me.CheckBox57, "チェックするとPng画像の白い部分を透明にします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画像全体に適用されます")
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox39.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox39.ForeColor = System.Drawing.Color.Black
        Me.CheckBox39.Location = New System.Drawing.Point(17, 145)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(75, 33)
        Me.CheckBox39.TabIndex = 11
        Me.CheckBox39.Text = "背景に合せて貼付"
        Me.CheckBox39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox42.Location = New System.Drawing.Point(48, 42)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox42.Size = New System.Drawing.Size(140, 16)
        Me.CheckBox42.TabIndex = 35
        Me.CheckBox42.Text = "編集ON時に文字を隠す"
        Me.CheckBox42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.CheckBox42, "Iconの編集ON時に文字表示を隠します")
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox21.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox21.ForeColor = System.Drawing.Color.Black
        Me.CheckBox21.Location = New System.Drawing.Point(100, 145)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(75, 33)
        Me.CheckBox21.TabIndex = 9
        Me.CheckBox21.Text = "左右反転で貼付"
        Me.CheckBox21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox33.BackColor = System.Drawing.Color.Orange
        Me.CheckBox33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(55, 12)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(127, 26)
        Me.CheckBox33.TabIndex = 33
        Me.CheckBox33.Text = "Icon編集 (&A)"
        Me.CheckBox33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox33, "キャンパス上のダブルクリックで編集のON/OFFができる")
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox20.BackColor = System.Drawing.Color.Indigo
        Me.CheckBox20.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox20.Location = New System.Drawing.Point(7, 499)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(77, 26)
        Me.CheckBox20.TabIndex = 31
        Me.CheckBox20.Text = "背景図形"
        Me.CheckBox20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox20, "本ボタンON時は  Iconサムネイルの選択はできません")
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Sienna
        Me.GroupBox4.Controls.Add(Me.Button31)
        Me.GroupBox4.Controls.Add(Me.Button32)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.TrackBar2)
        Me.GroupBox4.Controls.Add(Me.Button40)
        Me.GroupBox4.Controls.Add(Me.Button35)
        Me.GroupBox4.Controls.Add(Me.Button34)
        Me.GroupBox4.Controls.Add(Me.Button33)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(8, 398)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(175, 97)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Icon/写真の傾き"
        '
        'Button31
        '
        Me.Button31.ForeColor = System.Drawing.Color.Black
        Me.Button31.Location = New System.Drawing.Point(4, 42)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(39, 18)
        Me.Button31.TabIndex = 7
        Me.Button31.Text = "-180"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button32.ForeColor = System.Drawing.Color.White
        Me.Button32.Location = New System.Drawing.Point(106, 64)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(65, 26)
        Me.Button32.TabIndex = 7
        Me.Button32.Text = "大きく/F6"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(134, 42)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 18)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "180"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TrackBar2
        '
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.BackColor = System.Drawing.Color.Black
        Me.TrackBar2.LargeChange = 10
        Me.TrackBar2.Location = New System.Drawing.Point(5, 16)
        Me.TrackBar2.Maximum = 360
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBar2.Size = New System.Drawing.Size(164, 21)
        Me.TrackBar2.SmallChange = 20
        Me.TrackBar2.TabIndex = 8
        Me.TrackBar2.TickFrequency = 15
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar2.Value = 180
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.SlateGray
        Me.Button40.ForeColor = System.Drawing.Color.White
    End Sub

End Class
