' The program as its users start it: Module1.Main on an STA thread, once for the whole test run, on the fresh
' HOME that .ci/run gives the run. Tests work on its windows through the UI thread.
Public Module Program
    Private mainThread As Thread
    Private mainError As Exception
    Private mainWindow As Pool

    ' The main window, after Main has run up to Pool.ShowDialog().
    Public Function Window() As Pool
        If mainThread Is Nothing Then
            mainThread = New Thread(Sub()
                                        Try
                                            Module1.Main()
                                        Catch ex As Exception
                                            mainError = ex
                                        End Try
                                    End Sub)
            mainThread.SetApartmentState(ApartmentState.STA)
            mainThread.IsBackground = True
            mainThread.Start()
            Dim limit As Date = Now.AddSeconds(120)
            Do While mainWindow Is Nothing AndAlso Now < limit AndAlso mainThread.IsAlive
                Thread.Sleep(100)
                mainWindow = Shown().OfType(Of Pool)().FirstOrDefault()
            Loop
            ' Pool_Load pumps messages (its dialogs, DoEvents): work is handed to the window once it has loaded.
            If mainWindow IsNot Nothing Then Settle(mainWindow)
        End If
        If mainError IsNot Nothing Then Throw New Exception("Main failed", mainError)
        If mainWindow Is Nothing Then Throw New Exception("The main window did not open")
        Return mainWindow
    End Function

    ' Runs work on the UI thread and waits for it.
    Public Sub OnUI(work As Action)
        Window().Invoke(work)
    End Sub

    Public Function OnUI(Of T)(work As Func(Of T)) As T
        Return CType(Window().Invoke(work), T)
    End Function

    ' Starts work on the UI thread without waiting (it may open a modal window) and returns the first window
    ' that shows which was not there before, or Nothing.
    Public Function Opens(work As Action, Optional seconds As Integer = 20) As Form
        Dim before As List(Of Form) = Shown(), ended As Boolean = False
        Window().BeginInvoke(Sub()
                                 Try
                                     work()
                                 Finally
                                     ended = True
                                 End Try
                             End Sub)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do While Now < limit
            Thread.Sleep(100)
            Dim f As Form = Shown().FirstOrDefault(Function(x) Not before.Contains(x))
            If f IsNot Nothing Then
                ' It is handed on once it has loaded, or once a box that its loading opened stands over it.
                WaitFor(Function() f.IsDisposed OrElse Loaded(f) OrElse Shown().Any(Function(x) x IsNot f AndAlso Not before.Contains(x)), 20)
                SyncLock openedBy
                    openedBy(f) = Function() ended OrElse Shown().Any(Function(x) x IsNot f AndAlso Not before.Contains(x))
                End SyncLock
                Return f
            End If
        Loop
        Return Nothing
    End Function

    ' Closes a window that Opens returned the way the user does, with a posted WM_CLOSE: Mono's dialog loop then
    ' sees the close before what the window's closing hands on (BeginInvoke) runs. Mono passes over a close while
    ' another window counts as the active dialog, so the window is activated and the close asked again until it
    ' has gone.
    Public Sub CloseIt(f As Form)
        Dim post = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethods(Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).First(Function(m) m.Name = "PostMessage" AndAlso m.GetParameters().Length = 4)
        For i As Integer = 1 To 5
            If f.IsDisposed OrElse Not f.Visible Then Exit For
            Dim h As IntPtr
            Try
                h = CType(f.Invoke(Function()
                                       f.Activate()
                                       Return f.Handle
                                   End Function), IntPtr)
            Catch ex As Exception When TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                Exit For
            End Try
            post.Invoke(Nothing, {h, [Enum].ToObject(post.GetParameters()(1).ParameterType, &H10), IntPtr.Zero, IntPtr.Zero})
            WaitFor(Function() f.IsDisposed OrElse Not f.Visible, 3)
        Next
        ' A hidden dialog has closed once its loop has ended: what comes next would otherwise run inside the ending
        ' loop (a closing that pumps messages), and Mono then shows the closed dialog again.
        If Not f.Visible Then WaitFor(Function() f.IsDisposed OrElse Not f.Modal, 10)
    End Sub

    ' Waits up to seconds for done to hold.
    Public Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Thread.Sleep(100)
        Loop
    End Sub

    ' Waits until a box that was answered has gone and what followed the answer has run, or has opened its next
    ' window.
    Public Sub Answered(box As Form)
        WaitFor(Function() box.IsDisposed OrElse Not box.Visible)
        Dim returned As Func(Of Boolean) = Nothing
        SyncLock openedBy
            If openedBy.TryGetValue(box, returned) Then openedBy.Remove(box)
        End SyncLock
        ' A box that Opens handed on: the work that opened it has returned, or has opened another window.
        If returned IsNot Nothing Then WaitFor(returned)
        OnUI(Sub()
             End Sub)
    End Sub

    ' For each window that Opens handed on: whether the work that opened it has returned or opened another window.
    Private ReadOnly openedBy As New Dictionary(Of Form, Func(Of Boolean))

    ' Waits until a window that Opens returned has finished loading (Mono marks it when Shown is raised).
    Public Sub Settle(f As Form)
        WaitFor(Function() f.IsDisposed OrElse Loaded(f), 20)
    End Sub

    Public Function Loaded(f As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
    End Function

    ' The PDFs that the test run's printer wrote since the given time, each once it is whole; waits up to a minute
    ' for one. (.ci/run gives each run a CUPS PDF queue of its own, the default printer of its tests through LPDEST,
    ' which writes into PDF under the run's HOME: a test finds there only what this run printed.)
    Public Function Printed(since As Date) As String()
        Dim out As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), made() As String = {}
        WaitFor(Function()
                    made = If(Directory.Exists(out), Directory.GetFiles(out, "*.pdf").Where(Function(x) File.GetLastWriteTime(x) > since).ToArray(), {})
                    Return made.Length > 0 AndAlso made.All(Function(x) File.ReadAllText(x).TrimEnd().EndsWith("%%EOF"))
                End Function, 60)
        Return made
    End Function

    ' Closes the main window: Main returns. True when it did.
    ' Seats Tour's first n players on the bracket and byes on the other seats, the way the draw does (UI thread).
    Public Sub Seat(w As Pool, n As Short, Optional prepLabel As Boolean = False)
        Player = n
        w.Startup(False)
        SetByeLine(n)
        For K As Short = 1 To n
            w.SetRoot(StartList(K), 0)
            w.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
        Next
        If prepLabel Then w.PrepLabel(False, False)
        For K As Short = n + 1 To 128
            w.SetRoot(StartList(K), 6)
            w.PlayRoot(StartList(K)).Text = ByeName
        Next
        w.PrepTour(n, True, False)
    End Sub

    ' The member a member's job runs as: a user name and an 8-digit ID# of its own for each run, as the runs on
    ' this machine share the publishing host.
    Public ReadOnly MemberUser As String = "Member" & (Process.GetCurrentProcess().Id Mod 100000)
    Public ReadOnly MemberID As Integer = 20000000 + Process.GetCurrentProcess().Id Mod 10000000

    ' Runs work behind the membership check, from the state LogFromFile leaves for an active membership (the
    ' member's user name with it) on an install with its ID# (the state a valid credit code leaves,
    ' Pool.MakeNumExp), and puts the state back after.
    Public Sub AsMember(work As Action)
        Dim was() As Object = OnUI(Function() New Object() {UserFileLogged, SetStringVal, SessionUser, SOFTIDV3, DataSheet})
        OnUI(Sub()
                 UserFileLogged = True : SetStringVal = True : SessionUser = MemberUser : SOFTIDV3 = MemberID : DataSheet = True
             End Sub)
        Try
            work()
        Finally
            OnUI(Sub()
                     UserFileLogged = CBool(was(0)) : SetStringVal = CBool(was(1)) : SessionUser = CStr(was(2)) : SOFTIDV3 = CInt(was(3)) : DataSheet = CBool(was(4))
                 End Sub)
        End Try
    End Sub

    ' Every control inside c, at any depth.
    Public Function AllControls(c As Control) As List(Of Control)
        Dim L As New List(Of Control)
        For Each x As Control In c.Controls
            L.Add(x) : L.AddRange(AllControls(x))
        Next
        Return L
    End Function

    ' Closes the windows still shown over the main window, the last opened first, but those of the types kept.
    Public Sub CloseShown(ParamArray kept() As Type)
        For Each f As Form In OnUI(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not TypeOf x Is Pool AndAlso Not kept.Contains(x.GetType())).Reverse().ToList())
            Try
                f.BeginInvoke(Sub() f.Close())
                Thread.Sleep(300)
            Catch
            End Try
        Next
    End Sub

    ' A new player record (alias a) picked for a late entry: "Select Player..." opens the player database, the record
    ' is loaded and Late Entry pressed, its message boxes answered. Returns what they said.
    Public Function StageLate(w As Pool, a As String, full As String, ParamArray answers() As String) As List(Of String)
        Dim id As Integer
        OnUI(Sub()
                 Dim r As PlInfo = Nothing
                 FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                 id = CInt(LOF(41) \ Len(r)) + 1
                 r.NickName = a : r.FullName = full : r.Male = True : r.Handicap = 3 : r.AddInfo = "" : r.Last25match = "" : r.Street = ""
                 FilePut(41, r, id)
                 FileClose(41)
             End Sub)
        Assert.Same(SQLbase, Opens(Sub() MemTourTests.Click(w.lblGuyLate)))
        Settle(SQLbase)
        MemTourTests.Run(Sub()
                             SQLbase.lblIDgrid.Text = CStr(id)
                             SQLbase.GetIt(0)
                         End Sub)
        Return MemTourTests.Run(Sub() SQLbase.cmdLate.PerformClick(), answers)
    End Function

    ' Mono's ShowDialog leaves each dialog owned by the window that was active, and a dialog that is never disposed
    ' is finalized when the process ends, after its owner's fonts: that fails the run. So the dialogs still held
    ' (My.Forms, open windows) are disposed, and the dropped ones finalized, while everything is alive.
    Public Function Ends() As Boolean
        OnUI(Sub()
                 Dim all = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
                 Dim held = GetType(Pool).Assembly.GetType("WeldeRa.My.MyProject+MyForms").GetFields(all Or Reflection.BindingFlags.Instance).Where(Function(x) GetType(Form).IsAssignableFrom(x.FieldType)).Select(Function(x) CType(x.GetValue(WeldeRa.My.MyProject.Forms), Form)).Concat(
                     GetType(Pool).Assembly.GetTypes().SelectMany(Function(t) t.GetFields(all Or Reflection.BindingFlags.Static)).Where(Function(x) GetType(Form).IsAssignableFrom(x.FieldType) AndAlso Not x.DeclaringType.ContainsGenericParameters).Select(Function(x) CType(x.GetValue(Nothing), Form)))
                 For Each f As Form In held.Concat(Application.OpenForms.Cast(Of Form)()).Where(Function(x) x IsNot Nothing AndAlso x IsNot mainWindow).ToList()
                     If Not f.IsDisposed Then f.Dispose()
                 Next
                 GC.Collect() : GC.WaitForPendingFinalizers()
             End Sub)
        ' A box that the close brings up is closed as the user closes it, and named.
        mainWindow.BeginInvoke(Sub() mainWindow.Close())
        Dim limit As Date = Now.AddSeconds(60)
        Do Until mainThread.Join(1000) OrElse Now > limit
            For Each f As Form In Shown().Where(Function(x) x IsNot mainWindow)
                closingBoxes.Add(f.Text & ": " & String.Join(" ", AllControls(f).Select(Function(c) c.Text)))
                CloseIt(f)
            Next
        Loop
        Dim ended As Boolean = Not mainThread.IsAlive
        If ended Then mainWindow.Dispose() : GC.Collect() : GC.WaitForPendingFinalizers()
        Return ended
    End Function

    Public ReadOnly closingBoxes As New List(Of String)

    Private Function Shown() As List(Of Form)
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function
End Module

