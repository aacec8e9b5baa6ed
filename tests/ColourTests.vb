Imports System.IO
Imports System.Reflection
Imports Banner_Gazou

''' <summary>Colour jobs: presets, swatches 7-18, the eyedropper and its palette.</summary>
Public Class ColourTests

    ' --- the user's hand: clicks, mouse releases and answers to the dialogs the program opens ---

    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Calls the control's protected On method by reflection. The event then fires as if
        ' Windows had raised it, with no real pointer or focus needed. The name must be an On
        ' method on Control that takes a single argument.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    Private Shared Sub Release(c As Control, x As Integer, y As Integer)
        ' Raises only a left-button mouse-up with one click. In these tests that single event is
        ' enough to pick a colour.
        Raise(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>Runs act; the first dialog it opens (MessageBox, ColorDialog) is handed to answer.</summary>
    Private Shared Sub WithDialog(answer As Action(Of Form), act As Action)
        ' The act blocks while the modal dialog is open, so the answer comes from ticks every 100
        ' ms. The first visible modal form that is neither Form1 nor Form3 is given to answer, and
        ' the timer is stopped first so that happens once. After act returns, the timer is stopped
        ' again in case no dialog ever appeared, and the seen flag then fails the test.
        Dim seen As Boolean = False
        Dim t As New Timer() With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Modal AndAlso f.Visible AndAlso Not TypeOf f Is Form1 AndAlso Not TypeOf f Is Form3 Then
                        t.Stop() : seen = True : answer(f) : Exit Sub
                    End If
                Next
            End Sub
        t.Start()
        act()
        t.Stop()
        Assert.True(seen, "no dialog opened")
    End Sub

    Private Shared Sub Press(f As Form, text As String)
        ' Searches every nested control in order and takes the first button whose text matches
        ' exactly; First throws if there is none.
        FindAll(f).OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    Private Shared Function FindAll(c As Control) As IEnumerable(Of Control)
        ' Recursive and lazy: each control is listed before its own children, so a form yields all
        ' its descendants in pre-order.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(FindAll(x)))
    End Function

    ''' <summary>In ColorDialog: clicks basic colour n, reads the colour it shows (Red/Green/Blue boxes), presses OK.</summary>
    Private Shared Function PickBasic(d As Form, n As Integer) As Color
        ' The basic colour grid is found by its type name, since the test cannot reach it any
        ' other way. Clicking child n selects that colour, and the dialog's own TextBox children
        ' 3, 4 and 5 are read as its red, green and blue values before OK closes the dialog.
        Dim basic As Control = FindAll(d).First(Function(c) c.GetType().Name = "BaseColorControl")
        Raise(basic.Controls(n), "OnClick", EventArgs.Empty)
        Dim tb() As TextBox = d.Controls.OfType(Of TextBox)().ToArray()
        Dim picked As Color = Color.FromArgb(CInt(tb(3).Text), CInt(tb(4).Text), CInt(tb(5).Text))
        Press(d, "OK")
        Return picked
    End Function

    Private Shared Sub Ok(act As Action)
        WithDialog(Sub(m) Press(m, "OK"), act)
    End Sub

    ''' <summary>文字 (M) on the toolbar; it toggles, and Moji_On is shared across runs in one process.</summary>
    Private Shared Sub TextMode(f3 As Form3)
        ' A click toggles text mode, and the mode may be left on from an earlier run in the same
        ' process. The second click is made only when the first has left CheckBox8 clear.
        If Not f3.CheckBox8.Checked Then f3.ToolStripButton10.PerformClick()
        If Not f3.CheckBox8.Checked Then f3.ToolStripButton10.PerformClick()
    End Sub

    Private Shared Function Rgb(r As Integer, g As Integer, b As Integer) As Integer
        ' Always opaque (alpha 255), so Rgb(255,0,0) compares equal to Color.Red.ToArgb().
        ' Comparing through Rgb also drops any alpha a channel triple would lack.
        Return Color.FromArgb(r, g, b).ToArgb()
    End Function

    ' --- jobs ---

    <Fact>
    Public Sub PresetSetThroughColorDialog_IsBackAfterRestart()
        Dim root As String = NewDataRoot()
        Dim picked As Color
        RunApp(root,
            Sub(f3)
                TextMode(f3)
                f3.RadioButton3.PerformClick()
                Dim before As Integer = f3.RadioButton3.BackColor.ToArgb()
                WithDialog(Sub(d) picked = PickBasic(d, 9), Sub() f3.Button5.PerformClick())
                ' Guards against basic colour 9 matching the old preset, which would make the
                ' checks below pass without any change.
                Assert.NotEqual(before, picked.ToArgb())
                Assert.Equal(picked.ToArgb(), f3.RadioButton3.BackColor.ToArgb())
                ' color_Data is indexed as (channel, preset): rows 0, 1 and 2 are red, green and
                ' blue, and column 2 belongs to RadioButton3.
                Assert.Equal(picked.ToArgb(), Rgb(color_Data(0, 2), color_Data(1, 2), color_Data(2, 2)))
            End Sub)
        Dim rows() As String = File.ReadAllLines(Path.Combine(root, "color", "color.txt"))
        ' Column 2 of the three file rows must read back as the picked R, G and B.
        Assert.Equal({CInt(picked.R), CInt(picked.G), CInt(picked.B)}, rows.Select(Function(l) CInt(l.Split(","c)(2))))
        ' A second run on the same root must load the preset back from the file.
        RunApp(root, Sub(f3) Assert.Equal(picked.ToArgb(), f3.RadioButton3.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub SwatchesColourText_Edge_Shadow_AndEdgeShadowAreBackAfterRestart()
        Dim root As String = NewDataRoot()
        RunApp(root,
            Sub(f3)
                TextMode(f3)
                ' Swatches are labels, so the click is raised directly. Label132 then shows the
                ' swatch number.
                Raise(f3.Label125, "OnClick", EventArgs.Empty)          '12 赤 → 文字色
                Assert.Equal(Rgb(255, 0, 0), Rgb(color_R, color_G, color_B))
                Assert.Equal("12", f3.Label132.Text)
                f3.RadioButton27.PerformClick()                          '縁色
                Raise(f3.Label121, "OnClick", EventArgs.Empty)          '8 青
                ' In edge mode, NumericUpDown20 takes the swatch number, here 8.
                Assert.Equal(8D, f3.NumericUpDown20.Value)
                Assert.Equal(Rgb(0, 0, 255), Rgb(color_R2, color_G2, color_B2))
                Assert.Equal(Rgb(0, 0, 255), Rgb(f3.Label21.BackColor.R, f3.Label21.BackColor.G, f3.Label21.BackColor.B))
                f3.RadioButton28.PerformClick()                          '影色
                Raise(f3.Label126, "OnClick", EventArgs.Empty)          '13 橙
                Assert.Equal(Rgb(255, 128, 0), Rgb(color_R1, color_G1, color_B1))
                Assert.Equal(Rgb(255, 128, 0), f3.Label16.BackColor.ToArgb())
                Assert.Equal(Rgb(255, 0, 0), Rgb(color_R, color_G, color_B))   '文字色はそのまま
            End Sub)
        ' color_write keeps the edge and shadow colours the swatches set (columns 7 and 6)
        RunApp(root,
            Sub(f3)
                Assert.Equal(Rgb(0, 0, 255), Rgb(color_R2, color_G2, color_B2))
                Assert.Equal(Rgb(255, 128, 0), Rgb(color_R1, color_G1, color_B1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Eyedropper_PicksFromPaletteAndCanvas_AndSetsPresetEdgeShadowGradient()
        RunApp(NewDataRoot(),
            Sub(f3)
                TextMode(f3)
                f3.CheckBox3.Checked = True
                Assert.True(f3.Panel8.Visible)
                ' The expected colour is read from the palette image itself before the pick.
                Dim c As Color = CType(f3.PictureBox6.Image, Bitmap).GetPixel(150, 5)
                Release(f3.PictureBox6, 150, 5)
                Assert.Equal(c.ToArgb(), f3.RadioButton66.BackColor.ToArgb())
                ' The complement mirrors each channel about max + min. For 200,50,100 that sum is
                ' 250, giving 50,200,150, while the opposite colour, 255 minus each channel, is
                ' 55,205,155.
                Dim mx As Integer = Math.Max(c.R, Math.Max(c.G, c.B)) + Math.Min(c.R, Math.Min(c.G, c.B))
                Assert.Equal(Rgb(mx - c.R, mx - c.G, mx - c.B), f3.RadioButton67.BackColor.ToArgb())   '補色
                Assert.Equal(Rgb(255 - c.R, 255 - c.G, 255 - c.B), f3.RadioButton68.BackColor.ToArgb()) '反対色
                Assert.Equal("R: " & c.R & " G: " & c.G & " B: " & c.B, f3.Label99.Text)

                ' Each transfer to a target shows one message, which is answered OK.
                Ok(Sub() f3.Button91.PerformClick())                     '文字色 3 へ
                Assert.Equal(c.ToArgb(), Rgb(color_Data(0, 2), color_Data(1, 2), color_Data(2, 2)))
                Assert.Equal(c.ToArgb(), f3.RadioButton3.BackColor.ToArgb())
                ' Button84 is looked up by name among Panel8's controls.
                Ok(Sub() CType(f3.Panel8.Controls("Button84"), Button).PerformClick())                     '縁色へ
                Assert.Equal(c.ToArgb(), Rgb(color_R2, color_G2, color_B2))
                ' The edge colour is also stored in preset column 7.
                Assert.Equal(c.ToArgb(), Rgb(color_Data(0, 7), color_Data(1, 7), color_Data(2, 7)))
                ' Checking RadioButton68 chooses the opposite colour as the source of the next
                ' transfer.
                f3.RadioButton68.Checked = True
                Ok(Sub() f3.Button85.PerformClick())                     '影色へ（反対色）
                Assert.Equal(Rgb(255 - c.R, 255 - c.G, 255 - c.B), Rgb(color_R1, color_G1, color_B1))
                f3.RadioButton67.Checked = True
                Ok(Sub() f3.Button16.PerformClick())                     'グラディ色へ（補色）
                Assert.Equal(f3.RadioButton67.BackColor.ToArgb(), f3.Label50.BackColor.ToArgb())
                Assert.Equal(Rgb(255 - c.R, 255 - c.G, 255 - c.B), Rgb(color_R1, color_G1, color_B1))   '影色は変わらない

                ' Only RGB is compared for the canvas pick, because Rgb forces alpha to 255.
                Dim canvas As Color = CType(f3.PictureBox1.Image, Bitmap).GetPixel(20, 20)
                Release(f3.PictureBox1, 20, 20)
                Assert.Equal(Rgb(canvas.R, canvas.G, canvas.B), f3.RadioButton66.BackColor.ToArgb())
                Assert.True(f3.RadioButton66.Checked)
            End Sub)
    End Sub

    ' --- rules ---

    <Fact>
    Public Sub ColorDialogCancel_LeavesPresetAsItWas()
        RunApp(NewDataRoot(),
            Sub(f3)
                TextMode(f3)
                f3.RadioButton2.PerformClick()
                Dim before As Integer = f3.RadioButton2.BackColor.ToArgb()
                ' Cancel must leave both the swatch and preset column 1 unchanged.
                WithDialog(Sub(d) Press(d, "Cancel"), Sub() f3.Button5.PerformClick())
                Assert.Equal(before, f3.RadioButton2.BackColor.ToArgb())
                Assert.Equal(before, Rgb(color_Data(0, 1), color_Data(1, 1), color_Data(2, 1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub Brightness_MovesPickedColourToBlackOrWhite_AndAnyPickResetsIt()
        RunApp(NewDataRoot(),
            Sub(f3)
                TextMode(f3)
                f3.CheckBox3.Checked = True
                Dim c As Color = CType(f3.PictureBox6.Image, Bitmap).GetPixel(60, 30)
                Release(f3.PictureBox6, 60, 30)
                ' At +30 the picked colour has become white.
                f3.TrackBar3.Value = 30
                Assert.Equal("30", f3.Label155.Text)
                Assert.Equal(Rgb(255, 255, 255), f3.RadioButton66.BackColor.ToArgb())
                f3.TrackBar3.Value = -15
                ' At −15 each channel is halved with CInt, which rounds half to even: a channel of
                ' 201 gives 100.5 and becomes 100.
                Dim half As Integer = Rgb(CInt(c.R / 2), CInt(c.G / 2), CInt(c.B / 2))
                Assert.Equal(half, f3.Label154.BackColor.ToArgb())
                Assert.Equal(half, f3.RadioButton66.BackColor.ToArgb())
                Assert.Equal(c.ToArgb(), f3.Label80.BackColor.ToArgb())   'スポイト色は残る
                ' Button81 stores the adjusted colour, not the original pick, in preset column 0.
                Ok(Sub() f3.Button81.PerformClick())
                Assert.Equal(half, Rgb(color_Data(0, 0), color_Data(1, 0), color_Data(2, 0)))
                ' x −5 lies outside the palette. Nothing is picked, yet the brightness still goes
                ' back to 0 and the swatch returns to the unadjusted colour.
                Release(f3.PictureBox6, -5, 30)                          'パレットの外：拾わないが明るさは 0 へ
                Assert.Equal(0, f3.TrackBar3.Value)
                Assert.Equal("0", f3.Label155.Text)
                Assert.Equal(c.ToArgb(), f3.RadioButton66.BackColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub GradientPick_ReadsHuePalette_AfterEyedropperPanelOpened()
        RunApp(NewDataRoot(),
            Sub(f3)
                TextMode(f3)
                f3.CheckBox38.Checked = True
                f3.CheckBox3.Checked = True                               'スポイトのパレットを作る
                ' Opening the eyedropper panel first lets PictureBox5 hold a palette to read from.
                Dim c As Color = CType(f3.PictureBox5.Image, Bitmap).GetPixel(150, 10)
                Release(f3.PictureBox5, 150, 10)
                Assert.Equal(c.ToArgb(), f3.Label50.BackColor.ToArgb())
                ' With CheckBox38 off, a release on the palette must leave Label50 unchanged.
                f3.CheckBox38.Checked = False                             '模様 OFF：拾わない
                Release(f3.PictureBox5, 10, 10)
                Assert.Equal(c.ToArgb(), f3.Label50.BackColor.ToArgb())
            End Sub)
    End Sub

End Class
