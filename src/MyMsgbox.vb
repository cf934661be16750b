' Shows a modal error dialog and uploads error details while it is open. WittyShow fills the
' message with MsgRecord, hides the wait form, enables Timer1 and then blocks in ShowDialog, so
' the timer's first tick runs UploadErrFiles with the dialog already on screen. UploadErrFiles
' writes a time-stamped .err file and, when online, sends it (and, during a tour, the tour file)
' through FTPSupload, then shows panButton. cmdOK_Click maps the pressed button to a
' WittyBoxReturn code and hides the form, which ends ShowDialog.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Graphics
Public Class MyMsgbox
	Inherits System.Windows.Forms.Form
	'=========================================================================================================================
	' Last Update: 01/03/2012
	
	' Last Change :: Added a check for Existing OLD bud error files before adding a new bud error file.
	'=========================================================================================================================
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim Index As Short = cmdOk.GetIndex(eventSender)
		
		
		' Index 4 gives 501 and index 6 gives 503. Any other index leaves WittyBoxReturn
		' unchanged. Index 5 opens an e-mail and exits before Hide, so the dialog stays open.
		Select Case Index
			Case 4
				WittyBoxReturn = 501
			Case 5
				Dim CurrentV As String = "ID: " & MAINPOSTFIX & MAINVERSION & SOFTIDV3
				
				OpenEmail("support@" & PubWebName & "", GameName & " Error", "The following error occurred during a session... " & " " & EmailError & " " & " Software " & CurrentV & " / Current Version: " & strIPVersion & ".  Thank you for reporting the error.")
				Exit Sub
				
			Case 6
				WittyBoxReturn = 503
		End Select
		
		
		'Coming from "Tour" Load.
		If LoadingTour Then
			RC = MsgBox("Please restart Seldato.", MsgBoxStyle.OkOnly, GameName)
			End
		End If
		
		' If Hide raises an error, Resume Next skips past it.
		On Error GoTo okErr
		Me.Hide()
		
		Exit Sub
okErr:
		Resume Next
	End Sub
	
	Private Sub MyMsgbox_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		

		' The form is centred horizontally and placed a third of the way down. For example,
		' PrimeWidth 1024 and Width 400 give Left 312.
		Me.Left = CInt((PrimeWidth - Me.Width) / 2)
		Me.Top = CInt((PrimeHeight - Me.Height) / 3)
		
		Me.Icon = Pool.Icon
		Me.Text = "Seldato / Error"
		
	End Sub
	
	Public Sub WittyShow()

		Me.txtMsgBox.Text = "An unexpected error has occurred.  Please use 'E-mail' and support will look into it right away." & vbCrLf & vbCrLf & MsgRecord & vbCrLf & vbCrLf & "We apologize for the inconvenience."
		
		frmWait.Visible = False
		Application.DoEvents()
		
		' The timer is enabled before the blocking ShowDialog so that the upload can run while the
		' modal form is showing.
		Timer1.Enabled = True ' This will upload files.
		
		Me.ShowDialog() ' This is suspose to pause the app. FORM SHOW IS MODEL.
		
	End Sub
	
	Private Sub UploadErrFiles()
		On Error GoTo myMSGerr
		
		' The current time as HHmmss, for example 14:05:09 becomes "140509". It prefixes the .err
		' name.
		Dim rightNow As String = Format(Now, "HHmmss")
		

		' Upload erroneous session files.
		If ConnTypeOnline Then
			
			lblDoing.Image = lblWorking.Image
			
			labUpWait.Text = "Generating Error Info, Please wait..." & vbCrLf & "(This may take a 15-30 seconds)"
			labUpWait.Visible = True
			Application.DoEvents()
			
			' ### BUD ERROR ######################################################################################
			Dim errFile As String ' Name of the file.
			If Pool.TourON Then
				errFile = GamePath & HTMLPath & rightNow & "_" & Trim(Tour.Tname) & ".err"
				
				
				' LastNoticeSessionUpload is set only after a successful upload, so each tour file
				' is sent at most once.
				If LastNoticeSessionUpload <> Trim(Tour.Tname) Then
					If FluentUp = True Then ' Assume it's working.
						
						If FTPSupload(Trim(Tour.TourFullPath), ServerRoot & "/buderror/", "", Nothing) = True Then
							LastNoticeSessionUpload = Trim(Tour.Tname)
							
							' When Tsingle is 5, the matching .rrb file is also uploaded.
							If Tour.Tsingle = 5 Then
								FTPSupload(Trim(Tour.TourFullPath & ".rrb"), ServerRoot & "/buderror/", "", Nothing) ' rrb
							End If
							
						End If
					End If
				End If
			Else
				errFile = GamePath & HTMLPath & rightNow & "_" & Trim(SessionUser) & ".err"
			End If
			
			lblDoing.Image = labfolder.Image
			Application.DoEvents()
			
			' If a file with the same name already exists, it is neither overwritten nor uploaded.
			If System.IO.File.Exists(errFile) = False Then
				
				Using sw As IO.StreamWriter = IO.File.CreateText(errFile)
					sw.WriteLine(vbCrLf & MakeDate(TodayNum, True, False, False) & vbCrLf & EmailError & vbCrLf & TheStack)
					sw.Close()
				End Using
				
				If FluentUp = True Then ' Assume it's working.
					FTPSupload(errFile, ServerRoot & "/buderror/", "", Nothing)
				End If
			End If
			
		End If
		
		panButton.Visible = True
		lblDoing.Image = Nothing
		labUpWait.Visible = False
		Application.DoEvents()
		
		Exit Sub
' On failure the UI is restored the same way, so the buttons still appear.
myMSGerr:
		
		panButton.Visible = True
		lblDoing.Image = Nothing
		labUpWait.Visible = False
		Application.DoEvents()
		
	End Sub
	Private Sub MyMsgbox_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim closereason As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		
		
		eventArgs.Cancel = Cancel
	End Sub
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' The timer is disabled first, so the upload runs once per WittyShow.
		Timer1.Enabled = False
		
		Call UploadErrFiles()
	End Sub
End Class
