Partial Public Class Pool

#Region "T — [pool-tournament]"

    Public Function TourON() As Boolean
        Return Trim(Tour.TourFullPath) <> "" And Not IsTourSim
    End Function

    Public Function TourSim() As Boolean
        Return IsTourSim
    End Function

    Public Sub BackMyBase(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Function CheckDatOpen() As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Sub ClearPlayerTour(ByVal TheLine As Short)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub DrawBreak()
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub GetNewScreenBreakData(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Function GetTversionData(ByVal TheKey As String) As String
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Function IsTourUp() As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Function List2Adding(ByVal TheLine As Short) As String
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Sub LoadPosVar(ByVal HowMany As Short)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub LoadRace(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub OpenDatabaseToSpecific(ByVal TheAlias As String)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub PrepTour(ByVal Players As Short, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub Present()
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub RaiseBill(ByVal TheLine As Short)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub ResetOperatingVariable()
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Function RTtheTID(ByVal s As String) As String
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Function SaveTour(Optional ByVal b1 As Boolean = False, Optional ByVal b2 As Boolean = False, Optional ByVal b3 As Boolean = False) As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Sub ScoreANDrace()
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub Startup(ByVal Blank As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Sub switchPlace(ByVal a As Short, ByVal b As Short, ByVal FromDrag As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Function TIDisSet(ByVal s As String) As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Function TIDisUp(ByVal s As String) As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Public Sub UpdateLabTourTid(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

    Public Function ValidPoolTour() As Boolean
        Throw New NotImplementedException("[pool-tournament]")
    End Function

    Private Sub mnuPreDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreDraw.Click
        Throw New NotImplementedException("[pool-tournament]")
    End Sub

#End Region

End Class
