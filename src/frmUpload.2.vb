' Sends the organization, a tournament or banner settings to the server, filling the shared
' myNameValueCollection for ShootUp, which posts it and leaves any failure text in
' ShootUpResponse. SendUp picks the payload by UploadID: BannerAd fills the fields inline, HALL
' calls Hquery and TOUR calls Mquery. Control then moves through labels: failures land at HiErrL,
' which reports the error and, for a new tournament, renames and saves it; HALL and TOUR successes
' land at HallGOOD, which records the upload state; every path ends at ExitUp. Closing the form
' hands it to DisposeLater.
Imports System.IO
Imports ICSharpCode.SharpZipLib
Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form

    Public Sub SendUp(Optional DoQuiet As Boolean = False)
        ' Any runtime error sets ErrLog to "Uploading Error" and resumes at HiErrL, so unexpected
        ' faults get the same reporting as a refused upload.
        On Error GoTo HiErr
        If AutoScrollActive Then Pool.SetAutoScroll(False)
        Pool.TimerUp.Enabled = False
        Pool.picUp3.Visible = True
        ' DoEvents lets the picUp3 indicator paint before the network work below.
        System.Windows.Forms.Application.DoEvents()
        chkUP.Enabled = False
        If DoQuiet Then
            If IsConnectionAvailable() = False Then
                ErrLog = "No Internet Connection" : GoTo HiErrL
            End If
            GoTo TourUp
        Else
            lblWhat.Text = UploadHeader
            lblConn.Visible = True : lblLog.Text = "Please Wait..."
            labclose.Visible = False : Me.Visible = True : Me.TopMost = True
            System.Windows.Forms.Application.DoEvents()
        End If
        ErrLog = ""
        ' The continuation puts both statements in the single-line If, so the GoTo runs only when
        ' there is no connection.
        If IsConnectionAvailable() = False Then _
        ErrLog = "No Internet Connection" : GoTo HiErrL
        System.Windows.Forms.Application.DoEvents()
        Select Case UploadID
            Case "BannerAd"
                ' The collection is shared form state, so it is cleared first to keep fields from
                ' an earlier upload out of this post.
                myNameValueCollection.Clear()
                myNameValueCollection.Add("key", HandShake(False, False))
                myNameValueCollection.Add("UserID", String.Concat(MAINVERSION, Trim(Str(SOFTIDV3))))
                myNameValueCollection.Add("Username", SessionUser)
                myNameValueCollection.Add("Spare1", ImBanner1) : myNameValueCollection.Add("Spare2", ImBanner2)
                myNameValueCollection.Add("Spare3", Newset.StringVar(BannerPrep1 + 20))
                myNameValueCollection.Add("Spare4", Newset.StringVar(BannerPrep2 + 20))
                ' BannerAd settles its own result and jumps to ExitUp, skipping HiErrL's
                ' tournament cleanup and HallGOOD's status recording.
                If ShootUp(UploadID, False, False, False) = False Then
                    ErrLog = ShootUpResponse : lblConn.Visible = False
                    System.Windows.Forms.Application.DoEvents()
                    ' The generic server-error reply is replaced with a message that includes this
                    ' copy's ID.
                    If ErrLog = "Server Error, please retry in a few minutes" Then
                        ErrLog = String.Concat("Server Error, please ensure this copy of Seldato (ID#",
                        MAINPOSTFIX, MAINVERSION, Trim(Str(SOFTIDV3)), ") is properly subscribed, and retry in a few minutes.")
                    End If : lblLog.Text = ErrLog
                    labclose.Visible = True
                    GoodUpload = False : Pool.picUp3.Visible = False : Pool.labCWait.Text = "Please Wait..."
                    chkUP.Enabled = True : GoTo ExitUp
                Else
                    lblConn.Visible = False
                    System.Windows.Forms.Application.DoEvents()
                    lblLog.Text = "Upload Successful"
                    labclose.Visible = True
                    GoodUpload = True : Pool.picUp3.Visible = False : Pool.labCWait.Text = "Please Wait..."
                    GoTo ExitUp
                End If
            Case "HALL"
                ' Hquery fills the collection that ShootUp is called with right after.
                Hquery()
                If ShootUp(UploadID, False, False, False) = False Then ErrLog = ShootUpResponse : GoTo HiErrL
                GoTo HallGOOD
            Case "TOUR"
TourUp:
                ' When Mquery returns "ERROR" nothing is posted and control falls to HiErrL with
                ' whatever ErrLog already holds.
                If Mquery() <> "ERROR" Then
                    ' In this single-line If the iframe label update is nested, so it also runs
                    ' only for a new tournament.
                    If NewTourney Then Pool.UpdateLabTourTid(False, False) : If UploadFromIFrame Then frmIFrame.LblTourTid.Text = Pool.LblTourTid.Text
                    If ShootUp(UploadID, False, False, False) = False Then
                        If ShootUpResponse = "error: Hall not registered" Then
                            ErrLog = "You must first upload your Organization Information prior to uploading any tournament.  See menu ""Setup""-""Organization Info..""."
                        Else : ErrLog = ShootUpResponse
                        End If
                    Else : GoTo HallGOOD
                    End If
                End If
        End Select
