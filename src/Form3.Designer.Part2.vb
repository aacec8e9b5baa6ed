Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(8, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "色数"
        Me.RadioButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton7.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton7.ForeColor = System.Drawing.Color.Black
        Me.RadioButton7.Location = New System.Drawing.Point(5, 37)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(66, 24)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "文字色順"
        Me.RadioButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton7, "1～6色を選択している場合のみ有効")
        Me.RadioButton7.UseVisualStyleBackColor = False
        Me.RadioButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton8.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton8.ForeColor = System.Drawing.Color.Black
        Me.RadioButton8.Location = New System.Drawing.Point(5, 61)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(66, 24)
        Me.RadioButton8.TabIndex = 1
        Me.RadioButton8.Text = "ランダム色"
        Me.RadioButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton8, "1～6色を選択している場合のみ有効")
        Me.RadioButton8.UseVisualStyleBackColor = False
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(1, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "文字透明度"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.RadioButton20)
        Me.GroupBox17.Controls.Add(Me.RadioButton23)
        Me.GroupBox17.Controls.Add(Me.RadioButton50)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox17.ForeColor = System.Drawing.Color.White
        Me.GroupBox17.Location = New System.Drawing.Point(702, 2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(71, 112)
        Me.GroupBox17.TabIndex = 35
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "D)回転"
        Me.RadioButton20.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton20.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton20.Checked = True
        Me.RadioButton20.ForeColor = System.Drawing.Color.Black
        Me.RadioButton20.Location = New System.Drawing.Point(5, 13)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(62, 24)
        Me.RadioButton20.TabIndex = 6
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "回転なし"
        Me.RadioButton20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton20.UseVisualStyleBackColor = False
        Me.RadioButton23.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton23.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton23.ForeColor = System.Drawing.Color.Black
        Me.RadioButton23.Location = New System.Drawing.Point(5, 61)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(62, 24)
        Me.RadioButton23.TabIndex = 0
        Me.RadioButton23.Text = "角度指定"
        Me.RadioButton23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton23, "クリック入力時に動作します")
        Me.RadioButton23.UseVisualStyleBackColor = False
        Me.RadioButton50.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton50.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton50.ForeColor = System.Drawing.Color.Black
        Me.RadioButton50.Location = New System.Drawing.Point(5, 37)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Size = New System.Drawing.Size(62, 24)
        Me.RadioButton50.TabIndex = 0
        Me.RadioButton50.Text = "逆立文字"
        Me.RadioButton50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton50, "クリック入力時に動作します")
        Me.RadioButton50.UseVisualStyleBackColor = False
        Me.NumericUpDown5.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown5.Location = New System.Drawing.Point(25, 87)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {90, 0, 0, -2147483648})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(41, 19)
        Me.NumericUpDown5.TabIndex = 5
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown5.Visible = False
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.RadioButton11)
        Me.GroupBox11.Controls.Add(Me.RadioButton12)
        Me.GroupBox11.ForeColor = System.Drawing.Color.White
        Me.GroupBox11.Location = New System.Drawing.Point(546, 2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox11.TabIndex = 35
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "A)文字並"
        Me.RadioButton11.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton11.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton11.Checked = True
        Me.RadioButton11.ForeColor = System.Drawing.Color.Black
        Me.RadioButton11.Location = New System.Drawing.Point(1, 14)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(38, 24)
        Me.RadioButton11.TabIndex = 6
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "正並"
        Me.RadioButton11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton11.UseVisualStyleBackColor = False
        Me.RadioButton12.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton12.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton12.ForeColor = System.Drawing.Color.Black
        Me.RadioButton12.Location = New System.Drawing.Point(37, 14)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(38, 24)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.Text = "逆並"
        Me.RadioButton12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton12.UseVisualStyleBackColor = False
        Me.CheckBox22.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox22.BackColor = System.Drawing.Color.Khaki
        Me.CheckBox22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox22.Location = New System.Drawing.Point(4, 3)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(66, 39)
        Me.CheckBox22.TabIndex = 14
        Me.CheckBox22.Text = "縦書き"
        Me.CheckBox22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox22, "縦書き適用は、1)角度、4)波、5)6)傾斜のみになります")
        Me.CheckBox22.UseVisualStyleBackColor = False
        Me.TabControl2.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.ItemSize = New System.Drawing.Size(90, 20)
        Me.TabControl2.Location = New System.Drawing.Point(164, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(379, 116)
        Me.TabControl2.TabIndex = 0
        Me.TabPage13.BackColor = System.Drawing.Color.Plum
        Me.TabPage13.Controls.Add(Me.Label141)
        Me.TabPage13.Controls.Add(Me.Label140)
        Me.TabPage13.Controls.Add(Me.PictureBox5)
        Me.TabPage13.Controls.Add(Me.Label106)
        Me.TabPage13.Controls.Add(Me.ListView3)
        Me.TabPage13.Controls.Add(Me.Label96)
        Me.TabPage13.Controls.Add(Me.Label50)
        Me.TabPage13.Controls.Add(Me.Label97)
        Me.TabPage13.Controls.Add(Me.TrackBar6)
        Me.TabPage13.Controls.Add(Me.RadioButton52)
        Me.TabPage13.Controls.Add(Me.ComboBox10)
        Me.TabPage13.Controls.Add(Me.RadioButton63)
        Me.TabPage13.Controls.Add(Me.Label52)
        Me.TabPage13.Controls.Add(Me.Label136)
        Me.TabPage13.Controls.Add(Me.CheckBox38)
        Me.TabPage13.Location = New System.Drawing.Point(4, 4)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(371, 88)
        Me.TabPage13.TabIndex = 6
        Me.TabPage13.Text = "縞柄"
        Me.Label141.BackColor = System.Drawing.Color.Black
        Me.Label141.Location = New System.Drawing.Point(174, 38)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(10, 20)
        Me.Label141.TabIndex = 52
        Me.Label141.Text = "Label140"
        Me.Label140.BackColor = System.Drawing.Color.White
        Me.Label140.Location = New System.Drawing.Point(164, 38)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(10, 20)
        Me.Label140.TabIndex = 52
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.Location = New System.Drawing.Point(6, 37)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(160, 20)
        Me.PictureBox5.TabIndex = 51
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "クリックして色を選択する")
        Me.Label106.BackColor = System.Drawing.Color.Linen
        Me.Label106.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Location = New System.Drawing.Point(205, 33)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(59, 18)
        Me.Label106.TabIndex = 50
        Me.Label106.Text = "1"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ListView3.BackColor = System.Drawing.Color.LightCyan
        Me.ListView3.Enabled = False
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView3.Location = New System.Drawing.Point(266, 0)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(105, 87)
        Me.ListView3.TabIndex = 49
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.Label96.AutoSize = True
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(94, 68)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(53, 12)
        Me.Label96.TabIndex = 44
        Me.Label96.Text = "表示変化"
        Me.Label50.BackColor = System.Drawing.Color.White
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label50.Location = New System.Drawing.Point(154, 9)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(30, 20)
        Me.Label50.TabIndex = 19
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label50, "選択した色")
        Me.Label97.AutoSize = True
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(241, 69)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(11, 12)
        Me.Label97.TabIndex = 44
        Me.Label97.Text = "0"
        Me.TrackBar6.AutoSize = False
        Me.TrackBar6.BackColor = System.Drawing.Color.MidnightBlue
        Me.TrackBar6.LargeChange = 1
        Me.TrackBar6.Location = New System.Drawing.Point(150, 62)
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Size = New System.Drawing.Size(86, 21)
        Me.TrackBar6.TabIndex = 42
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.ForeColor = System.Drawing.Color.Black
        Me.RadioButton52.Location = New System.Drawing.Point(195, 5)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(71, 28)
        Me.RadioButton52.TabIndex = 1
        Me.RadioButton52.Text = "画像模様" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ﾘｽﾄ選択"
        Me.RadioButton52.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.RadioButton52, "右リストで選択")
        Me.RadioButton52.UseVisualStyleBackColor = True
        Me.ComboBox10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"横", "縦", "斜"})
        Me.ComboBox10.Location = New System.Drawing.Point(39, 63)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(38, 21)
        Me.ComboBox10.TabIndex = 47
        Me.ComboBox10.Text = "横"
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton63.Checked = True
        Me.RadioButton63.ForeColor = System.Drawing.Color.Black
        Me.RadioButton63.Location = New System.Drawing.Point(86, 12)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Size = New System.Drawing.Size(69, 16)
        Me.RadioButton63.TabIndex = 43
        Me.RadioButton63.TabStop = True
        Me.RadioButton63.Text = "グラディ色"
        Me.RadioButton63.UseVisualStyleBackColor = False
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(187, 11)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(8, 48)
        Me.Label52.TabIndex = 44
        Me.Label52.Text = "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label136.AutoSize = True
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(9, 68)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(29, 12)
        Me.Label136.TabIndex = 44
        Me.Label136.Text = "方向"
        Me.CheckBox38.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox38.BackColor = System.Drawing.Color.Lavender
        Me.CheckBox38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(5, 2)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(77, 32)
        Me.CheckBox38.TabIndex = 40
        Me.CheckBox38.Text = "模様　OFF"
        Me.CheckBox38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox38, "ONにしないとグラディエーション・画像模様は有効になりません")
        Me.CheckBox38.UseVisualStyleBackColor = False
        Me.TabPage9.BackColor = System.Drawing.Color.Plum
        Me.TabPage9.Controls.Add(Me.Button51)
        Me.TabPage9.Controls.Add(Me.GroupBox8)
        Me.TabPage9.Controls.Add(Me.TrackBar7)
        Me.TabPage9.Controls.Add(Me.Label137)
        Me.TabPage9.Controls.Add(Me.NumericUpDown40)
        Me.TabPage9.Controls.Add(Me.Label89)
        Me.TabPage9.Controls.Add(Me.Label138)
        Me.TabPage9.Controls.Add(Me.Label153)
        Me.TabPage9.Controls.Add(Me.Label135)
        Me.TabPage9.Controls.Add(Me.Label144)
        Me.TabPage9.Controls.Add(Me.NumericUpDown21)
        Me.TabPage9.Controls.Add(Me.Label39)
        Me.TabPage9.Location = New System.Drawing.Point(4, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(371, 88)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "立体"
        Me.Button51.BackColor = System.Drawing.Color.DarkViolet
        Me.Button51.ForeColor = System.Drawing.Color.White
        Me.Button51.Location = New System.Drawing.Point(121, 60)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(115, 24)
        Me.Button51.TabIndex = 38
        Me.Button51.Text = "縁文字をON/OFF"
        Me.ToolTip1.SetToolTip(Me.Button51, "立体化では縁文字が表示されていると文字ボヤケしますのでON/OFFを切替します")
        Me.Button51.UseVisualStyleBackColor = False
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.RadioButton31)
        Me.GroupBox8.Controls.Add(Me.RadioButton30)
        Me.GroupBox8.Controls.Add(Me.RadioButton29)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox8.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(109, 82)
        Me.GroupBox8.TabIndex = 37
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "文字立体区分"
        Me.RadioButton31.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton31.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioButton31.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RadioButton31.Location = New System.Drawing.Point(12, 57)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(81, 22)
        Me.RadioButton31.TabIndex = 0
        Me.RadioButton31.Text = "正面立体"
        Me.RadioButton31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton31.UseVisualStyleBackColor = False
        Me.RadioButton30.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton30.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioButton30.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton30.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RadioButton30.Location = New System.Drawing.Point(12, 35)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(81, 22)
        Me.RadioButton30.TabIndex = 0
        Me.RadioButton30.Text = "横型立体"
        Me.RadioButton30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton30.UseVisualStyleBackColor = False
        Me.RadioButton29.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton29.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioButton29.Checked = True
        Me.RadioButton29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton29.ForeColor = System.Drawing.Color.Black
        Me.RadioButton29.Location = New System.Drawing.Point(12, 12)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(81, 22)
        Me.RadioButton29.TabIndex = 0
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Text = "立体なし"
        Me.RadioButton29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton29.UseVisualStyleBackColor = False
        Me.TrackBar7.AutoSize = False
        Me.TrackBar7.BackColor = System.Drawing.Color.Aquamarine
        Me.TrackBar7.LargeChange = 1
        Me.TrackBar7.Location = New System.Drawing.Point(248, 41)
        Me.TrackBar7.Maximum = 21
        Me.TrackBar7.Minimum = 2
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Size = New System.Drawing.Size(98, 22)
        Me.TrackBar7.TabIndex = 19
        Me.TrackBar7.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar7.Value = 12
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(256, 26)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(51, 12)
        Me.Label137.TabIndex = 6
        Me.Label137.Text = "影の濃度"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NumericUpDown40.Location = New System.Drawing.Point(172, 37)
        Me.NumericUpDown40.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.NumericUpDown40.Name = "NumericUpDown40"
        Me.NumericUpDown40.Size = New System.Drawing.Size(50, 19)
        Me.NumericUpDown40.TabIndex = 35
        Me.NumericUpDown40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(348, 44)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(17, 12)
        Me.Label89.TabIndex = 6
        Me.Label89.Text = "暗"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(307, 26)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(17, 12)
        Me.Label138.TabIndex = 6
        Me.Label138.Text = "12"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(119, 16)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(49, 12)
        Me.Label153.TabIndex = 6
        Me.Label153.Text = "立体高さ"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(231, 45)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(17, 12)
        Me.Label135.TabIndex = 6
        Me.Label135.Text = "明"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.White
        Me.Label144.Location = New System.Drawing.Point(317, 7)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(50, 12)
        Me.Label144.TabIndex = 13
        Me.Label144.Text = "×枠付き"
        Me.NumericUpDown21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown21.Location = New System.Drawing.Point(171, 10)
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown21.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(51, 23)
        Me.NumericUpDown21.TabIndex = 16
        Me.NumericUpDown21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown21, "最大14まで。影の濃度で立体化の調整をする")
        Me.NumericUpDown21.Value = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(137, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 12)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "影色"
        Me.TabPage4.BackColor = System.Drawing.Color.LightGreen
        Me.TabPage4.Controls.Add(Me.CheckBox28)
        Me.TabPage4.Controls.Add(Me.GroupBox29)
        Me.TabPage4.Controls.Add(Me.CheckBox58)
        Me.TabPage4.Controls.Add(Me.Button27)
        Me.TabPage4.Controls.Add(Me.NumericUpDown8)
        Me.TabPage4.Controls.Add(Me.Label152)
        Me.TabPage4.Controls.Add(Me.Label151)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.RadioButton21)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(371, 88)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "1)横書"
        Me.CheckBox28.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox28.Location = New System.Drawing.Point(10, 36)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(109, 32)
        Me.CheckBox28.TabIndex = 11
        Me.CheckBox28.Text = "通常文章ON/OFF"
        Me.CheckBox28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox28, "本ボタンONでは文章単位になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縦書きもできます。また2)立体にも適用し" &
        "ます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CheckBox28.UseVisualStyleBackColor = True
        Me.GroupBox29.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox29.Controls.Add(Me.Label103)
        Me.GroupBox29.Controls.Add(Me.NumericUpDown30)
        Me.GroupBox29.Controls.Add(Me.NumericUpDown31)
        Me.GroupBox29.Controls.Add(Me.Label104)
        Me.GroupBox29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox29.Location = New System.Drawing.Point(126, 23)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(232, 36)
        Me.GroupBox29.TabIndex = 4
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Visible = False
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(9, 16)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(49, 12)
        Me.Label103.TabIndex = 7
        Me.Label103.Text = "拡大(％)"
        Me.NumericUpDown30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown30.Location = New System.Drawing.Point(64, 11)
        Me.NumericUpDown30.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown30.TabIndex = 11
        Me.NumericUpDown30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown30.Value = New Decimal(New Integer() {62, 0, 0, 0})
        Me.NumericUpDown31.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown31.Location = New System.Drawing.Point(173, 13)
        Me.NumericUpDown31.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDown31.Name = "NumericUpDown31"
        Me.NumericUpDown31.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown31.TabIndex = 11
        Me.NumericUpDown31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(119, 16)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(51, 12)
        Me.Label104.TabIndex = 7
        Me.Label104.Text = "上下並び"
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox58.Location = New System.Drawing.Point(118, 8)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox58.TabIndex = 10
        Me.CheckBox58.Text = "漢字のみ大きく"
        Me.CheckBox58.UseVisualStyleBackColor = False
        Me.Button27.Location = New System.Drawing.Point(244, 59)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(34, 23)
        Me.Button27.TabIndex = 6
        Me.Button27.Text = "戻し"
        Me.Button27.UseVisualStyleBackColor = True
        Me.NumericUpDown8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown8.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown8.Location = New System.Drawing.Point(180, 61)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(62, 22)
        Me.NumericUpDown8.TabIndex = 5
        Me.NumericUpDown8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown8, "角度を変更します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（60度から－60度に変更可能）")
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(215, 7)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(156, 12)
        Me.Label152.TabIndex = 7
        Me.Label152.Text = "×通常文章は縞柄のみ適用可"
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(6, 70)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(113, 12)
        Me.Label151.TabIndex = 7
        Me.Label151.Text = "ONで文章単位で描画"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(128, 66)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 12)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "回転角度"
        Me.RadioButton21.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton21.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton21.Checked = True
        Me.RadioButton21.Location = New System.Drawing.Point(10, 4)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(71, 30)
        Me.RadioButton21.TabIndex = 0
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "横書き"
        Me.RadioButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton21.UseVisualStyleBackColor = False
        Me.TabPage1.BackColor = System.Drawing.Color.DarkSalmon
        Me.TabPage1.Controls.Add(Me.RadioButton25)
        Me.TabPage1.Controls.Add(Me.CheckBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox21)
        Me.TabPage1.Controls.Add(Me.Button42)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(371, 88)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "2)一文字"
        Me.RadioButton25.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton25.Location = New System.Drawing.Point(6, 4)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(94, 30)
        Me.RadioButton25.TabIndex = 34
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "一文字描き"
        Me.RadioButton25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton25.UseVisualStyleBackColor = True
        Me.CheckBox12.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox12.Location = New System.Drawing.Point(284, 2)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(84, 28)
        Me.CheckBox12.TabIndex = 25
        Me.CheckBox12.Text = "一文字入力"
        Me.CheckBox12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox12.UseVisualStyleBackColor = False
        Me.CheckBox12.Visible = False
        Me.GroupBox21.Controls.Add(Me.Label33)
        Me.GroupBox21.Controls.Add(Me.Button43)
        Me.GroupBox21.Controls.Add(Me.Button44)
        Me.GroupBox21.ForeColor = System.Drawing.Color.White
        Me.GroupBox21.Location = New System.Drawing.Point(251, 31)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(110, 54)
        Me.GroupBox21.TabIndex = 32
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "文字角度"
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(57, -2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(30, 17)
        Me.Label33.TabIndex = 30
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button43.BackColor = System.Drawing.Color.MediumOrchid
        Me.Button43.BackgroundImage = CType(resources.GetObject("Button43.BackgroundImage"), System.Drawing.Image)
        Me.Button43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button43.ForeColor = System.Drawing.Color.Black
        Me.Button43.Location = New System.Drawing.Point(7, 16)
        Me.Button43.Name = "Button43"
        Me.Button43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button43.Size = New System.Drawing.Size(45, 32)
        Me.Button43.TabIndex = 29
        Me.Button43.Text = "F5"
        Me.Button43.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button43.UseVisualStyleBackColor = False
        Me.Button44.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button44.BackgroundImage = CType(resources.GetObject("Button44.BackgroundImage"), System.Drawing.Image)
        Me.Button44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button44.ForeColor = System.Drawing.Color.Black
        Me.Button44.Location = New System.Drawing.Point(57, 15)
        Me.Button44.Name = "Button44"
        Me.Button44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button44.Size = New System.Drawing.Size(45, 32)
        Me.Button44.TabIndex = 29
        Me.Button44.Text = "F6"
        Me.Button44.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button44.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button44.UseVisualStyleBackColor = False
        Me.Button42.BackColor = System.Drawing.Color.Gainsboro
        Me.Button42.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button42.Location = New System.Drawing.Point(81, 39)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(45, 46)
        Me.Button42.TabIndex = 33
        Me.Button42.Text = "文字送り"
        Me.Button42.UseVisualStyleBackColor = False
        Me.Button20.BackColor = System.Drawing.Color.Gainsboro
        Me.Button20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button20.Location = New System.Drawing.Point(27, 39)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(45, 46)
        Me.Button20.TabIndex = 30
        Me.Button20.Text = "一字" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "戻り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "消し"
        Me.ToolTip1.SetToolTip(Me.Button20, "一文字づつ書いた文字を戻します。前文章の戻しはできません。")
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button20.Visible = False
        Me.GroupBox19.Controls.Add(Me.Label31)
        Me.GroupBox19.Controls.Add(Me.Button41)
        Me.GroupBox19.Controls.Add(Me.Button9)
        Me.GroupBox19.ForeColor = System.Drawing.Color.White
        Me.GroupBox19.Location = New System.Drawing.Point(135, 30)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(110, 54)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "文字サイズ"
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(62, -3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 17)
        Me.Label31.TabIndex = 33
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button41.BackColor = System.Drawing.Color.Purple
        Me.Button41.Location = New System.Drawing.Point(55, 16)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(45, 32)
        Me.Button41.TabIndex = 31
        Me.Button41.Text = "大/F2"
        Me.Button41.UseVisualStyleBackColor = False
        Me.Button9.BackColor = System.Drawing.Color.SlateGray
        Me.Button9.Location = New System.Drawing.Point(5, 16)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(45, 32)
        Me.Button9.TabIndex = 31
        Me.Button9.Text = "小/F1"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Location = New System.Drawing.Point(15, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 18)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label10, "現在の文字番目を表示する")
        Me.Label10.Visible = False
        Me.TabPage5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage5.Controls.Add(Me.NumericUpDown39)
        Me.TabPage5.Controls.Add(Me.Label146)
        Me.TabPage5.Controls.Add(Me.NumericUpDown14)
        Me.TabPage5.Controls.Add(Me.NumericUpDown12)
        Me.TabPage5.Controls.Add(Me.ComboBox1)
        Me.TabPage5.Controls.Add(Me.Label148)
        Me.TabPage5.Controls.Add(Me.Label147)
        Me.TabPage5.Controls.Add(Me.Label149)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.RadioButton17)
        Me.TabPage5.Controls.Add(Me.RadioButton18)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(371, 88)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "3)円形"
        Me.NumericUpDown39.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown39.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown39.Location = New System.Drawing.Point(310, 36)
        Me.NumericUpDown39.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDown39.Name = "NumericUpDown39"
        Me.NumericUpDown39.Size = New System.Drawing.Size(54, 22)
        Me.NumericUpDown39.TabIndex = 14
        Me.NumericUpDown39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown39.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.Color.White
        Me.Label146.Location = New System.Drawing.Point(230, 7)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(132, 24)
        Me.Label146.TabIndex = 13
        Me.Label146.Text = "×縦書き" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×100%以外は枠付き不可"
        Me.NumericUpDown14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown14.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown14.Location = New System.Drawing.Point(168, 62)
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown14.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown14.TabIndex = 12
        Me.NumericUpDown14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown12.Location = New System.Drawing.Point(168, 38)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown12.TabIndex = 12
        Me.NumericUpDown12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown12, "円弧の高さ/低さを変更します。")
        Me.NumericUpDown12.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"円弧", "半円", "全円"})
        Me.ComboBox1.Location = New System.Drawing.Point(152, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(61, 23)
        Me.ComboBox1.TabIndex = 13
        Me.ComboBox1.Text = "円弧"
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(218, 68)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(104, 12)
        Me.Label148.TabIndex = 6
        Me.Label148.Text = "(下向きはマイナスに）"
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(80, 67)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(87, 12)
        Me.Label147.TabIndex = 6
        Me.Label147.Text = "円弧の回転角度"
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(224, 41)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(85, 12)
        Me.Label149.TabIndex = 6
        Me.Label149.Text = "先端縮小率(％)"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(104, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 12)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "円弧の変形"
        Me.RadioButton17.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton17.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton17.Location = New System.Drawing.Point(10, 5)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(78, 30)
        Me.RadioButton17.TabIndex = 4
        Me.RadioButton17.Text = "上向き"
        Me.RadioButton17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton17.UseVisualStyleBackColor = False
        Me.RadioButton18.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton18.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton18.Location = New System.Drawing.Point(10, 33)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(78, 30)
        Me.RadioButton18.TabIndex = 5
        Me.RadioButton18.Text = "下向き"
        Me.RadioButton18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton18.UseVisualStyleBackColor = False
        Me.TabPage6.BackColor = System.Drawing.Color.Plum
        Me.TabPage6.Controls.Add(Me.Label142)
        Me.TabPage6.Controls.Add(Me.GroupBox31)
        Me.TabPage6.Controls.Add(Me.NumericUpDown32)
        Me.TabPage6.Controls.Add(Me.NumericUpDown11)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Controls.Add(Me.Label111)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.RadioButton22)
        Me.TabPage6.Controls.Add(Me.NumericUpDown9)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(371, 88)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "4)波形"
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.White
        Me.Label142.Location = New System.Drawing.Point(302, 6)
    End Sub

End Class
