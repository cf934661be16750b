Imports WeldeRa
Imports WeldeRa.Module1

' Statistics compiler, points, history, print and find-player screens (issue 13 [stats-print]), on closed
' tournaments written the way the program stores them (FilePut of a TourDetail).
<Collection("program")>
Public Class StatsPrintTests

    ' A closed 16-slot single elimination: slot order is the seed order; in each match the lower slot
    ' wins unless FlipFrom <= round, then the upper slot wins. Losers' slots are marked GridPos 6.
    Friend Shared Function MakeClosedTour(ByVal TheName As String, ByVal Names() As String, ByVal FlipFrom As Integer) As String
        Dim T As New TourDetail
        T.Initialize()
        T.Tname = TheName : T.TourName = TheName
        T.Tsingle = 1 : T.TGameType = 1 : T.Tstatus = 2 : T.Tclose = True
        T.EventDate = 9000 : T.TDrawTime = "19:00" : T.TcalcRando = 1 : T.Tweb = "Break"
        For I As Integer = 1 To Names.Length
            T.Tsex(I) = 1
            T.TPlayName(I) = Names(I - 1)
            T.TPlayFullName(I) = "Full " & Names(I - 1)
            T.GridIDNick(224 + I) = Names(I - 1)
        Next
        Dim First As Integer = 225, Count As Integer = 16, Round As Integer = 1
        Do While Count > 1
            For S As Integer = First To First + Count - 1 Step 2
                Dim Win As Integer = IIf(Round >= FlipFrom, S + 1, S)
                Dim Lose As Integer = IIf(Win = S, S + 1, S)
                Dim NextSlot As Integer = (S + 1) \ 2 + 128
                T.GridIDNick(NextSlot) = T.GridIDNick(Win)
                T.GridPos(Win) = 4 : T.GridPos(Lose) = 6
            Next
            First += Count : Count \= 2 : Round += 1
        Loop
        Dim Folder As String = GamePath & DataPath & "Tourney2026\"
        Directory.CreateDirectory(Folder)
        Dim FileName As String = Folder & TheName & ".tmn"
        Dim N As Integer = FreeFile()
        FileOpen(N, FileName, OpenMode.Binary)
        FilePut(N, T)
        FileClose(N)
        Return FileName
    End Function

    ' Adds players to the program's player database (random-access PlInfo records).
    Friend Shared Sub AddPlayers(ByVal Names() As String)
        Dim P As New PlInfo
        Dim N As Integer = FreeFile()
        FileOpen(N, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(P))
        Dim Rec As Integer = LOF(N) \ Len(P) + 1
        For Each Nick As String In Names
            P = New PlInfo
            P.NickName = Nick : P.FullName = "Full " & Nick : P.City = "Town" : P.Male = True
            P.Last25match = StrDup(1250, " ")
            FilePut(N, P, Rec) : Rec += 1
        Next
        FileClose(N)
    End Sub

    Friend Shared ReadOnly Names16() As String = Enumerable.Range(1, 16).Select(Function(i) "PL" & i.ToString("00")).ToArray()

    Private Shared Sub Dump(ByVal f As Form, ByVal Shot As String)
        Thread.Sleep(2500)
        If f Is Nothing Then Console.WriteLine("NOTHING OPENED " & Shot) : Return
        Console.WriteLine("OPENED: " & f.Invoke(Function() f.GetType().Name & " " & f.Text))
        For Each x As Form In OnUI(Function() Application.OpenForms.Cast(Of Form)().ToList())
            Console.WriteLine("FORM: " & x.GetType().Name & " vis=" & x.Visible & " " & x.Text)
        Next
        Dim lists = OnUI(Function() f.Controls.Cast(Of Control).SelectMany(Function(c) Flat(c)).OfType(Of ListBox).ToList())
        For Each l In lists
            For Each s In OnUI(Function() l.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList())
                Console.WriteLine(l.Name & ": " & s)
            Next
        Next
        Shell("import -window root /tmp/stats-" & Shot & ".png", AppWinStyle.Hide, True)
    End Sub

    Private Shared Function Flat(ByVal c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Flat(x)))
    End Function

    <Fact>
    Public Sub Explore()
        Dim window As Pool = Program.Window()
        OnUI(Sub()
                 MakeClosedTour("Alpha", Names16, 99)
                 MakeClosedTour("Beta", Names16, 3)
                 AddPlayers(Names16)
             End Sub)
        Dim LogPath As String = GamePath & DataPath & "errorlog.txt"
        Dim f As Form
        Dim Steps As New Dictionary(Of String, Action) From {
            {"hist", Sub() WeldeRa.My.MyProject.Forms.frmHistory.LoadHistory("PL01")},
            {"comp", Sub() window.mnuCompiler.PerformClick()},
            {"find", Sub() window.mnuFindPlayer.PerformClick()},
            {"print", Sub() window.mnuPrint.PerformClick()}}
        For Each stp In Steps.Keys
            f = Opens(Steps(stp), 30)
            Dump(f, stp)
            If File.Exists(LogPath) Then Console.WriteLine(File.ReadAllText(LogPath)) : File.Delete(LogPath)
            Do While f IsNot Nothing
                Dim g As Form = f
                CloseIt(g)
                Thread.Sleep(1000)
                f = OnUI(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not TypeOf x Is Pool).FirstOrDefault())
                If f IsNot Nothing Then Console.WriteLine("STILL: " & f.Invoke(Function() f.GetType().Name & " " & f.Text))
            Loop
        Next
    End Sub
End Class
