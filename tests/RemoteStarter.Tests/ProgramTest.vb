Imports System.IO
Imports System.Reflection

''' <summary>
''' Each test gets a TEMP folder of its own, whose path holds a space as a user profile's may,
''' and starts the program as its start does; what is still open is closed after the test.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "RemoteStarter Tests", Guid.NewGuid().ToString("N"))
    Protected ReadOnly Ini As String = Path.Combine(Temp, "RemoteStarter.ini")

    Protected Sub New()
        Directory.CreateDirectory(Temp)
        Environment.SetEnvironmentVariable("TEMP", Temp)
    End Sub

    Protected Sub WriteIni(ParamArray lines() As String)
        File.WriteAllLines(Ini, {"[RemoteStarter]"}.Concat(lines))
    End Sub

    Protected Function ReadTemp(name As String) As String()
        Return File.ReadAllLines(Path.Combine(Temp, name), Text.Encoding.GetEncoding("shift_jis"))
    End Function

    ''' <summary>
    ''' Creates the main window as the program's start does and shows it.
    ''' </summary>
    Protected Function Start() As FormRemoteStarter
        Dim app = Global.RemoteStarter.My.MyProject.Application
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        app.ApplicationContext.MainForm.Show()
        Return app.ApplicationContext.MainForm
    End Function

    ''' <summary>
    ''' Clicks the button and answers what comes up while the click runs: each message box is
    ''' closed and its text returned; an open ping dialog is handed to onPing on every tick and
    ''' closed by its own button once onPing returns True, or after ten seconds.
    ''' </summary>
    Protected Function Click(button As Button, Optional onPing As Func(Of FormPingTest, Boolean) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim boxType As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Using answer As New Timer() With {.Interval = 100}
            AddHandler answer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If boxType.IsInstanceOfType(open) Then
                            shown.Add(boxType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                            open.Close()
                        ElseIf TypeOf open Is FormPingTest AndAlso (onPing Is Nothing OrElse onPing(open) OrElse Date.Now > deadline) Then
                            CType(open, FormPingTest).ButtonClose.PerformClick()
                        End If
                    Next
                End Sub
            answer.Start()
            button.PerformClick()
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' The window state that the program set. Under Xvfb no window manager minimises a window,
    ''' so Mono's form would report the screen's Normal instead.
    ''' </summary>
    Protected Shared Function StateSet(form As Form) As FormWindowState
        Return GetType(Form).GetField("window_state", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        Directory.Delete(Temp, True)
    End Sub
End Class
