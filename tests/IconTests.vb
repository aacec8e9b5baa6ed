Imports System.IO
Imports Banner_Gazou

''' <summary>Icon mode: place icons and photos, the icon library, icon edit, the eraser, background shapes.</summary>
Public Class IconTests

    ''' <summary>An image of <paramref name="back"/> with <paramref name="part"/> filled in <paramref name="fore"/>; .jpg is saved as JPEG.</summary>
    Private Shared Sub Img(file As String, w As Integer, h As Integer, back As Color, Optional fore As Color = Nothing, Optional part As Rectangle = Nothing)
        ' A fore left at its default, Color.Empty, skips the fill, so Img(file, w, h, back) gives
        ' an image of one colour.
        Using b As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(back)
                If fore <> Nothing Then g.FillRectangle(New SolidBrush(fore), part)
            End Using
            ' Only a lower-case .jpg ending picks JPEG; any other name is written as PNG. JPEG is
            ' lossy, so colours read back from a .jpg icon are only near the drawn ones.
            b.Save(file, If(file.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Png))
        End Using
    End Sub

    ''' <summary>Picks the thumbnail of <paramref name="name"/> and clicks the canvas at (x, y).</summary>
    Private Shared Sub Place(f3 As Form3, name As String, x As Integer, y As Integer)
        Dim k As Integer = 0
        ' k becomes the slot of the named file in row 0 of mySamunaile; the loop has no bound, so
        ' a name that is not listed runs k past the array and throws.
        While Path.GetFileName(f3.mySamunaile(0, k)) <> name : k += 1 : End While
        Mouse(f3.PictureBox1, "Move", 5, 5)
        ' Thumbnails sit 50 px apart, so x = k*50+10 lands 10 px inside slot k (slot 2 at x 110);
        ' the canvas click then places the picked icon.
        Click(f3.PictureBox2, k * 50 + 10, 20)
        Click(f3.PictureBox1, x, y)
    End Sub

    ''' <summary>
    ''' A drag on the canvas through the points (x0, y0, x1, y1, ...): the pointer rests on the first
    ''' point, presses, moves, releases there. Paints wait for the release: while a drag is on, each
    ''' paint asks for the next one.
    ''' </summary>
    Private Shared Sub Drag(f3 As Form3, ParamArray xy() As Integer)
        ' xy is read in (x, y) pairs and must have even length. For Drag(f3, 300,300, 320,310,
        ' 340,320): (300,300) gets Move, Move, Down; (320,310) gets Move; (340,320) gets Move, Up.
        ' With a single pair the first branch wins and no Up is raised.
        For k As Integer = 0 To xy.Length - 1 Step 2
            Dim kinds As String() = If(k = 0, {"Move", "Move", "Down"}, If(k = xy.Length - 2, {"Move", "Up"}, {"Move"}))
            For Each kind As String In kinds
                ' Clicks is 0 for a move and 1 for a press or release; no DoEvents runs between
                ' events, so no paint slips in mid-drag.
                Raise(f3.PictureBox1, "OnMouse" & kind, New MouseEventArgs(MouseButtons.Left, If(kind = "Move", 0, 1), xy(k), xy(k + 1), 0), False)
            Next
        Next
        ' The single DoEvents after the release lets the queued paints run before the caller reads
        ' the canvas.
        Application.DoEvents()
    End Sub

    ''' <summary>Raises a protected On... event method of a control (a key press, a slider scroll, a double click).</summary>
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs, Optional doEvents As Boolean = True)
        ' GetMethod with Instance and NonPublic also finds protected methods declared on base
        ' classes such as Control; a name with no match yields Nothing and Invoke throws.
        c.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
        If doEvents Then Application.DoEvents()
    End Sub

    ''' <summary>RunApp with the screen pointer resting off the window, so that no real pointer motion reaches the canvas.</summary>
    Private Shared Sub Run(root As String, body As Action(Of Form3))
        RunApp(root,
            Sub(f3)
                Cursor.Position = New Point(1919, 1079)
                Application.DoEvents()
                body(f3)
            End Sub)
    End Sub

    Private Shared Function Px(f3 As Form3, x As Integer, y As Integer) As Color
        ' Reads the canvas bitmap itself, so the colour is what was last drawn; GetPixel throws
        ' outside it.
        Return CType(f3.PictureBox1.Image, Bitmap).GetPixel(x, y)
    End Function

    Private Shared Function Pos(f3 As Form3, i As Integer) As String
        ' Builds "x,y wxh a" from rows 1, 2, 8, 9 and 10 of column i; placed icons fill columns
        ' from 1 upward.
        Return f3.strIcon(1, i) & "," & f3.strIcon(2, i) & " " & f3.strIcon(8, i) & "x" & f3.strIcon(9, i) & " " & f3.strIcon(10, i)
    End Function

    ''' <summary>Two icons: a.png 100x100 blue at 250,250 and b.png 60x60 red at 280,280 above it; b is opened in Icon編集.</summary>
    Private Shared Sub TwoIconsEditB(f3 As Form3)
        ' a.png (100x100) centred on 300,300 has its top-left at 250,250; b.png (60x60) centred on
        ' 310,310 goes to 280,280, over a.
        Place(f3, "a.png", 300, 300)
        Place(f3, "b.png", 310, 310)
        f3.Button63.PerformClick()
        f3.CheckBox33.Checked = True
        ' 300,300 lies inside both icons; Label78 showing "2" means the upper icon, b in column 2,
        ' was picked.
        Click(f3.PictureBox1, 300, 300)
        Assert.True(f3.Panel7.Visible)
        Assert.Equal("2", f3.Label78.Text)
    End Sub

    Private Shared Function TwoIconsRoot() As String
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "gazou", "a.png"), 100, 100, Color.Blue)
        Img(Path.Combine(root, "gazou", "b.png"), 60, 60, Color.Red)
        Return root
    End Function

    <Fact>
    Public Sub PlaceIcon_WithSizeAndHeight()
        Dim root As String = NewDataRoot()
        ' lr.png is 80x40 blue with its left 20 px red, so the drawn left-right order can be
        ' checked.
        Img(Path.Combine(root, "gazou", "lr.png"), 80, 40, Color.Blue, Color.Red, New Rectangle(0, 0, 20, 40))
        Run(root,
            Sub(f3)
                ' The asserted 120x30 matches 80*1.5 wide and 40*1.5*0.5 high.
                f3.TrackBar1.Value = 150 : Raise(f3.TrackBar1, "OnScroll", EventArgs.Empty)
                f3.TrackBar5.Value = 50 : Raise(f3.TrackBar5, "OnScroll", EventArgs.Empty)
                Place(f3, "lr.png", 200, 200)
                ' Centred on 200,200: 200-60 = 140, 200-15 = 185. The red strip scales to 30 px, x
                ' 140 to 170, so x 150 is red and 250 blue; y 180 is above the top edge at 185 and
                ' stays white.
                Assert.Equal("140,185 120x30 0", Pos(f3, 1))
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 150, 200).ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 250, 200).ToArgb())
                Assert.Equal(Color.White.ToArgb(), Px(f3, 200, 180).ToArgb())
                f3.Button30.PerformClick() : f3.Button36.PerformClick()
                ' After these keys TrackBar1 and TrackBar5 read 101 and TrackBar2 182; the icon
                ' placed after the second pair of button clicks has the file's size, so its corner
                ' is 500-40 = 460, 300-20 = 280, with -2 in row 10.
                For Each k As Keys In {Keys.F2, Keys.F2, Keys.F1, Keys.F4, Keys.F6}
                    Raise(f3, "OnKeyDown", New KeyEventArgs(k))
                Next
                Assert.Equal({101, 101, 182}, {f3.TrackBar1.Value, f3.TrackBar5.Value, f3.TrackBar2.Value})
                f3.Button30.PerformClick() : f3.Button36.PerformClick()
                Place(f3, "lr.png", 500, 300)
                Assert.Equal("460,280 80x40 -2", Pos(f3, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub Tilt_And_Mirror_AreStoredDrawnAndClearedAfterPlacing()
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "gazou", "lr.png"), 80, 40, Color.Blue, Color.Red, New Rectangle(0, 0, 20, 40))
        Run(root,
            Sub(f3)
                f3.TrackBar2.Value = 270 : Raise(f3.TrackBar2, "OnScroll", EventArgs.Empty)
                Assert.Equal("90", f3.Label3.Text)         'as the 90 button shows that position
                ' Button33 turns the label to -90, yet the icon placed next stores 90 in row 10
                ' and keeps its unturned 80x40 box at 160,180.
                f3.Button33.PerformClick()
                Assert.Equal("-90", f3.Label3.Text)
                Place(f3, "lr.png", 200, 200)
                Assert.Equal("160,180 80x40 90", Pos(f3, 1))
                ' The turn puts the red left end on top: its 20 px run from 40 to 20 px above the
                ' centre, y 160 to 180, so y 165 is red and y 235 blue.
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 200, 165).ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 200, 235).ToArgb())
                f3.Button34.PerformClick()
                f3.CheckBox21.Checked = True
                ' With CheckBox21 on, row 11 stores True and the red strip is drawn at the right,
                ' x 520 to 540, with no turn: 535 red, 465 blue. The checkbox clears after one
                ' placement.
                Place(f3, "lr.png", 500, 200)
                Assert.Equal("True", f3.strIcon(11, 2))
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 465, 200).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 535, 200).ToArgb())
                Assert.False(f3.CheckBox21.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub FitToCanvas_CoversTheCanvas_UnderAnAboveTextIconPlacedBefore()
        Dim root As String = TwoIconsRoot()
        Run(root,
            Sub(f3)
                f3.CheckBox51.Checked = True
                Place(f3, "b.png", 100, 100)
                f3.CheckBox51.Checked = False
                f3.CheckBox39.Checked = True
                ' a's box becomes the whole 790x560 canvas at 0,0 instead of 100x100 around
                ' 600,400.
                Place(f3, "a.png", 600, 400)
                Assert.Equal("0,0 790x560 0", Pos(f3, 2))
                Assert.Equal({"文字上", "文字下"}, {f3.strIcon(12, 1), f3.strIcon(12, 2)})
                Assert.False(f3.CheckBox39.Checked)
                ' b, stored as 文字上, still shows red at 100,100 over a, stored as 文字下, though a was
                ' placed later; 700,500 is blue only because a was stretched.
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 100, 100).ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 700, 500).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub Repeat_KeepsThePickedIconArmed_WithoutItOneClickPlacesOne()
        Dim root As String = TwoIconsRoot()
        Run(root,
            Sub(f3)
                f3.CheckBox35.Checked = True
                ' With CheckBox35 on, the pick stays armed, so the bare canvas click adds a second
                ' icon: UBound 2 means columns 1 and 2. With it off, Place adds column 3 and the
                ' bare click adds none.
                Place(f3, "b.png", 100, 100)
                Mouse(f3.PictureBox1, "Move", 5, 5)
                Click(f3.PictureBox1, 300, 100)
                Assert.Equal(2, UBound(f3.strIcon, 2))
                f3.CheckBox35.Checked = False
                Place(f3, "b.png", 100, 300)
                Mouse(f3.PictureBox1, "Move", 5, 5)
                Click(f3.PictureBox1, 300, 300)
                Assert.Equal(3, UBound(f3.strIcon, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub WhiteTransparency_FollowsEachIconsOwnFile_NotThePickedThumbnail()
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "gazou", "a.png"), 400, 200, Color.Blue)
        ' w.png and j.jpg are alike, white with a coloured 60x40 centre inside a 10 px white
        ' border; only the format differs.
        Img(Path.Combine(root, "gazou", "w.png"), 80, 60, Color.White, Color.Red, New Rectangle(10, 10, 60, 40))
        Img(Path.Combine(root, "gazou", "j.jpg"), 80, 60, Color.White, Color.Green, New Rectangle(10, 10, 60, 40))
        Run(root,
            Sub(f3)
                f3.CheckBox57.Checked = True
                Place(f3, "a.png", 300, 300)
                Place(f3, "w.png", 200, 300)
                ' a spans x 100 to 500, y 200 to 400; w spans x 160 to 240, y 270 to 330, so
                ' 162,272 is in w's white border, and blue there means that white was left out.
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 162, 272).ToArgb())
                Place(f3, "j.jpg", 400, 300)
                ' After j.jpg is placed and the canvas redrawn, w's border stays blue, while j's
                ' border at 362,272 is drawn near white (R above 240, where blue has R 0), the
                ' bound allowing for JPEG loss.
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 162, 272).ToArgb())
                Assert.True(Px(f3, 362, 272).R > 240)
            End Sub)
    End Sub

    <Fact>
    Public Sub PhotoSwitch_ListsTheChosenFolder_ResetAsksAgain()
        Dim root As String = NewDataRoot()
        Dim photos As String = Path.Combine(root, "photos")
        Directory.CreateDirectory(photos)
        Img(Path.Combine(photos, "p1.png"), 120, 80, Color.Purple)
        Img(Path.Combine(root, "gazou", "a.png"), 50, 50, Color.Blue)
        ' d_Path is a Module field shared by every test in the process, so it is emptied first to
        ' make the switch ask for a folder.
        Module2.d_Path = ""
        Run(root,
            Sub(f3)
                AnswerDialogs("file:" & Path.Combine(photos, "p1.png"))
                f3.CheckBox34.Checked = True
                Assert.Equal(photos, Module2.d_Path)
                Assert.Equal("p1.png", Path.GetFileName(f3.mySamunaile(0, 0)))
                Place(f3, "p1.png", 400, 300)
                ' 120x80 centred on 400,300 gives 340,260; row 13 is True for the icon taken from
                ' the photo list.
                Assert.Equal({"340,260 120x80 0", "True"}, {Pos(f3, 1), f3.strIcon(13, 1)})
                Assert.Equal(Color.Purple.ToArgb(), Px(f3, 400, 300).ToArgb())
                f3.CheckBox34.Checked = False
                Assert.Equal("a.png", Path.GetFileName(f3.mySamunaile(0, 0)))
                f3.Button90.PerformClick()
                ' After Button90, turning the switch on again shows exactly two dialogs; answered
                ' Cancel then OK, they leave d_Path empty.
                Dim seen As List(Of String) = AnswerDialogs("Cancel", "OK")
                f3.CheckBox34.Checked = True
                Assert.Equal(2, seen.Count)
                Assert.Equal("", Module2.d_Path)
                f3.CheckBox34.Checked = False
            End Sub)
    End Sub

    <Fact>
    Public Sub IconImport_CopiesIntoGazou_IconDelete_RemovesThePickedFile()
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "gazou", "a.png"), 50, 50, Color.Blue)
        Img(Path.Combine(root, "new.png"), 50, 50, Color.Cyan)
        Run(root,
            Sub(f3)
                AnswerDialogs("file:" & Path.Combine(root, "new.png"), "OK")
                f3.Button25.PerformClick()
                Assert.True(File.Exists(Path.Combine(root, "gazou", "new.png")))
                ' The picked file is copied into gazou and listed with a.png, making two
                ' thumbnails.
                Assert.Equal(1, UBound(f3.mySamunaile, 2))
                Place(f3, "new.png", 300, 300)
                Assert.Equal(Color.Cyan.ToArgb(), Px(f3, 300, 300).ToArgb())
                ' List order is not assumed: a.png's slot is read from row 0, giving x 10 for slot
                ' 0 or 60 for slot 1.
                Click(f3.PictureBox2, If(f3.mySamunaile(0, 0).EndsWith("a.png"), 10, 60), 20)
                AnswerDialogs("Yes")
                f3.Button26.PerformClick()
                Assert.False(File.Exists(Path.Combine(root, "gazou", "a.png")))
                Assert.Equal(0, UBound(f3.mySamunaile, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub IconDelete_RefusesAPlacedIcon_ImportCancelKeepsTheSameNamedFile()
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "gazou", "a.png"), 50, 50, Color.Blue)
        Img(Path.Combine(root, "a.png"), 50, 50, Color.Cyan)
        Run(root,
            Sub(f3)
                Place(f3, "a.png", 300, 300)
                ' The only thumbnail, slot 0, is the placed a.png; deleting it shows two dialogs
                ' and the file is kept.
                Click(f3.PictureBox2, 10, 20)
                Dim seen As List(Of String) = AnswerDialogs("Yes", "OK")
                f3.Button26.PerformClick()
                Assert.Equal(2, seen.Count)
                Assert.True(File.Exists(Path.Combine(root, "gazou", "a.png")))
                ' An import that meets a same-named file in gazou and gets Cancel leaves the blue
                ' original; the Using block frees the file after the check.
                AnswerDialogs("file:" & Path.Combine(root, "a.png"), "Cancel")
                f3.Button25.PerformClick()
                Using b As New Bitmap(Path.Combine(root, "gazou", "a.png"))
                    Assert.Equal(Color.Blue.ToArgb(), b.GetPixel(5, 5).ToArgb())
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub IconEdit_SelectDragArrowsUndoClose()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' The drag starts inside b and ends 40 right, 20 down, so b moves from 280,280 to
                ' 320,300.
                Drag(f3, 300, 300, 320, 310, 340, 320)
                Assert.Equal("320,300 60x60 0", Pos(f3, 2))
                f3.TabControl4.SelectedTab = f3.TabPage15
                ' The two buttons move b 5 px each way to 325,305; 383,363 lies in its new span
                ' 325 to 385 but not the old 280 to 340.
                f3.Button58.PerformClick() : f3.Button56.PerformClick()
                Assert.Equal("325,305 60x60 0", Pos(f3, 2))
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 383, 363).ToArgb())
                ' One Button54 click takes b back to 280,280, undoing both the arrow steps and the
                ' drag; 345,345 is then outside b and inside a.
                f3.Button54.PerformClick()
                Assert.Equal("280,280 60x60 0", Pos(f3, 2))
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 345, 345).ToArgb())
                f3.Button53.PerformClick()
                Assert.False(f3.Panel7.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub RotateDrag_ThenUndo_RestoresPositionAndAngle()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' The drag starts 10 px above b's top edge over its centre and runs right; b keeps
                ' its box, and row 10 and NumericUpDown37 both become 30.
                Drag(f3, 310, 270, 340, 270, 370, 270)
                Assert.Equal("280,280 60x60 30", Pos(f3, 2))
                Assert.Equal(30D, f3.NumericUpDown37.Value)
                f3.TabControl4.SelectedTab = f3.TabPage15
                f3.Button54.PerformClick()
                Assert.Equal("280,280 60x60 0", Pos(f3, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub ResizeDrag_AndSpinners_ThenUndo_RestoreTheSize()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' Starting 5 px inside b's lower-right corner, the drag moves 20 right and 10
                ' down, growing b from 60x60 to 80x70 with its top-left fixed.
                Drag(f3, 335, 335, 345, 340, 355, 345)
                Assert.Equal("280,280 80x70 0", Pos(f3, 2))
                Assert.Equal(80D, f3.NumericUpDown35.Value)
                f3.TabControl4.SelectedTab = f3.TabPage15
                ' The spinners write straight into b's width, height and angle; one undo returns
                ' to 60x60 and 0, from before both the drag and the spinners.
                f3.NumericUpDown35.Value = 90 : f3.NumericUpDown36.Value = 40 : f3.NumericUpDown37.Value = 45
                Assert.Equal("280,280 90x40 45", Pos(f3, 2))
                f3.Button54.PerformClick()
                Assert.Equal("280,280 60x60 0", Pos(f3, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub OverlapSwitch_SelectsTheIconBeneath_AndUndoKeepsItsSize()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' Button89 moves the selection from b to a beneath it; an undo there leaves a's
                ' 100x100 box unchanged, and a second click returns to b.
                f3.Button89.PerformClick()
                Assert.Equal("1", f3.Label78.Text)
                f3.TabControl4.SelectedTab = f3.TabPage15
                f3.Button54.PerformClick()
                Assert.Equal("250,250 100x100 0", Pos(f3, 1))
                f3.TabControl4.SelectedTab = f3.TabPage14
                f3.Button89.PerformClick()
                Assert.Equal("2", f3.Label78.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OrderFaceAndDelete_ChangeWhatIsDrawnOnTop()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' Button68 moves b to column 1, under a, so 310,310 turns blue; b stays selected,
                ' now as 1.
                f3.Button68.PerformClick()
                Assert.Equal({"1", "b.png"}, {f3.Label78.Text, Path.GetFileName(f3.strIcon(0, 1))})
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 310, 310).ToArgb())
                ' Marking b 文字上 draws it over a again though it sits lower in the order.
                f3.Button80.PerformClick()
                Assert.Equal("文字上", f3.strIcon(12, 1))
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 310, 310).ToArgb())
                f3.Button80.PerformClick()
                f3.Button67.PerformClick()
                Assert.Equal({"2", "b.png"}, {f3.Label78.Text, Path.GetFileName(f3.strIcon(0, 2))})
                ' Button86 sets b's row 5 to 1, which closes the edit panel and stops b being
                ' drawn, so 310,310 shows a's blue.
                f3.Button86.PerformClick()
                Assert.Equal("1", f3.strIcon(5, 2))
                Assert.False(f3.Panel7.Visible)
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 310, 310).ToArgb())
                f3.CheckBox33.Checked = False
                Raise(f3.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                Assert.True(f3.CheckBox33.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Eraser_LastOff_Revive_ClearAll()
        Run(TwoIconsRoot(),
            Sub(f3)
                TwoIconsEditB(f3)
                ' The eraser cannot be turned on while the edit panel is open; the checkbox
                ' springs back.
                f3.CheckBox4.Checked = True
                Assert.False(f3.CheckBox4.Checked)
                f3.Button53.PerformClick()
                f3.CheckBox33.Checked = False
                f3.CheckBox4.Checked = True
                ' A click where both overlap erases only the upper b; row 5 marks an erased icon
                ' with 1 while its column stays in strIcon.
                Click(f3.PictureBox1, 300, 300)
                Assert.Equal({"0", "1"}, {f3.strIcon(5, 1), f3.strIcon(5, 2)})
                Assert.Equal(Color.Blue.ToArgb(), Px(f3, 310, 310).ToArgb())
                ' Button37 marks every icon erased, so a's area turns white; the first Button7
                ' click revives a, the second b.
                f3.Button37.PerformClick()
                Assert.Equal({"1", "1"}, {f3.strIcon(5, 1), f3.strIcon(5, 2)})
                Assert.Equal(Color.White.ToArgb(), Px(f3, 260, 260).ToArgb())
                f3.Button7.PerformClick()
                Assert.Equal({"0", "1"}, {f3.strIcon(5, 1), f3.strIcon(5, 2)})
                f3.Button7.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), Px(f3, 310, 310).ToArgb())
                ' Button8 asks first: No keeps both columns, Yes empties strIcon to column 0 and
                ' whitens the canvas.
                AnswerDialogs("No")
                f3.Button8.PerformClick()
                Assert.Equal(2, UBound(f3.strIcon, 2))
                AnswerDialogs("Yes")
                f3.Button8.PerformClick()
                Assert.Equal(0, UBound(f3.strIcon, 2))
                Assert.Equal(Color.White.ToArgb(), Px(f3, 310, 310).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundShapes_ListPlaceImportDelete()
        Dim root As String = NewDataRoot()
        Img(Path.Combine(root, "zukei", "s1.png"), 60, 60, Color.Orange)
        Img(Path.Combine(root, "s2.png"), 40, 40, Color.Green)
        ' hionFL is another shared Module field, set before the run so each run starts from the
        ' same value.
        Module2.hionFL = False
        Run(root,
            Sub(f3)
                f3.CheckBox20.Checked = True
                Assert.True(f3.PictureBox4.Visible)
                Assert.Equal(0, UBound(Module2.hikeiSam, 2))
                AnswerDialogs("file:" & Path.Combine(root, "s2.png"), "OK")
                f3.Button97.PerformClick()
                Assert.True(File.Exists(Path.Combine(root, "zukei", "s2.png")))
                Assert.Equal(1, UBound(Module2.hikeiSam, 2))
                ' Shape thumbnails in PictureBox4 are 50 px apart; s1's slot is read from hikeiSam
                ' row 0 and picked by a Move then Up.
                Dim s1 As Integer = If(Module2.hikeiSam(0, 0).EndsWith("s1.png"), 0, 1)
                Mouse(f3.PictureBox4, "Move", 10 + 50 * s1, 10) : Mouse(f3.PictureBox4, "Up", 10 + 50 * s1, 10)
                Click(f3.PictureBox1, 400, 300)
                ' 60x60 centred on 400,300 gives 370,270; placing the shape clears CheckBox20.
                Assert.Equal("370,270 60x60 0", Pos(f3, 1))
                Assert.Equal(Color.Orange.ToArgb(), Px(f3, 400, 300).ToArgb())
                Assert.False(f3.CheckBox20.Checked)
                f3.CheckBox20.Checked = True
                Mouse(f3.PictureBox4, "Move", 10 + 50 * s1, 10) : Mouse(f3.PictureBox4, "Up", 10 + 50 * s1, 10)
                ' Deleting the placed s1 is refused and its file kept; the other slot, 60-50*s1,
                ' is s2, whose deletion removes the file and leaves one shape.
                AnswerDialogs("Yes", "OK")
                f3.Button98.PerformClick()
                Mouse(f3.PictureBox4, "Move", 60 - 50 * s1, 10) : Mouse(f3.PictureBox4, "Up", 60 - 50 * s1, 10)
                AnswerDialogs("Yes")
                f3.Button98.PerformClick()
                Assert.True(File.Exists(Path.Combine(root, "zukei", "s1.png")))
                Assert.False(File.Exists(Path.Combine(root, "zukei", "s2.png")))
                Assert.Equal(0, UBound(Module2.hikeiSam, 2))
            End Sub)
    End Sub

End Class
