' Sets up and tears down an image-editing window. Load sizes the form, prepares the thumbnail and
' icon/text buffers, and fills the font, size, hatch-pattern and shape lists. It also restores
' saved settings and colour swatches, and sets f3_startFL last. FormClosing asks before discarding
' unsaved edits, clears Form1's open flag, writes colours back when they changed, and then closes
' Form1 too. The owner-draw handlers paint four tab strips and the font list, and depend on Load
' having switched those controls to owner-draw mode. CropToCircle and ContainsJapaneseCharacters
' read no form fields.
Imports System.Globalization
Imports System.Drawing.Drawing2D

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True in Load.
    ''' </summary>
    Public myStart As Boolean
    Public gazou_Hyoji As Boolean
    ''' <summary>
    ''' Two-dimensional thumbnail table; Load resizes it to four rows (0 to 3) by one column before
    ''' s_sumnaliMake runs.
    ''' </summary>
    Public mySamunaile(,) As String
    Private Hen_iro_to As Int16
    ''' <summary>
    ''' Together with moto_p1_h, holds the picture box size that Load assigns, 790 by 560.
    ''' </summary>
    Private moto_p1_w As Integer
    Private moto_p1_h As Integer
    ''' <summary>
    ''' Becomes True only near the end of Load, after the lists and swatches have been filled.
    ''' </summary>
    Private Icon_On As Boolean

    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns a square bitmap whose side is the shorter edge of the input, with only the inscribed
    ''' circle painted. The whole source is scaled into that square, so a 400x300 image becomes
    ''' 300x300 with its full width squeezed in.
    ''' </summary>
    Public Function CropToCircle(ByVal originalImage As Image) As Image
        Dim st_w As Integer = Math.Min(originalImage.Width, originalImage.Height)
        ' A new Bitmap of this size is 32-bit ARGB and starts fully transparent, so everything
        ' outside the clip ellipse stays transparent.
        Dim croppedImage As Bitmap = New Bitmap(st_w, st_w)

        Using g As Graphics = Graphics.FromImage(croppedImage)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim path As GraphicsPath = New GraphicsPath()
            path.AddEllipse(0, 0, st_w, st_w)
            g.SetClip(path)
            ' The source rectangle is the entire original image, not a centred square, and the
            ' clip set above limits drawing to the circle.
            g.DrawImage(originalImage, New Rectangle(0, 0, st_w, st_w), New Rectangle(0, 0, originalImage.Width, originalImage.Height), GraphicsUnit.Pixel)
            path.Dispose()
        End Using

        Return croppedImage
    End Function

    ''' <summary>
    ''' Answering No cancels the close and skips everything below, including the open flag, the
    ''' colour save and the disposal of PictureBox1.
    ''' </summary>
    Private Sub Form3_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The dialog is shown only while f3_datasaveFL is set; otherwise closing goes straight on.
        If f3_datasaveFL Then
            Dim result As Long = MessageBox.Show("編集した画像を保存していませんが、よろしいでしょうか？", "注意", MessageBoxButtons.YesNo)
            If result = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Lets Form1 know this window is no longer open. Because it comes after the prompt, a
        ' cancelled close leaves the flag as it was.
        Form1.f3_OPen = False

        ' Colours are written back only when color_ChangeFL shows they were changed in this
        ' session.
        If color_ChangeFL Then color_write()

        ' A value above 70 in ComboBox6 resets the saved moji_to setting to 0; otherwise the
        ' setting is left untouched.
        If CInt(Me.ComboBox6.Text) > 70 Then
            My.Settings.moji_to = 0
        End If

        ' The picture box is disposed before Form1 is closed, so closing this window also ends the
        ' main form.
        PictureBox1.Dispose()

        Form1.Close()

    End Sub

    Private Sub Form3_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The form is pinned to the top of the primary screen and made 35 pixels shorter than the
        ' screen height. Because it uses Bounds rather than the working area, that gap is what
        ' leaves room for the taskbar.
        Dim myHeight As Integer = Screen.PrimaryScreen.Bounds.Height - 35  ' タスクバーの分の余白を空ける
        Me.Top = 0
        Me.Width = 1300
        Me.Height = myHeight
        gazou_Hyoji = True
        myStart = True

        Me.PictureBox1.Width = 790
        Me.PictureBox1.Height = 560
        ' The size is read back only after it has been set, so these fields hold 790 and 560
        ' whatever size the designer gave the box.
        moto_p1_w = Me.PictureBox1.Width
        moto_p1_h = Me.PictureBox1.Height

        s_Gazou()


        ' ReDim without Preserve clears the table. It must come after s_Gazou and before
        ' s_sumnaliMake, which receives False here.
        ReDim mySamunaile(3, 0)
        s_sumnaliMake(False)

        ' Fourteen rows (0 to 13) for icons and twenty-one (0 to 20) for text entries, each
        ' starting with a single column.
        ReDim strIcon(13, 0)        'icon
        ReDim strMoji(20, 0)

        ComboBox2.DrawMode = DrawMode.OwnerDrawFixed

        Dim Fonts As New System.Drawing.Text.InstalledFontCollection()
        Dim fml() As FontFamily = Fonts.Families
        Dim Family As FontFamily
        For Each Family In fml
            ' Only families with a Regular style are listed. ComboBox2_DrawItem builds each font
            ' with the default Regular style, and the Font constructor throws for a family that
            ' lacks it.
            If (Family.IsStyleAvailable(FontStyle.Regular)) Then
                ComboBox2.Items.Add(Family.Name)
            End If
        Next Family

        ' color_In must run first because the swatch lines below read color_Data. Rows 0 to 2 hold
        ' red, green and blue, and columns 0 to 5 hold the six swatches.
        color_In()

        Me.RadioButton1.BackColor = Color.FromArgb(color_Data(0, 0), color_Data(1, 0), color_Data(2, 0))
        Me.RadioButton2.BackColor = Color.FromArgb(color_Data(0, 1), color_Data(1, 1), color_Data(2, 1))
        Me.RadioButton3.BackColor = Color.FromArgb(color_Data(0, 2), color_Data(1, 2), color_Data(2, 2))
        Me.RadioButton4.BackColor = Color.FromArgb(color_Data(0, 3), color_Data(1, 3), color_Data(2, 3))
        Me.RadioButton5.BackColor = Color.FromArgb(color_Data(0, 4), color_Data(1, 4), color_Data(2, 4))
        Me.RadioButton6.BackColor = Color.FromArgb(color_Data(0, 5), color_Data(1, 5), color_Data(2, 5))
        Me.ComboBox6.Text = 0
        moji_tomei = 255  'max 不透明　min　0　透明

        Me.Label19.Text = "1"
        ' Swatch index 0 goes with Label19 showing "1" and with RadioButton1 being checked.
        color_Change(0)
        Me.RadioButton1.Checked = True

        Me.NumericUpDown1.Value = My.Settings.kage_size_set
        Me.NumericUpDown2.Value = My.Settings.fuchi_size_set

        ' FontStyle values are separate bits (Bold 1, Italic 2, Underline 4), so adding them
        ' combines styles. Bold plus Italic plus Underline gives 7. Only the bold test assigns
        ' rather than adds, and CheckBox6 is not loaded from settings here.
        If Me.CheckBox6.Checked = True Then Me.fontS = System.Drawing.FontStyle.Bold
        Me.CheckBox13.Checked = My.Settings.moji_shatai
        If CheckBox13.Checked = True Then Me.fontS += FontStyle.Italic
        Me.CheckBox14.Checked = My.Settings.moji_under
        If CheckBox14.Checked = True Then Me.fontS += FontStyle.Underline

        Me.ComboBox2.Text = My.Settings.Mojifont
        Me.ComboBox3.Text = My.Settings.Mojisize
        Me.ComboBox4.Text = My.Settings.kage_to
        ' Converts a transparency percentage into an alpha value where 255 is opaque. A value of
        ' 40 gives 255 - 102 = 153, and 0 gives 255.
        kage_tomei = 255 - CInt(Me.ComboBox4.Text) * 255 / 100

        ' These sizes are added after the saved text has been restored, so the box keeps the saved
        ' size even if it is not one of these entries.
        Me.ComboBox3.Items.Add(12)
        Me.ComboBox3.Items.Add(14)
        Me.ComboBox3.Items.Add(16)
        Me.ComboBox3.Items.Add(20)
        Me.ComboBox3.Items.Add(24)
        Me.ComboBox3.Items.Add(28)
        Me.ComboBox3.Items.Add(32)
        Me.ComboBox3.Items.Add(48)
        Me.ComboBox3.Items.Add(64)
        Me.ComboBox3.Items.Add(80)
        Me.ComboBox3.Items.Add(100)
        Me.ComboBox3.Items.Add(120)
        Me.ComboBox3.Items.Add(140)
        Me.ComboBox3.Items.Add(160)
        Me.ComboBox3.Items.Add(180)
        Me.ComboBox3.Items.Add(200)
        Me.ComboBox3.Items.Add(220)
        Me.ComboBox3.Items.Add(240)
        Me.ComboBox3.Items.Add(260)
        Me.ComboBox3.Items.Add(300)
        Me.ComboBox3.Items.Add(400)

        ' These four tab strips are painted by the DrawItem handlers below, which only fire once
        ' this mode is set.
        TabControl2.DrawMode = TabDrawMode.OwnerDrawFixed
        TabControl3.DrawMode = TabDrawMode.OwnerDrawFixed
        TabControl4.DrawMode = TabDrawMode.OwnerDrawFixed
        TabControl5.DrawMode = TabDrawMode.OwnerDrawFixed

        sentence_In = Me.RichTextBox1.Text


        Me.NumericUpDown22.Value = My.Settings.kiritori_w
        Me.NumericUpDown23.Value = My.Settings.kiritori_h
        Me.NumericUpDown25.Value = My.Settings.new_w
        Me.NumericUpDown26.Value = My.Settings.new_h
        Me.CheckBox35.Checked = My.Settings.Iconrenhai
        Me.ComboBox7.Text = My.Settings.Fuchi_to
        Me.ComboBox5.Text = My.Settings.Hen_iro_to

        Me.ListView1.Columns.Add("no", 25, HorizontalAlignment.Center)
        Me.ListView1.Columns.Add("柄name", 150, HorizontalAlignment.Left)

        ' Each row's text is a HatchStyle number, and its subitem names the pattern with that enum
        ' value, from Horizontal (0) to SolidDiamond (52). Row 0 carries 99 for no pattern, so a
        ' pattern's row index equals its value plus one.
        Me.ListView1.Items.Add(99)
        Me.ListView1.Items(0).SubItems.Add("柄なし")

        Me.ListView1.Items.Add(0)
        Me.ListView1.Items(1).SubItems.Add("Horizontal")

        Me.ListView1.Items.Add(1)
        Me.ListView1.Items(2).SubItems.Add("Vertical")
        Me.ListView1.Items.Add(2)
        Me.ListView1.Items(3).SubItems.Add("ForwardDiagonal")
        Me.ListView1.Items.Add(3)
        Me.ListView1.Items(4).SubItems.Add("ackwardDiagonal")
        Me.ListView1.Items.Add(4)
        Me.ListView1.Items(5).SubItems.Add("Cross")
        Me.ListView1.Items.Add(5)
        Me.ListView1.Items(6).SubItems.Add("DiagonalCross")
        Me.ListView1.Items.Add(6)
        Me.ListView1.Items(7).SubItems.Add("Percent05")
        Me.ListView1.Items.Add(7)
        Me.ListView1.Items(8).SubItems.Add("Percent10")
        Me.ListView1.Items.Add(8)
        Me.ListView1.Items(9).SubItems.Add("Percent20")
        Me.ListView1.Items.Add(9)
        Me.ListView1.Items(10).SubItems.Add("Percent25")
        Me.ListView1.Items.Add(10)
        Me.ListView1.Items(11).SubItems.Add("Percent30")
        Me.ListView1.Items.Add(11)
        Me.ListView1.Items(12).SubItems.Add("Percent40")
        Me.ListView1.Items.Add(12)
        Me.ListView1.Items(13).SubItems.Add("Percent50")
        Me.ListView1.Items.Add(13)
        Me.ListView1.Items(14).SubItems.Add("Percent60")
        Me.ListView1.Items.Add(14)
        Me.ListView1.Items(15).SubItems.Add("Percent70")
        Me.ListView1.Items.Add(15)
        Me.ListView1.Items(16).SubItems.Add("Percent75")
        Me.ListView1.Items.Add(16)
        Me.ListView1.Items(17).SubItems.Add("Percent80")
        Me.ListView1.Items.Add(17)
        Me.ListView1.Items(18).SubItems.Add("Percent90")
        Me.ListView1.Items.Add(18)
        Me.ListView1.Items(19).SubItems.Add("LightDownwardDiagonal")
        Me.ListView1.Items.Add(19)
        Me.ListView1.Items(20).SubItems.Add("LightUpwardDiagonal")
        Me.ListView1.Items.Add(20)
        Me.ListView1.Items(21).SubItems.Add("DarkDownwardDiagonal")
        Me.ListView1.Items.Add(21)
        Me.ListView1.Items(22).SubItems.Add("DarkUpwardDiagonal")
        Me.ListView1.Items.Add(22)
        Me.ListView1.Items(23).SubItems.Add("WideDownwardDiagonal")
        Me.ListView1.Items.Add(23)
        Me.ListView1.Items(24).SubItems.Add("WideUpwardDiagonal")
        Me.ListView1.Items.Add(24)
        Me.ListView1.Items(25).SubItems.Add("LightVertical")
        Me.ListView1.Items.Add(25)
        Me.ListView1.Items(26).SubItems.Add("LightHorizontal")
        Me.ListView1.Items.Add(26)
        Me.ListView1.Items(27).SubItems.Add("NarrowVertical")
        Me.ListView1.Items.Add(27)
        Me.ListView1.Items(28).SubItems.Add("NarrowHorizontal")
        Me.ListView1.Items.Add(28)
        Me.ListView1.Items(29).SubItems.Add("DarkVertical")
        Me.ListView1.Items.Add(29)
        Me.ListView1.Items(30).SubItems.Add("DarkHorizontal")
        Me.ListView1.Items.Add(30)
        Me.ListView1.Items(31).SubItems.Add("DashedDownwardDiagonal")
        Me.ListView1.Items.Add(31)
        Me.ListView1.Items(32).SubItems.Add("DashedUpwardDiagonal")
        Me.ListView1.Items.Add(32)
        Me.ListView1.Items(33).SubItems.Add("DashedHorizontal")
        Me.ListView1.Items.Add(33)
        Me.ListView1.Items(34).SubItems.Add("DashedVertical")
        Me.ListView1.Items.Add(34)
        Me.ListView1.Items(35).SubItems.Add("SmallConfetti")
        Me.ListView1.Items.Add(35)
        Me.ListView1.Items(36).SubItems.Add("LargeConfetti")
        Me.ListView1.Items.Add(36)
        Me.ListView1.Items(37).SubItems.Add("ZigZag")
        Me.ListView1.Items.Add(37)
        Me.ListView1.Items(38).SubItems.Add("Wave")
        Me.ListView1.Items.Add(38)
        Me.ListView1.Items(39).SubItems.Add("DiagonalBrick")
        Me.ListView1.Items.Add(39)
        Me.ListView1.Items(40).SubItems.Add("HorizontalBrick")
        Me.ListView1.Items.Add(40)
        Me.ListView1.Items(41).SubItems.Add("Weave")
        Me.ListView1.Items.Add(41)
        Me.ListView1.Items(42).SubItems.Add("Plaid")
        Me.ListView1.Items.Add(42)
        Me.ListView1.Items(43).SubItems.Add("Divot")
        Me.ListView1.Items.Add(43)
        Me.ListView1.Items(44).SubItems.Add("DottedGrid")
        Me.ListView1.Items.Add(44)
        Me.ListView1.Items(45).SubItems.Add("DottedDiamond")
        Me.ListView1.Items.Add(45)
        Me.ListView1.Items(46).SubItems.Add("Shingle")
        Me.ListView1.Items.Add(46)
        Me.ListView1.Items(47).SubItems.Add("Trellis")
        Me.ListView1.Items.Add(47)
        Me.ListView1.Items(48).SubItems.Add("Sphere")
        Me.ListView1.Items.Add(48)
        Me.ListView1.Items(49).SubItems.Add("SmallGrid")
        Me.ListView1.Items.Add(49)
        Me.ListView1.Items(50).SubItems.Add("SmallCheckerBoard")
        Me.ListView1.Items.Add(50)
        Me.ListView1.Items(51).SubItems.Add("LargeCheckerBoard")
        Me.ListView1.Items.Add(51)
        Me.ListView1.Items(52).SubItems.Add("OutlinedDiamond")
        Me.ListView1.Items.Add(52)
        Me.ListView1.Items(53).SubItems.Add("SolidDiamond")

        ' The no-pattern row is highlighted to set it apart from the hatch patterns.
        ListView1.Items(0).BackColor = Color.PowderBlue
        ListView1.Items(0).ForeColor = Color.White

        Me.ListView2.Columns.Add("サイズ名", 200, HorizontalAlignment.Center)
        Me.ListView2.Columns.Add("横ピクセル", 80, HorizontalAlignment.Center)
        Me.ListView2.Columns.Add("縦ピクセル", 80, HorizontalAlignment.Center)

        Me.ListView3.Columns.Add("No", 20, HorizontalAlignment.Center)
        Me.ListView3.Columns.Add("画像名", 60, HorizontalAlignment.Left)

        Dim target_g_map As String = Form1.myPath & "\zukei\sph"
        Dim di As New System.IO.DirectoryInfo(target_g_map)
        ' Collects every PNG under zukei\sph in the application path, including subfolders. The
        ' folder must exist, or DirectoryInfo.GetFiles throws.
        Dim sph_files As IO.FileInfo() = di.GetFiles("*.png", System.IO.SearchOption.AllDirectories)
        Dim sph_no As Int16 = 0
        For Each f As IO.FileInfo In sph_files
            Me.ListView3.Items.Add(sph_no + 1)
            ' Rows are numbered from 1, but Items(sph_no) is the row just added only if ListView3
            ' held no rows before the loop. The first file's name is also shown in Label106.
            Me.ListView3.Items(sph_no).SubItems.Add(System.IO.Path.GetFileNameWithoutExtension(f.FullName))
            If sph_no = 0 Then Label106.Text = System.IO.Path.GetFileNameWithoutExtension(f.FullName)
            sph_no += 1
        Next

        ' Fixed twelve-colour palette shown on labels before s_parett runs.
        Me.Label120.BackColor = Color.FromArgb(0, 128, 255)
        Me.Label121.BackColor = Color.FromArgb(0, 0, 255)
        Me.Label122.BackColor = Color.FromArgb(128, 0, 255)
        Me.Label123.BackColor = Color.FromArgb(255, 128, 255)
        Me.Label124.BackColor = Color.FromArgb(255, 0, 255)
        Me.Label125.BackColor = Color.FromArgb(255, 0, 0)
        Me.Label126.BackColor = Color.FromArgb(255, 128, 0)
        Me.Label127.BackColor = Color.FromArgb(255, 255, 0)
        Me.Label128.BackColor = Color.FromArgb(0, 255, 0)
        Me.Label129.BackColor = Color.FromArgb(0, 255, 255)
        Me.Label130.BackColor = Color.FromArgb(0, 0, 0)
        Me.Label131.BackColor = Color.FromArgb(255, 255, 255)
        Me.ToolStripButton6.BackColor = Color.HotPink


        s_parett()

        Icon_On = True

        ' The preview size is the font size scaled by a percentage. For example, 48 at 50 gives
        ' 24, and CInt rounds any fraction.
        Me.Label62.Text = CInt(Val(ComboBox3.Text) * NumericUpDown7.Value / 100)

        TabControl3.SelectedTab = TabPage11

        ' Sets a 16-unit margin on each side of the default page; Margins values are in hundredths
        ' of an inch.
        Dim m = PrintDocument1.DefaultPageSettings.Margins
        m.Left = 16
        m.Top = 16
        m.Right = 16
        m.Bottom = 16

        ' Set last, after every control has been filled and settings restored.
        f3_startFL = True

    End Sub

    ''' <summary>
    ''' Returns True as soon as one character falls in the OtherLetter category. That category
    ''' covers kana and CJK ideographs, and also caseless letters of other scripts. An empty string
    ''' returns False.
    ''' </summary>
    Function ContainsJapaneseCharacters(ByVal text As String) As Boolean

        For Each c In text
            If CharUnicodeInfo.GetUnicodeCategory(c) = UnicodeCategory.OtherLetter Then Return True
        Next c

        Return False

    End Function

    Private Sub TabControl2_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        Dim tb As System.Windows.Forms.TabControl = DirectCast(sender, System.Windows.Forms.TabControl)
        Dim _text As String = tb.TabPages(e.Index).Text
        Dim textBrush As Brush
        Dim backBrush As Brush

        ' State is a flags value, so the Selected bit is masked out before comparing.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textBrush = Brushes.White
            backBrush = Brushes.Blue
        Else
            textBrush = Brushes.Gray
            backBrush = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(backBrush, e.Bounds)
        e.Graphics.DrawString(_text, e.Font, textBrush, e.Bounds, sf)
        ' Only the StringFormat is disposed; the stock Brushes objects are shared and are not
        ' disposed.
        sf.Dispose()

    End Sub

    Private Sub TabControl3_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl3.DrawItem
        Dim tb As System.Windows.Forms.TabControl = DirectCast(sender, System.Windows.Forms.TabControl)
        Dim _text As String = tb.TabPages(e.Index).Text
        Dim textBrush As Brush
        Dim backBrush As Brush

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textBrush = Brushes.White
            backBrush = Brushes.Blue
        Else
            textBrush = Brushes.Gray
            backBrush = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(backBrush, e.Bounds)
        e.Graphics.DrawString(_text, e.Font, textBrush, e.Bounds, sf)
        sf.Dispose()

    End Sub

    Private Sub TabControl4_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl4.DrawItem
        Dim tb As System.Windows.Forms.TabControl = DirectCast(sender, System.Windows.Forms.TabControl)
        Dim _text As String = tb.TabPages(e.Index).Text
        Dim textBrush As Brush
        Dim backBrush As Brush

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textBrush = Brushes.White
            ' Strips 4 and 5 mark the selected tab in red, whereas strips 2 and 3 use blue.
            backBrush = Brushes.Red
        Else
            textBrush = Brushes.Gray
            backBrush = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(backBrush, e.Bounds)
        e.Graphics.DrawString(_text, e.Font, textBrush, e.Bounds, sf)
        sf.Dispose()

    End Sub

    Private Sub TabControl5_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl5.DrawItem
        Dim tb As System.Windows.Forms.TabControl = DirectCast(sender, System.Windows.Forms.TabControl)
        Dim _text As String = tb.TabPages(e.Index).Text
        Dim textBrush As Brush
        Dim backBrush As Brush

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textBrush = Brushes.White
            backBrush = Brushes.Red
        Else
            textBrush = Brushes.Gray
            backBrush = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(backBrush, e.Bounds)
        e.Graphics.DrawString(_text, e.Font, textBrush, e.Bounds, sf)
        sf.Dispose()

    End Sub


    Private Sub ComboBox2_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox2.DrawItem
        e.DrawBackground()

        '描画先のコントロールは？
        Dim cmb As ComboBox = DirectCast(sender, ComboBox)

        '描画する文字列は？
        Dim s As String
        ' An index of -1 means the edit portion is being drawn with no list item, so the current
        ' text is painted instead.
        If e.Index > -1 Then
            s = cmb.Items(e.Index).ToString()
        Else
            s = cmb.Text
        End If

        ' Each entry is drawn in its own family at the combo box's size. Vertical centring then
        ' subtracts the measured text height from the row height and halves it: a 20-pixel row
        ' with 14-pixel text starts 3 pixels down.
        Dim fnt As New Font(s, cmb.Font.Size)

        Dim textBrush As New SolidBrush(e.ForeColor)

        '上下中央寄せの位置を計算する
        Dim y As Single = (e.Bounds.Height - e.Graphics.MeasureString(s, fnt).Height) / 2.0F

        '描画
        e.Graphics.DrawString(s, fnt, textBrush, e.Bounds.X, e.Bounds.Y + y)

        '後始末
        fnt.Dispose()
        ' The font and brush are created on every draw call, so both are released here.
        textBrush.Dispose()

        ' Draws the focus rectangle only when the item state calls for it.
        e.DrawFocusRectangle()
    End Sub


End Class
