Imports System.IO
Imports System.Threading
Imports Banner_Gazou

' The program keeps state in Module2 and Mono loads printers in a shared table: one program at a time.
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
        Dim failure As Exception = Nothing
        Dim t As New Thread(
            Sub()
                Try
                    Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                Catch
                End Try
                Dim f1 As Form1 = CType(DefaultForm("Form1"), Form1)
                f1.myPath = root
                AddHandler f1.Shown,
                    Sub()
                        f1.BeginInvoke(CType(
                            Sub()
                                Dim f3 As Form3 = CType(DefaultForm("Form3"), Form3)
                                Try
                                    body(f3)
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                If Not f3.IsDisposed Then f3.Close()
                                If Not f1.IsDisposed Then f1.Close()
                            End Sub, MethodInvoker))
                    End Sub
                Try
                    Application.Run(f1)
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                End Try
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the program did not end")
        If failure IsNot Nothing Then Throw New Exception("UI thread: " & failure.ToString(), failure)
    End Sub

End Module
