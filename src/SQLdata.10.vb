Imports Microsoft.VisualBasic.Compatibility
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    Private Sub LoadPlayman()
        Dim chkFlag As Boolean

        PlayMan.Used = False
        PlayMan.NickName = txtNickName.Text
        PlayMan.FullName = txtName.Text
        If LongName Then
            PlayMan.WagerIDinfo = txtGivenName.Text
            If Trim(txtGivenName.Text) = "" Then
                PlayMan.WagerIDinfo = StrDup(20, " ")
            End If
        End If
        ' Blank fields are stored as a fixed run of spaces, not an empty string. Non-blank text is
        ' trimmed but not padded.
        PlayMan.Street = IIf(Trim(txtStreet.Text) = "", StrDup(40, " "), Trim(txtStreet.Text))
        PlayMan.City = IIf(Trim(txtCity.Text) = "", StrDup(25, " "), Trim(txtCity.Text))
        PlayMan.State = IIf(Trim(txtState.Text) = "", StrDup(20, " "), Trim(txtState.Text))
        PlayMan.Country = IIf(Trim(txtCountry.Text) = "", StrDup(20, " "), Trim(txtCountry.Text))
        PlayMan.Postal = IIf(Trim(txtPostal.Text) = "", StrDup(12, " "), Trim(txtPostal.Text))
        PlayMan.Wnumber = IIf(Trim(txtWorkN.Text) = "", StrDup(15, " "), Trim(txtWorkN.Text))
        PlayMan.Wextension = IIf(Trim(txtWorkExtN.Text) = "", StrDup(6, " "), Trim(txtWorkExtN.Text))
        PlayMan.Hnumber = IIf(Trim(txtHomeN.Text) = "", StrDup(15, " "), Trim(txtHomeN.Text))
        PlayMan.Email = IIf(Trim(txtEmail.Text) = "", StrDup(75, " "), Trim(txtEmail.Text))
        PlayMan.WagerMemo = IIf(Trim(txtFargoID.Text) = "", StrDup(20, " "), Trim(txtFargoID.Text))
        ' If no option is checked, the three gender flags keep their earlier values.
        If radMale.Checked = True Then
            PlayMan.Male = True
            PlayMan.Female = False
            PlayMan.Mixed = False
        ElseIf radFemale.Checked = True Then
            PlayMan.Female = True
            PlayMan.Male = False
            PlayMan.Mixed = False
        ElseIf radMix.Checked = True Then
            PlayMan.Female = False
            PlayMan.Male = False
            PlayMan.Mixed = True
        End If
        PlayMan.IsAteam = chkTeam.Checked
        ' Val reads only the leading number, so "12abc" gives 12 and non-numeric text gives 0.
        PlayMan.LastHandiFactor = Val(txtGRating.Text)
        ' Stores -1 when no skill level is selected.
        PlayMan.Handicap = cmbSkill.SelectedIndex
        If PlayMan.IsAteam Then
            ' The team record is 5 rating characters, a 5-digit skill index and "0    " in the ELO
            ' slot, then 1235 spaces. Rating "612" with index 3 gives "612  00003" then "0    ". A
            ' rating longer than 5 characters is not cut, so every later field shifts right.
            PlayMan.Last25match = Trim(txtNewRating.Text).PadRight(5, CChar(" ")) & Format(cmbSkillB.SelectedIndex, "00000") & "0    " & StrDup(1235, " ")
        Else
            ' Same layout as the team case, but the ELO label fills the last 5-character slot.
            ' Rating "612", index 3 and ELO "580" give "612  00003580  " and then 1235 spaces,
            ' 1250 characters in all.
            PlayMan.Last25match = Trim(txtNewRating.Text).PadRight(5, CChar(" ")) & Format(cmbSkillB.SelectedIndex, "00000") & Trim(labELO.Text).PadRight(5, CChar(" ")) & StrDup(1235, " ")
        End If
        If chkTeam.Checked = False Then
            PlayMan.Street = IIf(Trim(txtStreet.Text) = "", StrDup(40, " "), Trim(txtStreet.Text))
        End If

        ' AddInfo is at least 100 characters: the note padded to 70, then 30 spaces.
        PlayMan.AddInfo = Trim(txtAddInfo.Text).PadRight(70, CChar(" ")) & StrDup(30, " ")
        PlayMan.SpareBool1 = chkTemp.Checked
        PlayMan.TourAdvise = chkEmail.Checked    'Send Email notice when matching tournaments
        PlayMan.SpareBool2 = chkUnder.Checked
        PlayMan.spareLong = RTleagueNum(Trim(txtGroup.Text))
        PlayMan.SpareBool4 = False
    End Sub

    ''' <summary>
    ''' Starter Elo of a new player from his Skill-A index (SKAtoElo).
    ''' </summary>
    Private Function SetInitialElo(ByVal SkillIndex As Integer) As String
        Return Trim(Str(SKAtoElo(SkillIndex)))
    End Function

    ''' <summary>
    ''' Number of records in player.ipp, from its length. CheckNames also reads the records: one
    ''' written with the extended First & Last name fields (NumRec from LongNameFirstRelease up)
    ''' turns LongName on, or, when this version is older, raises StopBUretrieve and
    ''' LoadLongUpgradeForce. ShowCount also tells the count.
    ''' </summary>
    Public Function RecInDatabase(ByVal ShowCount As Boolean, ByVal CheckNames As Boolean) As Short
        Dim DBfile As String = GamePath & DataPath & "player.ipp"
        Dim Rec As PlInfo = Nothing
        Dim Count As Integer = 0
        If IO.File.Exists(DBfile) Then Count = FileLen(DBfile) \ Len(PlayMan)
        If CheckNames And Count > 0 Then
            StopBUretrieve = False
            Dim F As Integer = FreeFile()
            FileOpen(F, DBfile, OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(PlayMan))
            For J As Integer = 1 To Count
                FileGet(F, Rec, J)
                If Rec.NumRec >= LongNameFirstRelease Then
                    If strIPVersionShort >= LongNameFirstRelease Then LongName = True Else StopBUretrieve = True : LoadLongUpgradeForce = True
                    Exit For
                End If
            Next
            FileClose(F)
        End If
        If ShowCount Then RC = MsgBox(Count & " record(s) in the player database.", MsgBoxStyle.OkOnly, GameName)
        Return CShort(Count)
    End Function

    Public Sub GetIt(ByVal ID As Integer)
        Throw New NotImplementedException("[sqldata]")
    End Sub

    Private Sub UpdateRec()
        Throw New NotImplementedException("[sqldata]")
    End Sub

    Public Sub OpenFile5(ByVal DBfile As String)
        Throw New NotImplementedException("[sqldata]")
    End Sub

    Private Sub EloCompile(ByVal HisAlias As String, ByVal HisElo As String)
        Throw New NotImplementedException("[sqldata]")
    End Sub

    Private Sub btnGetPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetPic.Click
        Dim fname As String

        If Not UserFileLogged Then
            ' With no membership on file, only the subscription offer is shown and no picture is
            ' loaded.
            If SetStringVal = False Then
                RC = CShort(MsgBox("The player's picture is only available with an active membership." & vbNewLine & vbNewLine & "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName))
                If RC = vbNo Then Exit Sub
                Call ReachMem()
                Exit Sub
            End If
            RC = CShort(MsgBox("Player's picture available with active membership only.  Would you like to validate your membership?", MsgBoxStyle.YesNo, GameName))
            If RC = vbNo Then Exit Sub
            ShowMemberForm()
            ' The member form may change the login state, so it is checked again before loading.
            picLine.Visible = UserFileLogged
            If UserFileLogged = False Then Exit Sub
            If Setting.LearnFlag(30) = True Then GetUserDataStatus(False)
        End If
        ' PicUp stays True even if the dialog is cancelled. It is reset only when the image fails
        ' to load.
        PicUp = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Filter = "Image Files *.bmp *.gif *.jpg *.jpeg *.png|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            fname = OpenFileDialog1.FileName
            If fname Is Nothing Then Exit Sub

            Try
                Dim fStream As New System.IO.FileStream(fname, IO.FileMode.Open, IO.FileAccess.Read) 'Load file to file stream
                Dim bm As Bitmap = New Bitmap(fStream)   'Read file stream to bitmap for actual size
                fStream.Close()
                CropBitmap.Image = bm

                lblPicSize.Text = "2000"
                btnCrop.Enabled = True
                btnUpdate.Enabled = True
                Call ResizeMe()
            Catch exp As Exception
                RC = CShort(MsgBox("No able to load image.  Please ensure this image is a valid format." & vbNewLine & vbNewLine & "(*.bmp;*.gif;*.jpg;*.jpeg;*.png)", MsgBoxStyle.OkOnly, GameName))
                PicUp = False
            End Try
        End If

    End Sub
    Private Sub ResizeMe()
        Try

            Dim dhor As Double
            Dim dver As Double
            Dim dble As Double

            ' The ratios use the crop box's size, but the new bitmap is sized from the loaded
            ' image's own pixel size.
            dhor = picPLay.Width / CropBitmap.Width
            dver = picPLay.Height / CropBitmap.Height
            ' Only when both ratios exceed 1 does the picture get enlarged through ZoomMe.
            ' Otherwise it is shrunk here.
            If dhor > 1 And dver > 1 Then
                'Zoom this picture, not to be resize
                Call ZoomMe()
                Exit Sub
            End If
            ' Takes the smaller of the two ratios so the result fits both ways. For a 200x150
            ' preview and a 400x200 crop box, 0.5 and 0.75 give 0.5.
            If dhor = dver Then
                dble = dhor
            ElseIf dhor < dver Then
                dble = dhor
            Else
                dble = dver
            End If
            bm_source = CType(CropBitmap.Image, Bitmap)
            bm_dest = New Bitmap(CInt(bm_source.Width * dble), CInt(bm_source.Height * dble))
            Dim gr_dest As Graphics = Graphics.FromImage(bm_dest)
            gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            Me.picPLay.Image = bm_dest
            ' Set only on the shrink path. ZoomMe leaves it unchanged.
            tempCnt = True
        Catch ex As Exception
            RC = CShort(MsgBox(ex.ToString, MsgBoxStyle.OkOnly, GameName))
        End Try



    End Sub
    Private Sub ZoomMe()
        Try

            Dim dhor As Double
            Dim dver As Double
            Dim dble As Double
            Dim bm_d As Bitmap
            Dim aa As New PictureBox

            dhor = Me.picPLay.Width / CropBitmap.Width
            dver = Me.picPLay.Height / CropBitmap.Height
            If dhor = dver Then
                dble = dhor
            ElseIf dhor < dver Then
                dble = dhor
            Else
                dble = dver
            End If
            ' Works on a copy of the crop image, while ResizeMe draws from the crop image itself.
            bm_source = New Bitmap(CropBitmap.Image)
            bm_dest = New Bitmap(CInt(bm_source.Width * dble), CInt(bm_source.Height * dble))
            Dim gr_dest As Graphics = Graphics.FromImage(bm_dest)
            gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            Me.picPLay.Image = bm_dest
            ' After this the crop box shows the scaled bitmap, not the file as loaded.
            Me.CropBitmap.Image = Me.picPLay.Image
        Catch ex As Exception
            RC = CShort(MsgBox(ex.ToString, MsgBoxStyle.OkOnly, GameName))
        End Try


    End Sub

End Class
