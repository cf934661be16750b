' Code-behind for a form that compiles points or participation totals from tourney files in a
' chosen folder. Load sets the layout for the current mode (Participation, ShowLeague), calls
' UpTourList, and then checks CrashStop, which the Escape or Ctrl+Q key handler can raise while
' the form is busy. OpenTourFile reads one binary record into the shared Tourd and reports
' rejected files through BadTMNFile and CorruptCount. LoadND and LoadNDD build grids of numeric
' spinners from MyHall values and copy each starting value into CurComp or CurCompD.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    Public WithEvents OptSingle As System.Windows.Forms.RadioButton
    Public WithEvents OptDouble As System.Windows.Forms.RadioButton
    Public WithEvents LabREADME As System.Windows.Forms.Label

    ''' <summary>
    ''' Rejects a record whose Tsingle is 5 unless in participation mode with a nonzero TRaceArr(3,
    ''' 1), and one whose TRanMan is 4 unless in participation mode. Those rejections only bump
    ''' CorruptCount; only an exception also appends a line to CorruptedTourney.
    ''' </summary>
    Private Sub OpenTourFile(ByVal MyFile As String)
        BadTMNFile = False
        Try
            ' File number 9 is closed first so a handle left open by an earlier failed read cannot
            ' make FileOpen fail.
            FileClose(9)
            FileOpen(9, MyFile, OpenMode.Binary)
            FileGet(9, Tourd)
            If Tourd.Tsingle = 5 Then
                If Not (Participation) Then
                    CorruptCount += 1
                    BadTMNFile = True
                    FileClose(9)
                    Exit Sub
                Else
                    If Tourd.TRaceArr(3, 1) = 0 Then
                        CorruptCount += 1
                        BadTMNFile = True
                        FileClose(9)
                        Exit Sub
                    End If
                End If
            Else
                If Tourd.TRanMan = 4 Then
                    If Not (Participation) Then
                        CorruptCount += 1
                        BadTMNFile = True
                        FileClose(9)
                        Exit Sub
                    End If
                End If
            End If
            ' A zero TcalcRando becomes 1 only in the in-memory Tourd; nothing is written back to
            ' the file.
            If Tourd.TcalcRando = 0 Then
                Tourd.TcalcRando = 1
            End If
            FileClose(9)
        Catch ex As Exception
            BadTMNFile = True
            CorruptedTourney = CorruptedTourney & "● Tourney " & RTpathOkLenght(MyFile) & " not Compile. Reason: Unable to open, may be corrupted." & vbCrLf
            CorruptCount += 1
        End Try
    End Sub

    Private Sub frmPoints_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    Private Sub frmPoints_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' 27 is Escape and 17 is Ctrl+Q; either one closes the single-player grid if it is open,
        ' otherwise it sets CrashStop for Load to act on.
        Dim KeyA As Short = Asc(e.KeyChar)
        If KeyA = 27 Or KeyA = 17 Then
            If GridPlaySGL.Visible Then
                CloseGridSGL()
                If Participation Then
                    panFlyer.Visible = False
                End If
            Else
                CrashStop = True
            End If
        End If
    End Sub

    Private Sub CloseGridSGL()
        labBack.Text = ""
        GridPlaySGL.Visible = False
        GridPlaySGL.Items.Clear()
        If Participation Then
            labBR.Enabled = True
        End If
        SetHeader()
        ' Restores the saved selection only when it lies inside GridPlay's items; for example,
        ' index 5 with 3 items resets GridPlayIndex to -1.
        If Not (GridPlayIndex <= -1) And ((GridPlay.Items.Count - 1) >= GridPlayIndex) Then
            GridPlay.SelectedIndex = GridPlayIndex
        Else
            GridPlayIndex = -1
        End If
    End Sub

    Private Sub frmPoints_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With Resume Next in the handler, any failing statement is reported and Load carries on
        ' with the next one instead of aborting.
        On Error GoTo SHOWERROR

        ' Centers horizontally and places the form a third of the way down the primary screen.
        Me.Left = (PrimeWidth - Me.Width) / 2
        Me.Top = (PrimeHeight - Me.Height) / 3

        SkipCode = True
        ' The league checkbox mirrors saved setting ShortVar(22) = 1, and ShowLeague copies it for
        ' SetHeader's column text.
        CBleague.Checked = IIf(Newset.ShortVar(22) = 1, True, False)
        ShowLeague = CBleague.Checked
        SkipCode = False

        If Participation Then
            labTop5.Visible = False
            lblUnder.Visible = False
            labTicket.Visible = True
            Label1.Text = "Compiling participation, please wait or hit Escape..."
            Label4.Text = "Compiling participation, please wait or hit Escape..."
        End If

        panFlyer.Left = 765
        panFlyer.Top = 155
        labBR.Text = "Issue participation " & Tour.Tweb & " tickets for tourney"
        If Participation Then
            If Pool.TourON() And Tour.BreakPool = 1 Then
                labBR.Text = "Issue participation " & Tour.Tweb & " tickets for tourney " & UCase(Trim(Tour.Tname))
                labBR.Visible = ParticipationTicket
                labTicket.Visible = True
                panPath.Height = 539
                panFlyer.Height = 539
                butReset.Top = 493
                butComp.Top = 493
                Dir1.Height = 448
                labPoint.Visible = False
                picPrint2.Visible = False
            Else
                labBR.Visible = False
                picErase.Visible = False
            End If
        Else
            labBR.Visible = False
            picErase.Visible = False
        End If

        If Participation Then
            If Pool.TourON() And Tour.BreakPool = 1 Then
                labBR.Text = "Issue participation " & Tour.Tweb & " tickets for tourney " & UCase(Trim(Tour.Tname))
                labBR.Visible = ParticipationTicket
            Else
                labBR.Visible = False
            End If
            labTicket.Visible = True
            panPath.Height = 539
            panFlyer.Height = 539
            butReset.Top = 493
            butComp.Top = 493
            Dir1.Height = 448
            labPoint.Visible = False
            picPrint2.Visible = False
        Else
            labBR.Visible = False
            picErase.Visible = False
        End If

        LabHead.Text = "TOURNAMENT".PadRight(35, " ") & "  DATE".PadRight(10, " ") & "  STATUS".PadRight(9, " ") & "   GAME".PadRight(10, " ") & "   FORMAT".PadRight(9, " ") & "    FOLDER  (Click for detail)"

        panNDD.Top = panND.Top
        panNDD.Left = panND.Left

        If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / Points Compilation"
        FadeIn(Me)
        Application.DoEvents()
        GridPlaySGL.Left = GridPlay.Left
        GridPlaySGL.Top = GridPlay.Top

        GridTour.Items.Clear()
        ClearHead()

        CrashStop = False

        UpTourList()

        ' If Escape or Ctrl+Q set CrashStop during UpTourList, the grids are reset and CompFolder
        ' is left empty; otherwise it becomes the folder path with a trailing backslash.
        If CrashStop = True Then
            CrashIt()
            CrashStop = False
            CompFolder = ""
        Else
            CompFolder = Dir1.Path & "\"
        End If

        If Participation Then
            If Pool.TourON() And Tour.BreakPool = 1 And Participation Then
                X = 1
                ' Walks player slots until the first slot with Tsex 0, capped at 128, and shows
                ' picErase as soon as characters 26–30 of a player's TWagerCity give a positive
                ' Val; blank or non-numeric text gives 0.
                Do While Tour.Tsex(X) > 0
                    If Val(Mid(Tour.TWagerCity(X), 26, 5)) > 0 Then picErase.Visible = True : Exit Sub
                    X += 1
                    If X > 128 Then Exit Sub
                Loop

            Else
                labBR.Visible = False
                picErase.Visible = False
                Exit Sub
            End If
        Else
            labBR.Visible = False
            picErase.Visible = False
            Exit Sub
        End If

        Exit Sub
SHOWERROR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub LoadND()

        ' Index 0 is left unused; controls live in slots 1 to 8.
        ReDim Preserve ND(8)

        Dim RTop As Short = 30
        Dim RLeft As Short = 11

        Dim diff As Short = 58

        Dim Ir As Short
        ' Two rows of four: Top 30 at Left 11, 69, 127, 185, then after the fourth, Top 82
        ' restarting at Left 11.
        For Ir = 1 To 8 Step +1
            ND(Ir) = New NumericUpDown()
            With ND(Ir)
                .Name = "ND"
                .Parent = panND
                .Font = FontA10B
                .Cursor = Cursors.Hand
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Maximum = 999
                .Minimum = -999
                .Value = MyHall.HSP(Ir)
                .Visible = True
                .Left = RLeft
                .Top = RTop
                .Width = 46
                .Height = 22
                .Tag = Ir
            End With
            AddHandler ND(Ir).ValueChanged, AddressOf Me.NDD_ValueChanged
            ' CurComp keeps each spinner's starting value from MyHall.HSP.
            CurComp(Ir) = ND(Ir).Value
            panND.Controls.Add(ND(Ir))
            If Ir = 4 Then
                RTop = 82
                RLeft = 11
                GoTo NextIR
            End If
            RLeft = RLeft + diff
NextIR:
        Next

    End Sub

    Private Sub LoadNDD()

        ReDim Preserve NDD(14)

        Dim RTop As Short = 20
        Dim RLeft As Short = 5
        Dim diff As Short = 37

        Dim Ir As Short
        ' Lays out 14 spinners: slots 1–5 at Top 20 and slots 6–10 at Top 57, each at Left 5, 52,
        ' 99, 146, 193, then slots 11–14 at Top 94 and Left 5, 68, 131, 194.
        For Ir = 1 To 14 Step +1
            NDD(Ir) = New NumericUpDown()
            With NDD(Ir)
                .Name = "NDD"
                .Parent = panNDD
                .Font = FontA8B
                .Cursor = Cursors.Hand
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Maximum = 999
                .Minimum = -999
                .Value = MyHall.HDP(Ir)
                .Visible = True
                .Left = RLeft
                .Top = RTop
                .Width = 42
                .Height = 22
                .Tag = Ir
            End With
            AddHandler NDD(Ir).ValueChanged, AddressOf Me.NDDD_ValueChanged
            ' CurCompD keeps each spinner's starting value from MyHall.HDP.
            CurCompD(Ir) = NDD(Ir).Value
            panNDD.Controls.Add(NDD(Ir))
            Select Case Ir
                Case 1, 2, 3, 4, 6, 7, 8, 9
                    RLeft += 47
                Case 5, 10
                    RTop += 37
                    RLeft = 5
                Case 11, 12, 13
                    RLeft += 63
            End Select
        Next

    End Sub

    Private Sub LoadPosTourd()
        ' Picks the smallest bracket of 16, 32, 64 or 128 that holds HowMany; for example, 40
        ' players gives Brack 64, HistNotCenterStart 193 and HistFirstRootVisible 129.
        If HowMany > 64 Then
            HistNotCenterStart = 129
            HistFirstRootVisible = 1
            Brack = 128
        ElseIf (HowMany < 65) And (HowMany > 32) Then
            HistNotCenterStart = 193
            HistFirstRootVisible = 129
            Brack = 64
        ElseIf (HowMany < 33) And (HowMany > 16) Then
            HistNotCenterStart = 225
            HistFirstRootVisible = 193
            Brack = 32
        ElseIf HowMany < 17 Then
            HistNotCenterStart = 241
            HistFirstRootVisible = 225
            Brack = 16
        End If
    End Sub

    ''' <summary>
    ''' Re-enables the compile button, empties both grids and closes the single-player grid, so
    ''' after an interrupted compile the form is ready for another run.
    ''' </summary>
    Private Sub CrashIt()

        butComp.Enabled = True

        GridTour.Items.Clear()
        GridPlay.Items.Clear()

        GridTour.Visible = True
        GridPlay.Visible = True
        lblHtml1.Visible = GridPlay.Visible
        CloseGridSGL()

        ClearHead()

    End Sub

    ''' <summary>
    ''' Unlike Load's scan, this counts every slot from 1 to 128 with Tsex &gt; 0 without stopping
    ''' at gaps, and leaves the count in CountReg as well as returning it.
    ''' </summary>
    Private Function PlayList() As Short
        CountReg = 0
        Dim r As Short
        For r = 1 To 128 Step +1
            If Tourd.Tsex(r) > 0 Then
                CountReg += 1
            End If
        Next r
        PlayList = CountReg
    End Function

    Private Sub SetHeader()

        If Participation Then
            ' With the league column shown, the name column narrows from 25 to 20 characters to
            ' make room for the extra heading.
            If ShowLeague Then
                labHead2.Text = "ALIAS".PadRight(12, " ") & " " & "FULL NAME".PadRight(20, " ") & " PARTICIPATION " & IIf(ShowLeague, "LEAGUE (Click for detail)", "(Click for detail)")
            Else
                labHead2.Text = "ALIAS".PadRight(12, " ") & " " & "FULL NAME".PadRight(25, " ") & "   PARTICIPATION (Click for detail)"
            End If
        Else
            labHead2.Text = "ALIAS".PadRight(12, " ") & " " & "FULL NAME".PadRight(25, " ") & "   POINTS " & IIf(ShowLeague, "LEAGUE (Click for detail)", "(Click for detail)")
        End If

    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
        ' LoadingComp suppresses drive changes made while a compilation is loading.
        If LoadingComp Then Exit Sub
        On Error GoTo DriveError
        Dir1.Path = Drive1.Drive
        Dir1_Click(eventSender, eventArgs)
        Exit Sub
DriveError:
        ' Error 68 is the runtime's device-unavailable error; Retry repeats the Dir1.Path
        ' assignment, and any other choice switches to Drive1.Items(1) and continues with
        ' Dir1_Click.
        If Err.Number = 68 Then
            RC = MsgBox("Drive is not available.", MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "EvleDor")
            If RC = MsgBoxResult.Retry Then Resume
            Drive1.Drive = Drive1.Items(1)
            Resume Next
        Else
            RC = MsgBox("Unknow error. " & Err.Description, MsgBoxStyle.Exclamation, "C&SL search")
            Resume Next
        End If
    End Sub

    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim FileInfoT As New System.IO.FileInfo(MyFilePath)
        ' Length is the size in bytes; FileInfo raises an exception when the file does not exist,
        ' which this function does not catch.
        GetFileSize = FileInfoT.Length
    End Function

End Class
