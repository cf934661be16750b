' Loads optional rating-letter labels from a settings text file, converts tournament scores
' between their stored Short form and display text, loads pictures, and resets the Newset and
' SponsorSet records to defaults. It also checks the tournament roster against the player.ipp
' database. All of it works on module-level state such as Tour, Newset, SponsorSet, PlayM, WRating
' and GoodLoad. The database check must load a player record into PlayM with FileGet before
' calling RTTourTSkill, because that function reads skill values from whatever record PlayM
' currently holds. Several routines use On Error handlers that report the error and resume, so a
' failure partway through leaves earlier assignments in place.
Option Explicit On

Imports System.Drawing.Printing
Imports System.IO
Imports System.Media
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Module Module1

    ''' <summary>
    ''' When ReadOnlyThis names a key, only that key is processed and reading stops after its first
    ''' match; an empty value processes every recognised key. The Select runs before the file check,
    ''' so when the file is missing that key's flag still ends up False.
    ''' </summary>
    Public Sub InitDataLoading(Optional ReadOnlyThis As String = "")
        ' Handler B uses BadRating to choose recovery: 0 resumes at A, which reads the next line
        ' and skips the failing one; 1 means parsing of rating letters failed, so a built-in grade
        ' table is installed first.
        On Error GoTo B
        Dim BadRating As Short = 0
        If ReadOnlyThis <> "" Then
            Select Case ReadOnlyThis
                Case "1TO10RATINGLETTERS:"
                    HasCustomRatingLetter = False
            End Select
        End If
        ' With no file, WRating keeps whatever values it already had.
        If Not File.Exists(GamePath & DataPath & "IPoolINIT.txt") Then Exit Sub
        Dim b As New StreamReader(GamePath + DataPath + "IPoolINIT.txt")
A:
        Dim a1 As String = b.ReadLine
        Dim ParseArr As String()
        Dim i As Short
        While a1 IsNot Nothing

            'Will load custom options here

            If InStr(a1, "1TO10RATINGLETTERS:") Then
                If ReadOnlyThis = "" Or ReadOnlyThis = "1TO10RATINGLETTERS:" Then
                    ' GoTo A reads the next line without applying this one, so
                    ' HasCustomRatingLetter and WRating stay unchanged when this option is
                    ' switched off.
                    If Setting.MiscBool(19) Then GoTo A 'disabled option
                    ' Mid from 20 takes the text after the 19-character key, which assumes the key
                    ' starts in column 1; blank text turns custom letters off.
                    If Trim(Mid(a1, 20)) = "" Then
                        HasCustomRatingLetter = False
                    Else
                        ' From here on, an error means the letter list is unusable, and handler B
                        ' replaces all ten entries with defaults.
                        BadRating = 1

                        HasCustomRatingLetter = True
                        ParseArr = Split(Mid(a1, 20), ",")
                        ' Each entry is the rating number right-aligned in two characters followed
                        ' by its label. For "1TO10RATINGLETTERS: 1D, 2C-", i=1 gives " 1D", i=2
                        ' gives " 2C-", and i=3 to 10 run past the list and give " 3(N/A)" and so
                        ' on.
                        For i = 1 To 10
                            If i > ParseArr.Length Then
                                WRating(i) = Format(i, "##").PadLeft(2, " "c) & "(N/A)"
                            Else
                                ParseArr(i - 1) = Trim(ParseArr(i - 1))
                                ' Labels are cut to six characters before any number prefix is
                                ' removed.
                                If Len(ParseArr(i - 1)) > 6 Then
                                    ParseArr(i - 1) = Trim(Mid(ParseArr(i - 1), 1, 6))
                                End If
                                ' A leading digit equal to the position is stripped, so "1D" and
                                ' "D" produce the same label; position 10 checks two characters
                                ' for "10".
                                If i < 10 And Val(Mid(ParseArr(i - 1), 1, 1)) = i Then
                                    ParseArr(i - 1) = Trim(Mid(ParseArr(i - 1), 2))
                                End If

                                If i = 10 And Val(Mid(ParseArr(i - 1), 1, 2)) = i Then
                                    ParseArr(i - 1) = Trim(Mid(ParseArr(i - 1), 3))
                                End If
                                ' In VB, comparing a String with = Nothing treats Nothing as an
                                ' empty string, so a label that becomes empty after trimming shows
                                ' "(N/A)".
                                If ParseArr(i - 1) = Nothing Then ParseArr(i - 1) = "(N/A)"
                                WRating(i) = Format(i, "##").PadLeft(2, " "c) & ParseArr(i - 1)
                            End If
                        Next
                    End If
                    ' A single-key call closes the reader and returns at once, leaving the rest of
                    ' the file unread.
                    If ReadOnlyThis <> "" Then b.Close() : Exit Sub

                End If
            End If

            ' BadRating is reset for every line, so a later error on an unrelated line only skips
            ' that line.
            BadRating = 0
            a1 = b.ReadLine
        End While

        b.Close()

        Exit Sub
B:

        ' b is Nothing when the error happened before the reader opened, and then there is nothing
        ' to resume.
        If b Is Nothing Then Exit Sub
        Select Case BadRating
            Case 0 : Resume A
            ' Resume A continues reading at the line after the one that failed, so later keys are
            ' still processed.
            Case 1 : WRating(10) = "10 " & "A++" : WRating(9) = " 9(" & "A+)" : WRating(8) = " 8(" & "A)" : WRating(7) = " 7(" & "B+)" : WRating(6) = " 6(" & "B)" : WRating(5) = " 5(" & "B-)" : WRating(4) = " 4(" & "C+)" : WRating(3) = " 3(" & "C)" : WRating(2) = " 2(" & "C-)" : WRating(1) = " 1(" & "D)" : Resume A
        End Select
    End Sub

    ''' <summary>
    ''' Shows the form fully transparent, then raises opacity by 0.01 per step. DoEvents between
    ''' steps lets each level repaint, so the fade takes about 101 steps and its speed depends on
    ''' message processing, not on a timer.
    ''' </summary>
    Public Sub FadeIn(FrmIn As Form)
        FrmIn.Visible = True
        FrmIn.Opacity = 0
        System.Windows.Forms.Application.DoEvents()
        Dim ST As Double = 0
        Do
            FrmIn.Opacity = ST
            System.Windows.Forms.Application.DoEvents()
            ST += 0.01
        Loop Until ST > 1.01
        ' Adding 0.01 repeatedly in floating point does not land exactly on 1, so the final
        ' opacity is set explicitly.
        FrmIn.Opacity = 1
    End Sub

    ''' <summary>
    ''' Returns "-1" whenever the tour does not record scores. When TDefinition(2) is 1, scores are
    ''' stored in hundredths: -1 passes through unchanged, 10000 shows as "100.", and other values
    ''' are rounded to one decimal, so 1234 becomes "12.3".
    ''' </summary>
    Public Function PLSS(TheSco As Short) As String
        If Tour.TRecordScore = False Then
            Return ("-1")
        Else
            If Tour.TDefinition(2) = 1 Then
                If TheSco = -1 Then
                    Return "-1"
                ElseIf TheSco = 10000 Then
                    Return "100."
                Else
                    Return Format(Math.Round(TheSco / 100, 1), "#0.0")
                End If
            Else
                Return TheSco.ToString
            End If
        End If
    End Function

    ''' <summary>
    ''' Scaled mode shows two decimals, so 1234 becomes "12.34", with no special case for -1 or
    ''' 10000; otherwise the plain integer is returned.
    ''' </summary>
    Public Function Sco(TheSco As Short) As String
        If Tour.TDefinition(2) = 1 Then Return Format(TheSco / 100, "#0.00") Else Return TheSco.ToString
    End Function

    ''' <summary>
    ''' In VB the first Else of this single-line form binds to the inner If and the second to the
    ''' outer. Scaled mode therefore shows 10000 as "100.0" and 1234 as "12.34", while unscaled mode
    ''' returns the plain integer.
    ''' </summary>
    Public Function SFX(TheScore As Short) As String
        If Tour.TDefinition(2) = 1 Then If TheScore = 10000 Then Return "100.0" Else Return Format(TheScore / 100, "#0.00") Else Return TheScore.ToString
    End Function

    ''' <summary>
    ''' Reverses SFX: in scaled mode "12.34" becomes 1234. Empty text gives 0, and a result outside
    ''' the Short range raises an overflow to the caller because there is no handler here.
    ''' </summary>
    Public Function SSFX(TheString As String) As Short
        If TheString = "" Then Return 0
        If Tour.TDefinition(2) = 1 Then Return CShort(Val(TheString) * 100) Else Return CShort(Val(TheString))
    End Function

    ''' <summary>
    ''' A Bitmap built from a stream needs that stream kept open, so the image is copied into a
    ''' second Bitmap. That lets the source bitmap and the file be released right away. GoodLoad
    ''' reports the outcome to the caller.
    ''' </summary>
    Public Sub LoadFSpic(ThePic As PictureBox, ThePath As String)
        On Error GoTo A
        Dim fs As New FileStream(ThePath, FileMode.Open, FileAccess.Read)
        Dim srcBMP As New Bitmap(fs)
        Dim bBMP As New Bitmap(srcBMP)
        srcBMP.Dispose()
        fs.Close()
        ThePic.Image = bBMP
        GoodLoad = True
        Exit Sub
' fs is Nothing if the FileStream constructor itself failed; the placeholder image from
' Pool.invalid is shown instead.
A:      GoodLoad = False
        If fs IsNot Nothing Then fs.Close()
        ThePic.Image = Pool.invalid.Image
    End Sub

    ''' <summary>
    ''' Slot 1 copies the 64 table appearance entries currently held in Newset, so it reflects
    ''' Newset as it is at call time. Slots 2 to 12 get the same blank defaults InitNewSet uses for
    ''' tables. Errors are reported and execution continues with the next statement.
    ''' </summary>
    Public Sub InitSponsorSet()
        On Error GoTo A
        SponsorSet.LoadFlag = 99
        SponsorSet.SponsorSet(1) = "" : SponsorSet.SponsorSetDesc(1) = "" : SponsorSet.SponsorSetExpires(1) = 0
        For i As Short = 1 To 64
            SponsorSet.TableName(1, i) = Newset.TableName(i)
            SponsorSet.TableBackColor(1, i) = Newset.TableBackColor(i)
            SponsorSet.TableForeColor(1, i) = Newset.TableForeColor(i)
            SponsorSet.TableIndexBack(1, i) = Newset.TableIndexBack(i)
            SponsorSet.TableIndexFore(1, i) = Newset.TableIndexFore(i)
            SponsorSet.TableFont(1, i) = Newset.TableFont(i)
            SponsorSet.TableWide(1, i) = Newset.TableWide(i)
            SponsorSet.TableTopOffset(1, i) = Newset.TableTopOffset(i)
        Next
        For i As Short = 2 To 12
            SponsorSet.SponsorSet(i) = "" : SponsorSet.SponsorSetDesc(i) = "" : SponsorSet.SponsorSetExpires(i) = 0
            For j As Short = 1 To 64
                SponsorSet.TableName(i, j) = ""
                SponsorSet.TableBackColor(i, j) = Color.White.ToArgb
                SponsorSet.TableForeColor(i, j) = Color.Black.ToArgb
                SponsorSet.TableIndexBack(i, j) = 0
                SponsorSet.TableIndexFore(i, j) = 8
                SponsorSet.TableFont(i, j) = FC.ConvertToString(MyArial8B)
                SponsorSet.TableWide(i, j) = True
                SponsorSet.TableTopOffset(i, j) = 0
            Next
        Next
        Exit Sub
A:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' CHIPonly resets only ShortVar 81 to 120 and saves at once. A full reset also clears the
    ''' payout, variable, message, SK table, race and table-appearance arrays, then rebuilds race
    ''' rows from MyHall.
    ''' </summary>
    Public Sub InitNewSet(Optional CHIPonly As Boolean = False)
        On Error GoTo A
        If CHIPonly Then
        Else

            Newset.LoadFlag = 99
            For i As Short = 1 To 12
                For j = 1 To 12
                    Newset.CalcPayoutArray1(i, j) = 0
                    Newset.CalcPayoutArray2(i, j) = 0
                    Newset.CalcPayoutArray3(i, j) = 0
                    Newset.PayoutArray1(i, j) = 0
                    Newset.PayoutArray2(i, j) = 0
                    Newset.PayoutArray3(i, j) = 0
                    Newset.PayoutArray4(i, j) = 0
                    Newset.PayoutArray5(i, j) = 0
                    Newset.PayoutArray6(i, j) = 0
                    Newset.PayoutArray7(i, j) = 0
                    Newset.PayoutArray8(i, j) = 0
                    Newset.PayoutArray9(i, j) = 0
                    Newset.PayoutArray10(i, j) = 0
                    Newset.PayoutArray11(i, j) = 0
                    Newset.PayoutArray12(i, j) = 0
                Next
            Next
            ' Runs after the zeroing loop so the values it sets are not wiped.
            ResetNewPayoutArray1()

            For i As Short = 1 To 128
                Newset.LongVar(i) = 0
                Newset.IntegerVar(i) = 0
                Newset.DoubleVar(i) = 0
                Newset.StringVar(i) = ""
                Newset.ShortVar(i) = 0
            Next

            Newset.ShortVar(1) = 1
            Newset.ShortVar(5) = 10
            Newset.ShortVar(6) = 0
            Newset.ShortVar(7) = 0
            Newset.ShortVar(8) = 1
            Newset.ShortVar(9) = 0
            Newset.ShortVar(10) = 4

            Newset.ShortVar(11) = 0
            Newset.ShortVar(12) = 0
            Newset.ShortVar(13) = 0
            Newset.ShortVar(14) = 0
            Newset.ShortVar(15) = 0
            Newset.ShortVar(16) = 0
            Newset.ShortVar(17) = 0
            Newset.ShortVar(18) = 0
            Newset.ShortVar(19) = 0
            Newset.ShortVar(20) = 0
            Newset.ShortVar(21) = 0
            Newset.ShortVar(22) = 0
            Newset.ShortVar(23) = 0
            Newset.ShortVar(24) = 0
            Newset.ShortVar(25) = 1
            Newset.ShortVar(26) = 0
            Newset.ShortVar(27) = 0

            ' ShortVar(2) keeps the 0 from the clearing loop unless strIPVersionShort is at least
            ' 4008.
            If strIPVersionShort >= 4008 Then Newset.ShortVar(2) = 1

        End If

        ' ShortVar 81 to 90 receive 1 to 10, and three fixed ten-entry tables follow; these are
        ' refreshed in both modes.
        For i As Short = 81 To 90 : Newset.ShortVar(i) = i - 80 : Next
        Newset.ShortVar(91) = 8
        Newset.ShortVar(92) = 8
        Newset.ShortVar(93) = 7
        Newset.ShortVar(94) = 6
        Newset.ShortVar(95) = 5
        Newset.ShortVar(96) = 4
        Newset.ShortVar(97) = 3
        Newset.ShortVar(98) = 2
        Newset.ShortVar(99) = 2
        Newset.ShortVar(100) = 2

        Newset.ShortVar(101) = 160
        Newset.ShortVar(102) = 230
        Newset.ShortVar(103) = 320
        Newset.ShortVar(104) = 410
        Newset.ShortVar(105) = 500
        Newset.ShortVar(106) = 580
        Newset.ShortVar(107) = 650
        Newset.ShortVar(108) = 710
        Newset.ShortVar(109) = 760
        Newset.ShortVar(110) = 999

        Newset.ShortVar(111) = 8
        Newset.ShortVar(112) = 8
        Newset.ShortVar(113) = 7
        Newset.ShortVar(114) = 6
        Newset.ShortVar(115) = 5
        Newset.ShortVar(116) = 4
        Newset.ShortVar(117) = 3
        Newset.ShortVar(118) = 2
        Newset.ShortVar(119) = 2
        Newset.ShortVar(120) = 2

        ' The CHIPonly path saves here, so everything below runs only for a full reset, and a full
        ' reset does not call SaveNewSet in this routine.
        If CHIPonly Then
            SaveNewSet()
            Exit Sub
        End If

        Newset.StringVar(1) = "Please contact Tournament Manager"
        Newset.StringVar(2) = "Please confirm reception of this Text"
        Newset.StringVar(3) = "Please try to expedite your match"
        Newset.StringVar(4) = "Ready to roll, report to tournament director. Thank you"

        Newset.LongVar(1) = Color.White.ToArgb

        For i As Short = 1 To 10
            For j As Short = 1 To 10
                Newset.SKTable1(i, j) = ""
                Newset.SKTable2(i, j) = ""
                Newset.SKTable3(i, j) = ""
                Newset.SKTable4(i, j) = ""
                Newset.SKTable5(i, j) = ""
                Newset.SKTable6(i, j) = ""
                Newset.SKTable7(i, j) = ""
                Newset.SKTable8(i, j) = ""
                Newset.SKTable9(i, j) = ""
                Newset.SKTable10(i, j) = ""
            Next
        Next
        For i As Short = 1 To 20
            For j As Short = 1 To 20
                Newset.SKTableL1(i, j) = ""
                Newset.SKTableL2(i, j) = ""
                Newset.SKTableL3(i, j) = ""
                Newset.SKTableL4(i, j) = ""
                Newset.SKTableL5(i, j) = ""
                Newset.SKTableL6(i, j) = ""
                Newset.SKTableL7(i, j) = ""
                Newset.SKTableL8(i, j) = ""
                Newset.SKTableL9(i, j) = ""
                Newset.SKTableL10(i, j) = ""
            Next
        Next

        ' Every race cell starts at 3 before the hall values are laid over some rows.
        For i As Short = 1 To 100
            For j As Short = 1 To 21
                Newset.RaceArray(i, j) = 3
                Newset.RaceArrayODD(i, j) = ""
            Next
        Next


        For i As Short = 1 To 64
            Newset.TableName(i) = ""
            Newset.SponsorName(i) = ""
            Newset.TableBackColor(i) = Color.White.ToArgb
            Newset.TableForeColor(i) = Color.Black.ToArgb
            Newset.TableIndexBack(i) = 0
            Newset.TableIndexFore(i) = 8
            Newset.TableFont(i) = FC.ConvertToString(MyArial8B)
            Newset.TableWide(i) = True
            Newset.TableTopOffset(i) = 0
            Newset.TableSparestring(i) = ""
        Next


        ' Eight passes use i = 2, 4, …, 16 with myCount 1 to 8. Positive entries of MyHall.RaceArr
        ' row myCount are packed from column 1 of RaceArray row i, and for i of 10 or more also
        ' into row i+8. The remaining columns up to 21 of both rows are set to 1. Example: hall
        ' values 5, 0, 7 give row 2 = 5, 7, then 1 through column 21.
        Dim myCount As Short = 0
        Dim E As Short = 0
        Dim NextSlot As Short = 0
        Dim k As Short
        For i As Short = 2 To 16 Step 2
            myCount += 1
            E = 0
            For k = 1 To 21
                ' Zero or negative hall values are dropped rather than copied, which shifts later
                ' values left.
                If MyHall.RaceArr(myCount, k) < 1 Then Continue For
                E += 1
                Newset.RaceArray(i, E) = MyHall.RaceArr(myCount, k)
                If i >= 10 Then
                    Newset.RaceArray(i + 8, E) = MyHall.RaceArr(myCount, k)
                End If
            Next
            NextSlot = E + 1
            Do Until NextSlot > 21
                Newset.RaceArray(i, NextSlot) = 1
                Newset.RaceArray(i + 8, NextSlot) = 1
                NextSlot += 1
            Loop
        Next
        Exit Sub
A:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Players are taken to occupy slots 1 to TPlInteger, the number of slots with Tsex above 0. A
    ''' first pass trusts each stored TPlayNameMainID. If any ID is out of range, points to a record
    ''' whose Used flag is set, or has a different nickname, control jumps to L0 for a full name
    ''' search. The Do Loop runs once and only provides the jump targets.
    ''' </summary>
    Public Function IsRightDatabaseForTour(Optional InDetail As Boolean = False) As Boolean

        IsRightDatabaseForTour = True
        FirstDatabaseIssue = ""
        On Error GoTo L3

        Dim i, J As Short
        Dim TPlInteger As Short = 0
        Dim AnIssue As Boolean = False
        Dim TSkill As Short = 0

        For i = 1 To 128
            If Tour.Tsex(i) > 0 Then TPlInteger += 1
        Next
        ' Random-access file number 4 uses records the size of PlayM, so record numbers match the
        ' IDs stored in TPlayNameMainID.
        FileClose(4) : FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

        Do
            Dim myindex As Integer = 1

            For i = 1 To TPlInteger
                If Tour.TPlayNameMainID(i) > HowManyRecordInDatabase Then IsRightDatabaseForTour = False : GoTo L0
                FileGet(4, PlayM, Tour.TPlayNameMainID(i))
                If PlayM.Used Or Trim(Tour.TPlayName(i)) <> Trim(PlayM.NickName) Then IsRightDatabaseForTour = False : GoTo L0
                If Trim(Tour.TPlayFullName(i)) <> RTFName(1) Then Tour.TPlayFullName(i) = RTFName(1)
                ' Skills are refreshed only while the event is still in setup and TcalcRando is
                ' below 5. AnIssue limits the notice to one message per call, but every changed
                ' skill is still updated.
                If PUnewSkillwhenSetup And Tour.Tstatus = 0 And Tour.TcalcRando < 5 Then
                    TSkill = RTTourTSkill(i) : If Tour.Tskill(i) <> TSkill Then
                        If AnIssue = False Then
                            If (Tour.TRanMan = 3 And Tour.Tlisting = 2 And Tour.Trandomized > 0) Then
                                RC = MsgBox("The skill of some registered players has changed from the database, and were updated for this event still in setup." + vbCrLf + vbCrLf + "Since the roster was randomized and is set to ""LineUp"" and sort ""by Skill Level"", randomizing will be reset.", , GameName)
                                ' When the roster was randomized under this lineup and skill sort,
                                ' randomizing is reset because the sort order depends on the
                                ' skills just changed.
                                Tour.TRaceArr(3, 19) = 0 : Tour.Trandomized = 0
                            Else
                                RC = MsgBox("The skill of some registered players has changed from the database, and were updated for this event still in setup.", , GameName)
                            End If
                            AnIssue = True
                        End If
                        Tour.Tskill(i) = TSkill
                    End If
                End If
            Next
            GoTo L2
' The full search starts with a True result again, so the outcome depends only on whether each
' nickname is found.
L0:
            IsRightDatabaseForTour = True
            For i = 1 To TPlInteger
                myindex = 1
                FileGet(4, PlayM, myindex)

                ' Linear search for the first record whose Used flag is False and whose nickname
                ' matches; the player's stored ID is rewritten to that record number.
                For J = 1 To HowManyRecordInDatabase
                    FileGet(4, PlayM, J)

                    If Not PlayM.Used Then
                        If Trim(Tour.TPlayName(i)) = Trim(PlayM.NickName) Then
                            Tour.TPlayNameMainID(i) = J
                            If Trim(Tour.TPlayFullName(i)) <> RTFName(1) Then Tour.TPlayFullName(i) = RTFName(1)
                            If PUnewSkillwhenSetup And Tour.Tstatus = 0 And Tour.TcalcRando < 5 Then
                                TSkill = RTTourTSkill(i) : If Tour.Tskill(i) <> TSkill Then
                                    If AnIssue = False Then
                                        If (Tour.TRanMan = 3 And Tour.Tlisting = 2 And Tour.Trandomized > 0) Then
                                            RC = MsgBox("The skill of some registered players has changed from the database, and were updated for this event still in setup." + vbCrLf + vbCrLf + "Since the roster was randomized and is set to ""LineUp"" and sort ""by Skill Level"", randomizing will be reset.", , GameName)
                                            Tour.TRaceArr(3, 19) = 0 : Tour.Trandomized = 0
                                        Else
                                            RC = MsgBox("The skill of some registered players has changed from the database, and were updated for this event still in setup.", , GameName)
                                        End If
                                        AnIssue = True
                                    End If
                                    Tour.Tskill(i) = TSkill
                                End If
                            End If
                            GoTo L1
                        End If
                    End If

                Next

                If InDetail Then RC = MsgBox(Trim(Tour.TPlayFullName(i)) & " (alias: " & Trim(Tour.TPlayName(i)) & ") sex: " & CStr(Tour.Tsex(i)), , GameName)
                ' Only the first unmatched player is stored in FirstDatabaseIssue, while InDetail
                ' still reports each unmatched player.
                If FirstDatabaseIssue = "" Then FirstDatabaseIssue = Trim(Tour.TPlayFullName(i)) & " (alias: " & Trim(Tour.TPlayName(i)) & ")" : IsRightDatabaseForTour = False
L1:
            Next

L2:     Exit Do
        Loop
        FileClose(4)
        Exit Function
' HowManyRecordInDatabase decides whether the message reports an empty database or a read error;
' either way the result is False and the file is closed.
L3:     If HowManyRecordInDatabase < 1 Then RC = MsgBox("Current database " & GamePath & DataPath & """player.ipp"" is empty.", , GameName) Else RC = MsgBox("Error reading database " & GamePath & DataPath & "player.ipp", , GameName)
        FirstDatabaseIssue = "Error reading database"
        IsRightDatabaseForTour = False
        FileClose(4)
    End Function

    ''' <summary>
    ''' Reads from the PlayM record already loaded and from Tour.GameComment(TheLine). When Tsingle
    ''' is 5 and TScoringSystem is 1, case 3 is forced. An unknown method resets Tour.TcalcRando to
    ''' 1, which changes tour state as a side effect. On error the failure is reported and execution
    ''' resumes, so TSkill can stay at 0.
    ''' </summary>
    Public Function RTTourTSkill(TheLine As Short) As Short
        On Error GoTo A
        Dim TSkill As Short
        Dim B As Short = TheLine
        Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
            Case 1 : TSkill = PlayM.Handicap
            ' Methods 2 and 4 read five-character numeric fields at positions 6 and 1 of
            ' Last25match; methods 5 and 6 read fixed columns of the game comment.
            Case 2 : TSkill = Val(Trim(Mid(PlayM.Last25match, 6, 5)))
            Case 3 : TSkill = Math.Round(PlayM.LastHandiFactor, 0)
            Case 4 : TSkill = Val(Trim(Mid(PlayM.Last25match, 1, 5)))
            Case 5 : TSkill = Val(Mid(Tour.GameComment(B), 126, 3))
            Case 6 : TSkill = Val(Mid(Tour.GameComment(B), 131, 4))
            Case Else : Tour.TcalcRando = 1 : TSkill = PlayM.Handicap
        End Select
        Return TSkill
A:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Function

End Module
