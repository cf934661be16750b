' Issue [pool-robin]: Pool's group R members the tournament setup and the roster rest on.
<Collection("program")>
Public Class RobinTests

    ' Break-pool tickets: at a fixed 1 a ticket 6 go for 5 (the rebate WrapBreakBought offers); other prices are
    ' n times the fee, and the roster's amount due takes the ticket cost in.
    <Fact>
    Public Sub TicketCostFollowsRebateAndFeedsAmountDue()
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Dim fee = Tour.TBreakFee, r11 = Tour.TRaceArr(3, 11)
                           Try
                               Tour.TRaceArr(3, 11) = 0 : Tour.TBreakFee = 1
                               Dim a = w.RTticketCost(6, False, False, False, False)
                               Dim b = w.RTticketCost(13, False, False, False, False)
                               Tour.TBreakFee = 2
                               Dim c = w.RTticketCost(6, False, False, False, False)
                               Dim d = w.RTticketCost(0, False, False, False, False)
                               Return {a, b, c, d}
                           Finally
                               Tour.TBreakFee = fee : Tour.TRaceArr(3, 11) = r11
                           End Try
                       End Function)
        Assert.Equal(New Double() {5, 11, 12, 0}, got)
    End Sub

    ' Equalizer 9-Ball (3) and the score tables (8-10) play to a target score, not a race.
    <Fact>
    Public Sub TargetScoreTablesAreNotRaceDriven()
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Dim keep = Tour.TPassTable
                           Try
                               Return {0, 1, 3, 8, 10, 14, 15}.Select(Function(t)
                                                                        Tour.TPassTable = t
                                                                        Return w.RaceDrivenHandicap()
                                                                    End Function).ToArray()
                           Finally
                               Tour.TPassTable = keep
                           End Try
                       End Function)
        Assert.Equal(New Boolean() {True, True, False, False, False, True, True}, got)
    End Sub

End Class
