' Handles mouse movement over PictureBox1. It first picks a cursor from where the pointer sits
' relative to the selected image (strIcon) or text item (strMoji). While a drag is active, that
' cursor then acts as the mode that moves, resizes or rotates the item by writing new values back
' into the string arrays. The hit tests therefore must run before the drag phase, and the
' NumericUpDown mirrors are set with f3_startFL cleared. Last, the pointer position is stored in
' p1_Ichix/p1_IchiY, which the next move's hit tests read.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public flag that this handler sets False around each programmatic NumericUpDown assignment
    ''' and True again afterwards.
    ''' </summary>
    Public f3_startFL As Boolean
    ' ===================マスから................................
    Dim gazo_Off As Boolean
    Dim gazo_idox As Integer
    Dim gazo_idoy As Integer
    Dim _x As Integer
    Dim _y As Integer
    ''' <summary>
    ''' When set, the next tracked move warps the cursor to (_x, _y), clears the flag and returns
    ''' without recording the position.
    ''' </summary>
    Dim migiFL As Boolean
    ''' <summary>
    ''' Latches rotate mode, so the SizeWE cursor stays while p_Drag holds even after the pointer
    ''' leaves the rotate band.
    ''' </summary>
    Dim _KaFL As Boolean

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, _
                       ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim xx, kaiten_x As Integer
        Dim p As Point
        Dim xy As Point

        ' Leaving the stopped state needs the pointer in a box set by ComboBox3's size s. With s
        ' 20 and the stored point at (100,100), the box takes e.X from 89 to 107 and e.Y from 81
        ' to 89.
        If _stopFl Then
            If p1_Ichix - CInt(Val(ComboBox3.Text) * 0.6) < e.X AndAlso p1_Ichix + CInt(Val(ComboBox3.Text) * 0.4) > e.X _
            AndAlso p1_IchiY - CInt(Val(ComboBox3.Text)) < e.Y AndAlso p1_IchiY - CInt(Val(ComboBox3.Text) / 2) > e.Y Then
                _stopFl = False
                CheckBox47.BackColor = Color.Sienna
                CheckBox47.Checked = False
            End If
        End If
        ' =================== オブジェクト移動中はカーソルの表示を変える....................
        If (Icon_hennshu_FL AndAlso UBound(strIcon, 2) >= Icon_Hen_No) OrElse Icon_Hen_No = UBound(strIcon, 2) Then
            xx = CInt(strIcon(1, Icon_Hen_No))
            ' If column 11 is "True", the left edge shifts left by the width: x 100 and width 50
            ' give xx 50.
            If strIcon(11, Icon_Hen_No) = "True" Then
                xx = CInt(strIcon(1, Icon_Hen_No)) - CInt(strIcon(8, Icon_Hen_No))
            End If
            ' kaiten_x is the left edge of a 210 px band centred on the image; x 100 and width 50 give
            ' 20, so the band spans 20 to 230 and sits 40 px above the top.
            kaiten_x = xx - CInt((210 - CInt(Val(strIcon(8, Icon_Hen_No)))) / 2)
            ' These tests use the position stored on the previous move, not e.X, and require
            ' column 5 to be "0".
            If (_KaFL AndAlso p_Drag) OrElse _
                    ((kaiten_x < p1_Ichix AndAlso kaiten_x + 210 > p1_Ichix) AndAlso _
                    (CInt(strIcon(2, Icon_Hen_No)) - 40 < p1_IchiY AndAlso CInt(strIcon(2, Icon_Hen_No)) > p1_IchiY) _
                    AndAlso strIcon(5, Icon_Hen_No) = "0") Then
                _KaFL = True

                Cursor = Cursors.SizeWE

                gazo_kakudaiFL = False
                GoTo L_2
            End If

            ' The resize handle is a 35 px square inside the bottom-right corner, tested against
            ' e. With xx 100 and width 50, e.X must lie strictly between 115 and 150.
            If xx + CInt(strIcon(8, Icon_Hen_No)) - 35 < e.X AndAlso _
                xx + CInt(strIcon(8, Icon_Hen_No)) > e.X AndAlso _
                CInt(strIcon(2, Icon_Hen_No)) + CInt(strIcon(9, Icon_Hen_No)) - 35 < e.Y AndAlso _
                CInt(strIcon(2, Icon_Hen_No)) + CInt(strIcon(9, Icon_Hen_No)) > e.Y AndAlso _
                strIcon(5, Icon_Hen_No) = "0" Then
                '  ↓ 「画像サイズ変更」エリア内にカーソルが入ったら・・・・
                Cursor = Cursors.SizeNWSE
                gazo_kakudaiFL = True
                _KaFL = False
                GoTo L_2
            End If
            ' A point inside the item's body selects move mode.
            If xx < p1_Ichix AndAlso xx + CInt(strIcon(8, Icon_Hen_No)) > p1_Ichix AndAlso _
                  CInt(strIcon(2, Icon_Hen_No)) < p1_IchiY AndAlso _
                   CInt(strIcon(2, Icon_Hen_No)) + CInt(strIcon(9, Icon_Hen_No)) > p1_IchiY _
                   AndAlso strIcon(5, Icon_Hen_No) = "0" Then
                Cursor = Cursors.SizeAll
                gazo_kakudaiFL = False
                _KaFL = False
                GoTo L_2
            End If
            Cursor = Cursors.Default
        End If
        If (Moji_hennshu_FL AndAlso UBound(strMoji, 2) >= moji_Hen_No) Then
            ' A text item is grabbed within a 50 px square centred on its anchor in columns 1 and
            ' 2.
            If (CInt(strMoji(1, moji_Hen_No)) - 25 < p1_Ichix AndAlso CInt(strMoji(1, moji_Hen_No)) + 25 > p1_Ichix) AndAlso _
                 (CInt(strMoji(2, moji_Hen_No)) - 25 < p1_IchiY AndAlso CInt(strMoji(2, moji_Hen_No)) + 25 > p1_IchiY) _
                        AndAlso strMoji(5, moji_Hen_No) = "0" Then
                Cursor = Cursors.SizeAll
            Else
                Cursor = Cursors.Default
            End If
        End If
