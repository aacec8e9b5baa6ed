Imports System.IO
Imports Banner_Gazou

Public Class StartTests

    <Fact>
    Public Sub Start_OpensForm3_AndLoadCompletes()
        Dim root As String = NewDataRoot()
        ' The data root gets a three-line colour list; the checks below expect the first value of
        ' each line to give the R, G and B of RadioButton1's back colour.
        File.WriteAllLines(Path.Combine(root, "color", "color.txt"), New String() {
            "11,255,0,0,255,255,128,255,255", "22,0,0,128,165,255,128,255,0", "33,0,255,0,0,255,128,255,0"})
        RunApp(root,
            Sub(f3)
                Assert.True(f3.f3_startFL)
                Assert.True(CType(DefaultForm("Form1"), Form1).f3_OPen)
                Assert.Equal(Color.FromArgb(11, 22, 33), f3.RadioButton1.BackColor)
                ' Loading must also leave ComboBox2 filled.
                Assert.NotEmpty(f3.ComboBox2.Items)
            End Sub)
    End Sub

End Class
