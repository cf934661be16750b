' Prepares the tournament settings form and keeps its schedule consistent. tourUP fills the option
' captions, the header of the other form's list, a 128-label grid, and the entry, minimum, team,
' level and time combo boxes, and it places the panels. Picking a draw time rewrites the first
' schedule slot's start and checks that the slots stay in order. A conflict turns scheduling off
' if it was on and rebuilds the bracket. SeedOption shows or hides the seeding control and clears
' every seed when it hides it.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Text.Encoding
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.File
Imports System.Runtime.InteropServices
Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form
	
	Public WithEvents lblED4 As System.Windows.Forms.Label
	Public WithEvents cmbTeam As System.Windows.Forms.ComboBox
	Public WithEvents cmbEntry As System.Windows.Forms.ComboBox
	
	Private Sub List2Header()
		' The short header with no SK or BP columns is used only for Tsingle 5 with TRaceArr(3, 1)
		' at zero. Otherwise team mode decides, and TRanMan 4 changes only the spacing.
		If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
			If Tour.Tteam = False Then
				frmtour.Label14.Text = "Pos.    Player   League    Due   G"
			Else
				frmtour.Label14.Text = "Pos.    Team     League    Due   G"
			End If
		ElseIf Tour.Tteam = True Then 
			frmtour.Label14.Text = "Pos.    Team     SK Leag BP    Due   G"
		Else
			If Tour.TRanMan = 4 Then
				frmtour.Label14.Text = "Pos.    Player SK  Leag BP    Due   G"
			Else
				frmtour.Label14.Text = "Pos.    Player SK  Leag  BP    Due   G"
			End If
		End If
	End Sub
	
	Sub tourUP()
		' A failing step is reported and then skipped by Resume Next, so the rest of the setup
		' still runs.
		On Error GoTo Cancel
		
		OptType0.Text = GamePlay(1)
		OptType1.Text = GamePlay(2)
		OptType2.Text = GamePlay(3)
		
		List2Header()
		frmtour.List2.Items.Clear()
		frmtour.List2.SelectedIndex = -1
		
		panFlyer.Top = 54
		panFlyer.Left = 168
		CurPush = 0
		
		Dim Cols, Rows As Short
		Dim J As Short
		Call LoadRM()
		Call LoadPayLbl()
		
		Cols = 0
		Rows = 0
		
		
		' Labels sit 16 apart in columns of 32, and each column is 27 apart. J = 33 starts the
		' second column at Top 0 and Left 27, and J = 128 lands at Top 496 and Left 81.
		For J = 1 To 128
			lblRMA(J).Top = Rows
			lblRMA(J).Left = Cols
			lblRMA(J).Text = CStr(J)
			Rows = Rows + 16
			If J Mod 32 = 0 Then
				Rows = 0
				Cols = Cols + 27
			End If
		Next J
		
		Label32.Text = Trim(Tour.Tname) & "  / Settings"
		
		lblNoPrize.Left = 6
		lblNoPrize.Top = 104
		
		ManSelectCol = Color.Yellow
		ManNonSelectCol = Color.White
		
		picAdvise.Left = 130
		picAdvise.Top = 23
		
		' Index 0 is the "xx" placeholder and index k shows k + 1, so SelectedIndex 31 selects
		' "32".
		cmbEntry.Items.Add("xx")
		For J = 2 To 128
			cmbEntry.Items.Add(Format(J, "00"))
		Next J
		cmbEntry.SelectedIndex = 31
		
		' There is no placeholder here, so index k shows k + 2.
		For J = 2 To 128
			cmbMin.Items.Add(Format(J, "00"))
		Next J
		
		cmbTeam.Items.Add("xx")
		For J = 2 To 10
			cmbTeam.Items.Add(Format(J, "00"))
		Next J
		
		' The Pro levels as in the settings: index k holds level k + 1, and index 10 "NONE".
		For J = 1 To 10
			cmbTlevel.Items.Add(WRating(J))
		Next J
		cmbTlevel.Items.Add("NONE")
		
		panInfo.Left = 413
		panInfo.Top = 138
		LoadCmbTime()
		
		Exit Sub
		
