' Handles editor controls that nudge, restore and recolour text entries held column by column in
' the shared string array strMoji. Row 1 and row 2 of each entry hold the values shown in Label46
' and Label47, row 7 holds a set number, and rows 8 to 10 hold slash-separated colour records.
' Every handler returns at once while p_Drag is true. Each one then changes either the entry at
' moji_Hen_No or, when a group check box is ticked, every entry whose row 7 equals moji_Hen_setNO,
' and finally calls s_Gazou. Group shifts build up in moji_Henido_x so that Button60 can subtract
' them again.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set number compared with row 7 of strMoji to pick the entries that a group edit changes.
    ''' </summary>
    Dim moji_Hen_setNO As Short
    ''' <summary>
    ''' Slash-separated colour text; only its first field is read, as the alpha for Color.FromArgb
    ''' and for row 8.
    ''' </summary>
    Dim moji_Hen_iro As String
    ''' <summary>
    ''' Values written back to row 1, row 2 and the two labels when Button60 is pressed with
    ''' CheckBox31 unticked.
    ''' </summary>
    Dim moji_Hen_x As Integer
    Dim moji_Hen_y As Integer
    ''' <summary>
    ''' Running group offsets that Button60 subtracts from every matching entry before resetting
    ''' them to 0.
    ''' </summary>
    Dim moji_Henido_x As Integer
    Dim moji_Henido_y As Integer

    ''' <summary>
    ''' Adds NumericUpDown18's step to Label46, then either shifts row 1 of each matching entry by
    ''' that step or copies the new label value into the edited entry.
    ''' </summary>
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        Dim ii As Integer

        If p_Drag = True Then Exit Sub

        ' The label moves in both modes, and text and numbers convert implicitly. For example,
        ' Label46 "100" with step 5 becomes 105.
        Label46.Text = CInt(Label46.Text) + NumericUpDown18.Value

        If CheckBox31.Checked = True Then

            For ii = 0 To UBound(strMoji, 2)
                ' Only entries of the current set whose row 5 is "0" move; all others keep their
                ' row 1 value.
                If strMoji(7, ii) = moji_Hen_setNO AndAlso strMoji(5, ii) = "0" Then
                    strMoji(1, ii) = CInt(strMoji(1, ii)) + NumericUpDown18.Value
                End If
            Next

            ' Recording the step lets Button60 undo it. Two clicks with step 5 leave moji_Henido_x
            ' at 10.
            moji_Henido_x = CInt(moji_Henido_x + NumericUpDown18.Value)

        Else
            ' Single mode stores the absolute label value, so row 1 stays equal to Label46.
            strMoji(1, moji_Hen_No) = CInt(Label46.Text)
        End If

        s_Gazou()

    End Sub

    ''' <summary>
    ''' Recolours row 8, a four-field record alpha/R/G/B, for the edited entry or its whole set.
    ''' </summary>
    Private Sub NumericUpDown16_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown16.ValueChanged
        Dim MojiSen() As String
        Dim moto_iroNo As Short
        Dim no As Integer
        Dim sGazou() As String

        If p_Drag = True Then Exit Sub

        If Moji_hennshu_FL = False Then Exit Sub

        ' A spinner value of 0 or below changes nothing.
        If NumericUpDown16.Value < 1 Then Exit Sub

        MojiSen = moji_Hen_iro.Split("/"c)

        ' MojiSen(0) is converted implicitly to the alpha argument, and Color.FromArgb throws if
        ' any argument is outside 0 to 255.
        Label43.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), color_R, color_G, color_B)

        If NumericUpDown16.Value <= 6 Then
            moto_iroNo = CInt(Label19.Text)

            color_Change(NumericUpDown16.Value - 1)

            Label43.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), color_R, color_G, color_B)
            strMoji(8, moji_Hen_No) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B


            ' The edited entry is always written first. Ticking CheckBox37 also gives every entry
            ' of the set the same record, alpha included.
            If CheckBox37.Checked = True Then
                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(8, no).Split("/"c)

                        strMoji(8, no) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B
                    End If
                Next
            End If

            ' This restore has to come after all the writes above, because they read color_R,
            ' color_G and color_B.
            color_Change(moto_iroNo - 1)

        Else
            Dim MojiSen_R As Short
            Dim MojiSen_G As Short
            Dim MojiSen_B As Short

            ' Values 7 to 18 map to fixed RGB triples. A value above 18 matches no case, so the
            ' three Shorts stay at 0 and give black.
            Select Case NumericUpDown16.Value
                Case 7
                    MojiSen_R = 0
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 8
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 9
                    MojiSen_R = 128
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 10
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 11
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 12
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 13
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 0
                Case 14
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 15
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 16
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 255
                Case 17
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 18
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 255
            End Select


            ' In this branch, the group path and the single path are alternatives. The edited
            ' entry changes under group mode only if its own row 7 matches moji_Hen_setNO.
            If CheckBox37.Checked = True Then

                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(8, no).Split("/"c)

                        strMoji(8, no) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B
                    End If
                Next
            Else
                strMoji(8, moji_Hen_No) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B
            End If

            Label43.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), MojiSen_R, MojiSen_G, MojiSen_B)

        End If

        s_Gazou()

    End Sub

    ''' <summary>
    ''' Recolours row 9, a six-field record whose first four fields are alpha/R/G/B; fields 4 and 5
    ''' are carried over unchanged.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        Dim MojiSen() As String
        Dim moto_iroNo As Short
        Dim no As Integer
        Dim sGazou() As String

        If p_Drag = True Then Exit Sub

        If Moji_hennshu_FL = False Then Exit Sub

        If NumericUpDown3.Value < 1 Then Exit Sub

        ' The edited entry's row 9 must have at least six fields, because its alpha and fields 4
        ' and 5 are reused below.
        MojiSen = strMoji(9, moji_Hen_No).Split("/"c)

        If NumericUpDown3.Value <= 6 Then
            moto_iroNo = CInt(Label19.Text)

            color_Change(NumericUpDown3.Value - 1)

            Label158.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), color_R, color_G, color_B)
            strMoji(9, moji_Hen_No) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B & "/" & MojiSen(4) & "/" & MojiSen(5)

            If CheckBox37.Checked = True Then
                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(9, no).Split("/"c)

                        ' Each set member keeps its own fields 4 and 5 but takes the edited
                        ' entry's alpha and the new RGB.
                        strMoji(9, no) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B & "/" & sGazou(4) & "/" & sGazou(5)
                    End If
                Next
            End If

            color_Change(moto_iroNo - 1)

        Else
            Dim MojiSen_R As Short
            Dim MojiSen_G As Short
            Dim MojiSen_B As Short

            ' Same colour table as the NumericUpDown16 handler, so matching spinner values give
            ' matching colours.
            Select Case NumericUpDown3.Value
                Case 7
                    MojiSen_R = 0
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 8
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 9
                    MojiSen_R = 128
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 10
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 11
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 12
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 13
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 0
                Case 14
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 15
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 16
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 255
                Case 17
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 18
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 255
            End Select


            If CheckBox37.Checked = True Then

                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(9, no).Split("/"c)

                        strMoji(9, no) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B & "/" & sGazou(4) & "/" & sGazou(5)
                    End If
                Next
            Else
                ' Single mode rebuilds the record from the edited entry's own fields.
                strMoji(9, moji_Hen_No) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B & "/" & MojiSen(4) & "/" & MojiSen(5)
            End If

            Label158.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), MojiSen_R, MojiSen_G, MojiSen_B)

        End If

        s_Gazou()
    End Sub


    ''' <summary>
    ''' Recolours row 10, an eight-field record; fields 4 to 7 are preserved in the same way as
    ''' fields 4 and 5 of row 9.
    ''' </summary>
    Private Sub NumericUpDown38_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown38.ValueChanged
        Dim MojiSen() As String
        Dim moto_iroNo As Short
        Dim no As Integer
        Dim sGazou() As String

        If p_Drag = True Then Exit Sub

        If Moji_hennshu_FL = False Then Exit Sub

        If NumericUpDown38.Value < 1 Then Exit Sub

        ' The edited entry's row 10 must have at least eight fields for the indexes used below.
        MojiSen = strMoji(10, moji_Hen_No).Split("/"c)

        If NumericUpDown38.Value <= 6 Then
            moto_iroNo = CInt(Label19.Text)

            color_Change(NumericUpDown38.Value - 1)

            Label133.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), color_R, color_G, color_B)
            strMoji(10, moji_Hen_No) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B & "/" & MojiSen(4) & "/" & MojiSen(5) & "/" & MojiSen(6) & "/" & MojiSen(7)

            If CheckBox37.Checked = True Then
                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(10, no).Split("/"c)

                        ' Group members keep their own fields 4 to 7 and share the edited entry's
                        ' alpha.
                        strMoji(10, no) = MojiSen(0) & "/" & color_R & "/" & color_G & "/" & color_B & "/" & sGazou(4) & "/" & sGazou(5) & "/" & sGazou(6) & "/" & sGazou(7)
                    End If
                Next
            End If

            ' Restores the colour selection named in Label19 after the shared colour fields have
            ' been used.
            color_Change(moto_iroNo - 1)

        Else
            Dim MojiSen_R As Short
            Dim MojiSen_G As Short
            Dim MojiSen_B As Short

            Select Case NumericUpDown38.Value
                Case 7
                    MojiSen_R = 0
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 8
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 9
                    MojiSen_R = 128
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 10
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 255
                Case 11
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 255
                Case 12
                    MojiSen_R = 255
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 13
                    MojiSen_R = 255
                    MojiSen_G = 128
                    MojiSen_B = 0
                Case 14
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 15
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 0
                Case 16
                    MojiSen_R = 0
                    MojiSen_G = 255
                    MojiSen_B = 255
                Case 17
                    MojiSen_R = 0
                    MojiSen_G = 0
                    MojiSen_B = 0
                Case 18
                    MojiSen_R = 255
                    MojiSen_G = 255
                    MojiSen_B = 255
            End Select


            If CheckBox37.Checked = True Then

                For no = 0 To UBound(strMoji, 2)

                    If strMoji(7, no) = moji_Hen_setNO Then

                        sGazou = strMoji(10, no).Split("/"c)

                        strMoji(10, no) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B & "/" & sGazou(4) & "/" & sGazou(5) & "/" & sGazou(6) & "/" & sGazou(7)
                    End If
                Next
            Else
                strMoji(10, moji_Hen_No) = MojiSen(0) & "/" & MojiSen_R & "/" & MojiSen_G & "/" & MojiSen_B & "/" & MojiSen(4) & "/" & MojiSen(5) & "/" & MojiSen(6) & "/" & MojiSen(7)
            End If

            Label133.BackColor = System.Drawing.Color.FromArgb(MojiSen(0), MojiSen_R, MojiSen_G, MojiSen_B)

        End If

        s_Gazou()
    End Sub

    ''' <summary>
    ''' Undoes moves. Group mode subtracts the accumulated offsets, and single mode writes back the
    ''' values stored in moji_Hen_x and moji_Hen_y.
    ''' </summary>
    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        Dim ii As Integer

        If p_Drag = True Then Exit Sub

        If CheckBox31.Checked = True Then

            For ii = 0 To UBound(strMoji, 2)
                ' Uses the same filter as Button48, so the entries shifted earlier are exactly
                ' those shifted back, provided rows 5 and 7 have not changed since.
                If strMoji(7, ii) = moji_Hen_setNO AndAlso strMoji(5, ii) = "0" Then
                    ' For example, after two steps of 5 an entry at x 110 returns to 100.
                    strMoji(1, ii) = CInt(strMoji(1, ii)) - moji_Henido_x
                    strMoji(2, ii) = CInt(strMoji(2, ii)) - moji_Henido_y
                End If
            Next
            ' The labels are reduced by the same offsets so they match the restored entries.
            Label46.Text = CInt(Label46.Text) - moji_Henido_x
            Label47.Text = CInt(Label47.Text) - moji_Henido_y

        Else
            strMoji(1, moji_Hen_No) = moji_Hen_x
            Label46.Text = moji_Hen_x

            strMoji(2, moji_Hen_No) = moji_Hen_y
            Label47.Text = moji_Hen_y

        End If

        ' Zeroing the offsets makes the next group shift count from the restored positions, and
        ' stops a second press from subtracting again.
        moji_Henido_x = 0
        moji_Henido_y = 0

        s_Gazou()
    End Sub

End Class