HiErrL:
        ' BannerAd gets here only from the connection check or the error handler, and its ErrLog
        ' is replaced by ShootUpResponse.
        If UploadID = "BannerAd" Then
            ErrLog = ShootUpResponse : lblConn.Visible = False
            System.Windows.Forms.Application.DoEvents()
            If ErrLog = "Server Error, please retry in a few minutes" Then
                ErrLog = String.Concat("Server Error, please ensure this copy of Seldato (ID#",
                        MAINPOSTFIX, MAINVERSION, Trim(Str(SOFTIDV3)), ") is properly subscribed, and retry in a few minutes.")
            End If : lblLog.Text = ErrLog
            labclose.Visible = True
            GoodUpload = False : GoTo ExitUp
        ElseIf UploadID = "TOUR" And NewTourney Then : Pool.UpdateLabTourTid(True, False) : NewTourney = False
            Tour.Tid = String.Concat(Pool.RTtheTID(""), "_NU") : Pool.SaveTour(False, False, False)
        End If
        ' Unlike the success paths, this leaves chkUP disabled and turns automatic updating off.
        GoodUpload = False : UploadingFinalFailed = True
        If AutoUpload Then Pool.SetAutoUpdate(False)
        lblConn.Visible = False
        System.Windows.Forms.Application.DoEvents()
        If ErrLog = "Server Error, please retry in a few minutes" Then
            ErrLog = String.Concat("Server Error, please ensure this copy of Seldato (ID#",
                        MAINPOSTFIX, MAINVERSION, Trim(Str(SOFTIDV3)), ") is properly subscribed, and retry in a few minutes.")
        End If
        lblLog.Text = ErrLog : labclose.Visible = True
        Pool.picUp3.Visible = False : Pool.labCWait.Text = "Please Wait..." : chkUP.Enabled = False : GoTo ExitUp
HallGOOD:
        GoodUpload = True : lblConn.Visible = False
        System.Windows.Forms.Application.DoEvents()
        lblLog.Text = "Upload Successful"
        Dim tStatDT As String : tStatDT = ""
        ' Only tournament uploads record web status and upload time; a HALL upload skips straight
        ' to closing.
        If UploadID <> "HALL" Then
            ' WebStat 5 maps to 1, 6 to 2 and anything else to 0; the value is stored per round
            ' when Tsingle is 5, otherwise in TDefinition(4), and the same value goes to
            ' PanDelSet.
            If Tour.Tsingle = 5 Then
                If WebStat = 5 Then TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 1 _
                Else If WebStat = 6 Then TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 2 _
                Else TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 0
                Pool.PanDelSet(TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1))
            Else
                If WebStat = 5 Then Tour.TDefinition(4) = 1 _
                Else If WebStat = 6 Then Tour.TDefinition(4) = 2 _
                Else Tour.TDefinition(4) = 0
                Pool.PanDelSet(Tour.TDefinition(4))
            End If : If Tour.Tstatus = 0 Then tStatDT = " (Setup)" _
            Else If Tour.Tstatus = 1 Then tStatDT = " (Ongoing)" _
            Else If Tour.Tstatus = 2 Then tStatDT = " (Ended)"
            ' hh is a 12-hour clock followed by the AM/PM designator, so the time can read "02:07
            ' PM" and the full text ends like "/ 02:07 PM (Ongoing)".
            Tour.TLastUpTime = String.Concat(Format(Now, "dd-MM-yy"), " / ", Format(Now, "hh:mm tt"), tStatDT)
            Pool.lblLastUploaded.Text = String.Concat("LAST UPLOAD: ", Tour.TLastUpTime)
            ' The upload timer is refreshed only when setting 25 is 1 and Timer5 is already
            ' running.
            If Newset.ShortVar(25) = 1 And Pool.Timer5.Enabled Then Pool.UpdateUploadTimer(True)
        End If
        labclose.Visible = True
        Pool.picUp3.Visible = False : Pool.labCWait.Text = "Please Wait..." : chkUP.Enabled = True
ExitUp:
        ' The single-line If makes both the SetAutoUpdate call and Dispose conditional.
        If (FarGOenabled And UploadingFinalFargo) Or FargoOnlineFRreset Then Pool.SetAutoUpdate(False) : Me.Dispose()
        If DoQuiet Then Me.Dispose()
        Exit Sub