L_2:
        If CheckBox29.Checked Then
            ' ====================================================================
            If p_Drag AndAlso Cursor <> Cursors.Default Then
                p = e.Location
                ' New anchor = anchor at drag start + pointer offset since drag start.
                strMoji(1, moji_Hen_No) = CStr(base_px + p.X - point_Drag.X)
                Label46.Text = CStr(base_px + p.X - point_Drag.X)
                strMoji(2, moji_Hen_No) = CStr(base_py + p.Y - point_Drag.Y)
                Label47.Text = CStr(base_py + p.Y - point_Drag.Y)
            End If
        Else
            ' Icon dragging is skipped unless CheckBox33 is checked or the item is the last
            ' column.
            If CheckBox33.Checked = False AndAlso Icon_Hen_No <> UBound(strIcon, 2) Then GoTo L_3

            If p_Drag AndAlso Cursor <> Cursors.Default Then
            ElseIf p_Drag AndAlso Icon_Hen_No = UBound(strIcon, 2) AndAlso _
                   Cursor <> Cursors.Default Then
            Else : GoTo L_3
            End If
            '                                             ↓ 画像の大きさを変える場合
            ' ====================================================================
            xy = e.Location
            ' Size mode is chosen by gazo_kakudai_on, not the cursor. Width and height floor at
            ' 30, so base 40 dragged -20 stores "30".
            If gazo_kakudai_on Then
                If base_px + xy.X - point_Drag.X < 30 Then
                    strIcon(8, Icon_Hen_No) = "30"
                Else
                    strIcon(8, Icon_Hen_No) = CStr(base_px + xy.X - point_Drag.X)
                End If
                If base_py + xy.Y - point_Drag.Y < 30 Then
                    strIcon(9, Icon_Hen_No) = "30"
                Else
                    strIcon(9, Icon_Hen_No) = CStr(base_py + xy.Y - point_Drag.Y)
                End If
                f3_startFL = False
                NumericUpDown35.Value = strIcon(8, Icon_Hen_No)
                NumericUpDown36.Value = strIcon(9, Icon_Hen_No)
                f3_startFL = True
            ElseIf Cursor = Cursors.SizeAll Then
                strIcon(1, Icon_Hen_No) = CStr(base_px + xy.X - point_Drag.X)
                Label24.Text = CStr(base_px + xy.X - point_Drag.X)
                strIcon(2, Icon_Hen_No) = CStr(base_py + xy.Y - point_Drag.Y)
                Label30.Text = CStr(base_py + xy.Y - point_Drag.Y)
            ElseIf Cursor = Cursors.SizeWE Then
                ' The angle moves by half the drag distance. Base 170 dragged +30 gives 185, so
                ' the handler exits, skipping the position update below.
                If base_px + (xy.X - point_Drag.X) * 0.5 < -180 OrElse _
                    base_px + (xy.X - point_Drag.X) * 0.5 > 180 Then Exit Sub
                strIcon(10, Icon_Hen_No) = CStr(base_px + (xy.X - point_Drag.X) * 0.5)
                f3_startFL = False
                NumericUpDown37.Value = CDec(base_px + (xy.X - point_Drag.X) * 0.5)
                f3_startFL = True
            End If
        End If
L_3:
        ' The stored position, repaint and coordinate label update only while CheckBox1, 2 or 8 is
        ' checked.
        If CheckBox1.Checked OrElse CheckBox2.Checked OrElse CheckBox8.Checked Then
            If migiFL Then
                Cursor.Position = New Point(_x, _y)
                migiFL = False
                Exit Sub
            End If
            If _stopFl Then Exit Sub

            PictureBox1.Invalidate()

            ' ====================================================================
            p1_Ichix = e.X
            p1_IchiY = e.Y
            If gazo_Off Then
                If Math.Abs(e.X - gazo_idox) > 20 OrElse _
                    Math.Abs(e.Y - gazo_idoy) > 20 Then
                    gazo_Off = False
                    gazo_idox = 0
                    gazo_idoy = 0
                End If
            End If
            Label8.Text = p1_Ichix & "/" & p1_IchiY
        End If
    End Sub

End Class
