Imports System.Reflection
Imports Banner_Gazou

''' <summary>Text jobs (文字 mode), run through Form3 as Form1 opens it.</summary>
Public Class TextTests

    ''' <summary>
    ''' Calls the protected Control.OnMouse&lt;what&gt; on PictureBox1 by reflection, so the picture
    ''' box's handlers run as for a real pointer event with one click and no wheel delta. The value
    ''' of what must complete an existing method name such as Move, Down or Up, or GetMethod returns
    ''' Nothing and the Invoke fails.
    ''' </summary>
    Private Shared Sub Mouse(f3 As Form3, what As String, x As Integer, y As Integer, Optional b As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod("OnMouse" & what, BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(f3.PictureBox1, New Object() {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    ''' <summary>Pointer to (x, y), press and release there.</summary>
    Private Shared Sub ClickAt(f3 As Form3, x As Integer, y As Integer)
        ' Move comes before Down so handlers that read the pointer position see the same point at
        ' press and release.
        Mouse(f3, "Move", x, y) : Mouse(f3, "Down", x, y) : Mouse(f3, "Up", x, y)
    End Sub

    Private Shared Sub Run(body As Action(Of Form3), Optional root As String = Nothing)
        ' Each test gets a fresh data root unless the caller passes one it has already filled, as
        ' the texture test does.
        RunApp(If(root, NewDataRoot()), body)
    End Sub

    ''' <summary>文字 (M) on the toolbar (its state outlives a window, so twice if needed), then the text typed.</summary>
    Private Shared Sub TextMode(f3 As Form3, text As String)
        f3.ToolStripButton10.PerformClick()
        ' CheckBox8 checked marks 文字 mode as on; because the toolbar state carries over between
        ' windows, the first click may have switched it off, and a second click brings it back.
        If Not f3.CheckBox8.Checked Then f3.ToolStripButton10.PerformClick()
        f3.RichTextBox1.Text = text
    End Sub

    ''' <summary>文章ｾｯﾄ, 移動停止 released, click at (x, y).</summary>
    Private Shared Sub Place(f3 As Form3, x As Integer, y As Integer)
        f3.CheckBox5.Checked = True
        ' CheckBox5 must be on for the click to place text; the tests show it refuses to check
        ' with empty text and drops back to unchecked after one placement.
        f3.CheckBox47.Checked = False
        ClickAt(f3, x, y)
    End Sub

    ''' <summary>"AB" placed at (300, 300), then 文字編集 and a click on it: returns A's column in strMoji.</summary>
    Private Shared Function EditAB(f3 As Form3) As Integer
        TextMode(f3, "AB")
        Place(f3, 300, 300)
        ' With 文字編集 on, the next click at the same point selects the placed A instead of placing
        ' again.
        f3.CheckBox29.Checked = True
        ClickAt(f3, 300, 300)
        ' Items lists columns in ascending order and A is placed before B, so index 0 is A's
        ' column.
        Return Items(f3)(0)
    End Function

    ''' <summary>Pixels in r of the canvas image that pass test (default: not white).</summary>
    Private Shared Function Ink(f3 As Form3, r As Rectangle, Optional test As Func(Of Color, Boolean) = Nothing) As Integer
        Dim bmp As Bitmap = CType(f3.PictureBox1.Image, Bitmap)
        ' Default ink test: any channel below 200 counts, so (199, 255, 255) is ink and (210, 210,
        ' 210) is not.
        If test Is Nothing Then test = Function(c) c.R < 200 OrElse c.G < 200 OrElse c.B < 200
        Dim n As Integer = 0
        ' Bounds are clamped to the bitmap and Bottom and Right are exclusive, so Rectangle(250,
        ' 250, 300, 100) scans x 250 to 549 and y 250 to 349; parts outside the image are skipped
        ' instead of throwing.
        For y As Integer = Math.Max(0, r.Top) To Math.Min(bmp.Height, r.Bottom) - 1
            For x As Integer = Math.Max(0, r.Left) To Math.Min(bmp.Width, r.Right) - 1
                If test(bmp.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>Placed, not erased items: their column numbers in strMoji.</summary>
    Private Shared Function Items(f3 As Form3) As List(Of Integer)
        Dim l As New List(Of Integer)
        ' Columns are read along the second dimension from 1, so column 0 is never listed; with
        ' UBound 0 the loop does not run and the list is empty.
        For i As Integer = 1 To UBound(f3.strMoji, 2)
            ' Row 5 holding "0" marks a placed, not erased character; the checks below read rows 1
            ' and 2 as its x and y.
            If f3.strMoji(5, i) = "0" Then l.Add(i)
        Next
        Return l
    End Function

    <Fact>
    Public Sub HorizontalText_IsDrawnWhereClicked_InTheChosenColour()
        Run(Sub(f3)
                TextMode(f3, "Banner")
                ' Nothing is drawn in the target area before placing.
                Assert.Equal(0, Ink(f3, New Rectangle(250, 250, 300, 100)))
                f3.RadioButton2.PerformClick()
                Place(f3, 300, 300)
                Dim n = Items(f3)
                ' Each character of "Banner" gets its own column, and reading them in column order
                ' gives the text back.
                Assert.Equal("Banner", String.Concat(n.Select(Function(i) f3.strMoji(0, i))))
                Assert.Equal({"300", "300"}, {f3.strMoji(1, n(0)), f3.strMoji(2, n(0))})
                ' RadioButton2's colour is expected to be red: over 300 strongly red pixels must
                ' lie around the click.
                Assert.True(Ink(f3, New Rectangle(250, 250, 300, 80), Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60) > 300)
                ' Placing clears 文章ｾｯﾄ, so the second click must add nothing and the count stays
                ' at the six letters.
                Assert.False(f3.CheckBox5.Checked)
                ClickAt(f3, 300, 450)
                Assert.Equal(6, Items(f3).Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub SentenceSet_RefusesEmptyText_AndTheTextIsNormalised()
        Run(Sub(f3)
                TextMode(f3, "")
                f3.CheckBox5.Checked = True
                ' With no text, checking 文章ｾｯﾄ is refused and the box stays unchecked.
                Assert.False(f3.CheckBox5.Checked)
                f3.RichTextBox1.Text = "a b|c  "
                f3.CheckBox5.Checked = True
                Assert.True(f3.CheckBox5.Checked)
                Assert.Equal("a　b｜c", f3.sentence_In)
                ' only spaces, one character at a time: nothing to take
                f3.RichTextBox1.Text = "  "
                f3.TabControl2.SelectedIndex = 3
                Assert.Equal("", f3.sentence_In)
            End Sub)
    End Sub

    <Fact>
    Public Sub OneCharacterPerClick_SkipAndTakeBack()
        Run(Sub(f3)
                TextMode(f3, "ABC")
                f3.TabControl2.SelectedIndex = 3
                ' Tab index 3 turns CheckBox12 on, so each click places one character.
                Assert.True(f3.CheckBox12.Checked)
                f3.CheckBox47.Checked = False
                ClickAt(f3, 100, 100)
                ' Two Button44 presses between the clicks leave B with -10 in row 13 while A keeps
                ' 0.
                f3.Button44.PerformClick() : f3.Button44.PerformClick()
                f3.PictureBox1.Refresh()
                ClickAt(f3, 160, 100)
                Assert.Equal({"A", "B"}, Items(f3).Select(Function(i) f3.strMoji(0, i)))
                Assert.Equal({"0", "-10"}, Items(f3).Select(Function(i) f3.strMoji(13, i)))
                ' Button20 takes back B, and Button42 then skips it, so the next click places C.
                f3.Button20.PerformClick()
                Assert.Equal({"A"}, Items(f3).Select(Function(i) f3.strMoji(0, i)))
                f3.Button42.PerformClick()
                ClickAt(f3, 220, 100)
                Assert.Equal({"A", "C"}, Items(f3).Select(Function(i) f3.strMoji(0, i)))
                ' C must be drawn in the 80-pixel square holding its click point (220, 100).
                Assert.True(Ink(f3, New Rectangle(160, 50, 80, 80)) > 100)
                ' with the box cleared, both ways of taking back still work
                f3.Button14.PerformClick()
                f3.Button20.PerformClick()
                f3.Button19.PerformClick()
                Assert.Empty(Items(f3))
            End Sub)
    End Sub

    <Fact>
    Public Sub ShapedText_ArcReversedInColourOrder_AndFireworks()
        Run(Sub(f3)
                TextMode(f3, "ABCDE")
                ' Tab index 4 with RadioButton12 and RadioButton7 lays the text along a shape in
                ' reversed order, so the columns read EDCBA.
                f3.TabControl2.SelectedIndex = 4
                f3.RadioButton12.Checked = True
                f3.RadioButton7.Checked = True
                Place(f3, 200, 300)
                Dim n = Items(f3)
                Assert.Equal("EDCBA", String.Concat(n.Select(Function(i) f3.strMoji(0, i))))
                ' The middle character must sit more than 20 pixels higher than the first: with
                ' the first at y 300, the third needs y below 280.
                Assert.True(CInt(f3.strMoji(2, n(2))) < CInt(f3.strMoji(2, n(0))) - 20)
                ' Each of the five characters carries a different row-8 value.
                Assert.Equal(5, n.Select(Function(i) f3.strMoji(8, i)).Distinct().Count)
                ' Tab index 7 places fireworks at (400, 300); its columns follow the five shaped
                ' ones, hence Skip(5).
                f3.TabControl2.SelectedIndex = 7
                Place(f3, 400, 300)
                Dim k = Items(f3).Skip(5).ToList()
                Assert.True(k.Count > 3)
                ' Every fireworks column holds a different row-13 value.
                Assert.Equal(k.Count, k.Select(Function(i) f3.strMoji(13, i)).Distinct().Count)
                Assert.True(Ink(f3, New Rectangle(250, 150, 300, 300)) > 2000)
                ' Row 11 is a slash-separated set of flags and numbers; the first fireworks piece
                ' must have all of them off or zero.
                Assert.Equal("False/False/0/0/False/False/False/False", f3.strMoji(11, k(0)))
                ' 半円表示: the passes up to the middle one, each once
                f3.CheckBox23.Checked = True
                Dim before As Integer = UBound(f3.strMoji, 2)
                Place(f3, 400, 300)
                ' The added column count must be half of 360 divided by NumericUpDown13, plus 1: a
                ' value of 30 gives 360 / 30 / 2 = 6, plus 1 = 7.
                Assert.Equal(CInt(360 / f3.NumericUpDown13.Value / 2) + 1, UBound(f3.strMoji, 2) - before)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReversedOrder_TheEnlargedKanjiKeepsItsSize()
        Run(Sub(f3)
                TextMode(f3, "AB漢")
                f3.TabControl2.SelectedIndex = 2
                ' With CheckBox58 on and reversed order (RadioButton12), the kanji must still come
                ' out larger than A while A and B share one size.
                f3.CheckBox58.Checked = True
                f3.RadioButton12.Checked = True
                f3.ComboBox3.Text = "40"
                Place(f3, 300, 300)
                ' Maps each character to its row-4 size; the three characters differ, so
                ' ToDictionary meets no duplicate key.
                Dim sizes = Items(f3).ToDictionary(Function(i) f3.strMoji(0, i), Function(i) CInt(f3.strMoji(4, i)))
                Assert.True(sizes("漢") > sizes("A"), String.Join(",", sizes))
                Assert.Equal(sizes("A"), sizes("B"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Stretch_OfASingleCharacter_DrawsWithoutError()
        Run(Sub(f3)
                TextMode(f3, "A")
                f3.CheckBox17.Checked = True
                ' A "Yes" answer is prepared for any dialog; the returned record must stay empty,
                ' so drawing the stretched single character must raise no dialog.
                Dim asked = AnswerDialogs("Yes")
                f3.CheckBox5.Checked = True
                ' Refresh forces the paint so any failure while drawing the stretch happens inside
                ' the test.
                f3.PictureBox1.Refresh()
                Assert.Empty(asked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Text3D_KindHeightAndEdgeButton()
        Run(Sub(f3)
                TextMode(f3, "3D")
                f3.TabControl2.SelectedIndex = 1
                f3.RadioButton30.PerformClick()
                ' The chosen kind is highlighted HotPink while RadioButton29 shows Gainsboro.
                Assert.Equal({Color.HotPink, Color.Gainsboro}, {f3.RadioButton30.BackColor, f3.RadioButton29.BackColor})
                f3.NumericUpDown21.Value = 8
                Place(f3, 300, 300)
                ' Row 15 stores the 3D settings slash-separated, ending with the height 8 twice.
                Assert.Equal("False/True/False/8/8", f3.strMoji(15, Items(f3)(0)))
                ' Grey means equal channels strictly between 60 and 200, e.g. (128, 128, 128).
                Dim grey As Func(Of Color, Boolean) = Function(c) c.R > 60 AndAlso c.R < 200 AndAlso c.R = c.G AndAlso c.G = c.B
                Assert.True(Ink(f3, New Rectangle(240, 240, 120, 80), grey) > 200)
                ' Button51 toggles CheckBox11: one press on, the next off.
                f3.Button51.PerformClick()
                Assert.True(f3.CheckBox11.Checked)
                f3.Button51.PerformClick()
                Assert.False(f3.CheckBox11.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub FrontFacing3D_HoldsTheShadeAt10_AndLetsGoWhenLeft()
        Run(Sub(f3)
                TextMode(f3, "3D")
                f3.RadioButton31.PerformClick()
                ' Front-facing sets TrackBar7 to 10 and the height to 12; changing the height must
                ' then leave TrackBar7 at 10.
                Assert.Equal({10, 12}, {f3.TrackBar7.Value, CInt(f3.NumericUpDown21.Value)})
                f3.NumericUpDown21.Value = 6
                Assert.Equal(10, f3.TrackBar7.Value)
                f3.RadioButton29.PerformClick()
                ' Switching to RadioButton29 releases TrackBar7, which then reads 6, the height
                ' last entered, and RadioButton31 loses its highlight; the If maps Gainsboro to 0
                ' so both entries compare as integers.
                Assert.Equal({6, 0}, {f3.TrackBar7.Value, CInt(If(f3.RadioButton31.BackColor = Color.Gainsboro, 0, 1))})
            End Sub)
    End Sub

    <Fact>
    Public Sub EdgeAndShadow_InTheirColours_AndRingFrames()
        Run(Sub(f3)
                TextMode(f3, "Edge")
                f3.CheckBox11.Checked = True
                f3.NumericUpDown20.Value = 3
                f3.CheckBox10.Checked = True
                f3.NumericUpDown29.Value = 2
                Place(f3, 300, 300)
                ' Row 10 is slash-separated; entries 1 to 3 must be 0, 0 and 255.
                Dim cols = f3.strMoji(10, Items(f3)(0)).Split("/"c)
                Assert.Equal({"0", "0", "255"}, cols.Skip(1).Take(3))
                ' Blue pixels (B over 200, R under 60) and red pixels must each exceed 100 in the
                ' same area around the text.
                Assert.True(Ink(f3, New Rectangle(240, 230, 200, 110), Function(c) c.B > 200 AndAlso c.R < 60) > 100)
                Assert.True(Ink(f3, New Rectangle(240, 230, 200, 110), Function(c) c.R > 200 AndAlso c.B < 60 AndAlso c.G < 60) > 100)
                ' E)枠付き文字 lies inside the window (the form at its designed size); 丸枠 rings each character.
                Dim frames As Rectangle = f3.RectangleToClient(f3.GroupBox12.RectangleToScreen(f3.GroupBox12.ClientRectangle))
                Assert.True(f3.ClientRectangle.Contains(frames), frames.ToString())
                f3.RadioButton47.PerformClick()
                Place(f3, 300, 450)
                ' After placing with RadioButton47 at y 450, the 25-pixel strip from y 390 must
                ' hold over 50 ink pixels.
                Assert.True(Ink(f3, New Rectangle(250, 390, 200, 25)) > 50)
            End Sub)
    End Sub

    <Fact>
    Public Sub PatternFill_GradientTakesThePaletteColour()
        Run(Sub(f3)
                TextMode(f3, "Grad")
                f3.TabControl2.SelectedIndex = 0
                ' Turning on CheckBox38 leaves RadioButton63, the gradient, selected by default.
                f3.CheckBox38.Checked = True
                Assert.True(f3.RadioButton63.Checked)
                ' A left mouse-up at (60, 10) on the palette PictureBox5 picks a colour; Label50
                ' must take exactly the palette pixel there.
                GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic) _
                    .Invoke(f3.PictureBox5, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 60, 10, 0)})
                Dim pick As Color = f3.Label50.BackColor
                Assert.Equal(CType(f3.PictureBox5.Image, Bitmap).GetPixel(60, 10).ToArgb(), pick.ToArgb())
                f3.ComboBox3.Text = "80"
                Place(f3, 300, 300)
                ' Row 20 begins with "True/" once pattern fill was on at placement.
                Assert.True(f3.strMoji(20, Items(f3)(0)).StartsWith("True/"))
                ' Counts pixels within a summed channel distance of 60 from the pick: a pick of
                ' (200, 100, 50) and a pixel of (210, 90, 60) differ by 30 and count.
                Assert.True(Ink(f3, New Rectangle(210, 200, 300, 140), Function(c) Math.Abs(CInt(c.R) - pick.R) + Math.Abs(CInt(c.G) - pick.G) + Math.Abs(CInt(c.B) - pick.B) < 60) > 50)
            End Sub)
    End Sub

    <Fact>
    Public Sub PatternFill_TextureFromZukeiSph()
        ' a 2-colour striped texture (red over blue) in zukei/sph, listed in ListView3 on start
        Dim root As String = NewDataRoot()
        Using bmp As New Bitmap(40, 40), g As Graphics = Graphics.FromImage(bmp)
            ' FillRectangle covers rows 0 to 19 in red, leaving rows 20 to 39 blue; Using disposes
            ' both the bitmap and its Graphics after saving.
            g.Clear(Color.Blue) : g.FillRectangle(Brushes.Red, 0, 0, 40, 20)
            bmp.Save(IO.Path.Combine(root, "zukei", "sph", "stripe.png"), Imaging.ImageFormat.Png)
        End Using
        Run(Sub(f3)
                TextMode(f3, "Tex")
                f3.TabControl2.SelectedIndex = 0
                f3.CheckBox38.Checked = True
                ' RadioButton52 picks texture fill; the listed item whose second column reads
                ' "stripe" is then selected, and First throws if none matches.
                f3.RadioButton52.PerformClick()
                f3.ListView3.Items.Cast(Of ListViewItem)().First(Function(it) it.SubItems(1).Text = "stripe").Selected = True
                f3.ComboBox3.Text = "80"
                Place(f3, 300, 300)
                ' Row 16 ends with the chosen texture's name.
                Assert.True(f3.strMoji(16, Items(f3)(0)).EndsWith("/stripe"))
                Dim area As New Rectangle(210, 200, 300, 140)
                ' Both stripe colours must show in the text, each over 50 pixels.
                Assert.True(Ink(f3, area, Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60) > 50)
                Assert.True(Ink(f3, area, Function(c) c.B > 200 AndAlso c.R < 60 AndAlso c.G < 60) > 50)
            End Sub, root)
    End Sub

    <Fact>
    Public Sub TextEdit_SelectDragUndoResizeDelete()
        Run(Sub(f3)
                ' B's x is kept to check that it follows A's drag and its undo.
                Dim a As Integer = EditAB(f3), b As Integer = Items(f3)(1)
                Dim bx As Integer = CInt(f3.strMoji(1, b))
                Assert.True(f3.Panel6.Visible)
                Assert.Equal("A", f3.TextBox1.Text)
                ' drag A by (40, 20): its set moves with it (CheckBox31 on)
                Mouse(f3, "Down", 300, 300) : Mouse(f3, "Move", 340, 320) : Mouse(f3, "Up", 340, 320)
                ' A lands exactly on the release point, and B shifts by the same 40 in x.
                Assert.Equal({"340", "320"}, {f3.strMoji(1, a), f3.strMoji(2, a)})
                Assert.Equal(CStr(bx + 40), f3.strMoji(1, b))
                ' Button60 undoes the drag for both: A back to (300, 300), B back to its saved x.
                f3.Button60.PerformClick()
                Assert.Equal({"300", "300", CStr(bx)}, {f3.strMoji(1, a), f3.strMoji(2, a), f3.strMoji(1, b)})
                ' NumericUpDown17 writes the selected character's size straight into row 4.
                f3.NumericUpDown17.Value = 60
                Assert.Equal("60", f3.strMoji(4, a))
                ' Button88 removes both A and B, not only the selected A, and clears their pixels.
                f3.Button88.PerformClick()
                Assert.Empty(Items(f3))
                Assert.Equal(0, Ink(f3, New Rectangle(240, 240, 200, 100)))
            End Sub)
    End Sub

    <Fact>
    Public Sub TextEdit_ArrowsMoveOneStepLikeTheReadOut()
        Run(Sub(f3)
                Dim a As Integer = EditAB(f3)
                ' With CheckBox31 off only A moves; each arrow press moves by NumericUpDown18,
                ' here 5, and Label47 and Label46 show the new y and x.
                f3.CheckBox31.Checked = False
                f3.NumericUpDown18.Value = 5
                ' Button45 lowers y by one step: 300 to 295.
                f3.Button45.PerformClick()
                Assert.Equal({"295", "295"}, {f3.strMoji(2, a), f3.Label47.Text})
                ' Two Button46 presses raise y by two steps: 295 to 305.
                f3.Button46.PerformClick() : f3.Button46.PerformClick()
                Assert.Equal({"305", "305"}, {f3.strMoji(2, a), f3.Label47.Text})
                ' Button47 lowers x by 5 to 295, and Button48 raises it back to 300.
                f3.Button47.PerformClick()
                Assert.Equal({"295", "295"}, {f3.strMoji(1, a), f3.Label46.Text})
                f3.Button48.PerformClick()
                Assert.Equal({"300", "300"}, {f3.strMoji(1, a), f3.Label46.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub TextEdit_AngleKeepsItsSignWhenSelectedAgain_AndOnUndo()
        Run(Sub(f3)
                Dim a As Integer = EditAB(f3)
                f3.TabControl5.SelectedTab = f3.TabPage17
                ' The angle is stored with the opposite sign: 30 in NumericUpDown19 becomes -30 in
                ' row 13.
                f3.NumericUpDown19.Value = 30
                Assert.Equal("-30", f3.strMoji(13, a))
                ' After Button50 and a fresh click on A, the control must show 30 again while row
                ' 13 stays -30.
                f3.Button50.PerformClick()
                ClickAt(f3, 300, 300)
                Assert.Equal({30D, -30D}, {f3.NumericUpDown19.Value, CDec(f3.strMoji(13, a))})
                ' One step up takes the control to 30 + Increment and row 13 to -30 - Increment;
                ' with Increment 1 that is 31 and -31.
                f3.NumericUpDown19.UpButton()
                Assert.Equal(-30 - f3.NumericUpDown19.Increment, CDec(f3.strMoji(13, a)))
                ' Button49 undoes the step, restoring 30 and -30.
                f3.Button49.PerformClick()
                Assert.Equal({30D, -30D}, {f3.NumericUpDown19.Value, CDec(f3.strMoji(13, a))})
            End Sub)
    End Sub

    <Fact>
    Public Sub EraserSetEraserLastSetRestoreAndClearAll()
        Run(Sub(f3)
                TextMode(f3, "AB")
                ' Two sets of AB, at y 300 and y 420: four columns.
                Place(f3, 300, 300) : Place(f3, 300, 420)
                f3.CheckBox9.Checked = True
                ' CheckBox9 erases one character per click, four to three, and Button11 restores
                ' it.
                ClickAt(f3, 300, 300)
                Assert.Equal(3, Items(f3).Count)
                f3.Button11.PerformClick()
                Assert.Equal(4, Items(f3).Count)
                ' CheckBox27 erases the whole set under the click, leaving only the set at y 420.
                f3.CheckBox27.Checked = True
                ClickAt(f3, 300, 300)
                Assert.Equal(2, Items(f3).Count)
                Assert.Equal(0, Ink(f3, New Rectangle(240, 240, 200, 80)))
                ' Button11 brings the erased set back and Button19 then removes the set at y 420,
                ' so only the two columns at y 300 remain.
                f3.Button11.PerformClick()
                f3.Button19.PerformClick()
                Assert.Equal({"300", "300"}, Items(f3).Select(Function(i) f3.strMoji(2, i)))
                ' Button12 asks once before clearing; the prepared Yes lets it go on, after which
                ' strMoji keeps only column 0 and the whole 790 by 560 area is blank.
                Dim asked = AnswerDialogs("Yes")
                f3.Button12.PerformClick()
                Assert.Equal(1, asked.Count)
                Assert.Equal(0, UBound(f3.strMoji, 2))
                Assert.Equal(0, Ink(f3, New Rectangle(0, 0, 790, 560)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClipboardText_CopyClearPaste()
        Run(Sub(f3)
                TextMode(f3, "Copy")
                ' A picture on the clipboard, owned by another program: the paste leaves the text as it is.
                Dim png As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
                Using b As New Bitmap(8, 8)
                    b.Save(png, Imaging.ImageFormat.Png)
                End Using
                Process.Start("xclip", "-selection clipboard -t image/png -i " & png).WaitForExit()
                ' Polls the clipboard targets up to 50 times, 100 ms apart (about 5 s), until
                ' image/png is offered, so the paste below meets the picture.
                For i As Integer = 1 To 50
                    Dim targets As New ProcessStartInfo("xclip", "-o -selection clipboard -t TARGETS") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                    If Process.Start(targets).StandardOutput.ReadToEnd().Contains("image/png") Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                ' Pasting with only a picture on the clipboard must leave the box unchanged.
                f3.Button69.PerformClick()
                Assert.Equal("Copy", f3.RichTextBox1.Text)
                Place(f3, 300, 300)
                f3.CheckBox29.Checked = True
                ClickAt(f3, 300, 300)
                Dim said = AnswerDialogs("OK")
                ' Button87, after selecting the placed text, copies it and shows one message
                ' answered by the prepared OK; the clipboard then holds "Copy".
                f3.Button87.PerformClick()
                Assert.Equal(1, said.Count)
                Assert.Equal("Copy", Clipboard.GetText())
                ' Button14 clears both the box and sentence_In.
                f3.Button14.PerformClick()
                Assert.Equal({"", ""}, {f3.RichTextBox1.Text, f3.sentence_In})
                Clipboard.SetText("Pasted")
                ' Pasting text fills the box but leaves 文章ｾｯﾄ unchecked.
                f3.Button69.PerformClick()
                Assert.Equal("Pasted", f3.RichTextBox1.Text)
                Assert.False(f3.CheckBox5.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub FunctionKeys_InIconAndTextMode()
        Run(Sub(f3)
                ' key calls the form's protected OnKeyDown by reflection, as for a real key press.
                Dim key = Sub(k As Keys) GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic) _
                              .Invoke(f3, New Object() {New KeyEventArgs(k)})
                Assert.True(f3.CheckBox2.Checked)
                ' CheckBox2 is on at start; F2, F4 and F6 raise TrackBar1 and TrackBar5 by 1 and
                ' TrackBar2 by 2, so 100, 100, 180 become 101, 101, 182, and F1, F3, F5 undo that.
                key(Keys.F2) : key(Keys.F4) : key(Keys.F6)
                Assert.Equal({101, 101, 182}, {f3.TrackBar1.Value, f3.TrackBar5.Value, f3.TrackBar2.Value})
                key(Keys.F1) : key(Keys.F3) : key(Keys.F5)
                Assert.Equal({100, 100, 180}, {f3.TrackBar1.Value, f3.TrackBar5.Value, f3.TrackBar2.Value})
                TextMode(f3, "Keys")
                f3.TabControl2.SelectedIndex = 3
                f3.ComboBox3.Text = "48"
                ' In text mode the same keys act on other controls: F2 raises the size by 4 (48 to
                ' 52), F4 TrackBar4 by 1 (100 to 101), F6 NumericUpDown5 by 5 (0 to 5).
                key(Keys.F2) : key(Keys.F4) : key(Keys.F6)
                Assert.Equal({52, 101, 5}, {CInt(f3.ComboBox3.Text), f3.TrackBar4.Value, CInt(f3.NumericUpDown5.Value)})
                key(Keys.F1) : key(Keys.F3) : key(Keys.F3) : key(Keys.F5) : key(Keys.F5)
                Assert.Equal({48, 99, -5}, {CInt(f3.ComboBox3.Text), f3.TrackBar4.Value, CInt(f3.NumericUpDown5.Value)})
                Assert.Equal("-1", f3.Label22.Text)
                ' Twenty more F5 presses at 5 each would reach -105 from -5; the value must stop
                ' at -90.
                For i As Integer = 1 To 20 : key(Keys.F5) : Next
                Assert.Equal(-90, CInt(f3.NumericUpDown5.Value))
            End Sub)
    End Sub

End Class
