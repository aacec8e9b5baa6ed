' Erases and restores icon and character entries kept in the column-per-entry tables strIcon and
' strMoji, and steps a highlighted cursor through the text in RichTextBox1. Each erase sets an
' entry's row 5 to a hidden value and stamps row 6 with the next value of a per-table counter. The
' counter therefore marks the top of an undo stack, and the restore handlers pop it by matching
' row 6 against it. Label10 stores the cursor position as text; it chooses which character goes
' into sentence_In and how many leading characters are highlighted. Every table change ends with a
' call to s_Gazou.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the icon erase steps taken, so it equals the stamp of the most recent icon erase.
    ''' </summary>
    Private intKeshi As Int16
    ''' <summary>
    ''' Works like intKeshi for characters, but one value may stamp several entries.
    ''' </summary>
    Private intKeshi_moji As Int16

    ''' <summary>
    ''' Set to True while character entries and the highlight are changed, and back to False before
    ''' s_Gazou is called.
    ''' </summary>
    Private back_Cange_FL As Boolean

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox

#Region "削除系処理"
    ''' <summary>
    ''' In one-character mode, moves the cursor forward and wraps past the last index. For example,
    ''' with text "abc" and Label10 at 1 the cursor becomes 2; the test 2 &lt; 2 fails, so
    ''' sentence_In is "c" and "ab" is highlighted. The next click makes the cursor 3, so
    ''' sentence_In becomes "a" and the cursor resets to 0.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        '1文字やる
        If CheckBox12.Checked = True AndAlso RichTextBox1.Text <> "" Then
            Label10.Text = Val(Label10.Text) + 1
            If RichTextBox1.Text.Length - 1 < Val(Label10.Text) Then
                sentence_In = RichTextBox1.Text(0)
                Label10.Text = 0
                ' The selection is not changed on wrap, so only the current selection is
                ' recoloured.
                RichTextBox1.SelectionBackColor = Color.White
            Else
                sentence_In = RichTextBox1.Text(Label10.Text)
                RichTextBox1.Select(0, Label10.Text)
                RichTextBox1.SelectionBackColor = Color.HotPink
            End If
        End If
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Call icon_modoshi()
    End Sub
    ''' <summary>
    ''' Hides the highest-numbered visible icon and stamps it, one icon per call; it does nothing
    ''' when no icon is visible.
    ''' </summary>
    Private Sub icon_modoshi()
        Dim i As Int32
        For i = UBound(strIcon, 2) To 0 Step -1
            If strIcon(5, i) = "0" Then
                intKeshi = intKeshi + 1
                strIcon(5, i) = "1"
                strIcon(6, i) = intKeshi
                Call s_Gazou()
                Exit Sub
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Hides the last visible character entry and every earlier entry with the same row 7 value
    ''' under a single stamp, then clears the highlight.
    ''' </summary>
    Private Sub renmodishi()
        back_Cange_FL = True
        Dim i, ii As Int32
        For i = UBound(strMoji, 2) To 0 Step -1
            If strMoji(5, i) = "0" Then
                intKeshi_moji = intKeshi_moji + 1
                strMoji(5, i) = "2"
                strMoji(6, i) = intKeshi_moji
                For ii = i To 0 Step -1
                    ' Column i was just marked, so it matches itself and is stamped again with the
                    ' same value.
                    If strMoji(7, i) = strMoji(7, ii) Then
                        strMoji(5, ii) = "2"
                        strMoji(6, ii) = intKeshi_moji
                    End If
                Next ii
                Exit For
            End If
        Next i
        RichTextBox1.Select(0, RichTextBox1.Text.Length)
        RichTextBox1.SelectionBackColor = Color.White
        ' An empty box gives an empty sentence_In.
        If CheckBox12.Checked Then
            sentence_In = Mid(RichTextBox1.Text, 1, 1)
        Else
            sentence_In = RichTextBox1.Text
        End If
        back_Cange_FL = False
        Call s_Gazou()
    End Sub
    ''' <summary>
    ''' Hides one character entry; the cursor steps back, never below 0, only when the hidden entry
    ''' shares the final column's row 7 group.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        back_Cange_FL = True
        Dim i As Int32
        If strMoji(5, UBound(strMoji, 2)) = "0" Then
            strMoji(5, UBound(strMoji, 2)) = "2"
            intKeshi_moji = intKeshi_moji + 1
            strMoji(6, UBound(strMoji, 2)) = intKeshi_moji
            If CInt(Label10.Text) <= 0 Then
                Label10.Text = 0
            Else
                Label10.Text = CInt(Label10.Text) - 1
            End If
            ' Mid is 1-based, so adding 1 reads the character at the cursor. For example, a cursor
            ' of 3 becomes 2, sentence_In gets the third character, and the first two characters
            ' are highlighted.
            sentence_In = Mid(RichTextBox1.Text, CInt(Label10.Text) + 1, 1)
            RichTextBox1.Select(0, RichTextBox1.Text.Length)
            RichTextBox1.SelectionBackColor = Color.White
            RichTextBox1.Select(0, Label10.Text)
            RichTextBox1.SelectionBackColor = Color.HotPink
        Else
            For i = UBound(strMoji, 2) To 0 Step -1
                If strMoji(5, i) = "0" Then
                    strMoji(5, i) = "2"
                    intKeshi_moji = intKeshi_moji + 1
                    strMoji(6, i) = intKeshi_moji
                    If strMoji(7, i) = strMoji(7, UBound(strMoji, 2)) Then
                        If CInt(Label10.Text) <= 0 Then
                            Label10.Text = 0
                        Else
                            Label10.Text = CInt(Label10.Text) - 1
                        End If
                        sentence_In = Mid(RichTextBox1.Text, CInt(Label10.Text) + 1, 1)
                        RichTextBox1.Select(0, RichTextBox1.Text.Length)
                        RichTextBox1.SelectionBackColor = Color.White
                        RichTextBox1.Select(0, Label10.Text)
                        RichTextBox1.SelectionBackColor = Color.HotPink
                    End If
                    Exit For
                End If
            Next i
        End If
        back_Cange_FL = False
        Call s_Gazou()
    End Sub
    ''' <summary>
    ''' Undoes the latest icon erase by finding the column stamped with intKeshi, showing it again
    ''' and lowering the counter.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If intKeshi <= 0 Then Exit Sub
        Dim i As Int32
        For i = UBound(strIcon, 2) To 1 Step -1
            If CInt(strIcon(6, i)) = intKeshi Then
                strIcon(5, i) = "0"
                intKeshi = intKeshi - 1
                strIcon(6, i) = "0"
                Call s_Gazou()
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Shows every entry stamped with the current counter, so a group hidden in one step comes back
    ''' in one step.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If intKeshi_moji <= 0 Then Exit Sub
        Dim i As Int32
        For i = UBound(strMoji, 2) To 1 Step -1
            If CInt(strMoji(6, i)) = intKeshi_moji Then
                strMoji(5, i) = "0"
                strMoji(6, i) = "0"
            End If
        Next i
        ' Lowered once, after the loop, because one stamp can cover many entries.
        intKeshi_moji = intKeshi_moji - 1
        Call s_Gazou()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim ret As Long
        ret = MessageBox.Show("全てのｱｲｺﾝ画像を削除しますがよろしいでしょうか？", "注意", MessageBoxButtons.YesNo)
        If ret = vbYes Then
            ' ReDim without Preserve drops every column and leaves one blank column.
            ReDim strIcon(13, 0)
            Call s_Gazou()
            CheckBox33.Checked = False
            Panel7.Enabled = False
        End If
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim ret As Long
        ret = MessageBox.Show("全ての文字を削除しますがよろしいでしょうか？", "注意", MessageBoxButtons.YesNo)
        If ret = vbYes Then
            ReDim strMoji(20, 0)
            Call s_Gazou()
            CheckBox29.Checked = False
            Panel6.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Tests a single UTF-16 code unit against the CJK Unified Ideographs, Compatibility Ideographs
    ''' and Extension A ranges; ideographs outside the BMP arrive as surrogate pairs and never
    ''' match.
    ''' </summary>
    Private Shared Function IsKanji(ByVal c As Char) As Boolean
        Return (&H4E00 <= AscW(c) AndAlso AscW(c) <= &H9FCF) OrElse           '漢字(日本、中国、韓国、ベトナム) 
                (&HF900 <= AscW(c) AndAlso AscW(c) <= &HFAFF) OrElse           '漢字(日本、中国、韓国、ベトナム|異字体) 
                (&H3400 <= AscW(c) AndAlso AscW(c) <= &H4DBF)                 '漢字(日本、中国、韓国、ベトナム|拡張A)

    End Function
#End Region
End Class
