Imports System.Runtime.ExceptionServices

''' <summary>
''' Starts the program through its own Sub Main, runs a test's steps on the UI thread once the main
''' window is up, then leaves through File > Exit. tests/run gives every test a process and a
''' registry (HOME) of its own, since the program runs once per process.
''' </summary>
Friend Module App
    Private failure As ExceptionDispatchInfo

    Friend Sub Run(ByVal steps As Action(Of frmCurrencyConverter))
        Dim started As Boolean = False
        AddHandler Application.Idle, Sub(s, e)
                                         If started Then Return
                                         started = True
                                         Dim main As frmCurrencyConverter = Application.OpenForms.OfType(Of frmCurrencyConverter)().First()
                                         Guard(Sub() steps(main))
                                         If Not main.IsDisposed Then main.mnuExit.PerformClick()
                                     End Sub
        Global.CurrencyConverter.My.MyApplication.Main(New String() {})
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Does what a user does in dialog T once it shows.</summary>
    Friend Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim handler As EventHandler = Nothing
        handler = Sub(s, e)
                      Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                      If dialog Is Nothing OrElse Not dialog.Visible Then Return
                      RemoveHandler Application.Idle, handler
                      Guard(Sub() act(dialog))
                      If failure IsNot Nothing Then dialog.Close()
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    Private Sub Guard(ByVal act As Action)
        Try
            act()
        Catch ex As Exception
            If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(ex)
        End Try
    End Sub

    ''' <summary>Lets the window system work until the condition holds, for ten seconds at most.</summary>
    Friend Sub Until(ByVal condition As Func(Of Boolean))
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse watch.ElapsedMilliseconds > 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Friend Function Key() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\CurrencyConverter")
    End Function
End Module
