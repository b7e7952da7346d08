Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' All tests share one collection, whose end closes the forms, so that no tray icon is left to
''' the finalizer after Mono's X11 driver has shut down.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        My.Forms.frm_AutoShutdown.Dispose()
    End Sub
End Class

''' <summary>
''' Steps the tests share: a fresh registry and fresh forms, the program's timers and handlers
''' raised as Windows raises them, and message boxes answered. The registry folder itself is new
''' for each run (test.sh).
''' </summary>
Public Module TestSupport
    Public Const Dravinor As String = "HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR"
    Public Const Personalization As String = "HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization"
    Public Const RunKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Starts the program on an empty registry, with the given "Name=Value" settings stored first:
    ''' names beginning with App go to DRAVINOR, the others to SystemPersonalization. The loop and
    ''' run timers are stopped so that each test ticks them itself.
    ''' </summary>
    Public Function Start(ByVal ParamArray settings() As String) As frm_AutoShutdown
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software", False)
        Registry.LocalMachine.CreateSubKey("SOFTWARE").Close()
        Relay("1")
        Return Restart(settings)
    End Function

    ''' <summary>
    ''' Starts the program again on the registry as it stands, as after a restart.
    ''' </summary>
    Public Function Restart(ByVal ParamArray settings() As String) As frm_AutoShutdown
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' Hidden forms are not always open forms under Mono: dropping the default instances disposes them.
        My.Forms.frm_AutoShutdown = Nothing
        My.Forms.frm_Setting = Nothing
        My.Forms.frm_SettingSecutiry = Nothing
        My.Forms.frm_NoActiveUser = Nothing
        For Each setting As String In settings
            Dim pair() As String = setting.Split(New Char() {"="c}, 2)
            Registry.SetValue(If(pair(0).StartsWith("App"), Dravinor, Personalization), pair(0), pair(1))
        Next
        Dim main As frm_AutoShutdown = My.Forms.frm_AutoShutdown
        main.Show()
        main.LoopTimer.Stop()
        main.RunTimer.Stop()
        Return main
    End Function

    ''' <summary>
    ''' The coin timer board's relay: "1" while time is left, "0" when it is over.
    ''' </summary>
    Public Sub Relay(ByVal state As String)
        IO.File.WriteAllText(Environment.GetEnvironmentVariable("TIMERBOARD_RELAY"), state)
    End Sub

    Public Function ShutdownLog() As String
        Dim log As String = Environment.GetEnvironmentVariable("SHUTDOWN_LOG")
        Return If(IO.File.Exists(log), IO.File.ReadAllText(log), "")
    End Function

    ''' <summary>
    ''' The shutdown log once the command that the program started has written to it, or as it
    ''' stands after two seconds.
    ''' </summary>
    Public Function ShutdownLogAfter(ByVal before As String) As String
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While ShutdownLog() = before And watch.ElapsedMilliseconds < 2000
            Threading.Thread.Sleep(50)
        Loop
        Return ShutdownLog()
    End Function

    ''' <summary>
    ''' Raises a timer's Tick as its interval passing would.
    ''' </summary>
    Public Sub Tick(ByVal timer As Timer, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            Raise(timer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    ''' <summary>
    ''' Calls a protected On... method, so the event reaches the handlers that the program joins.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Calls a member that the program keeps private, such as a handler Windows calls.
    ''' </summary>
    Public Function CallPrivate(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
        Dim type As Type = If(TypeOf target Is Type, target, target.GetType())
        Return type.GetMethod(method, BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic).Invoke(If(TypeOf target Is Type, Nothing, target), args)
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>
    ''' Types text into a box and presses a key in it, as the keyboard does.
    ''' </summary>
    Public Sub TypeKey(ByVal box As TextBox, ByVal text As String, ByVal key As Keys)
        box.Text = text
        Raise(box, "OnKeyDown", New KeyEventArgs(key))
        Raise(box, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Runs an action that shows a message box, answers the box and returns its text (Nothing
    ''' when none showed).
    ''' </summary>
    Public Function Answer(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        text = Field(f, "msgbox_text")
                        f.DialogResult = DialogResult.OK
                        closer.Stop()
                    End If
                Next
            End Sub
        closer.Start()
        action()
        closer.Stop()
        Return text
    End Function
End Module
