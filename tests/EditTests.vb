Imports System.IO
Imports Banner_Gazou

''' <summary>Edit mode: crop, a crop registered as an icon, colour edit of a placed image.</summary>
Public Class EditTests

    ''' <summary>
    ''' The green is 0,160,0, not full green, so the test image's green differs from every preset.
    ''' These fields are shared by all tests and must not be changed.
    ''' </summary>
    Private Shared ReadOnly Red As Color = Color.FromArgb(255, 0, 0), Green As Color = Color.FromArgb(0, 160, 0)
    Private Shared ReadOnly Blue As Color = Color.FromArgb(0, 0, 255), White As Color = Color.FromArgb(255, 255, 255)
    Private Shared ReadOnly Recolour As Color = Color.FromArgb(10, 20, 30)

    ''' <summary>A data root whose gazou holds q.png, 160x120: red, green / blue, white quarters, a green bar on rows 110-119 right.</summary>
    Private Shared Function NewRoot() As String
        ' The preset file written here has one line per channel across nine presets, read the same
        ' way as color_Data(channel, preset). Only column 8 (10,20,30) is checked as the recolour
        ' target.
        Dim root As String = NewDataRoot()
        Using b As New Bitmap(160, 120)
            Using g As Graphics = Graphics.FromImage(b)
                ' Clearing to white leaves the lower right quarter white except for the green bar
                ' at rows 110-119. That gap of white rows 60-109 separates the bar from the
                ' top-right green.
                g.Clear(White)
                g.FillRectangle(New SolidBrush(Red), 0, 0, 80, 60)
                g.FillRectangle(New SolidBrush(Green), 80, 0, 80, 60)
                g.FillRectangle(New SolidBrush(Blue), 0, 60, 80, 60)
                g.FillRectangle(New SolidBrush(Green), 80, 110, 80, 10)
            End Using
            b.Save(Path.Combine(root, "gazou", "q.png"), Imaging.ImageFormat.Png)
        End Using
        ' 変換色 (column 8) is 10,20,30.
        File.WriteAllLines(Path.Combine(root, "color", "color.txt"), New String() {
            "0,255,0,0,255,255,128,255,10", "0,0,0,128,165,255,128,255,20", "0,0,255,0,0,255,128,255,30"})
        Return root
    End Function

    ''' <summary>Places q.png centred at 300,250 in Icon mode and switches to Edit mode from the toolbar; returns its top-left.</summary>
    Private Shared Function PlaceAndEdit(f3 As Form3) As Point
        ' Module2 state outlives a run, so crop mode and both scale factors are reset here before
        ' anything is placed.
        Kiri_On = False : icon_Kakudai = 1.0 : ic_tate_Kakudai = 1.0    'as at a start (Module2 outlives a run)
        f3.CheckBox2.Checked = True
        Click(f3.PictureBox2, 10, 20)
        Click(f3.PictureBox1, 300, 250)
        f3.ToolStripButton11.PerformClick()     'Edit (&E)
        Assert.True(f3.CheckBox1.Checked)
        ' Column 1 of strIcon is the first placed image, and rows 1 and 2 hold its top-left x and
        ' y on the canvas.
        Return New Point(CInt(f3.strIcon(1, 1)), CInt(f3.strIcon(2, 1)))
    End Function

    ''' <summary>Mouse event with the real pointer there too (the crop reads Control.MousePosition).</summary>
    Private Shared Sub Pointer(c As Control, kind As String, x As Integer, y As Integer)
        ' The point is given in client coordinates and converted to screen coordinates, so that
        ' Control.MousePosition agrees with the event.
        Cursor.Position = c.PointToScreen(New Point(x, y))
        Mouse(c, kind, x, y)
    End Sub

    Private Shared Sub PClick(c As Control, x As Integer, y As Integer)
        ' A click at a single point: move, then press, then release, with the real pointer kept in
        ' step.
        Pointer(c, "Move", x, y) : Pointer(c, "Down", x, y) : Pointer(c, "Up", x, y)
    End Sub

    ''' <summary>
    ''' Expects triples of x, y and colour, hence Step 3. Alpha must match exactly. When the
    ''' expected alpha is 0, the colour is ignored. Opaque pixels must match exactly, and
    ''' half-transparent ones may differ by a channel sum of 6: expected 128,0,0,0 and actual
    ''' 128,2,1,0 differ by 3 and pass.
    ''' </summary>
    Private Shared Sub AssertPixels(img As Image, ParamArray xyc() As Object)
        Dim b As Bitmap = CType(img, Bitmap)
        For i As Integer = 0 To xyc.Length - 1 Step 3
            Dim e As Color = CType(xyc(i + 2), Color), a As Color = b.GetPixel(CInt(xyc(i)), CInt(xyc(i + 1)))
            ' libgdiplus keeps half-transparent pixels premultiplied: their colour may drift a little.
            Dim near As Boolean = e.A = a.A AndAlso (e.A = 0 OrElse Math.Abs(CInt(e.R) - a.R) + Math.Abs(CInt(e.G) - a.G) + Math.Abs(CInt(e.B) - a.B) <= If(e.A = 255, 0, 6))
            Assert.True(near, String.Format("pixel {0},{1}: expected {2}, got {3}", xyc(i), xyc(i + 1), e, a))
        Next
    End Sub

    Private Shared Function Load(file As String) As Bitmap
        ' Backslashes are replaced so that stored paths also work where the separator is a forward
        ' slash. The copy lets the Using release the file, so later steps can overwrite or delete
        ' it.
        Using b As New Bitmap(file.Replace("\"c, Path.DirectorySeparatorChar))
            Return New Bitmap(b)
        End Using
    End Function

    <Fact>
    Public Sub DragCrop_ShrinksCanvasToTheArea_AndRedoRestoresIt()
        RunApp(NewRoot(),
            Sub(f3)
                Dim p As Point = PlaceAndEdit(f3)
                ' These two options are expected to be on as soon as Edit is entered.
                Assert.True(f3.RadioButton59.Checked AndAlso f3.RadioButton13.Checked)
                Pointer(f3.PictureBox1, "Move", p.X + 40, p.Y + 30)
                Pointer(f3.PictureBox1, "Down", p.X + 40, p.Y + 30)
                ' The drag covers image pixels 40-119 by 30-89, one 80x60 quarter of each colour.
                ' Local 10,10 is image 50,40 (red), 70,10 is 110,40 (green), 10,50 is 50,80 (blue)
                ' and 70,50 is 110,80 (white, above the bar).
                Pointer(f3.PictureBox1, "Move", p.X + 120, p.Y + 90)
                Pointer(f3.PictureBox1, "Up", p.X + 120, p.Y + 90)
                Assert.Equal(New Size(80, 60), f3.PictureBox1.Size)
                AssertPixels(f3.PictureBox1.Image, 10, 10, Red, 70, 10, Green, 10, 50, Blue, 70, 50, White)

                ' Undoing brings back the 790x560 canvas with the image at its placed spot.
                f3.Button3.PerformClick()   'やり直し
                Assert.Equal(New Size(790, 560), f3.PictureBox1.Size)
                AssertPixels(f3.PictureBox1.Image, p.X + 10, p.Y + 10, Red, p.X + 150, p.Y + 10, Green)
            End Sub)
    End Sub

    <Fact>
    Public Sub Crop_FixedSizeAndCircle_AndBackToTheOriginalAsksFirst()
        Dim root As String = NewRoot()
        RunApp(root,
            Sub(f3)
                Dim p As Point = PlaceAndEdit(f3)
                f3.RadioButton51.Checked = True     '寸法指定: the frame's top-left is the click
                f3.NumericUpDown22.Value = 60 : f3.NumericUpDown23.Value = 50
                ' The 60x50 frame starts at image 50,40 and covers x 50-109, y 40-89. Local 5,5 is
                ' 55,45 (red), 40,5 is 90,45 (green), 5,30 is 55,70 (blue) and 40,30 is 90,70
                ' (white).
                PClick(f3.PictureBox1, p.X + 50, p.Y + 40)
                Assert.Equal(New Size(60, 50), f3.PictureBox1.Size)
                AssertPixels(f3.PictureBox1.Image, 5, 5, Red, 40, 5, Green, 5, 30, Blue, 40, 30, White)

                f3.Button3.PerformClick()
                f3.CheckBox62.Checked = True        '丸円: the height follows the width, corners transparent
                Assert.Equal(60D, f3.NumericUpDown23.Value)
                ' The 60x60 circle starts at image 50,30. Local 20,15 is 70,45 (red), 40,15 is
                ' 90,45 (green) and 45,50 is 95,80 (white); corner 1,1 falls outside the circle
                ' and is transparent.
                PClick(f3.PictureBox1, p.X + 50, p.Y + 30)
                Assert.Equal(New Size(60, 60), f3.PictureBox1.Size)
                AssertPixels(f3.PictureBox1.Image, 1, 1, Color.FromArgb(0, 0, 0, 0), 20, 15, Red, 40, 15, Green, 45, 50, White)
                Assert.True(File.Exists(Path.Combine(root, "data", "henshu_tmp", "En" & enSuu & ".png")))

                AnswerDialogs("No")                 '元画像に戻る asks while a crop is unregistered
                ' No keeps the crop; one Yes then restores the canvas, Icon mode and exactly one
                ' placed image, since the upper bound is 1.
                f3.Button71.PerformClick()
                Assert.Equal(New Size(60, 60), f3.PictureBox1.Size)
                Dim seen As List(Of String) = AnswerDialogs("Yes")
                f3.Button71.PerformClick()
                Assert.Single(seen)
                Assert.Equal(New Size(790, 560), f3.PictureBox1.Size)
                Assert.True(f3.CheckBox2.Checked AndAlso Not f3.CheckBox1.Checked)
                Assert.Equal(1, UBound(f3.strIcon, 2))
                AssertPixels(f3.PictureBox1.Image, p.X + 10, p.Y + 10, Red)
            End Sub)
    End Sub

    <Fact>
    Public Sub IconniToroku_SavesTheCropIntoGazouAsPng()
        Dim root As String = NewRoot()
        Dim saved As String = Path.Combine(root, "gazou", "cut.png")
        RunApp(root,
            Sub(f3)
                Dim p As Point = PlaceAndEdit(f3)
                f3.RadioButton51.Checked = True
                f3.NumericUpDown22.Value = 50 : f3.NumericUpDown23.Value = 50
                PClick(f3.PictureBox1, p.X + 50, p.Y + 40)
                ' The save dialog takes the file name and the message that follows takes OK.
                AnswerDialogs("file:" & saved, "OK")
                f3.Button2.PerformClick()
                ' a second crop under the same name replaces the first (the overwrite taken as confirmed)
                f3.Button3.PerformClick()
                f3.NumericUpDown22.Value = 60
                PClick(f3.PictureBox1, p.X + 50, p.Y + 40)
                ' With the overwrite prompt off, the second save shows only its two dialogs and
                ' replaces the file.
                f3.SaveFileDialog1.OverwritePrompt = False
                Dim seen As List(Of String) = AnswerDialogs("file:" & saved, "OK")
                f3.Button2.PerformClick()
                Assert.Equal(2, seen.Count)
                ' Saving twice under one name keeps a single thumbnail entry.
                Assert.Equal(1, UBound(f3.mySamunaile, 2))
            End Sub)
        ' A PNG file starts with one non-text byte followed by "PNG", so bytes 1-3 are read. The
        ' 60x50 size then shows the second crop replaced the 50x50 one.
        Assert.Equal("PNG", Text.Encoding.ASCII.GetString(File.ReadAllBytes(saved), 1, 3))
        Using b As Bitmap = Load(saved)
            Assert.Equal(New Size(60, 50), b.Size)
            AssertPixels(b, 5, 5, Red, 40, 5, Green, 5, 30, Blue, 40, 30, White)
        End Using
    End Sub

    <Fact>
    Public Sub Register_NeedsACrop_WritesGif_AndMovesTheCircleFile()
        Dim root As String = NewRoot()
        Dim gif As String = Path.Combine(root, "gazou", "g.gif"), circle As String = Path.Combine(root, "gazou", "c.png")
        RunApp(root,
            Sub(f3)
                Dim p As Point = PlaceAndEdit(f3)
                ' Registering before any crop gives one message and no file dialog.
                Dim seen As List(Of String) = AnswerDialogs("OK")
                f3.Button2.PerformClick()
                Assert.Single(seen)                 'a message, no file dialog

                f3.RadioButton51.Checked = True
                f3.NumericUpDown22.Value = 60 : f3.NumericUpDown23.Value = 50
                PClick(f3.PictureBox1, p.X + 50, p.Y + 40)
                AnswerDialogs("file:" & gif, "OK")
                f3.Button2.PerformClick()

                f3.Button3.PerformClick()
                f3.CheckBox62.Checked = True
                PClick(f3.PictureBox1, p.X + 50, p.Y + 30)
                AnswerDialogs("file:" & circle, "OK")
                f3.Button2.PerformClick()
                ' After the circle crop is registered, its temporary En file is gone from
                ' henshu_tmp.
                Assert.False(File.Exists(Path.Combine(root, "data", "henshu_tmp", "En" & enSuu & ".png")))
            End Sub)
        ' A GIF file starts with the text "GIF", so the .gif name must have produced GIF data.
        Assert.Equal("GIF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(gif), 0, 3))
        Using b As Bitmap = Load(gif)
            Assert.Equal(New Size(60, 50), b.Size)
        End Using
        Using b As Bitmap = Load(circle)
            AssertPixels(b, 1, 1, Color.FromArgb(0, 0, 0, 0), 20, 15, Red, 45, 50, White)
        End Using
    End Sub

    <Fact>
    Public Sub ColourEdit_ChangesTheClickedColour_UndoThenRegistersNameN()
        Dim root As String = NewRoot()
        RunApp(root,
            Sub(f3)
                PlaceAndEdit(f3)
                f3.RadioButton60.Checked = True     '画像色変更
                ' Starting the colour edit copies q.png into henshu_tmp and draws it at 0,0, so
                ' canvas coordinates are image coordinates.
                f3.CheckBox41.Checked = True        '開始: a working copy, drawn at 0,0
                Assert.True(File.Exists(Path.Combine(root, "data", "henshu_tmp", "q.png")))
                AssertPixels(f3.PictureBox1.Image, 100, 20, Green)
                ' The click lands in the top-right green. Both 100,20 and 150,50 take preset
                ' column 8, and the red quarter at 20,20 is untouched.
                PClick(f3.PictureBox1, 100, 20)
                AssertPixels(f3.PictureBox1.Image, 100, 20, Recolour, 150, 50, Recolour, 20, 20, Red)
                ' Undoing must also delete the step file change_1.png.
                f3.Button77.PerformClick()          '戻る
                AssertPixels(f3.PictureBox1.Image, 100, 20, Green)
                Assert.False(File.Exists(Path.Combine(root, "data", "henshu_tmp", "change_1.png")))
                PClick(f3.PictureBox1, 100, 20)
                AnswerDialogs("OK")
                ' Registering writes the result as q_1.png in gazou and leaves the canvas empty in
                ' Icon mode.
                f3.Button70.PerformClick()          '変更画像登録
                Assert.Equal(0, UBound(f3.strIcon, 2))
                Assert.True(f3.CheckBox2.Checked)
                f3.ToolStripButton11.PerformClick()     'the toolbar left Edit: one click brings it back
                Assert.True(f3.CheckBox1.Checked)
            End Sub)
        Using b As Bitmap = Load(Path.Combine(root, "gazou", "q_1.png"))
            AssertPixels(b, 100, 20, Recolour, 20, 20, Red, 20, 100, Blue)
        End Using
    End Sub

    <Fact>
    Public Sub ColourEdit_Ranges_Transparency_Lines_HalfTransparent_RedoAndClear()
        Dim root As String = NewRoot()
        RunApp(root,
            Sub(f3)
                PlaceAndEdit(f3)
                f3.RadioButton60.Checked = True
                f3.CheckBox41.Checked = True
                ' The working file is read again each time through strIcon(0,1), so every check
                ' sees the latest step.
                Dim current As Func(Of Bitmap) = Function() Load(f3.strIcon(0, 1))
                Dim seen As List(Of String)
                ' The bar at 100,115 is cut off from the clicked green by white rows 60-109, so
                ' the narrow range leaves it green.
                PClick(f3.PictureBox1, 100, 20)             '狭い範囲: columns run from the click row only
                Using b As Bitmap = current()
                    AssertPixels(b, 100, 20, Recolour, 100, 115, Green)
                End Using
                f3.Button77.PerformClick()
                f3.RadioButton62.Checked = True             '広い範囲: every pixel of that colour
                f3.ComboBox5.SelectedItem = "50"            '透明度 50 %: alpha 128
                seen = AnswerDialogs("OK")                  '色変更: the dialog's colour, black here
                f3.Button74.PerformClick()
                PClick(f3.PictureBox1, 100, 20)
                Using b As Bitmap = current()
                    ' The wide range reaches the bar too, and every changed pixel takes the black
                    ' at alpha 128; red stays red.
                    AssertPixels(b, 100, 20, Color.FromArgb(128, 0, 0, 0), 100, 115, Color.FromArgb(128, 0, 0, 0), 20, 20, Red)
                End Using

                f3.CheckBox45.Checked = True                '線抽出 (level 1) + 線以外透明化
                f3.CheckBox52.Checked = True
                seen = AnswerDialogs("OK")
                PClick(f3.PictureBox1, 20, 20)
                Assert.Single(seen)
                Using b As Bitmap = current()
                    ' Level-1 line extraction blackens the red quarter's edges at x 79 and y 59
                    ' but keeps its inside red. The white area at 120,80 becomes fully
                    ' transparent.
                    AssertPixels(b, 79, 20, Color.Black, 20, 59, Color.Black, 20, 20, Red, 120, 80, Color.FromArgb(0, 0, 0, 0))
                End Using
                f3.Button75.PerformClick()                  'やり直し: back to the working copy, the steps deleted
                ' Redo must leave only the working copy q.png in henshu_tmp.
                Assert.Equal({"q.png"}, Directory.GetFiles(Path.Combine(root, "data", "henshu_tmp")).Select(Function(x) Path.GetFileName(x)))
                f3.CheckBox46.Checked = True                '半透明化
                ' The control is fetched by reflection through the private field _NumericUpDown34.
                Dim nud34 As NumericUpDown = CType(f3.GetType().GetField("_NumericUpDown34", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f3), NumericUpDown)
                nud34.Value = 50
                AnswerDialogs("OK")
                PClick(f3.PictureBox1, 20, 20)
                Using b As Bitmap = current()
                    ' Half transparency at 50 turns both red and green to alpha 128 with their
                    ' colour kept.
                    AssertPixels(b, 20, 20, Color.FromArgb(128, Red), 100, 20, Color.FromArgb(128, Green))
                End Using
                seen = AnswerDialogs("Yes")
                ' Clearing asks once; Yes removes the placed image and returns to Icon mode.
                f3.Button76.PerformClick()                  '中止 全てクリア
                Assert.Single(seen)
                Assert.Equal(0, UBound(f3.strIcon, 2))
                Assert.True(f3.CheckBox2.Checked AndAlso Not f3.CheckBox1.Checked)

                PlaceAndEdit(f3)                            '開始 off with unsaved steps: Yes clears them
                f3.CheckBox41.Checked = True
                PClick(f3.PictureBox1, 100, 20)
                seen = AnswerDialogs("Yes")
                ' Unticking the start box while unsaved steps exist asks once, and Yes clears them
                ' like Button76 does.
                f3.CheckBox41.Checked = False
                Assert.Single(seen)
                Assert.Equal(0, UBound(f3.strIcon, 2))
                Assert.True(f3.CheckBox2.Checked)
                f3.ToolStripButton11.PerformClick()
                Assert.True(f3.CheckBox1.Checked)
            End Sub)
    End Sub

End Class
