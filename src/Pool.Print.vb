Partial Public Class Pool

#Region "P — [pool-print]"

    Public Sub AttendanceHTMLout()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Function BuildHTMLRR(ByVal b1 As Boolean, ByVal b2 As Boolean) As String
        Throw New NotImplementedException("[pool-print]")
    End Function

    Public Sub CHIPOut(ByVal ToPrint As Boolean, ByVal ToUpload As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Function CHIPresultsOUT(ByVal b1 As Boolean, ByVal TheAlias As String, ByVal b3 As Boolean) As String
        Throw New NotImplementedException("[pool-print]")
    End Function

    Public Sub GetPlayerListString(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub GetRankString(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub GetSchedString(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub GoMySpace(ByVal Mode As String)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid128_8X14()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid128MOD()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid16()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid16MOD()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid32()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid32MOD()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid64()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub Grid64MOD()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub HardCopyReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HardCopyReportToolStripMenuItem.Click
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PanDelSet(ByVal Mode As Short)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintBreak()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintCalcDet()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintCard(Optional ByVal a1 As String = "", Optional ByVal a2 As String = "")
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintContact(ByVal Attendance As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintFlyer()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintPlayList()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintResults(ByVal ForUpload As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PrintSchedule()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub PRTRobin()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub RankPrint()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub RoosterContactHTML()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub RoosterHTMLout()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub SetAutoUpdate(ByVal UpdateOn As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub SetPubStat()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub ShortCalc()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Function ShowPay(ByVal b As Boolean) As String
        Throw New NotImplementedException("[pool-print]")
    End Function

    Public Sub UpdateMyAuction()
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub UpdateUploadTimer(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub UploadTour(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

    Public Sub UptourClick(ByVal IsFinal As Boolean)
        Throw New NotImplementedException("[pool-print]")
    End Sub

#End Region

End Class
