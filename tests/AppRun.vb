Imports System.IO
Imports System.Threading
Imports Banner_Gazou

' One program at a time: its Module2 state is shared, and Mono's printer list breaks when two Form3s load at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program the way its start does: Form1, the main form, opens Form3 on a UI thread
''' with its own message loop. The data root is a fresh copy of the one the build ships.
''' </summary>
Public Module AppRun

    ''' <summary>A fresh copy of the data folders that the build puts beside BannerGazou.exe.</summary>
    Public Function NewDataRoot() As String
        Dim src As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        Dim root As String = Path.Combine(Path.GetTempPath(), "bg-" & Guid.NewGuid().ToString("N"))
        For Each d As String In New String() {"zukei", "gazou", "data", "color"}
            For Each f As String In Directory.GetFiles(Path.Combine(src, d), "*", SearchOption.AllDirectories)
                Dim dest As String = Path.Combine(root, f.Substring(src.Length + 1))
                Directory.CreateDirectory(Path.GetDirectoryName(dest))
                File.Copy(f, dest)
            Next
        Next
        Return root
    End Function

    ''' <summary>The default instance that the program's code reaches as Form1 or Form3 on this thread.</summary>
    Public Function DefaultForm(name As String) As Form
        Dim myProject As Type = GetType(Form3).Assembly.GetType("Banner_Gazou.My.MyProject")
        Dim forms As Object = myProject.GetProperty("Forms", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(name).GetValue(forms), Form)
    End Function

    ''' <summary>
    ''' Runs the program on data root <paramref name="root"/>; once Form3 has loaded, runs
    ''' <paramref name="body"/> on the UI thread, then closes Form3 unless the body did, which ends
    ''' the program. An exception on the UI thread fails the caller.
    ''' </summary>
    Public Sub RunApp(root As String, body As Action(Of Form3))
        ' Each run is a fresh program: Module2's shared variables start as a new process has them.
        Dim module2 As Type = GetType(Form3).Assembly.GetType("Banner_Gazou.Module2")
        For Each f As Reflection.FieldInfo In module2.GetFields(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public)
            If Not f.IsLiteral Then f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
        Next
        module2.TypeInitializer.Invoke(Nothing, Nothing)
        Dim failure As Exception = Nothing
        Dim ran As Boolean = False
        Dim t As New Thread(
            Sub()
                Try
                    Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                Catch
                End Try
                Dim f1 As Form1
                Try
                    f1 = CType(DefaultForm("Form1"), Form1)     'throws when the X display cannot be opened
                Catch ex As Exception
                    failure = ex : Return
                End Try
                f1.myPath = root
                AddHandler f1.Shown,
                    Sub()
                        f1.BeginInvoke(CType(
                            Sub()
                                Dim f3 As Form3 = CType(DefaultForm("Form3"), Form3)
                                Try
                                    ran = True
                                    body(f3)
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                If Not f3.IsDisposed AndAlso f3.f3_datasaveFL Then AnswerDialogs("Yes")
                                If Not f3.IsDisposed Then f3.Close()
                                If Not f1.IsDisposed Then f1.Close()
                            End Sub, MethodInvoker))
                    End Sub
                Try
                    Application.Run(f1)
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                End Try
                ' Answers still waiting belong to this run: Mono would fire their timers in the next one.
                For Each tm As System.Windows.Forms.Timer In DialogTimers
                    tm.Dispose()
                Next
                DialogTimers.Clear()
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("the program did not end")
        If failure IsNot Nothing Then Throw New Exception("UI thread: " & failure.ToString(), failure)
        If Not ran Then Throw New Exception("the program ended before the test body ran")
    End Sub

End Module

''' <summary>Input the way a user gives it: mouse events on a control, answers to dialogs.</summary>
Public Module UserInput

    Friend ReadOnly DialogTimers As New List(Of System.Windows.Forms.Timer)

    ''' <summary>Raises MouseMove, MouseDown or MouseUp ("Move", "Down", "Up") on a control at (x, y).</summary>
    Public Sub Mouse(c As Control, kind As String, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim m As Reflection.MethodInfo = GetType(Control).GetMethod("OnMouse" & kind, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        m.Invoke(c, New Object() {New MouseEventArgs(button, If(kind = "Move", 0, 1), x, y, 0)})
        Application.DoEvents()
    End Sub

    ''' <summary>A click of the mouse at (x, y): move, press, release.</summary>
    Public Sub Click(c As Control, x As Integer, y As Integer)
        Mouse(c, "Move", x, y) : Mouse(c, "Down", x, y) : Mouse(c, "Up", x, y)
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs in order, as a user would: each answer is the caption of the
    ''' button to press ("Yes", "No", "OK", "Cancel", ...), or for a file dialog "file:" and the
    ''' path to type before pressing its accept button. Returns the captions of the dialogs seen.
    ''' </summary>
    Public Function AnswerDialogs(ParamArray answers() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim queue As New Queue(Of String)(answers)
        Dim done As New HashSet(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        DialogTimers.Add(timer)
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Modal OrElse done.Contains(f) OrElse Not f.Visible Then Continue For
                    If queue.Count = 0 Then timer.Stop() : Return
                    done.Add(f)
                    seen.Add(f.Text & ": " & String.Join(" ", AllControls(f).OfType(Of Label)().Select(Function(l) l.Text)))
                    Dim answer As String = queue.Dequeue()
                    Dim press As String = answer
                    If answer.StartsWith("file:") Then
                        Dim box As Control = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                        box.Text = answer.Substring(5)
                        press = Nothing
                    End If
                    Dim buttons = AllControls(f).OfType(Of Button)().Where(Function(b) b.Visible AndAlso b.Enabled).ToList()
                    Dim target As Button = If(press Is Nothing,
                        buttons.FirstOrDefault(Function(b) b Is f.AcceptButton OrElse b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open"),
                        buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "").Equals(press, StringComparison.OrdinalIgnoreCase)))
                    If target Is Nothing Then Throw New InvalidOperationException("no button " & answer & " in " & seen.Last())
                    target.PerformClick()
                    If queue.Count = 0 Then timer.Stop()
                    Return
                Next
            End Sub
        timer.Start()
        Return seen
    End Function

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) New Control() {x}.Concat(AllControls(x)))
    End Function

End Module