' Every test class joins this collection: the program starts once, and when the run is over its main window
' closes and Main returns.
<CollectionDefinition("program"), Watched>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramRun)
End Class

Public Class ProgramRun
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.Ends() Then Throw New Exception("Main did not return after the main window closed")
        If closingBoxes.Any() Then Throw New Exception("Closing the main window showed " & String.Join(" | ", closingBoxes))
    End Sub
End Class

' Every test of the run is watched: one still running after five minutes (behind a modal box, in a synchronous
' Invoke) has the windows over the main window closed, as the user closes them, until it returns; it then fails.
Public Class WatchedAttribute
    Inherits Sdk.BeforeAfterTestAttribute
    Private watch As Threading.Timer, stopped As List(Of String)

    Public Overrides Sub Before(test As Reflection.MethodInfo)
        stopped = New List(Of String)
        watch = New Threading.Timer(Sub()
                              SyncLock stopped
                                  stopped.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not TypeOf f Is Pool).Select(Function(f) f.Text & ": " & String.Join(" ", AllControls(f).Select(Function(c) c.Text))).ToList())
                              End SyncLock
                              CloseShown()
                          End Sub, Nothing, 300000, 15000)
    End Sub

    Public Overrides Sub After(test As Reflection.MethodInfo)
        watch.Dispose()
        SyncLock stopped
            If stopped.Any() Then Throw New TimeoutException(test.Name & " ran past five minutes behind " & String.Join(" | ", stopped.Distinct()))
        End SyncLock
    End Sub
End Class
