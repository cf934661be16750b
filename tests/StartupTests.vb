<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program's own start (the part of Main before the main window) on a fresh HOME.
<Collection("program")>
Public Class StartupTests
    <Fact>
    Public Sub MainLeavesItsDataAndOpensTheMainWindow()
        Dim window As Pool = Program.Window()
        Assert.True(OnUI(Function() window.Visible))
        Dim data As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "welroto.com", "SeldaTo", "Data")
        Assert.True(File.Exists(Path.Combine(data, "settingpro.rnd")))
        Assert.True(File.Exists(Path.Combine(data, "player.ipp")))
        Assert.True(File.Exists(Path.Combine(data, "IPoolINIT.txt")))
    End Sub
End Class
