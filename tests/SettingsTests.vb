<Collection("program")>
Public Class SettingsTests
    <Fact>
    Public Sub Explore()
        Dim window As Pool = Program.Window()
        Dim f As Form = Opens(Sub() window.mnuPrefer.PerformClick())
        Assert.NotNull(f)
        Thread.Sleep(3000)
        Dim names As String = f.Invoke(Function() f.GetType().Name & " " & f.Text)
        Console.WriteLine("OPENED: " & names)
        For Each x As Form In OnUI(Function() Application.OpenForms.Cast(Of Form)().ToList())
            Console.WriteLine("FORM: " & x.Name & " vis=" & x.Visible)
        Next
        Shell("import -window root /tmp/settings-work/s1.png", AppWinStyle.Hide, True)
        Shell("kill -QUIT " & Process.GetCurrentProcess().Id, AppWinStyle.Hide, True)
        Thread.Sleep(2000)
        CloseIt(f)
        Thread.Sleep(3000)
        For Each x As Form In OnUI(Function() Application.OpenForms.Cast(Of Form)().ToList())
            Console.WriteLine("FORM2: " & x.Name & " vis=" & x.Visible & " " & x.Text)
        Next
        Shell("import -window root /tmp/settings-work/s2.png", AppWinStyle.Hide, True)
    End Sub
End Class
