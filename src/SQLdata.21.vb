' Splits a record's single name into first and last name, and handles the extra-fee field for the
' selected record. A two-word name is split by SplitName; a longer one is split when the user
' clicks a space in txtName. The scissor icon's Tag holds the split state: 0 is the info icon, 2
' means a split was just made, and 3 means a manual split is needed. lblScissor_Click explains the
' current state, and Timer3 resets the icon. The extra fee is guarded against edits on closed or
' started tournaments, capped, formatted, stored in Tour.TPlayFeePaid and mirrored to frmtour.
Imports System.CodeDom.Compiler
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Threading
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when an empty first-name field gets filled from a two-word name. The scan
    ''' runs backwards to the last space and stops there. For "Ann Lee" it finds the space at
    ''' position 4, giving "Ann" and "Lee". If either part is under 2 characters, nothing changes
    ''' and the result is False. A two-word name leaves the icon alone; other cases set Tag 3 (more
    ''' than two words) or Tag 0.
    ''' </summary>
    Private Function SplitName(TheFullName As String) As Boolean
        Dim NamePos As Short
        Dim FirstName As String = ""
        Dim LastName As String = ""
        Dim Found As Boolean = False
        Dim NumW As Short = CType(wordCount(TheFullName), Short)

        If Trim(Me.txtGivenName.Text) = "" And NumW = 2 Then    'when there is NO "first name"

            For NamePos = TheFullName.Length To 1 Step -1
                If Mid(TheFullName, NamePos, 1) = " " Then

                    FirstName = Trim(Mid(TheFullName, 1, NamePos - 1))
                    LastName = Trim(Mid(TheFullName, NamePos))

                    If FirstName.Length >= 2 And LastName.Length >= 2 Then
                        Me.txtGivenName.Text = FirstName
                        Me.txtName.Text = LastName
                        Me.txtName.SelectionStart = 0
                        Me.txtName.SelectionLength = 0
                        PlayMan.WagerIDinfo = Me.txtGivenName.Text
                        PlayMan.FullName = Me.txtName.Text
                        Found = True
                    End If

                    Exit For
                End If
            Next
        ElseIf Trim(Me.txtGivenName.Text) = "" And NumW > 2 Then    'when there is NO "first name" and more then 2 words ("Maria Del. Carmen Rodriguez")

            Me.lblScissor.Image = Me.lblTarget.Image
            Me.lblScissor.Tag = 3
            Me.lblScissor.Refresh()

            Found = False

        Else


            Me.lblScissor.Image = Me.lblSplitInfo.Image
            Me.lblScissor.Tag = 0
            Me.lblScissor.Refresh()

            Found = False

        End If

        Return Found

    End Function

    Private Sub txtGivenName_Click(sender As Object, e As EventArgs) Handles txtGivenName.Click
        If LongName Then
            If chkTeam.Checked Then
                RC = MsgBox("Do not use ""First Name"" field for TEAM record.", MsgBoxStyle.OkOnly, GameName)
                Me.picGuard.Focus()
            End If
        End If

    End Sub

    Private Sub txtName_Click(sender As Object, e As EventArgs) Handles txtName.Click
        On Error GoTo L0
        Dim CurPos As Short
        Dim FirstName As String = ""
        Dim LastName As String = ""

        If LongName Then

            ' With LearnFlag(30) set, only the database holding SOFTIDV3 as its ID may split
            ' names.
            If Setting.LearnFlag(30) And DatabaseIDwith <> Trim(Str(SOFTIDV3)) Then
                RC = MsgBox("You must hold the Master-Copy to make any changes.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If

            If PlayMan.IsAteam Then Exit Sub

            ' SelectionStart is a 0-based caret index, while Mid is 1-based. So Mid(text,
            ' CurPos+1, 1) is the character after the caret, and Mid(text, CurPos, 1) is the one
            ' before it.
            CurPos = Me.txtName.SelectionStart

            If CurPos = Me.txtName.Text.Length Then Exit Sub

            Me.txtName.SelectionLength = 0

            ' Rejects clicks within the first two characters, which could not leave a first name
            ' of at least 2 characters.
            If CurPos < 2 Then Exit Sub

            If Trim(Me.txtGivenName.Text) = "" Then

                ' Works whether the click lands before or after the space. In "Ann Lee", caret 3
                ' sees a space after it, and caret 4 sees a space before it; both give "Ann" and
                ' "Lee".
                If Mid(Me.txtName.Text, CurPos + 1, 1) = " " Then

                    FirstName = Trim(Mid(Me.txtName.Text, 1, CurPos))
                    LastName = Trim(Mid(Me.txtName.Text, CurPos + 1))

                ElseIf Mid(Me.txtName.Text, CurPos, 1) = " " Then

                    FirstName = Mid(Me.txtName.Text, 1, CurPos - 1)
                    LastName = Trim(Mid(Me.txtName.Text, CurPos))
                Else
                    Exit Sub
                End If

                If FirstName.Length >= 2 And LastName.Length >= 2 Then

                    Me.txtGivenName.Text = FirstName
                    Me.txtName.Text = LastName
                    Me.txtName.SelectionStart = 0
                    Me.txtName.SelectionLength = 0

                    Me.lblScissor.Image = Me.lblSciBurn.Image
                    Me.lblScissor.Tag = 2
                    Me.lblScissor.Refresh()

                    ' Timer3 shows the burn icon for one interval and then restores the info icon.
                    Me.Timer3.Enabled = True

                    ' With Update disabled there are no other pending edits, so the split name is
                    ' written straight to the record at RDCurRecord in file 3.
                    If Me.btnUpdate.Enabled = False Then
                        PlayMan.WagerIDinfo = Me.txtGivenName.Text
                        PlayMan.FullName = Me.txtName.Text
                        PlayMan.NumRec = strIPVersionShort
                        FilePut(3, PlayMan, RDCurRecord)
                    End If

                End If
            End If
        End If
        Exit Sub

L0:
        ' Reports the error and then continues at the statement after the one that failed.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Collapses double spaces, trims, splits on single spaces and counts the parts. "Ann  Lee"
    ''' becomes "Ann Lee", which gives 2. There is no declared return type, so the Short comes back
    ''' as Object and callers convert it.
    ''' </summary>
    Private Function wordCount(StrToCount As String)

        Return CType((UBound(CType(Split(Trim(Replace(StrToCount, Space(2), Space(1))), " "), Array)) + 1), Short)

    End Function

    Private Sub lblScissor_Click(sender As Object, e As EventArgs) Handles lblScissor.Click

        ' The Tag values come from SplitName, txtName_Click and Timer3_Tick.
        If Me.lblScissor.Tag = 3 Then

            RC = MsgBox(HeadExtend & vbNewLine & vbNewLine &
                       "This icon indicates that a manual First & Last name split is required since the current name has more than 2 words." & vbNewLine & vbNewLine &
                       "Click any space in the name to make the split.  If no other updates were made to the record, Seldato will save the name update automatically, otherwise hit ""Update"" to save all changes.", MsgBoxStyle.OkOnly, GameName)
        ElseIf Me.lblScissor.Tag = 2 Then

            RC = MsgBox(HeadExtend & vbNewLine & vbNewLine &
                "Seldato is splitting " & Me.txtGivenName.Text & " " & Me.txtName.Text & " into First & Last name.", MsgBoxStyle.OkOnly, GameName)

        Else

            RC = MsgBox(HeadExtend & vbNewLine & vbNewLine &
                        "When a record is loaded, Seldato automatically splits every name made up of 2 words into First & Last name.  These new fields can store 20 and 25 characters respectively, allowing for more precise and longer full names." & vbNewLine & vbNewLine &
                        "If a ""Target"" icon appears here, the name cannot be split automatically as it is made up of more than 2 words.  You must then split manually by clicking any space in the Name." & vbNewLine & vbNewLine &
                        "If, for any reason, you leave the ""First Name"" field blank, or the name contains only one word, no error will be raised but you won't be able to submit results to Fargorate with incomplete names. We strongly recommended to always enter accurate First & Last Name in the corresponding fields to ensure continued access to new and 3rd party features.  Note that team names continue to use a single field.",
                        MsgBoxStyle.OkOnly, GameName)
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself. Whatever the Tag, the icon returns to the info image
    ''' with Tag 0.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Me.Timer3.Enabled = False

        If Me.lblScissor.Tag = 3 Then
            Me.lblScissor.Image = Me.lblSplitInfo.Image
            Me.lblScissor.Tag = 0
        Else
            Me.lblScissor.Image = Me.lblSplitInfo.Image
            Me.lblScissor.Tag = 0

        End If


    End Sub

    Private Sub labBill_Click(sender As Object, e As EventArgs) Handles labBill.Click
        ' Moving focus off the clicked control and processing pending messages lets field events
        ' finish before Pool.RaiseBill runs.
        Me.picGuard.Focus()
        Application.DoEvents()
        Pool.RaiseBill(PanCardLine)

    End Sub
    ''' <summary>
    ''' Plain value holder for a record's address, contact, group, skill, rating and sex fields; the
    ''' Booleans match checkbox states.
    ''' </summary>
    Private Structure CopyRecord
        Public Street As String
        Public City As String
        Public Country As String
        Public State As String
        Public Postal As String
        Public WorkN As String
        Public WExtn As String
        Public HomeN As String
        Public SMScheck As Boolean
        Public Email As String
        Public Group As String
        Public FargoID As String
        Public AddInfo As String
        Public CHKTM As Boolean
        Public SKA As Short
        Public SKB As Short
        Public BAVG As String
        Public RTG As String
        Public Male As Boolean
        Public Female As Boolean
        Public Mix As Boolean
    End Structure

    Private Structure MyGrid
        Dim IDnum As String
        Dim Name As String
        Dim NickName As String
        Dim Street As String
        Dim State As String
        Dim Group As String
        Dim City As String
        Dim Sex As String
    End Structure
    Private Sub picXtra_Click(sender As Object, e As EventArgs) Handles picXtra.Click
        ' Topics is shared state assigned before the Pool.HelpMe call, so the help shown is the
        ' extra-fee topic.
        Topics = "extrafee"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub txtXtra_Click(sender As Object, e As EventArgs) Handles txtXtra.Click

        ' TRaceArr(5, 2) = 0 is the condition under which edits to a closed tournament are blocked
        ' and edits to a started one draw a warning.
        If Tour.Tclose = True AndAlso Tour.TRaceArr(5, 2) = 0 Then    'Only non-allowed when NO roll-downs with CWW.

            Me.picGuard.Focus()
            RC = MsgBox("This tournament is now closed and compiled, no modification allowed to Payout." & vbNewLine & vbNewLine &
                        "(This event uses the ""Extra Fee +/-"" as an ""Add-on to Payouts"".)", MsgBoxStyle.OkOnly, GameName)

            Exit Sub

        End If

        ' Unlike the closed case, this only warns; editing still proceeds.
        If Tour.Tstatus > 0 And Tour.TRaceArr(5, 2) = 0 Then

            RC = MsgBox("Making changes once the tournament has started is a bad idea.  Please ensure that everyone gets advised." & vbNewLine & vbNewLine &
                        "(This event uses the ""Extra Fee +/-"" as an ""Add-on to Payouts"".)", MsgBoxStyle.OkOnly, GameName)

        End If

        ' Home followed by Shift+End selects the whole field, so typing replaces the old fee.
        SendKeys.Send("{home}+{end}")

    End Sub

    Private Sub txtXtra_TextChanged(sender As Object, e As EventArgs) Handles txtXtra.TextChanged


        If IsTourUp() Then
            frmtour.txtXtra.Text = Me.txtXtra.Text
        End If

    End Sub

    Private Sub txtXtra_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtXtra.Leave
        ' The cap is checked before formatting, so "1200" becomes "999" and then "999.00".
        If Pool.FixC(Me.txtXtra.Text) > 999.00 Then RC = MsgBox("Extra fee cannot exceed " & DolSign & "999.00", MsgBoxStyle.OkOnly, GameName) : Me.txtXtra.Text = "999"

        ' Val returns 0 for non-numeric text, so bad input becomes "0.00"; "12.5" becomes "12.50".
        Me.txtXtra.Text = Format(Val(Me.txtXtra.Text), "###0.00")
        ' Extra fees live 128 slots after the player entries, so SelectedRecord 5 stores at index
        ' 133.
        Tour.TPlayFeePaid(SelectedRecord + 128) = Pool.FixC(Me.txtXtra.Text)

        If IsTourUp() Then
            PaidWrap()
        End If
    End Sub

    Private Sub lblXtra_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblXtra.MouseDown
        ' Only a right-click gets this message; other buttons do nothing here.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            RC = MsgBox("You must right-click the ""+/-"" icon from the main player's card in ""Tournament Setup"" to modify the ""+/-"" fee pot usage.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

    End Sub
End Class
