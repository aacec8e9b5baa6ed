Imports System.IO

''' <summary>
''' Form3 が共有する変数と、色プリセットの読み書き。
''' </summary>
Module Module2

    Public Const KAKUDAI As Integer = 50                '縮小画像1枚の幅

    ''' <summary>
    ''' color_In fills this table from the preset file and color_write saves it back, and both keep
    ''' columns 6 to 8 in step with color_R1 to color_B3.
    ''' </summary>
    Public color_Data(2, 8) As Integer                 '行 R,G,B / 列 0-5 文字色1-6, 6 影色, 7 縁色, 8 変換色
    Public color_R, color_G, color_B As Integer         '文字色
    Public color_R1, color_G1, color_B1 As Integer      '影色
    Public color_R2, color_G2, color_B2 As Integer      '縁色
    Public color_R3, color_G3, color_B3 As Integer      '変換色
    Public back_R As Integer = 255, back_G As Integer = 255, back_B As Integer = 255   '白紙の色
    Public color_ChangeFL, colorstopFl, newiRoFL As Boolean

    Public Moji_On, Kiri_On, waku_FL, requireClip, hionFL, zukei_onFL, p_dosa As Boolean
    Public icon_Kakudai As Double = 1.0
    Public ic_tate_Kakudai As Double = 1.0
    Public Icon_Henido_x, Icon_Henido_y, icon_sentaku_x, icon_sentaku_y As Integer
    Public p2_Ichix, p4_Ichix, p4_Ichiy, zuWidth, zuHeight, Max_W As Integer
    Public kumimoji_No, enSuu, iroCounter As Integer
    Public MousePos2 As Point
    Public moji_Hen_moji As String
    Public moji_Hen_size, moji_Hen_kakudo As Short
    Public mojisize_get(5, 0) As String
    Public hikeiSam(,) As String
    Public d_Path As String = ""
    Public saveName As String = ""

    ''' <summary>GDI+ で開ける画像ファイルなら True。ファイルは開いたままにしない。</summary>
    Public Function F_IsImage(ByVal path As String) As Boolean
        Try
            ' The Using block disposes the image and then the stream, so the file is closed before
            ' the result is returned.
            Using fs As FileStream = File.OpenRead(path), img As Image = Image.FromStream(fs, False, False)
                Return True
            End Using
        Catch
            ' Any failure, from a missing or locked file to data GDI+ cannot decode, ends here and
            ' returns False.
            Return False
        End Try
    End Function

    ''' <summary>色プリセットファイル color\color.txt (R,G,B の3行、各9列) を読む。</summary>
    Public Sub color_In()
        ' The file needs at least three lines of at least nine integers each. Fewer lines or
        ' fields, or text that is not a number, throws out of this sub, and anything beyond that
        ' is ignored.
        Dim lines() As String = File.ReadAllLines(Form1.myPath & "\color\color.txt")
        For i As Integer = 0 To 2
            Dim v() As String = lines(i).Split(","c)
            For j As Integer = 0 To 8
                color_Data(i, j) = CInt(v(j))
            Next
        Next
        color_R1 = color_Data(0, 6) : color_G1 = color_Data(1, 6) : color_B1 = color_Data(2, 6)
        color_R2 = color_Data(0, 7) : color_G2 = color_Data(1, 7) : color_B2 = color_Data(2, 7)
        color_R3 = color_Data(0, 8) : color_G3 = color_Data(1, 8) : color_B3 = color_Data(2, 8)
    End Sub

    ''' <summary>color_Data を色プリセットファイルへ書き戻す。影色・縁色・変換色は今の color_R1.. から。</summary>
    Public Sub color_write()
        Dim lines(2) As String
        ' The live variables are copied in first, so edits to the shadow, border and conversion
        ' colours are saved even though color_Data itself was not changed.
        color_Data(0, 6) = color_R1 : color_Data(1, 6) = color_G1 : color_Data(2, 6) = color_B1
        color_Data(0, 7) = color_R2 : color_Data(1, 7) = color_G2 : color_Data(2, 7) = color_B2
        color_Data(0, 8) = color_R3 : color_Data(1, 8) = color_G3 : color_Data(2, 8) = color_B3
        For i As Integer = 0 To 2
            Dim v(8) As String
            For j As Integer = 0 To 8
                v(j) = CStr(color_Data(i, j))
            Next
            ' Each row is joined with commas, the way color_In splits it, so a write followed by a
            ' read gives back the same values.
            lines(i) = String.Join(",", v)
        Next
        File.WriteAllLines(Form1.myPath & "\color\color.txt", lines)
    End Sub

End Module
