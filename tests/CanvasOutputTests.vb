Imports System.IO
Imports Banner_Gazou

''' <summary>Close, new canvas, base colour, guides, reduced preview, image output and print.</summary>
Public Class CanvasOutputTests

    ''' <summary>Picks colour <paramref name="c"/> in the colour dialog that opens next and presses OK.</summary>
    Private Shared Sub ChooseColor(dlg As ColorDialog, c As Color)
        ' The colour dialog is modal, so the click that opens it does not return until the dialog
        ' closes; the colour has to be set from this timer, whose ticks run inside the dialog's
        ' message loop. For that reason the helper must be called before the click that opens the
        ' dialog. Each tick checks for any visible modal form. The first time it finds one, it
        ' stops the timer so it acts only once, sets the colour on the dialog object, and answers
        ' OK.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal AndAlso f.Visible) Then Return
                               t.Stop() : dlg.Color = c : AnswerDialogs("OK")
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The colours that control <paramref name="c"/> paints inside rectangle <paramref name="r"/>.</summary>
    Private Shared Function Colors(c As Control, r As Rectangle) As List(Of Integer)
        ' DrawToBitmap renders the control the way it paints itself, so the samples include what
        ' its paint code draws over the image, such as guides. Reading only the Image property
        ' would miss those. The result is read column by column and keeps one entry per pixel,
        ' duplicates included; a 10x1 rectangle gives 10 values. The rectangle must lie inside the
        ' control, or GetPixel throws.
        Using b As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
            Return (From x In Enumerable.Range(r.X, r.Width) From y In Enumerable.Range(r.Y, r.Height) Select b.GetPixel(x, y).ToArgb()).ToList()
        End Using
    End Function

    ''' <summary>
    ''' Clicking PictureBox2 and then the canvas places an image, which sets the unsaved flag. The
    ''' first close is answered No and must leave the form, the Form1 flag and the presets file as
    ''' they were. The second close is answered Yes and must end the run with the changed preset
    ''' written out.
    ''' </summary>
    <Fact>
    Public Sub Close_AsksWhenUnsaved_WritesChangedPresets_AndEnds()
        Dim root As String = NewDataRoot()
        Using b As New Bitmap(20, 20)
            ' Saving an image into gazou gives PictureBox2 something to pick at 10,20 for the
            ' placement below.
            b.Save(Path.Combine(root, "gazou", "a.png"), Imaging.ImageFormat.Png)
        End Using
        Dim presets As String = Path.Combine(root, "color", "color.txt")
        ' A snapshot of the presets file, used to prove that the No answer writes nothing.
        Dim before As String = File.ReadAllText(presets)
        Dim f3 As Form3 = Nothing
        RunApp(root,
            Sub(form)
                f3 = form
                f3.CheckBox2.Checked = True
                Click(f3.PictureBox2, 10, 20)
                Click(f3.PictureBox1, 200, 200)
                Assert.True(f3.f3_datasaveFL)
                f3.ToolStripButton10.PerformClick()
                ' The picker is armed before Button5, because Button5 is the click that opens the
                ' dialog.
                ChooseColor(f3.ColorDialog1, Color.FromArgb(1, 2, 3))
                f3.Button5.PerformClick()
                Assert.Equal(Color.FromArgb(1, 2, 3), f3.RadioButton1.BackColor)
                Dim seen As List(Of String) = AnswerDialogs("No")
                f3.ToolStripButton1.PerformClick()
                ' Exactly one dialog is recorded for the close that is answered No.
                Assert.Single(seen)
                Assert.True(f3.Visible AndAlso Not f3.IsDisposed)
                Assert.True(CType(DefaultForm("Form1"), Form1).f3_OPen)
                Assert.Equal(before, File.ReadAllText(presets))
                AnswerDialogs("Yes")
                f3.ToolStripButton1.PerformClick()
            End Sub)
        Assert.True(f3.IsDisposed)
        ' Each row of color.txt holds one channel and column 0 belongs to RadioButton1. So after
        ' 1,2,3 is chosen, row 0 starts with 1 (red), row 1 with 2 (green) and row 2 with 3
        ' (blue).
        Assert.Equal({"1", "2", "3"}, File.ReadAllLines(presets).Select(Function(l) l.Split(","c)(0)))
    End Sub

    ''' <summary>
    ''' List row 4 is confirmed with OK. The canvas takes that row's size, UBound 0 on strIcon's
    ''' second dimension shows that no placed image is left, and the width from NumericUpDown25 is
    ''' stored in the new_w setting.
    ''' </summary>
    <Fact>
    Public Sub NewCanvas_FromListRow_ResizesAndClears()
        RunApp(NewDataRoot(),
            Sub(f3)
                f3.ToolStripButton9.PerformClick()
                Assert.True(f3.Panel14.Visible)
                f3.ListView2.Items(4).Selected = True
                AnswerDialogs("OK")
                f3.Button65.PerformClick()
                Assert.False(f3.Panel14.Visible)
                Assert.Equal(New Size(1122, 794), f3.PictureBox1.Image.Size)
                Assert.Equal(0, UBound(f3.strIcon, 2))
                Assert.Equal(f3.NumericUpDown25.Value, Banner_Gazou.My.MySettings.Default.new_w)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewCanvas_NoRow_OrAnsweredNo_KeepsCanvas()
        RunApp(NewDataRoot(),
            Sub(f3)
                f3.ToolStripButton9.PerformClick()
                Dim seen As List(Of String) = AnswerDialogs("OK")
                f3.Button65.PerformClick()
                ' With no row selected, Button65 only shows one message.
                Assert.Single(seen)
                f3.ListView2.Items(0).Selected = True
                f3.f3_datasaveFL = True
                AnswerDialogs("No")
                f3.Button65.PerformClick()
                ' With a row selected but the canvas marked unsaved, the No answer keeps the
                ' default 790x560 canvas and leaves the list panel open.
                Assert.Equal(New Size(790, 560), f3.PictureBox1.Image.Size)
                Assert.True(f3.Panel14.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub BaseColour_ChangedThenBlanked()
        RunApp(NewDataRoot(),
            Sub(f3)
                ChooseColor(f3.ColorDialog1, Color.Red)
                f3.白紙の色変更ToolStripMenuItem.PerformClick()
                ' Pixel 5,5 stands for the base colour of a canvas with nothing drawn on it.
                Assert.Equal(Color.Red.ToArgb(), CType(f3.PictureBox1.Image, Bitmap).GetPixel(5, 5).ToArgb())
                AnswerDialogs("Yes")
                f3.白紙化ToolStripMenuItem.PerformClick()
                Assert.Equal(Color.White.ToArgb(), CType(f3.PictureBox1.Image, Bitmap).GetPixel(5, 5).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub Guides_ShowAndHide()
        RunApp(NewDataRoot(),
            Sub(f3)
                Mouse(f3.PictureBox1, "Move", 100, 100)
                ' Label8 shows the pointer position with a slash between the values; the second
                ' value is the row the pink line should cross.
                Dim y As Integer = CInt(f3.Label8.Text.Split("/"c)(1))
                ' 十字線: a pink line through the pointer; マス目: the centre line at 790/2; 黄金比: 790/2.618
                For Each g In New (CheckBox, Rectangle, Color)() {(f3.CheckBox15, New Rectangle(0, y, 10, 1), Color.HotPink),
                        (f3.CheckBox16, New Rectangle(393, 20, 4, 4), Color.FromArgb(210, 210, 210)), (f3.CheckBox26, New Rectangle(300, 0, 5, 8), Color.FromArgb(180, 180, 180))}
                    ' Each pass turns all three boxes on, checks that the guide's colour is
                    ' missing from its sample area, then clears only that guide's box. A checked
                    ' box therefore hides its guide. The grey areas cover x 393-396, around 790/2
                    ' = 395, and x 300-304, around 790/2.618 ≈ 301.8.
                    f3.CheckBox15.Checked = True : f3.CheckBox16.Checked = True : f3.CheckBox26.Checked = True
                    Assert.DoesNotContain(g.Item3.ToArgb(), Colors(f3.PictureBox1, g.Item2))
                    g.Item1.Checked = False
                    Assert.Contains(g.Item3.ToArgb(), Colors(f3.PictureBox1, g.Item2))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ReducedPreview_Scales_Redraws_Closes()
        RunApp(NewDataRoot(),
            Sub(f3)
                ' Each expected width is the 790 canvas width times the menu's scale: 395 = 790 ×
                ' 0.5, 316 = × 0.4, 237 = × 0.3, 158 = × 0.2 and 79 = × 0.1.
                For Each m In New (ToolStripMenuItem, Integer)() {
                        (f3.表示ToolStripMenuItem, 395), (f3.ToolStripMenuItem15, 316), (f3.表示ToolStripMenuItem1, 237),
                        (f3.表示ToolStripMenuItem2, 158), (f3.表示ToolStripMenuItem3, 79), (f3.Cm表示ToolStripMenuItem, 111)}
                    m.Item1.PerformClick()
                    Assert.True(f3.Panel17.Visible)
                    Assert.Equal(m.Item2, f3.PictureBox3.Width)
                Next
                ChooseColor(f3.ColorDialog1, Color.Blue)
                f3.白紙の色変更ToolStripMenuItem.PerformClick()
                ' Button72 redraws the reduced copy, so the new base colour reaches PictureBox3
                ' only after this click.
                f3.Button72.PerformClick()
                Assert.Equal(Color.Blue.ToArgb(), CType(f3.PictureBox3.Image, Bitmap).GetPixel(50, 30).ToArgb())
                f3.Button73.PerformClick()
                Assert.False(f3.Panel17.Visible)
                AnswerDialogs("Yes") : f3.白紙化ToolStripMenuItem.PerformClick()   ' the base colour lives in Module2: white again for the tests after
            End Sub)
    End Sub

    <Fact>
    Public Sub ImageOutput_PngTransparent_Jpg_Gif_FolderRemembered()
        ' The output folder is placed outside the data root that the run uses. A remembered folder
        ' can therefore only come from the save itself.
        Dim dir As String = Path.Combine(NewDataRoot(), "out")
        Directory.CreateDirectory(dir)
        RunApp(NewDataRoot(),
            Sub(f3)
                ' Blanking first makes pixel 5,5 the plain base colour in every format.
                AnswerDialogs("Yes") : f3.白紙化ToolStripMenuItem.PerformClick()
                For Each fmt In New (RadioButton, Imaging.ImageFormat, String)() {(f3.RadioButton33, Imaging.ImageFormat.Png, "png"), (f3.RadioButton32, Imaging.ImageFormat.Jpeg, "jpg"), (f3.RadioButton34, Imaging.ImageFormat.Gif, "gif")}
                    f3.ToolStripButton3.PerformClick()
                    Assert.True(f3.Panel11.Visible)
                    fmt.Item1.Checked = True
                    ' CheckBox30 is on only for PNG. The checks below expect the PNG pixel at 5,5
                    ' to read back with alpha 0, and the JPEG and GIF pixels with alpha 255.
                    f3.CheckBox30.Checked = fmt.Item2.Guid = Imaging.ImageFormat.Png.Guid
                    Dim outFile As String = Path.Combine(dir, "x." & fmt.Item3)
                    ' The answers are given in the order the dialogs appear: Yes to the question,
                    ' the file name to the save dialog, and OK to the closing message.
                    AnswerDialogs("Yes", "file:" & outFile, "OK")
                    f3.Button52.PerformClick()
                    Assert.False(f3.Panel11.Visible)
                    Assert.Equal(dir, Banner_Gazou.My.MySettings.Default.gazo_save)
                    ' Loading from a file keeps it open until the Bitmap is disposed, so Using
                    ' releases it before the next pass.
                    Using written As New Bitmap(outFile)
                        Assert.Equal(fmt.Item2.Guid, written.RawFormat.Guid)
                        Assert.Equal(If(fmt.Item2.Guid = Imaging.ImageFormat.Png.Guid, 0, 255), CInt(written.GetPixel(5, 5).A))
                    End Using
                Next
                Assert.Equal(dir, f3.SaveFileDialog1.InitialDirectory)
            End Sub)
    End Sub

    ''' <summary>
    ''' The default printer is expected to write PDFs into the PDF folder under the user profile.
    ''' The start time lets the test ignore PDFs left there by earlier runs.
    ''' </summary>
    <Fact>
    Public Sub Print_PreviewPageSetupPrint_PdfShowsCanvasInMargins()
        Dim pdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim started As DateTime = DateTime.Now
        RunApp(NewDataRoot(),
            Sub(f3)
                ChooseColor(f3.ColorDialog1, Color.Red)
                f3.白紙の色変更ToolStripMenuItem.PerformClick()
                f3.ToolStripButton5.PerformClick()
                Assert.True(f3.Panel10.Visible)
                ' プレビュー: the page shown holds the red canvas; closed as a user closes it. Before and after printing.
                Dim preview As Func(Of Boolean) =
                    Function()
                        Dim red As Boolean = False
                        Dim t As New Timer With {.Interval = 500}
                        AddHandler t.Tick, Sub()
                                               If Not f3.PrintPreviewDialog1.Visible Then Return
                                               t.Stop()
                                               red = Colors(f3.PrintPreviewDialog1.PrintPreviewControl, New Rectangle(0, 50, 400, 1)).Contains(Color.Red.ToArgb())
                                               f3.PrintPreviewDialog1.Close()
                                           End Sub
                        t.Start()
                        f3.Button4.PerformClick()
                        Return red
                    End Function
                Assert.True(preview())
                AnswerDialogs("OK")
                ' Button10 and Button13 each open one dialog, which is taken with OK. The second
                ' preview afterwards shows the page still holds the red canvas.
                f3.Button10.PerformClick()
                AnswerDialogs("OK")
                f3.Button13.PerformClick()
                Assert.True(preview())
                f3.Button15.PerformClick()
                Assert.False(f3.Panel10.Visible)
                AnswerDialogs("Yes") : f3.白紙化ToolStripMenuItem.PerformClick()   ' the base colour lives in Module2: white again for the tests after
            End Sub)
        Dim pdf As String = Nothing
        ' Polls for up to 120 × 500 ms, that is 60 s, accepting any PDF written from one second
        ' before the start onward.
        For i As Integer = 1 To 120
            pdf = If(Directory.Exists(pdfDir), New DirectoryInfo(pdfDir).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= started.AddSeconds(-1)).Select(Function(f) f.FullName).FirstOrDefault(), Nothing)
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        ' pdftoppm with -singlefile adds the .png extension to this base name itself, which is why
        ' the file is opened as png & ".png".
        Dim png As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Process.Start("pdftoppm", "-r 72 -singlefile -png """ & pdf & """ " & png).WaitForExit()
        ' A4 at 72 dpi is 595x842; the margins are 16/100 inch (11.5 px); the 790x560 canvas fills the width.
        Using page As New Bitmap(png & ".png")
            ' Scaled to the 595 − 2 × 11.5 = 572 px printable width, the canvas is 560 × 572/790 ≈
            ' 405.5 px tall and ends near y 417. So 410 is still red, 430 is white, x 578 is
            ' inside the right margin at 583.5, and 5,5 lies in the white margin.
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(5, 5).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(15, 15).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(578, 410).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(300, 430).ToArgb())
        End Using
    End Sub

End Class
