''' <summary>
''' 起動フォーム。自身は表示せず Form3 を開き、Form3 が閉じると閉じられてプログラムが終わる。
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public myPath As String = Application.StartupPath   'データフォルダのある場所
    Public f3_OPen As Boolean

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown fires once, on first display, so the form hides just after appearing rather than
        ' never showing.
        Me.Hide()
        f3_OPen = True
        Form3.Show()
    End Sub

End Class
