Imports System.IO
Imports Banner_Gazou

''' <summary>Images load from and save to the data folders, whose paths the program builds with backslashes.</summary>
Public Class ImageFileTests

    Private Shared Sub MakeImage(path As String, c As Color)
        ' Each image is 40x40 of one colour, so any pixel inside a placed copy shows that colour.
        Using b As New Bitmap(40, 40)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
    End Sub

    <Fact>
    Public Sub IconFromGazou_IsListedPlaced_AndCanvasIsWrittenAsPng()
        Dim root As String = NewDataRoot()
        MakeImage(Path.Combine(root, "gazou", "a.png"), Color.Red)
        MakeImage(Path.Combine(root, "gazou", "b.png"), Color.Blue)
        Dim outFile As String = Path.Combine(root, "out.png")
        RunApp(root,
            Sub(f3)
                ' UBound 1 means both gazou files were listed; which one fills slot 0 is not
                ' assumed, so the expected colour comes from strIcon row 0.
                Assert.Equal(1, UBound(f3.mySamunaile, 2))
                f3.CheckBox2.Checked = True
                Click(f3.PictureBox2, 10, 20)
                Click(f3.PictureBox1, 200, 200)
                Assert.Equal(1, UBound(f3.strIcon, 2))
                Dim expected As Color = If(f3.strIcon(0, 1).EndsWith("a.png"), Color.Red, Color.Blue)
                Dim canvas As Bitmap = CType(f3.PictureBox1.Image, Bitmap)
                ' 20 px right and down from the stored top-left lies inside the placed icon.
                Assert.Equal(expected.ToArgb(), canvas.GetPixel(CInt(f3.strIcon(1, 1)) + 20, CInt(f3.strIcon(2, 1)) + 20).ToArgb())

                f3.ToolStripButton3.PerformClick()
                f3.RadioButton33.Checked = True
                ' Yes, the output path and OK answer the dialogs Button52 raises while writing the
                ' canvas to outFile.
                AnswerDialogs("Yes", "file:" & outFile, "OK")
                f3.Button52.PerformClick()
                Using written As New Bitmap(outFile)
                    ' RawFormat proves the file is PNG whatever its name, and the same pixel is
                    ' checked in it; the Using block frees the file.
                    Assert.Equal(Imaging.ImageFormat.Png.Guid, written.RawFormat.Guid)
                    Assert.Equal(expected.ToArgb(), written.GetPixel(CInt(f3.strIcon(1, 1)) + 20, CInt(f3.strIcon(2, 1)) + 20).ToArgb())
                End Using
            End Sub)
    End Sub

End Class
