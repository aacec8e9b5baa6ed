Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Button40.Location = New System.Drawing.Point(9, 64)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(65, 26)
        Me.Button40.TabIndex = 7
        Me.Button40.Text = "小さく/F5"
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.ForeColor = System.Drawing.Color.Black
        Me.Button35.Location = New System.Drawing.Point(106, 42)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(31, 18)
        Me.Button35.TabIndex = 7
        Me.Button35.Text = "90"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.ForeColor = System.Drawing.Color.Black
        Me.Button34.Location = New System.Drawing.Point(76, 42)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(31, 18)
        Me.Button34.TabIndex = 7
        Me.Button34.Text = "0"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.ForeColor = System.Drawing.Color.Black
        Me.Button33.Location = New System.Drawing.Point(41, 42)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(37, 18)
        Me.Button33.TabIndex = 7
        Me.Button33.Text = "-90"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Sienna
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(132, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "度"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Sienna
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(98, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Sienna
        Me.GroupBox1.Controls.Add(Me.GroupBox13)
        Me.GroupBox1.Controls.Add(Me.Button30)
        Me.GroupBox1.Controls.Add(Me.Button29)
        Me.GroupBox1.Controls.Add(Me.Button28)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(8, 183)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 208)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Icon/写真の大きさ"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TrackBar5)
        Me.GroupBox13.Controls.Add(Me.Button39)
        Me.GroupBox13.Controls.Add(Me.Button38)
        Me.GroupBox13.Controls.Add(Me.Button36)
        Me.GroupBox13.Controls.Add(Me.Label34)
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox13.Location = New System.Drawing.Point(32, 82)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(112, 120)
        Me.GroupBox13.TabIndex = 8
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "縦方向"
        '
        'TrackBar5
        '
        Me.TrackBar5.AutoSize = False
        Me.TrackBar5.BackColor = System.Drawing.Color.Black
        Me.TrackBar5.Location = New System.Drawing.Point(10, 16)
        Me.TrackBar5.Maximum = 200
        Me.TrackBar5.Minimum = 4
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar5.Size = New System.Drawing.Size(24, 102)
        Me.TrackBar5.TabIndex = 0
        Me.TrackBar5.TickFrequency = 20
        Me.TrackBar5.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar5.Value = 100
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button39.ForeColor = System.Drawing.Color.White
        Me.Button39.Location = New System.Drawing.Point(46, 18)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(56, 36)
        Me.Button39.TabIndex = 7
        Me.Button39.Text = "拡大" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/F4"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.SlateGray
        Me.Button38.ForeColor = System.Drawing.Color.White
        Me.Button38.Location = New System.Drawing.Point(46, 80)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(56, 36)
        Me.Button38.TabIndex = 7
        Me.Button38.Text = "縮小" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/F3"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.ForeColor = System.Drawing.Color.Black
        Me.Button36.Location = New System.Drawing.Point(49, 57)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(50, 20)
        Me.Button36.TabIndex = 7
        Me.Button36.Text = "原点"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Sienna
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(61, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(19, 12)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "1.0"
        '
        'Button30
        '
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.Location = New System.Drawing.Point(67, 48)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(40, 26)
        Me.Button30.TabIndex = 7
        Me.Button30.Text = "原点"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.SlateGray
        Me.Button29.ForeColor = System.Drawing.Color.White
        Me.Button29.Location = New System.Drawing.Point(7, 46)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(56, 31)
        Me.Button29.TabIndex = 7
        Me.Button29.Text = "縮小/F1"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button28.ForeColor = System.Drawing.Color.White
        Me.Button28.Location = New System.Drawing.Point(111, 47)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(56, 31)
        Me.Button28.TabIndex = 7
        Me.Button28.Text = "拡大/F2"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.BackColor = System.Drawing.Color.Black
        Me.TrackBar1.Location = New System.Drawing.Point(5, 17)
        Me.TrackBar1.Maximum = 500
        Me.TrackBar1.Minimum = 4
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(164, 24)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 3
        Me.TrackBar1.TickFrequency = 20
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar1.Value = 100
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Sienna
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(118, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "1.0"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Indigo
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.RadioButton60)
        Me.GroupBox2.Controls.Add(Me.RadioButton59)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.GroupBox23)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Location = New System.Drawing.Point(1, 753)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(189, 570)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox9.Controls.Add(Me.GroupBox28)
        Me.GroupBox9.Controls.Add(Me.GroupBox27)
        Me.GroupBox9.Controls.Add(Me.Button77)
        Me.GroupBox9.Controls.Add(Me.Button75)
        Me.GroupBox9.Controls.Add(Me.CheckBox41)
        Me.GroupBox9.Controls.Add(Me.Button70)
        Me.GroupBox9.Controls.Add(Me.Button76)
        Me.GroupBox9.Controls.Add(Me.Label82)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox9.Location = New System.Drawing.Point(7, 44)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(176, 492)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "色の透明/変更"
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.Color.Violet
        Me.GroupBox28.Controls.Add(Me.CheckBox48)
        Me.GroupBox28.Controls.Add(Me.GroupBox10)
        Me.GroupBox28.Controls.Add(Me.RadioButton58)
        Me.GroupBox28.Controls.Add(Me.Label87)
        Me.GroupBox28.Controls.Add(Me.GroupBox26)
        Me.GroupBox28.Controls.Add(Me.NumericUpDown27)
        Me.GroupBox28.Controls.Add(Me.RadioButton57)
        Me.GroupBox28.Location = New System.Drawing.Point(5, 138)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(166, 184)
        Me.GroupBox28.TabIndex = 10
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "色の変更（個別に色替え）"
        '
        'CheckBox48
        '
        Me.CheckBox48.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox48.BackColor = System.Drawing.Color.SpringGreen
        Me.CheckBox48.Location = New System.Drawing.Point(16, 13)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox48.TabIndex = 13
        Me.CheckBox48.Text = "〇色変更OFF"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ComboBox5)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.Label84)
        Me.GroupBox10.Controls.Add(Me.Button74)
        Me.GroupBox10.Location = New System.Drawing.Point(81, 35)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(77, 105)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "変更色"
        Me.GroupBox10.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ComboBox5.Location = New System.Drawing.Point(30, 80)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox5.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.ComboBox5, "透明化した色は再度の色変更は出来なくなります")
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(11, 67)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(41, 12)
        Me.Label88.TabIndex = 3
        Me.Label88.Text = "透明度"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.White
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label84.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label84.Location = New System.Drawing.Point(7, 14)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 21)
        Me.Label84.TabIndex = 3
        Me.Label84.Text = "色"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button74
        '
        Me.Button74.BackColor = System.Drawing.Color.RosyBrown
        Me.Button74.Location = New System.Drawing.Point(7, 37)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(63, 26)
        Me.Button74.TabIndex = 9
        Me.Button74.Text = "色変更"
        Me.Button74.UseVisualStyleBackColor = False
        Me.Button74.Visible = False
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Checked = True
        Me.RadioButton58.Location = New System.Drawing.Point(16, 93)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton58.TabIndex = 8
        Me.RadioButton58.TabStop = True
        Me.RadioButton58.Text = "色変換"
        Me.RadioButton58.UseVisualStyleBackColor = True
        Me.RadioButton58.Visible = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(8, 51)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(58, 12)
        Me.Label87.TabIndex = 3
        Me.Label87.Text = "適用レベル"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.RadioButton62)
        Me.GroupBox26.Controls.Add(Me.RadioButton61)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(153, 42)
        Me.GroupBox26.TabIndex = 12
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "反映範囲"
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Location = New System.Drawing.Point(81, 19)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(69, 16)
        Me.RadioButton62.TabIndex = 1
        Me.RadioButton62.Text = "広い範囲"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Checked = True
        Me.RadioButton61.Location = New System.Drawing.Point(8, 19)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(69, 16)
        Me.RadioButton61.TabIndex = 0
        Me.RadioButton61.TabStop = True
        Me.RadioButton61.Text = "狭い範囲"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown27.Location = New System.Drawing.Point(28, 64)
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown27.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(44, 19)
        Me.NumericUpDown27.TabIndex = 6
        Me.NumericUpDown27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown27, "変更する色の範囲レベル（50が標準で、大きくすると適用範囲が広くなる）")
        Me.NumericUpDown27.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(16, 110)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton57.TabIndex = 7
        Me.RadioButton57.Text = "透明化"
        Me.RadioButton57.UseVisualStyleBackColor = True
        Me.RadioButton57.Visible = False
        '
        'GroupBox27
        '
        Me.GroupBox27.BackColor = System.Drawing.Color.PapayaWhip
        Me.GroupBox27.Controls.Add(Me.Label117)
        Me.GroupBox27.Controls.Add(Me.Label116)
        Me.GroupBox27.Controls.Add(Me.NumericUpDown34)
        Me.GroupBox27.Controls.Add(Me.CheckBox52)
        Me.GroupBox27.Controls.Add(Me.CheckBox46)
        Me.GroupBox27.Controls.Add(Me.NumericUpDown28)
        Me.GroupBox27.Controls.Add(Me.CheckBox45)
        Me.GroupBox27.Location = New System.Drawing.Point(6, 324)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(162, 126)
        Me.GroupBox27.TabIndex = 14
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "線抽出・透明化（画像全体）"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(25, 41)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(58, 12)
        Me.Label117.TabIndex = 6
        Me.Label117.Text = "抽出レベル"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(41, 106)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(41, 12)
        Me.Label116.TabIndex = 6
        Me.Label116.Text = "透明率"
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown34.Location = New System.Drawing.Point(87, 102)
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Size = New System.Drawing.Size(39, 19)
        Me.NumericUpDown34.TabIndex = 5
        Me.NumericUpDown34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown34.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Location = New System.Drawing.Point(45, 60)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox52.TabIndex = 4
        Me.CheckBox52.Text = "線以外透明化"
        Me.ToolTip1.SetToolTip(Me.CheckBox52, "透明化した色箇所は適用されません")
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox46.BackColor = System.Drawing.Color.SpringGreen
        Me.CheckBox46.Location = New System.Drawing.Point(16, 80)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox46.TabIndex = 2
        Me.CheckBox46.Text = "〇画像全体透明化OFF"
        Me.ToolTip1.SetToolTip(Me.CheckBox46, "画像全体を30％程度に透明化にします。")
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown28.Location = New System.Drawing.Point(87, 37)
        Me.NumericUpDown28.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown28.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown28.TabIndex = 1
        Me.NumericUpDown28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown28.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'CheckBox45
        '
        Me.CheckBox45.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox45.BackColor = System.Drawing.Color.SpringGreen
        Me.CheckBox45.Location = New System.Drawing.Point(16, 15)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox45.TabIndex = 0
        Me.CheckBox45.Text = "〇線抽出OFF"
        Me.ToolTip1.SetToolTip(Me.CheckBox45, "色の変わり目に細い黒線をいれます。黒線がはいりますので塗り絵の作成などに利用できます")
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'Button77
        '
        Me.Button77.BackColor = System.Drawing.Color.Azure
        Me.Button77.Location = New System.Drawing.Point(110, 112)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(55, 25)
        Me.Button77.TabIndex = 13
        Me.Button77.Text = "戻る"
        Me.Button77.UseVisualStyleBackColor = False
        '
        'Button75
        '
        Me.Button75.BackColor = System.Drawing.Color.Azure
        Me.Button75.Location = New System.Drawing.Point(110, 90)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(55, 25)
        Me.Button75.TabIndex = 11
        Me.Button75.Text = "やり直し"
        Me.Button75.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox41.AutoEllipsis = True
        Me.CheckBox41.BackColor = System.Drawing.Color.SpringGreen
        Me.CheckBox41.Location = New System.Drawing.Point(10, 94)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(95, 41)
        Me.CheckBox41.TabIndex = 10
        Me.CheckBox41.Text = "〇開始　"
        Me.CheckBox41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox41, "本開始ボタンがONしてないと、図をクリックしても処理はしません。")
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'Button70
        '
        Me.Button70.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button70.ForeColor = System.Drawing.Color.White
        Me.Button70.Location = New System.Drawing.Point(7, 451)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(90, 39)
        Me.Button70.TabIndex = 9
        Me.Button70.Text = "変更画像登録"
        Me.Button70.UseVisualStyleBackColor = False
        '
        'Button76
        '
        Me.Button76.BackColor = System.Drawing.Color.Pink
        Me.Button76.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button76.Location = New System.Drawing.Point(94, 452)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(76, 39)
        Me.Button76.TabIndex = 1
        Me.Button76.Text = "中止" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全てクリア"
        Me.Button76.UseVisualStyleBackColor = False
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(4, 17)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(161, 79)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "<手順>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "①Iconモードで、画像全クリア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "②Icon/写真から画像選択" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "③任意の位置に貼付け(１枚）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "④開始ボタンO" & _
            "N/処理ボタンON" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑤画像の変更したい色をクリック"
        '
        'RadioButton60
        '
        Me.RadioButton60.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton60.BackColor = System.Drawing.Color.DarkMagenta
        Me.RadioButton60.Location = New System.Drawing.Point(98, 11)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(86, 30)
        Me.RadioButton60.TabIndex = 5
        Me.RadioButton60.TabStop = True
        Me.RadioButton60.Text = "画像色変更"
        Me.RadioButton60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton60.UseVisualStyleBackColor = False
        '
        'RadioButton59
        '
        Me.RadioButton59.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton59.BackColor = System.Drawing.Color.DarkMagenta
        Me.RadioButton59.BackgroundImage = CType(resources.GetObject("RadioButton59.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.RadioButton59.Checked = True
        Me.RadioButton59.Location = New System.Drawing.Point(7, 11)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(86, 30)
        Me.RadioButton59.TabIndex = 5
        Me.RadioButton59.TabStop = True
        Me.RadioButton59.Text = "切り取り"
        Me.RadioButton59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton59.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(13, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(171, 25)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "処理実行すると他の操作は不可" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録または元画像に戻る処理をする"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.CheckBox62)
        Me.GroupBox23.Controls.Add(Me.Label66)
        Me.GroupBox23.Controls.Add(Me.Label65)
        Me.GroupBox23.Controls.Add(Me.Button71)
        Me.GroupBox23.Controls.Add(Me.Button2)
        Me.GroupBox23.Controls.Add(Me.Label115)
        Me.GroupBox23.Controls.Add(Me.Label23)
        Me.GroupBox23.Controls.Add(Me.Button3)
        Me.GroupBox23.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox23.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox23.Controls.Add(Me.RadioButton51)
        Me.GroupBox23.Controls.Add(Me.RadioButton13)
        Me.GroupBox23.Controls.Add(Me.Label64)
        Me.GroupBox23.Controls.Add(Me.Label15)
        Me.GroupBox23.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox23.Location = New System.Drawing.Point(9, 75)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(170, 361)
        Me.GroupBox23.TabIndex = 4
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "切り取り範囲設定"
        '
        'CheckBox62
        '
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(15, 22)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(109, 16)
        Me.CheckBox62.TabIndex = 7
        Me.CheckBox62.Text = "丸円で切取りする"
        Me.ToolTip1.SetToolTip(Me.CheckBox62, "長円の切取りはできません。丸円になります")
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(122, 140)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(42, 12)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "(96dpi）"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(61, 140)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(59, 12)
        Me.Label65.TabIndex = 5
        Me.Label65.Text = "7.9X7.9 cm"
        '
        'Button71
        '
        Me.Button71.BackColor = System.Drawing.Color.Pink
        Me.Button71.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button71.Location = New System.Drawing.Point(9, 242)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(154, 40)
        Me.Button71.TabIndex = 1
        Me.Button71.Text = "元画像に戻る"
        Me.Button71.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button2.CausesValidation = False
        Me.Button2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button2.Location = New System.Drawing.Point(8, 179)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 42)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Iconに登録"
        Me.ToolTip1.SetToolTip(Me.Button2, "切取りした画像をIcon欄に登録します")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.GhostWhite
        Me.Label115.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Crimson
        Me.Label115.Location = New System.Drawing.Point(8, 286)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(155, 42)
        Me.Label115.TabIndex = 2
        Me.Label115.Text = "登録したら必ず「元画像に戻る」ボタンを押すこと。押さないと正常に動作しません"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(11, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(131, 10)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "切取りをIconに登録します"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button3.Location = New System.Drawing.Point(108, 180)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 40)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "やり直し"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown23.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown23.Location = New System.Drawing.Point(100, 114)
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown23.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(57, 22)
        Me.NumericUpDown23.TabIndex = 4
        Me.NumericUpDown23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown23.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown22.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown22.Location = New System.Drawing.Point(25, 114)
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown22.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(57, 22)
        Me.NumericUpDown22.TabIndex = 3
        Me.NumericUpDown22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown22.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Location = New System.Drawing.Point(21, 73)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(121, 16)
        Me.RadioButton51.TabIndex = 1
        Me.RadioButton51.Text = "寸法指定して切取り"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(21, 47)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(138, 16)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "画面をドラックして切取り"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(85, 119)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(12, 12)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "X"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(22, 95)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 12)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "横x縦 寸法(ピクセル数）"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.Panel4)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(189, 695)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.CheckBox18)
        Me.Panel4.Controls.Add(Me.CheckBox29)
        Me.Panel4.Controls.Add(Me.CheckBox3)
        Me.Panel4.Controls.Add(Me.Label105)
        Me.Panel4.Controls.Add(Me.GroupBox33)
        Me.Panel4.Controls.Add(Me.CheckBox43)
        Me.Panel4.Controls.Add(Me.GroupBox7)
        Me.Panel4.Controls.Add(Me.TabControl3)
        Me.Panel4.Controls.Add(Me.Button69)
        Me.Panel4.Controls.Add(Me.CheckBox11)
        Me.Panel4.Controls.Add(Me.Button14)
        Me.Panel4.Controls.Add(Me.CheckBox5)
        Me.Panel4.Controls.Add(Me.RichTextBox1)
        Me.Panel4.Controls.Add(Me.CheckBox10)
        Me.Panel4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel4.Location = New System.Drawing.Point(2, 9)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(184, 678)
        Me.Panel4.TabIndex = 1
        '
        'CheckBox18
        '
        Me.CheckBox18.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox18.BackColor = System.Drawing.Color.Indigo
        Me.CheckBox18.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox18.Location = New System.Drawing.Point(4, 50)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(39, 31)
        Me.CheckBox18.TabIndex = 1
        Me.CheckBox18.Text = "鏡文字OFF"
        Me.CheckBox18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox18.UseVisualStyleBackColor = False
        Me.CheckBox18.Visible = False
        '
        'CheckBox29
        '
        Me.CheckBox29.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox29.BackColor = System.Drawing.Color.Orange
        Me.CheckBox29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(55, 1)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(121, 26)
        Me.CheckBox29.TabIndex = 36
        Me.CheckBox29.Text = "文字編集 (&A)"
        Me.CheckBox29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox29, "キャンパス上のダブルクリックで編集のON/OFFができる")
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.BackColor = System.Drawing.Color.Purple
        Me.CheckBox3.BackgroundImage = CType(resources.GetObject("CheckBox3.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox3.Location = New System.Drawing.Point(45, 49)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(132, 32)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "スポイトOFF"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label105.Location = New System.Drawing.Point(0, 5)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(42, 16)
        Me.Label105.TabIndex = 38
        Me.Label105.Text = "文字"
        '
        'GroupBox33
        '
        Me.GroupBox33.BackColor = System.Drawing.Color.DarkMagenta
        Me.GroupBox33.Controls.Add(Me.CheckBox50)
        Me.GroupBox33.Controls.Add(Me.CheckBox13)
        Me.GroupBox33.Controls.Add(Me.CheckBox6)
        Me.GroupBox33.Controls.Add(Me.CheckBox14)
        Me.GroupBox33.Controls.Add(Me.ComboBox3)
        Me.GroupBox33.Controls.Add(Me.Button17)
        Me.GroupBox33.Controls.Add(Me.ComboBox2)
        Me.GroupBox33.Controls.Add(Me.Label6)
        Me.GroupBox33.Controls.Add(Me.Label7)
        Me.GroupBox33.Controls.Add(Me.Button18)
        Me.GroupBox33.ForeColor = System.Drawing.Color.White
        Me.GroupBox33.Location = New System.Drawing.Point(1, 84)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(176, 127)
        Me.GroupBox33.TabIndex = 39
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "文字設定"
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Location = New System.Drawing.Point(67, 74)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(105, 16)
        Me.CheckBox50.TabIndex = 38
        Me.CheckBox50.Text = "日本語のみ表示"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox13.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.CheckBox13.Location = New System.Drawing.Point(75, 16)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox13.TabIndex = 30
        Me.CheckBox13.Text = "斜体"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.White
        Me.CheckBox6.Location = New System.Drawing.Point(21, 16)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(50, 16)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "太字"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox14.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.CheckBox14.Location = New System.Drawing.Point(127, 16)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox14.TabIndex = 30
        Me.CheckBox14.Text = "下線"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(113, 41)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(58, 23)
        Me.ComboBox3.TabIndex = 1
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button17.Location = New System.Drawing.Point(41, 34)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(36, 37)
        Me.Button17.TabIndex = 31
        Me.Button17.Text = "大/F2"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox2.Font = New System.Drawing.Font("AR ADGothicJP Medium", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(6, 94)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(166, 24)
        Me.ComboBox2.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(7, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "フォント名"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(78, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 24)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "文字" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "サイズ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.SlateGray
        Me.Button18.Location = New System.Drawing.Point(6, 34)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(36, 37)
        Me.Button18.TabIndex = 31
        Me.Button18.Text = "小/F1"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(45, 31)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox43.Size = New System.Drawing.Size(137, 16)
        Me.CheckBox43.TabIndex = 37
        Me.CheckBox43.Text = "編集ON時にIconを隠す"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Gray
        Me.GroupBox7.Controls.Add(Me.Panel5)
        Me.GroupBox7.Controls.Add(Me.Label131)
        Me.GroupBox7.Controls.Add(Me.Label125)
        Me.GroupBox7.Controls.Add(Me.Label124)
        Me.GroupBox7.Controls.Add(Me.Label123)
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Controls.Add(Me.Label132)
        Me.GroupBox7.Controls.Add(Me.Label130)
        Me.GroupBox7.Controls.Add(Me.Label122)
        Me.GroupBox7.Controls.Add(Me.Label127)
        Me.GroupBox7.Controls.Add(Me.Label121)
        Me.GroupBox7.Controls.Add(Me.Label128)
        Me.GroupBox7.Controls.Add(Me.Label120)
        Me.GroupBox7.Controls.Add(Me.Label129)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.Label126)
        Me.GroupBox7.Controls.Add(Me.RadioButton5)
        Me.GroupBox7.Controls.Add(Me.RadioButton6)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.RadioButton1)
        Me.GroupBox7.Controls.Add(Me.RadioButton3)
        Me.GroupBox7.Controls.Add(Me.RadioButton4)
        Me.GroupBox7.Controls.Add(Me.RadioButton2)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.White
        Me.GroupBox7.Location = New System.Drawing.Point(1, 307)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(177, 151)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "文字色"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkGreen
        Me.Panel5.Controls.Add(Me.RadioButton26)
        Me.Panel5.Controls.Add(Me.RadioButton28)
        Me.Panel5.Controls.Add(Me.RadioButton27)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Location = New System.Drawing.Point(5, 96)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(166, 51)
        Me.Panel5.TabIndex = 23
        '
        'RadioButton26
        '
        Me.RadioButton26.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton26.BackColor = System.Drawing.Color.Black
        Me.RadioButton26.Checked = True
        Me.RadioButton26.ForeColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton26.Location = New System.Drawing.Point(70, 2)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton26.Size = New System.Drawing.Size(92, 23)
        Me.RadioButton26.TabIndex = 0
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Text = "文字色"
        Me.RadioButton26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton26.UseVisualStyleBackColor = False
        '
        'RadioButton28
        '
        Me.RadioButton28.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton28.BackColor = System.Drawing.Color.Black
        Me.RadioButton28.Location = New System.Drawing.Point(44, 25)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton28.Size = New System.Drawing.Size(58, 23)
        Me.RadioButton28.TabIndex = 0
        Me.RadioButton28.Text = "影色"
        Me.RadioButton28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton28.UseVisualStyleBackColor = False
        '
        'RadioButton27
        '
        Me.RadioButton27.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton27.BackColor = System.Drawing.Color.Black
        Me.RadioButton27.Location = New System.Drawing.Point(104, 25)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton27.Size = New System.Drawing.Size(58, 23)
        Me.RadioButton27.TabIndex = 0
        Me.RadioButton27.Text = "縁色"
        Me.RadioButton27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton27.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
    End Sub

End Class