HiErr:
        ' Resume clears the error state before continuing at HiErrL.
        ErrLog = "Uploading Error" : Resume HiErrL
    End Sub
    ''' <summary>
    ''' Fills the collection with the organization record, sending "X" for blank optional fields and
    ''' the picWEB image as a base64 JPEG logo.
    ''' </summary>
    Private Sub Hquery()
        Dim HPostal As String : HPostal = CType(IIf(Trim(MyHall.HPostal) <> "", Trim(MyHall.HPostal), "X"), String)
        Dim Hemail As String : Hemail = CType(IIf(Trim(MyHall.Hemail) <> "", Trim(MyHall.Hemail), "X"), String)
        Dim Hfax As String : Hfax = CType(IIf(Trim(MyHall.Hfax) <> "", Trim(MyHall.Hfax), "X"), String)
        Dim HWeb As String
        If Trim(MyHall.HWeb) <> "" And Trim(MyHall.HWeb) <> "https://" Then : HWeb = Trim(MyHall.HWeb)
        Else : HWeb = "X"
        End If
        Dim Hinquiry As String : Hinquiry = CType(IIf(Trim(MyHall.Inquiry) <> "", Trim(MyHall.Inquiry), "X"), String)
        Dim Hline1 As String : Hline1 = CType(IIf(Trim(MyHall.Hline1) <> "", Trim(MyHall.Hline1), "X"), String)
        Dim Hline2 As String : Hline2 = CType(IIf(Trim(MyHall.Hline2) <> "", Trim(MyHall.Hline2), "X"), String)
        Dim Hline3 As String : Hline3 = CType(IIf(Trim(MyHall.Hline3) <> "", Trim(MyHall.Hline3), "X"), String)
        Dim Hline4 As String : Hline4 = CType(IIf(Trim(MyHall.Hline4) <> "", Trim(MyHall.Hline4), "X"), String)
        Dim HreglV As String : HreglV = CType(IIf(MyHall.HEregist = 1, "Yes", "No"), String)
        Dim HCityLCase As String : HCityLCase = LCase(Trim(MyHall.HCity))
        Dim myBitmap As System.Drawing.Bitmap = Nothing
        Dim SPath As String
        ' If anything fails while encoding the picture, the handler jumps to NoPict and the logo
        ' is sent empty.
        On Error GoTo NoPict
        If Pool.picWEB.Image Is Nothing Then : SPath = ""
        Else
            ' The image is copied into a new Bitmap, saved as JPEG to memory, read back from
            ' position 0 into an array sized to the stream length, then converted to base64.
            Dim myMemoryStream As New System.IO.MemoryStream()
            myBitmap = CType(New System.Drawing.Bitmap(Pool.picWEB.Image), System.Drawing.Bitmap)
            myBitmap.Save(myMemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim m_byteArrayData(CType(myMemoryStream.Length, Integer) - 1) As Byte
            myMemoryStream.Position = 0
            myMemoryStream.Read(m_byteArrayData, 0, CType(myMemoryStream.Length, Integer))
            myMemoryStream.Close() : SPath = Convert.ToBase64String(m_byteArrayData) : myBitmap.Dispose()
        End If : GoTo PictSkip
NoPict:
        SPath = ""
PictSkip:
        myNameValueCollection.Clear()
        myNameValueCollection.Add("key", HandShake(False, False))
        myNameValueCollection.Add("UserID", String.Concat(MAINVERSION, Trim(Str(SOFTIDV3))))
        myNameValueCollection.Add("Username", SessionUser)
        myNameValueCollection.Add("Hall", Trim(MyHall.Hall)) : myNameValueCollection.Add("Street", Trim(MyHall.HStreet))
        myNameValueCollection.Add("City", Trim(MyHall.HCity)) : myNameValueCollection.Add("State", Trim(MyHall.HState))
        myNameValueCollection.Add("Postal", HPostal) : myNameValueCollection.Add("Phone", String.Concat(Trim(MyHall.HAreaCode), "-", Trim(MyHall.Hnumber)))
        myNameValueCollection.Add("Email", Hemail) : myNameValueCollection.Add("Fax", Hfax) : myNameValueCollection.Add("Web", HWeb)
        myNameValueCollection.Add("Country", Trim(MyHall.Hcountry)) : myNameValueCollection.Add("Inquiry", Hinquiry)
        ' Datein sends TodayNum converted to a string.
        myNameValueCollection.Add("Datein", CStr(TodayNum)) : myNameValueCollection.Add("Line1", Hline1)
        myNameValueCollection.Add("Line2", Hline2) : myNameValueCollection.Add("Line3", Hline3) : myNameValueCollection.Add("Line4", Hline4)
        myNameValueCollection.Add("EmailReg", HreglV)
        myNameValueCollection.Add("logo", SPath)
    End Sub
    Private Sub frmUpload_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is handed to DisposeLater rather than disposed here.
        DisposeLater(Me)
    End Sub
End Class
