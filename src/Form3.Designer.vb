<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.移動停止ONOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.文字編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集の選択解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.文字の連続削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.Button19 = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.CheckBox47 = New System.Windows.Forms.CheckBox
        Me.CheckBox61 = New System.Windows.Forms.CheckBox
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button24 = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.RadioButton48 = New System.Windows.Forms.RadioButton
        Me.RadioButton49 = New System.Windows.Forms.RadioButton
        Me.RadioButton47 = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton50 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.TrackBar6 = New System.Windows.Forms.TrackBar
        Me.RadioButton52 = New System.Windows.Forms.RadioButton
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.RadioButton63 = New System.Windows.Forms.RadioButton
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Button51 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.RadioButton31 = New System.Windows.Forms.RadioButton
        Me.RadioButton30 = New System.Windows.Forms.RadioButton
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.TrackBar7 = New System.Windows.Forms.TrackBar
        Me.Label137 = New System.Windows.Forms.Label
        Me.NumericUpDown40 = New System.Windows.Forms.NumericUpDown
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown
        Me.Label39 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown
        Me.Label104 = New System.Windows.Forms.Label
        Me.CheckBox58 = New System.Windows.Forms.CheckBox
        Me.Button27 = New System.Windows.Forms.Button
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.NumericUpDown39 = New System.Windows.Forms.NumericUpDown
        Me.Label146 = New System.Windows.Forms.Label
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label142 = New System.Windows.Forms.Label
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.CheckBox60 = New System.Windows.Forms.CheckBox
        Me.CheckBox59 = New System.Windows.Forms.CheckBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.Label37 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label143 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label145 = New System.Windows.Forms.Label
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton46 = New System.Windows.Forms.RadioButton
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Button59 = New System.Windows.Forms.Button
        Me.Button52 = New System.Windows.Forms.Button
        Me.CheckBox63 = New System.Windows.Forms.CheckBox
        Me.RadioButton34 = New System.Windows.Forms.RadioButton
        Me.RadioButton33 = New System.Windows.Forms.RadioButton
        Me.RadioButton32 = New System.Windows.Forms.RadioButton
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Button65 = New System.Windows.Forms.Button
        Me.Label71 = New System.Windows.Forms.Label
        Me.Button66 = New System.Windows.Forms.Button
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.RadioButton70 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button98 = New System.Windows.Forms.Button
        Me.Button97 = New System.Windows.Forms.Button
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox51 = New System.Windows.Forms.CheckBox
        Me.CheckBox57 = New System.Windows.Forms.CheckBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TrackBar5 = New System.Windows.Forms.TrackBar
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.CheckBox48 = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Button74 = New System.Windows.Forms.Button
        Me.RadioButton58 = New System.Windows.Forms.RadioButton
        Me.Label87 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.RadioButton62 = New System.Windows.Forms.RadioButton
        Me.RadioButton61 = New System.Windows.Forms.RadioButton
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton57 = New System.Windows.Forms.RadioButton
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox52 = New System.Windows.Forms.CheckBox
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox45 = New System.Windows.Forms.CheckBox
        Me.Button77 = New System.Windows.Forms.Button
        Me.Button75 = New System.Windows.Forms.Button
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.Button70 = New System.Windows.Forms.Button
        Me.Button76 = New System.Windows.Forms.Button
        Me.Label82 = New System.Windows.Forms.Label
        Me.RadioButton60 = New System.Windows.Forms.RadioButton
        Me.RadioButton59 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.CheckBox62 = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Button71 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton51 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.CheckBox50 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button18 = New System.Windows.Forms.Button
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Label139 = New System.Windows.Forms.Label
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.CheckBox53 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.CheckBox44 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox49 = New System.Windows.Forms.CheckBox
        Me.CheckBox55 = New System.Windows.Forms.CheckBox
        Me.CheckBox56 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Button69 = New System.Windows.Forms.Button
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button63 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Label8 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.白紙化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.白紙の色変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.表示ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.表示ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Cm表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.Button68 = New System.Windows.Forms.Button
        Me.Button67 = New System.Windows.Forms.Button
        Me.Button87 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button82 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Button89 = New System.Windows.Forms.Button
        Me.Button90 = New System.Windows.Forms.Button
        Me.Button53 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.Button78 = New System.Windows.Forms.Button
        Me.Button80 = New System.Windows.Forms.Button
        Me.Button95 = New System.Windows.Forms.Button
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Label79 = New System.Windows.Forms.Label
        Me.Button86 = New System.Windows.Forms.Button
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.NumericUpDown37 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown36 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Button56 = New System.Windows.Forms.Button
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.Button58 = New System.Windows.Forms.Button
        Me.Button55 = New System.Windows.Forms.Button
        Me.Button57 = New System.Windows.Forms.Button
        Me.Button54 = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.TrackBar3 = New System.Windows.Forms.TrackBar
        Me.Label154 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label160 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.RadioButton68 = New System.Windows.Forms.RadioButton
        Me.RadioButton67 = New System.Windows.Forms.RadioButton
        Me.RadioButton66 = New System.Windows.Forms.RadioButton
        Me.Button83 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button85 = New System.Windows.Forms.Button
        Me.Button84 = New System.Windows.Forms.Button
        Me.Button94 = New System.Windows.Forms.Button
        Me.Button93 = New System.Windows.Forms.Button
        Me.Button92 = New System.Windows.Forms.Button
        Me.Button91 = New System.Windows.Forms.Button
        Me.Button79 = New System.Windows.Forms.Button
        Me.Button81 = New System.Windows.Forms.Button
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TabControl5 = New System.Windows.Forms.TabControl
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Button60 = New System.Windows.Forms.Button
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Button88 = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Button62 = New System.Windows.Forms.Button
        Me.Button61 = New System.Windows.Forms.Button
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Button49 = New System.Windows.Forms.Button
        Me.Label159 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label118 = New System.Windows.Forms.Label
        Me.NumericUpDown38 = New System.Windows.Forms.NumericUpDown
        Me.Label156 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label98 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label85 = New System.Windows.Forms.Label
        Me.Button73 = New System.Windows.Forms.Button
        Me.Button72 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label63 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.移動停止ONOFFToolStripMenuItem, Me.ToolStripSeparator16, Me.ToolStripMenuItem3, Me.ToolStripSeparator7, Me.文字編集ToolStripMenuItem, Me.編集の選択解除ToolStripMenuItem, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.文字の連続削除ToolStripMenuItem, Me.ToolStripSeparator17})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 144)
        '
        '移動停止ONOFFToolStripMenuItem
        '
        Me.移動停止ONOFFToolStripMenuItem.Name = "移動停止ONOFFToolStripMenuItem"
        Me.移動停止ONOFFToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.移動停止ONOFFToolStripMenuItem.Text = "移動停止ON/OFF"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(165, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem3.Text = "文章セットON"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(165, 6)
        '
        '文字編集ToolStripMenuItem
        '
        Me.文字編集ToolStripMenuItem.Name = "文字編集ToolStripMenuItem"
        Me.文字編集ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.文字編集ToolStripMenuItem.Text = "編集モードON/OFF"
        '
        '編集の選択解除ToolStripMenuItem
        '
        Me.編集の選択解除ToolStripMenuItem.Name = "編集の選択解除ToolStripMenuItem"
        Me.編集の選択解除ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.編集の選択解除ToolStripMenuItem.Text = "編集時の選択解除"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(165, 6)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(165, 6)
        '
        '文字の連続削除ToolStripMenuItem
        '
        Me.文字の連続削除ToolStripMenuItem.Name = "文字の連続削除ToolStripMenuItem"
        Me.文字の連続削除ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.文字の連続削除ToolStripMenuItem.Text = "最後消し"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(165, 6)
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.DarkViolet
        Me.Button19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button19.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button19.Location = New System.Drawing.Point(86, 37)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(62, 42)
        Me.Button19.TabIndex = 30
        Me.Button19.Text = "最後消し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ｾｯﾄ)"
        Me.ToolTip1.SetToolTip(Me.Button19, "最後に入力した文章から、文章単位で連続で削除していきます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右クリックでも同じ動" & _
                "作ができます。")
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.CheckBox47)
        Me.Panel9.Controls.Add(Me.CheckBox61)
        Me.Panel9.Controls.Add(Me.RadioButton24)
        Me.Panel9.Controls.Add(Me.GroupBox14)
        Me.Panel9.Controls.Add(Me.ComboBox6)
        Me.Panel9.Controls.Add(Me.GroupBox15)
        Me.Panel9.Controls.Add(Me.GroupBox12)
        Me.Panel9.Controls.Add(Me.GroupBox16)
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Controls.Add(Me.GroupBox17)
        Me.Panel9.Controls.Add(Me.GroupBox11)
        Me.Panel9.Controls.Add(Me.CheckBox22)
        Me.Panel9.Controls.Add(Me.TabControl2)
        Me.Panel9.Location = New System.Drawing.Point(464, 36)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(902, 127)
        Me.Panel9.TabIndex = 1
        Me.Panel9.Visible = False
        '
        'CheckBox47
        '
        Me.CheckBox47.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox47.BackColor = System.Drawing.Color.Sienna
        Me.CheckBox47.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox47.Location = New System.Drawing.Point(72, 91)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(89, 28)
        Me.CheckBox47.TabIndex = 47
        Me.CheckBox47.Text = "移動停止(&S)"
        Me.CheckBox47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox47, "仮表示文字の移動を停止します")
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'CheckBox61
        '
        Me.CheckBox61.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox61.BackColor = System.Drawing.Color.White
        Me.CheckBox61.Location = New System.Drawing.Point(2, 95)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(66, 22)
        Me.CheckBox61.TabIndex = 40
        Me.CheckBox61.Text = "100%透明化"
        Me.CheckBox61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox61.UseVisualStyleBackColor = False
        '
        'RadioButton24
        '
        Me.RadioButton24.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton24.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton24.ForeColor = System.Drawing.Color.Black
        Me.RadioButton24.Location = New System.Drawing.Point(26, 39)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(43, 20)
        Me.RadioButton24.TabIndex = 0
        Me.RadioButton24.Text = "ランダム並び"
        Me.RadioButton24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton24.UseVisualStyleBackColor = False
        Me.RadioButton24.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.GroupBox14.Controls.Add(Me.Button6)
        Me.GroupBox14.Controls.Add(Me.ComboBox8)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox14.Location = New System.Drawing.Point(547, 49)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(77, 65)
        Me.GroupBox14.TabIndex = 46
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "B)文字高"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Location = New System.Drawing.Point(10, 38)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(52, 22)
        Me.Button6.TabIndex = 47
        Me.Button6.Text = "reset"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.Color.Violet
        Me.ComboBox8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"0.2", "0.4", "0.6", "0.8", "1.0", "1.2", "1.4", "1.6", "1.8", "2.0", "2.2", "2.4", "2.6", "2.8", "3.0", "3.5", "4.0", "4.5", "5.0"})
        Me.ComboBox8.Location = New System.Drawing.Point(9, 15)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(52, 21)
        Me.ComboBox8.TabIndex = 46
        Me.ComboBox8.Text = "1.0"
        Me.ToolTip1.SetToolTip(Me.ComboBox8, "文字高さのみを数値比分だけ高くします")
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ComboBox6.Location = New System.Drawing.Point(13, 74)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(45, 20)
        Me.ComboBox6.TabIndex = 21
        Me.ComboBox6.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ComboBox6, "文字透明度は、0で不透明、100で完全透明になります")
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.Salmon
        Me.GroupBox15.Controls.Add(Me.Button22)
        Me.GroupBox15.Controls.Add(Me.Button23)
        Me.GroupBox15.Controls.Add(Me.TrackBar4)
        Me.GroupBox15.Controls.Add(Me.Label22)
        Me.GroupBox15.Controls.Add(Me.Button24)
        Me.GroupBox15.ForeColor = System.Drawing.Color.White
        Me.GroupBox15.Location = New System.Drawing.Point(72, 3)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(90, 86)
        Me.GroupBox15.TabIndex = 33
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "[文字間隔]"
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.SlateGray
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(2, 14)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(34, 38)
        Me.Button22.TabIndex = 14
        Me.Button22.Text = "狭く" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/F3"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(54, 14)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(34, 38)
        Me.Button23.TabIndex = 14
        Me.Button23.Text = "広く" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/F4"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'TrackBar4
        '
        Me.TrackBar4.AutoSize = False
        Me.TrackBar4.BackColor = System.Drawing.Color.Black
        Me.TrackBar4.LargeChange = 10
        Me.TrackBar4.Location = New System.Drawing.Point(4, 61)
        Me.TrackBar4.Maximum = 200
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(84, 20)
        Me.TrackBar4.SmallChange = 10
        Me.TrackBar4.TabIndex = 15
        Me.TrackBar4.TickFrequency = 10
        Me.TrackBar4.Value = 100
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(38, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 12)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "0"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button24
        '
        Me.Button24.ForeColor = System.Drawing.Color.Black
        Me.Button24.Location = New System.Drawing.Point(34, 14)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(22, 29)
        Me.Button24.TabIndex = 14
        Me.Button24.Text = "戻"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.CheckBox36)
        Me.GroupBox12.Controls.Add(Me.CheckBox25)
        Me.GroupBox12.Controls.Add(Me.CheckBox7)
        Me.GroupBox12.Controls.Add(Me.RadioButton48)
        Me.GroupBox12.Controls.Add(Me.RadioButton49)
        Me.GroupBox12.Controls.Add(Me.RadioButton47)
        Me.GroupBox12.ForeColor = System.Drawing.Color.White
        Me.GroupBox12.Location = New System.Drawing.Point(776, 2)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(116, 112)
        Me.GroupBox12.TabIndex = 38
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "E)枠付き文字"
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox36.ForeColor = System.Drawing.Color.White
        Me.CheckBox36.Location = New System.Drawing.Point(6, 69)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(57, 16)
        Me.CheckBox36.TabIndex = 16
        Me.CheckBox36.Text = "文のみ"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox25.ForeColor = System.Drawing.Color.White
        Me.CheckBox25.Location = New System.Drawing.Point(61, 68)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(55, 16)
        Me.CheckBox25.TabIndex = 16
        Me.CheckBox25.Text = "文なし"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.White
        Me.CheckBox7.Location = New System.Drawing.Point(6, 90)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(92, 16)
        Me.CheckBox7.TabIndex = 16
        Me.CheckBox7.Text = "影背景(影柄)"
        Me.ToolTip1.SetToolTip(Me.CheckBox7, "影文字にある「影柄」の選択柄を表示します")
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton48.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton48.ForeColor = System.Drawing.Color.Black
        Me.RadioButton48.Location = New System.Drawing.Point(58, 37)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(52, 24)
        Me.RadioButton48.TabIndex = 15
        Me.RadioButton48.Text = "四角枠"
        Me.RadioButton48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton48, "文字に四角枠が追加されます。適用は1)角度、2)3)半円、4)波のみとなります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また、縁文字と文字の" & _
                "影および、文字回転には適用されません")
        Me.RadioButton48.UseVisualStyleBackColor = False
        '
        'RadioButton49
        '
        Me.RadioButton49.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton49.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton49.Checked = True
        Me.RadioButton49.ForeColor = System.Drawing.Color.Black
        Me.RadioButton49.Location = New System.Drawing.Point(6, 13)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(104, 24)
        Me.RadioButton49.TabIndex = 15
        Me.RadioButton49.TabStop = True
        Me.RadioButton49.Text = "枠なし"
        Me.RadioButton49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton49.UseVisualStyleBackColor = False
        '
        'RadioButton47
        '
        Me.RadioButton47.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton47.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton47.ForeColor = System.Drawing.Color.Black
        Me.RadioButton47.Location = New System.Drawing.Point(6, 37)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(52, 24)
        Me.RadioButton47.TabIndex = 15
        Me.RadioButton47.Text = "丸枠"
        Me.RadioButton47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.RadioButton47, "文字に丸枠が追加されます。適用は1)角度、2)3)半円、4)波のみとなります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また、縁文字と文" & _
                "字の影および、文字回転には適用されません")
        Me.RadioButton47.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox16.Controls.Add(Me.RadioButton19)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox16.Controls.Add(Me.Label32)
        Me.GroupBox16.Controls.Add(Me.RadioButton7)
        Me.GroupBox16.Controls.Add(Me.RadioButton8)
        Me.GroupBox16.ForeColor = System.Drawing.Color.White
        Me.GroupBox16.Location = New System.Drawing.Point(625, 2)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(74, 112)
        Me.GroupBox16.TabIndex = 34
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "C)文字色"
        '
        'RadioButton19
        '
        Me.RadioButton19.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton19.BackColor = System.Drawing.Color.Ivory
        Me.RadioButton19.Checked = True
        Me.RadioButton19.ForeColor = System.Drawing.Color.Black
        Me.RadioButton19.Location = New System.Drawing.Point(4, 14)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(67, 24)
        Me.RadioButton19.TabIndex = 2
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "一色固定"
        Me.RadioButton19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton19.UseVisualStyleBackColor = False
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown4.Location = New System.Drawing.Point(38, 88)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(32, 19)
        Me.NumericUpDown4.TabIndex = 2
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown4, "1～6の適用最大数：文字色順とランダム色の時")
        Me.NumericUpDown4.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
        Call Me.InitializeComponentPart7()
    End Sub
End Class
