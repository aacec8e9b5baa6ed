' Keeps placed icons and text entries as columns of two string arrays and starts drag edits on
' PictureBox1. s_Icon_set and s_Moji_Set each append one column built from their arguments, the
' position p1_Ichix/p1_IchiY and many control states. They then set henshu_FL and f3_datasaveFL
' and may redraw through s_Gazou and s_preview. PictureBox1_MouseDown reads the selected column
' back into base_px/base_py, records point_Drag and latches p_Drag. _stopFl follows CheckBox47,
' which both the menu item and the checkbox handler set.
Partial Public Class Form3

    Inherits System.Windows.Forms.Form   '19.11.19　
    Private Dragging As Boolean                          '各項目編集　19.10.26
    Private MousePos1 As Point
    ''' <summary>
    ''' One column per placed icon with 14 string rows (0 to 13); numbers and Booleans are stored as
    ''' their text.
    ''' </summary>
    Public strIcon(,) As String
    ''' <summary>
    ''' One column per text entry with 21 string rows (0 to 20); several rows pack many values
    ''' joined by "/".
    ''' </summary>
    Public strMoji(,) As String
    Private p1_Ichix, p1_IchiY As Long
    Private icon_onFL As Boolean
    Private moji_onFL As Boolean
    Private icon_w, icon_h As Integer
    Public moji_Gakudo As Single                ' '18.10.15　プレビュー 　　多段組み追加にて再記入  20.6.30
    Private henshu_FL As Boolean
    Private moji_tomei, kage_tomei, fuchi_tomei As Short
    Private fontS As System.Drawing.FontStyle
    Public sentence_In As String                ' '18.10.15　プレビュー　　　　多段組み追加にて追記 20.6.29
    Private img10_w, img10_h As Integer
    Private pname As String
    Public f3_datasaveFL As Boolean

    Private Moji_hennshu_FL As Boolean
    Private moji_Hen_No As Short
    Private Icon_hennshu_FL As Boolean
    Private Icon_Hen_No As Short
    ''' <summary>
    ''' Latched True on the first qualifying press, so later presses don't overwrite point_Drag or
    ''' the base values until it is cleared.
    ''' </summary>
    Private p_Drag As Boolean
    Private point_Drag As Point ' クリックした位置を保持する
    ''' <summary>
    ''' Value of the edited item at press time: position, size or the row-10 value, depending on the
    ''' mode chosen in PictureBox1_MouseDown.
    ''' </summary>
    Private base_px, base_py As Integer
    Private kage_size, fuchi_size As Short         'h20.6.8
    Private gazo_kakudaiFL As Boolean                       'h20.7.13
    Private gazo_kakudai_on As Boolean                      'h20.7.13
    Public pname_Kubn As String

    ''' 2020.7.27
    Dim _M As Single
    ''' <summary>
    ''' Kept equal to CheckBox47.Checked by both the menu item and the checkbox handler.
    ''' </summary>
    Private _stopFl As Boolean

    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents TrackBar2 As TrackBar
    Friend WithEvents CheckBox11 As CheckBox

    ''''2020.8.15
    ''' <summary>
    ''' アイコン名の配列設定　18.3.10　途中 19.6.18
    ''' </summary>
    Public Sub s_Icon_set(ByVal i_w As Integer, ByVal i_h As Integer, ByVal hanten As Boolean)

        ' ReDim Preserve can only grow the last dimension, so strIcon must already exist with a
        ' first bound of 13; on Nothing, UBound throws. Every later line writes the new last
        ' column through UBound.
        ReDim Preserve strIcon(13, UBound(strIcon, 2) + 1)
        strIcon(0, UBound(strIcon, 2)) = pname
        ' With CheckBox39 on, the icon takes PictureBox1's full size and the origin, overriding
        ' the i_w and i_h arguments.
        If CheckBox39.Checked = True Then         '19.8.31
            icon_w = PictureBox1.Width            '　19.10.19
            icon_h = PictureBox1.Height           '　19.10.19

            i_w = PictureBox1.Width               '　19.10.22
            i_h = PictureBox1.Height               '　19.10.22

            strIcon(1, UBound(strIcon, 2)) = "0"        '18.8.16変更　x2
            strIcon(2, UBound(strIcon, 2)) = "0"        '18.8.16変更　y2

        Else
            ' X is centred on p1_Ichix, shifted by half the width: p1_Ichix 100 and i_w 40 give
            ' 120 with hanten, else 80; / is floating division, so i_w 41 stores 79.5 without
            ' hanten.
            If hanten = True Then
                strIcon(1, UBound(strIcon, 2)) = p1_Ichix + i_w / 2  '19.7.5
                ' Y is p1_IchiY minus half the height in both cases, so 50 and i_h 30 give 35.
                strIcon(2, UBound(strIcon, 2)) = p1_IchiY - i_h / 2  '19.7.5
            Else
                strIcon(1, UBound(strIcon, 2)) = p1_Ichix - i_w / 2  '19.7.5
                strIcon(2, UBound(strIcon, 2)) = p1_IchiY - i_h / 2  '19.7.5
            End If  '19.10.27
        End If
        strIcon(3, UBound(strIcon, 2)) = "0"            '18.60.29

        strIcon(4, UBound(strIcon, 2)) = "0"            '18.60.29   影消し柄
        strIcon(5, UBound(strIcon, 2)) = "0"            '18.60.29   袋消し柄
        strIcon(6, UBound(strIcon, 2)) = "0"            '18.60.29
        strIcon(7, UBound(strIcon, 2)) = "0"            '18.60.29

        strIcon(8, UBound(strIcon, 2)) = i_w            '18.11.16
        strIcon(9, UBound(strIcon, 2)) = i_h            '18.11.16
        ' Stored inverted: a TrackBar2 value of 30 saves 150.
        strIcon(10, UBound(strIcon, 2)) = 180 - TrackBar2.Value     '20210922
        strIcon(11, UBound(strIcon, 2)) = CheckBox21.Checked         '18.10.11 True
        If CheckBox51.Checked = True Then
            strIcon(12, UBound(strIcon, 2)) = "文字上"
        Else
            strIcon(12, UBound(strIcon, 2)) = "文字下"
        End If
        strIcon(13, UBound(strIcon, 2)) = pname_Kubn        '20.12.31
        icon_onFL = True                                    '18.12.5
        henshu_FL = True
        f3_datasaveFL = True                                '19.8.31


        ' Redraw comes only after the column and flags are set; CInt throws if Label85's text is
        ' not numeric.
        s_Gazou()
        If Panel17.Visible = True Then                      'アイコンプレビュー表示チェック　19.2.1
            s_preview(CInt(Label85.Text), True)             '　19.8.7
        End If
    End Sub
    ''' <summary>
    '''句・文番号振り付け         '19.7.5 　　20.7.25
    ''' </summary>
    Public Sub s_Moji_Set(ByVal kumiNo As Integer, ByVal mojihaba As Integer, ByVal mojitakasa As Integer, ByVal L As String)   '19.7.5
        '                    文Noの番号を入れる  '字間、行間という名称に変更18.8.21

        ReDim Preserve strMoji(20, UBound(strMoji, 2) + 1)           '20210424  21項目
        ' Appends one text column; strMoji must already have a first bound of 20, as ReDim
        ' Preserve can't change it. Rows 1 and 2 take the current p1_Ichix/p1_IchiY, and kumiNo
        ' goes into row 7.
        strMoji(0, UBound(strMoji, 2)) = sentence_In        '18.4.21　プレビュー末追加
        strMoji(1, UBound(strMoji, 2)) = p1_Ichix           '18.10.22
        strMoji(2, UBound(strMoji, 2)) = p1_IchiY           '18.10.22
        strMoji(3, UBound(strMoji, 2)) = ComboBox2.Text             '18.7.19
        strMoji(4, UBound(strMoji, 2)) = ComboBox3.Text             '18.7.19

        strMoji(5, UBound(strMoji, 2)) = "0"                'タイトル用選択番号Ｘ座標
        strMoji(6, UBound(strMoji, 2)) = "0"                'タイトル用選択番号Ｙ座標　02.19追加
        strMoji(7, UBound(strMoji, 2)) = kumiNo             'タイトル用選択順番号  '19.2.19追加
        ' Rows 8 to 10 join opacity then R, G, B with "/", e.g. "255/10/20/30"; rows 9 and 10
        ' append checkbox states as "True" or "False".
        strMoji(8, UBound(strMoji, 2)) = CStr(moji_tomei) & "/" & CStr(color_R) & "/" & CStr(color_G) & "/" & CStr(color_B)

        strMoji(9, UBound(strMoji, 2)) = CStr(kage_tomei) & "/" & CStr(color_R1) & "/" & CStr(color_G1) & "/" & CStr(color_B1) & "/" & CheckBox53.Checked & "/" & CheckBox56.Checked 'フチ着色

        strMoji(10, UBound(strMoji, 2)) = CStr(fuchi_tomei) & "/" & CStr(color_R2) & "/" & CStr(color_G2) & "/" & CStr(color_B2) & "/" & CheckBox40.Checked & "/" & CheckBox44.Checked & "/" & CheckBox49.Checked & "/" & CheckBox55.Checked  'フチ着色

        ' When any of RadioButton15, 14 or 46 is checked, a fixed default string is stored and
        ' mojihaba and mojitakasa are dropped; otherwise they become the third and fourth fields.
        If RadioButton15.Checked = True OrElse RadioButton14.Checked = True OrElse RadioButton46.Checked = True Then         '20.6.11 グラデーション着色対応
            strMoji(11, UBound(strMoji, 2)) = "False/False/0/0/False/False/False/False"
        Else
            strMoji(11, UBound(strMoji, 2)) = RadioButton47.Checked & "/" & RadioButton48.Checked & "/" & mojihaba & "/" & mojitakasa & "/" & CheckBox7.Checked & "/" & CheckBox25.Checked & "/" & CheckBox36.Checked & "/" & CheckBox58.Checked
        End If

        strMoji(12, UBound(strMoji, 2)) = CStr(fontS)        '19.1.31
        strMoji(13, UBound(strMoji, 2)) = moji_Gakudo       ' '20.3.3　プレビュー末追加
        ' _M keeps one decimal, so 1.5 gives "1.5" and 2 gives "2.0".
        Dim a As String = Format(_M, "0.0")
        strMoji(14, UBound(strMoji, 2)) = CStr(fuchi_size) & "/" & a '20.6.8 'フチ大きさ

        strMoji(15, UBound(strMoji, 2)) = CheckBox11.Checked & "/" & RadioButton30.Checked & "/" & RadioButton31.Checked & "/" & TrackBar7.Value & "/" & NumericUpDown21.Value        '20.8.15 ＣｈｅｃｋＢｏｘ11
        strMoji(16, UBound(strMoji, 2)) = CheckBox10.Checked & "/" & Label86.Text & "/" & Label106.Text           ' '20.9.14 
        strMoji(17, UBound(strMoji, 2)) = CStr(kage_size) & "/上側/" & RadioButton10.Checked     'フチ大きさ '　20.9.1

        strMoji(18, UBound(strMoji, 2)) = CheckBox18.Checked & "/" & CheckBox3.Checked & "/" & img10_w & "/" & img10_h      '20.3.8

        strMoji(19, UBound(strMoji, 2)) = Label50.BackColor.A.ToString & "/" & Label50.BackColor.R.ToString & "/" & Label50.BackColor.G.ToString & "/" & Label50.BackColor.B.ToString '背景色20.11.6

        '2020145
        Dim j As Boolean = False
        ' j is True only when both CheckBox28 and CheckBox22 are checked, and is saved as the
        ' third field of row 20.
        If CheckBox28.Checked = True AndAlso CheckBox22.Checked = True Then
            j = True
        End If

        strMoji(20, UBound(strMoji, 2)) = CheckBox38.Checked & "/" & ComboBox10.Text & "/" & j & "/" & TrackBar6.Value & "/" & RadioButton63.Checked

        moji_onFL = True
        henshu_FL = True
        f3_datasaveFL = True                                '19.8.31
        ' Only L = "E" redraws; any other value stores the column and flags without updating the
        ' picture.
        If L = "E" Then
            s_Gazou()                                           '19.1.13
            If Panel17.Visible = True Then                      'アイコンプレビュー表示チェック　19.2.1
                s_preview(CInt(Label85.Text), True)             '　19.8.7   
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting CheckBox47.Checked raises its CheckedChanged handler when the value changes, which
    ''' sets the same color and _stopFl again and, when turning on, invalidates PictureBox1.
    ''' </summary>
    Private Sub 移動停止ONOFFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 移動停止ONOFFToolStripMenuItem.Click
        If _stopFl = False Then
            CheckBox47.BackColor = Color.HotPink
            CheckBox47.Checked = True
            _stopFl = True
        Else
            CheckBox47.BackColor = Color.Sienna
            CheckBox47.Checked = False
            _stopFl = False
        End If
    End Sub

    Private Sub CheckBox47_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox47.CheckedChanged
        If CheckBox47.Checked = True Then
            CheckBox47.BackColor = Color.HotPink
            PictureBox1.Invalidate()
            _stopFl = True
        Else
            CheckBox47.BackColor = Color.Sienna
            _stopFl = False
        End If
    End Sub

    ''' <summary>
    ''' CheckBox2 takes precedence: with it checked only CheckBox33 flips; CheckBox29 flips only
    ''' when CheckBox2 is off and CheckBox8 is on.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        If CheckBox2.Checked = True Then
            If CheckBox33.Checked = True Then
                CheckBox33.Checked = False
            Else
                CheckBox33.Checked = True
            End If
        ElseIf CheckBox8.Checked = True Then
            If CheckBox29.Checked = True Then
                CheckBox29.Checked = False
            Else
                CheckBox29.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restoring the default cursor matters because PictureBox1_MouseDown uses Me.Cursor to decide
    ''' whether a press starts an icon edit and which values it records.
    ''' </summary>
    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        ' The text branch is checked first, so the icon branch is tried only when this condition
        ' fails.
        If moji_Hen_No <> 0 AndAlso CheckBox29.Checked = True AndAlso Moji_hennshu_FL = True Then
            If p_Drag = False Then
                p_Drag = True
                point_Drag = e.Location   ' クリックした位置を記録
                ' The row strings convert implicitly to Integer, rounding half to even, so "120.5"
                ' becomes 120; non-numeric text throws.
                base_px = strMoji(1, moji_Hen_No)
                base_py = strMoji(2, moji_Hen_No)
            End If
        Else
            ' An icon press starts when Icon_Hen_No isn't 999 and either CheckBox33 with
            ' Icon_hennshu_FL is on, or the selected icon is the newest column and the cursor is
            ' not the default.
            If Icon_Hen_No <> 999 AndAlso ((CheckBox33.Checked = True AndAlso Icon_hennshu_FL = True) OrElse (Icon_Hen_No = UBound(strIcon, 2) AndAlso Me.Cursor <> Cursors.Default)) Then
                If p_Drag = False Then                                              '19.7.20　移動のみ
                    p_Drag = True
                    point_Drag = e.Location   ' クリックした位置を記録
                    ' With gazo_kakudaiFL the base is the stored width and height; otherwise
                    ' SizeAll takes position and SizeWE copies row 10 into both values. Any other
                    ' cursor leaves base_px and base_py as they were while p_Drag still latches.
                    If gazo_kakudaiFL = True Then                                               '20.7.5
                        base_px = strIcon(8, Icon_Hen_No)
                        base_py = strIcon(9, Icon_Hen_No)
                        gazo_kakudai_on = True
                    Else
                        If Me.Cursor = Cursors.SizeAll Then
                            base_px = strIcon(1, Icon_Hen_No)
                            base_py = strIcon(2, Icon_Hen_No)
                        ElseIf Me.Cursor = Cursors.SizeWE Then                           '20.9.13
                            base_px = strIcon(10, Icon_Hen_No)  '             20.9.13 
                            base_py = strIcon(10, Icon_Hen_No)  '             20.9.13 
                        End If
                    End If
                End If
            End If

        End If
        ' Runs independently of the drag setup above, passing the press coordinates to s_iroHen.
        If CheckBox1.Checked = True AndAlso RadioButton60.Checked = True AndAlso CheckBox41.Checked = True Then     '19.7.9
            s_iroHen(RadioButton58.Checked, e.X, e.Y)
        End If

        If CheckBox1.Checked = True AndAlso RadioButton59.Checked = True Then
            Dragging = True
            ' MousePosition is in screen coordinates, so PointToClient converts it into
            ' PictureBox1's own coordinates before storing.
            MousePos1 = PictureBox1.PointToClient(MousePosition)
            PictureBox1.Invalidate()
        End If
    End Sub


End Class