Cancel: 
		ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
		Resume Next
		
	End Sub
	
	Private Sub LoadCmbTime()
		cmbTime.Items.Clear()
		' The list holds 97 items. The 00:00 hour adds only 12:15 to 12:45 AM, because "Midnight"
		' is added last and "Noon" replaces 12:00 PM.
		cmbTime.Items.Add("xx:xx xx")
		
		Dim Ampm As String
		Ampm = " AM"
		
		Dim J As Short
		For J = 0 To 23
			If J = 0 Then 'Midnight
				Ampm = " AM"
				cmbTime.Items.Add(Format(12, "00") & ":" & Format(15, "00") & Ampm)
				cmbTime.Items.Add(Format(12, "00") & ":" & Format(30, "00") & Ampm)
				cmbTime.Items.Add(Format(12, "00") & ":" & Format(45, "00") & Ampm)
			ElseIf J < 12 Then 'AM
				Ampm = " AM"
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(0, "00") & Ampm)
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(15, "00") & Ampm)
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(30, "00") & Ampm)
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(45, "00") & Ampm)
			ElseIf J = 12 Then 
				Ampm = " PM"
				cmbTime.Items.Add("Noon")
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(15, "00") & Ampm)
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(30, "00") & Ampm)
				cmbTime.Items.Add(Format(J, "00") & ":" & Format(45, "00") & Ampm)
			Else
				Ampm = " PM"
				cmbTime.Items.Add(Format(J - 12, "00") & ":" & Format(0, "00") & Ampm)
				cmbTime.Items.Add(Format(J - 12, "00") & ":" & Format(15, "00") & Ampm)
				cmbTime.Items.Add(Format(J - 12, "00") & ":" & Format(30, "00") & Ampm)
				cmbTime.Items.Add(Format(J - 12, "00") & ":" & Format(45, "00") & Ampm)
			End If
		Next J
		cmbTime.Items.Add("Midnight")
	End Sub
	
	''' <summary>
	''' Slot 1 fails only when both its start and end are set and the start is later. A later slot
	''' fails when it has a start and the previous end is zero or later than that start.
	''' </summary>
	Private Function ScheduleOK() As Boolean
		Dim J As Short
		ScheduleOK = True
		
		J = 1
		If Val(Tour.TimeS(J)) > 0 And Val(Tour.TimeE(J)) <> 0 Then
			If Val(Tour.TimeS(J)) > Val(Tour.TimeE(J)) Then
				ScheduleOK = False
				Exit Function
			End If
		End If
		
		For J = 2 To 7
			If Val(Tour.TimeS(J)) > 0 And (Val(Tour.TimeS(J)) < Val(Tour.TimeE(J - 1)) Or Val(Tour.TimeE(J - 1)) = 0) Then
				ScheduleOK = False
				Exit Function
			End If
		Next J
	End Function
	
	Private Sub cmbTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTime.SelectedIndexChanged
		
		Tour.TDrawTime = cmbTime.Text
		' The five-digit event date is prefixed so that Val compares starts and ends across days
		' as well as times.
		Tour.TimeS(1) = Format(Tour.EventDate, "00000") & MakeTime(Trim(Tour.TDrawTime))
		
		If Not ScheduleOK() Then
			If Tour.EnableScheduling Then
				Tour.EnableScheduling = False
				If Not LoadingTour Then
					RC = MsgBox("This time change causes conflict in your scheduling.  Scheduling will be turned off.  Open ""Scheduling Manager"" for detail and apply correction.", MsgBoxStyle.OkOnly, GameName)
				End If
				Tour.TimeLock = 0
				Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
				' DoEvents lets the wait cursor and the wait label paint before the bracket
				' rebuild blocks the form.
				System.Windows.Forms.Application.DoEvents()
				Pool.lblWAIT.Visible = True
				System.Windows.Forms.Application.DoEvents()
				Pool.Bracket(True, False)
				Pool.UpTime()
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Pool.lblWAIT.Visible = False
			Else
				If Not LoadingTour Then RC = MsgBox("This time change causes conflict in your scheduling.  Open ""Scheduling Manager"" for detail.", MsgBoxStyle.OkOnly, GameName)
			End If
		End If
		
		' During loading both the message boxes and this advice are suppressed.
		If Not LoadingTour Then AdvisePlayer(False)
	End Sub
	
	Private Sub SeedOption(ByVal TurnOn As Boolean)
		Dim J As Integer
		If TurnOn Then
			lblED4.Visible = True
			chkSeed.Visible = True
			lblED4.Enabled = True
			chkSeed.Enabled = True
		Else
			lblED4.Visible = False
			chkSeed.Visible = False
			lblED4.Enabled = False
			chkSeed.Enabled = False
			' SkipCode is raised only while the box is unchecked here, so a handler that tests it
			' can ignore this change.
			SkipCode = True
			chkSeed.Checked = False
			SkipCode = False
			' Seeds are cleared for indices 1 through the current List2 count only.
			For J = 1 To List2.Items.Count
				Tour.Tseeded(J) = False
			Next J
		End If
	End Sub
End Class
