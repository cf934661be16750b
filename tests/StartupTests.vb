<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program's own start: Module1.Main on an STA thread, the way WeldeRa.exe starts, on the fresh HOME that
' .ci/run gives the test run.
Public Class StartupTests
    <Fact>
    Public Sub MainLeavesItsDataAndOpensTheMainWindow()
        Dim failure As Exception = Nothing
        Dim main As New Thread(Sub()
                                   Try
                                       Module1.Main()
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                               End Sub)
        main.SetApartmentState(ApartmentState.STA)
        main.IsBackground = True
        main.Start()
        Dim window As Pool = Nothing
        Dim limit As Date = Now.AddSeconds(120)
        Do While window Is Nothing AndAlso Now < limit AndAlso main.IsAlive
            Thread.Sleep(200)
            Try
                window = Application.OpenForms.OfType(Of Pool)().FirstOrDefault(Function(f) f.Visible)
            Catch ex As InvalidOperationException
            End Try
        Loop
        Assert.Null(failure)
        Assert.NotNull(window)

        Dim appData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "welroto.com")
        Assert.True(Directory.Exists(appData))

        window.Invoke(Sub() window.Close())
        Assert.True(main.Join(30000))
        Assert.Null(failure)
    End Sub
End Class
