' Starts Launch as its Sub Main does, on an STA thread of its own, and reaches its windows
' from the test's thread; modal windows are found and closed from here, as a user would.
Friend NotInheritable Class RunningProgram
    Implements IDisposable

    Private ReadOnly uiThread As Thread
    Public ReadOnly Window As frmMain

    Public Sub New(ParamArray args() As String)
        uiThread = New Thread(Sub() Global.Launch.My.MyApplication.Main(args))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        Window = WaitFor(Function() Application.OpenForms.OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible))
    End Sub

    ' Polls from the test's thread until the function gives something other than Nothing or False.
    Public Shared Function WaitFor(Of T)(found As Func(Of T)) As T
        Dim deadline = DateTime.Now.AddSeconds(15)
        Do
            Dim value = found()
            If value IsNot Nothing AndAlso Not value.Equals(False) Then Return value
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(20)
        Loop
    End Function

    Public Function Ui(Of T)(read As Func(Of T)) As T
        Return CType(Window.Invoke(read), T)
    End Function

    Public Sub Ui(action As Action)
        Window.Invoke(action)
    End Sub

    ' For what blocks the UI thread, such as a click that opens a modal window.
    Public Sub Start(action As Action)
        Window.BeginInvoke(action)
    End Sub

    ' The visible window other than the main one: the dialog or message box that is open.
    Public Function OtherWindow() As Form
        Return WaitFor(Function() Ui(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot Window AndAlso f.Visible)))
    End Function

    ' Waits until the modal window is hidden and the ShowDialog that opened it has returned.
    Public Sub WaitClosed(dialog As Form)
        WaitFor(Function() Ui(Function() Not dialog.Visible AndAlso Not dialog.Modal))
    End Sub

    ' Raises an event the way Windows Forms does, through the control's protected On... method.
    Public Shared Sub Raise(target As Control, method As String, argument As Object)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {argument})
    End Sub

    Public Function Ended() As Boolean
        Return uiThread.Join(TimeSpan.FromSeconds(15))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If uiThread.IsAlive Then Window.BeginInvoke(Sub() Window.Close())
        Ended()
    End Sub
End Class
