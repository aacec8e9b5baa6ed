Imports System.IO
Imports Banner_Gazou

''' <summary>The settings are saved when the program ends and are back when it starts again.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' The program as a user runs it (its own start through My.Application, which saves the settings
    ''' on exit), with its settings file under a fresh HOME; input through xdotool on the test's display.
    ''' </summary>
    <Fact>
    Public Sub ProgramSavesSettingsOnExit_AndReadsThemOnRestart()
        Dim home As String = Path.Combine(Path.GetTempPath(), "bg-home-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        ' 文字 (Alt+M), F2 (size +4), 終了: 48 + 4 = 52; after a restart with nothing changed, 52 again.
        ' The font, never changed, is written as its default (Mono writes an unassigned setting empty).
        For Each keys As String In {"alt+m F2", "alt+m"}
            Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BannerGazou.exe") & """") With {.UseShellExecute = False}
            psi.EnvironmentVariables("HOME") = home
            psi.EnvironmentVariables("MONO_IOMAP") = "all"
            Using p As Process = Process.Start(psi)
                Try
                    Process.Start("xdotool", "search --sync --onlyvisible --name ^omoshiro_moji$ windowfocus --sync key " & keys & " mousemove --window %1 645 19 click 1").WaitForExit()
                    Assert.True(p.WaitForExit(60000), "the program did not end")
                Finally
                    If Not p.HasExited Then p.Kill()
                End Try
            End Using
            Dim config As String = File.ReadAllText(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single())
            Assert.Matches("name=""Mojisize""[^<]*<value>52<", config)
            Assert.Matches("name=""Mojifont""[^<]*<value>Noto Sans CJK JP<", config)
        Next
    End Sub

    ''' <summary>Each setting a control writes is the one Form3_Load reads back on the next start.</summary>
    <Fact>
    Public Sub Settings_WrittenByControls_AreReadBackByTheNextStart()
        Dim root As String = NewDataRoot()
        Dim photo As String = Path.Combine(root, "photo", "p.png")
        Directory.CreateDirectory(Path.GetDirectoryName(photo))
        Using b As New Bitmap(10, 10)
            b.Save(photo, Imaging.ImageFormat.Png)
        End Using
        Dim font As String = Nothing
        Try
            RunApp(root,
                Sub(f3)
                    f3.ComboBox2.SelectedIndex = If(f3.ComboBox2.SelectedIndex = 0, 1, 0)
                    font = f3.ComboBox2.Text
                    f3.ComboBox3.Text = "100"
                    f3.CheckBox13.Checked = True : f3.CheckBox14.Checked = True
                    f3.NumericUpDown1.Value = 20 : f3.NumericUpDown2.Value = 15
                    f3.ComboBox4.SelectedIndex = 4 : f3.ComboBox7.SelectedIndex = 3 : f3.ComboBox5.SelectedIndex = 2
                    f3.NumericUpDown22.Value = 400 : f3.NumericUpDown23.Value = 200
                    f3.NumericUpDown25.Value = 1000 : f3.NumericUpDown26.Value = 700
                    f3.CheckBox35.Checked = True
                    ' 写真: the folder of the chosen picture is remembered for the next start.
                    AnswerDialogs("file:" & photo)
                    f3.CheckBox34.Checked = True
                    Assert.Equal(Path.GetDirectoryName(photo), Banner_Gazou.My.MySettings.Default.OpenFile)
                End Sub)
            RunApp(NewDataRoot(),
                Sub(f3)
                    Assert.Equal({font, "100", "40", "30", "20"}, {f3.ComboBox2.Text, f3.ComboBox3.Text, f3.ComboBox4.Text, f3.ComboBox7.Text, f3.ComboBox5.Text})
                    Assert.Equal({True, True, True}, {f3.CheckBox13.Checked, f3.CheckBox14.Checked, f3.CheckBox35.Checked})
                    Assert.Equal({20D, 15D, 400D, 200D, 1000D, 700D}, {f3.NumericUpDown1.Value, f3.NumericUpDown2.Value, f3.NumericUpDown22.Value, f3.NumericUpDown23.Value, f3.NumericUpDown25.Value, f3.NumericUpDown26.Value})
                End Sub)
        Finally
            Banner_Gazou.My.MySettings.Default.Reload()
            Module2.d_Path = ""
        End Try
    End Sub

End Class
