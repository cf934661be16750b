' Builds per-customer auto-text usage statements from a folder tree that holds one subfolder per
' customer, each with a comma-separated log of date, event, text count and per-text price. On
' load, incoming "att" files are first moved out of the dump folder into their customer folders,
' and then each customer subfolder is loaded in turn: its pending "att" files are appended to its
' log, the log is summarised, and the balance is added to lstOwed. Loading one user sets the
' shared UserName, UserFolder and UserDirOnly fields, which the payment, invoice and folder
' buttons need. Payments and invoice requests are written back into the same log, and each invoice
' also produces a separate text file that is opened for copying.
Imports System.IO

Public Class frmSMSauto
    Dim LoadingSMS As Boolean = True 'prevent listbox selection initiation during load.
    Dim UserName As String = ""
    Dim UserFolder As String = ""
    Dim UserDirOnly As String = ""
    ''' <summary>
    ''' Root of the customer folders; the trailing backslash matters because paths are built by
    ''' plain concatenation.
    ''' </summary>
    Dim MainSMS As String = "C:\Users\smsadmin\OneDrive\Evledor\SMS\"
    ''' <summary>
    ''' Statement rows, newest first, in the fixed-column layout built by AutoReport; PaymentRequest
    ''' reads them by position.
    ''' </summary>
    Dim mySMSitems As New List(Of String)
    Dim mySMSmonth As New List(Of String)

    Private Sub frmSMSauto_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Centres the form horizontally over Pool and places it a third of the way down Lheight.
        Me.Left = Pool.Left + ((Pool.Width - Me.Width) / 2)
        Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon

        Text = MeText() & " / Auto-Text report"
        If Not Directory.Exists(MainSMS) Then MainSMS = Mid(MainSMS, 3) '   Mono knows no drive letter: the same folder from the root

        ' Every subfolder is listed, including dump, and the list is bound directly to the
        ' DirectoryInfo objects so that Text gives the folder name.
        lstFolder.DataSource = New DirectoryInfo(MainSMS).GetDirectories
        lstFolder.DisplayMember = "Name"
        lstFolder.SelectedIndex = -1


        UserFolder = ""
        ' Loads every customer once to fill lstOwed; LoadingSMS stays True until this finishes.
        GetFilesRecursive(MainSMS)
        LoadingSMS = False
    End Sub

    Private Sub frmSMSauto_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    Private Sub butLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLog.Click
        If Trim(UserDirOnly) = "" Then
            RC = MsgBox("Load a user first.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Val stops at a comma, so the comma is turned into a dot first: "7,50" becomes 7.5 and is
        ' accepted, while "4,99" becomes 4.99 and is rejected.
        If Trim(txtPayment.Text) = "" Or Val(Replace(txtPayment.Text, ",", ".")) < 5 Then
            RC = MsgBox("Please enter an amout of $5 or more", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' The log is re-read after the payment line is added, so the paid total and the balance
        ' include the new amount.
        SMSpayment(False, Val(Replace(txtPayment.Text, ",", ".")))

        AutoReport(UserFolder)
        txtPayment.Text = ""
    End Sub


    Private Sub txtPayment_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtPayment.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        ' Swaps the typed separator to the one selected by Comma; for example, with Comma False a
        ' typed ',' (44) is entered as '.' (46).
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If

        ' Allows digits (48-57), '.', ',', backspace (8) and '-'; any other key is replaced by
        ' Chr(0) and marked Handled, so nothing is entered.
        If Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8 Or KeyAscii = 45) Then
            RC = MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub lstFolder_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFolder.SelectedIndexChanged
        If LoadingSMS = True Then Exit Sub
    End Sub

    Private Sub ClearInter()
        lstSMS.Items.Clear()
        lstMonth.Items.Clear()
        labBalanceOwe.Text = ""
        labTotalUse.Text = ""
        labTtlPayment.Text = ""
        labTtlSent.Text = ""
        Label3.Text = "AUTO-TEXT USAGE STATEMENT"


    End Sub

    Private Sub butLoadUser_Click(sender As Object, e As EventArgs) Handles butLoadUser.Click
        If lstFolder.SelectedIndex = -1 Then
            RC = MsgBox("Select a user.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' The log file lives inside the customer's folder and is named after the folder, so a
        ' selected folder "X" gives "X\X_SMS.txt".
        UserFolder = MainSMS + lstFolder.Text + "\" + lstFolder.Text + "_SMS.txt"
        UserDirOnly = MainSMS + lstFolder.Text + "\"
        UserName = lstFolder.Text
        Label3.Text = "AUTO-TEXT USAGE STATEMENT / " + UserName
        ClearInter()
        ' New "att" files are appended to the log before AutoReport reads it, so the statement
        ' includes them.
        AddNewFiles()
        AutoReport(UserFolder)

    End Sub



    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack. Every subfolder is pushed, so files are
    ''' collected at all depths, but only direct subfolders of the root other than dump are loaded
    ''' as customers.
    ''' </summary>
    Private Function GetFilesRecursive(initial As String) As List(Of String)
        'This function, with "Stack(Of String)" gets all files in all subfolders.
        '                    "Directory.GetFiles" gets only 1 folder.
        Distribute_Dump()

        Dim result As New List(Of String)
        Dim stack As New Stack(Of String)


        stack.Push(initial)


        Do While (stack.Count > 0)
            Dim dir As String = stack.Pop
            Try
                result.AddRange(Directory.GetFiles(dir, "*.*"))

                For Each folder In Directory.GetDirectories(dir)
                    stack.Push(folder)
                    ' Only the direct subfolders of the SMS folder, apart from dump, are customers.
                    If dir <> initial OrElse String.Equals(Path.GetFileName(folder), "dump", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Try
                        UserDirOnly = folder + "\"
                        ' Takes the text after the first "SMS\" in the path, so a folder ending in
                        ' "SMS\Bob" gives the user name "Bob".
                        UserName = Mid(folder, InStr(folder, "SMS\") + 4)
                        UserFolder = UserDirOnly + UserName + "_SMS.txt"
                        ClearInter()
                        AddNewFiles()
                        AutoReport(UserFolder)
                        ' Keeps the column at 15 characters: a 16-letter name is cut to its first
                        ' 12 letters plus "...", and shorter names are padded with spaces.
                        If Len(UserName) > 12 Then
                            lstOwed.Items.Add((Mid(UserName, 1, 12) + "...").PadRight(15, " ") + Format(Val(labBalanceOwe.Text), "$00.00"))
                        Else
                            lstOwed.Items.Add(UserName.PadRight(15, " ") + Format(Val(labBalanceOwe.Text), "$00.00"))
                        End If
                        ' The flag is only ever set here and stays visible once any one customer
                        ' owes 20 or more.
                        If Val(labBalanceOwe.Text) >= 20 Then labInvoiceNeeded.Visible = True
                    Catch exUser As Exception
                        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    End Try
                Next
            Catch ex As Exception
                'Ignore for now
            End Try
        Loop
        ClearInter() 'making sure all is clear before next step.
        ' Clearing this field forces the user to load a customer explicitly before the payment,
        ' invoice or folder actions work.
        UserDirOnly = ""
        Return result
    End Function

    Private Sub Distribute_Dump()
        On Error GoTo ErrHan
        Dim oldFile As String
        Dim newFile As String
        Dim FolderName As String
        Dim CopyFailed As Boolean

        Dim dir As New DirectoryInfo(MainSMS + "dump\")

        For Each FileName As FileInfo In dir.GetFiles
            If Mid(FileName.Name, 1, 3) = "att" Then
                ' Skips the first 4 characters of the name and drops the last 15, so a
                ' 22-character name "att_Bob" plus a 15-character suffix yields the folder "Bob".
                FolderName = Mid(FileName.Name, 5, Len(FileName.Name) - 19)
                oldFile = MainSMS + "dump\" + FileName.Name
                newFile = MainSMS + FolderName + "\" + FileName.Name
                ' Reset for each file; the error handler sets it when FileCopy fails, and Resume
                ' Next then reaches the Kill check, which leaves the file in dump for a later run.
                CopyFailed = False
                FileCopy(oldFile, newFile)
                If Not CopyFailed Then Kill(MainSMS + "dump\" + FileName.Name)
            End If
        Next

        Exit Sub
ErrHan:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        CopyFailed = True
        Resume Next
    End Sub


    Private Sub AddNewFiles()
        On Error GoTo ErrHan
        Dim CurrentFiles As New List(Of String)
        Dim InfoDir As New DirectoryInfo(UserDirOnly)
        Dim MyFiles As FileInfo() = InfoDir.GetFiles

        For Each FileName As FileInfo In MyFiles
            ' Only the first line of each "att" file is used as the log entry.
            If Mid(FileName.Name, 1, 3) = "att" Then
                Dim newReader As New StreamReader(UserDirOnly + FileName.Name)
                CurrentFiles.Add(newReader.ReadLine)
                ' The reader is closed before the rename, because the file cannot be renamed while
                ' it is still open.
                newReader.Close()
                ' The "X" prefix means the name no longer starts with "att", so the file is never
                ' appended twice.
                My.Computer.FileSystem.RenameFile(UserDirOnly + FileName.Name, "X" + FileName.Name)
            End If
        Next

        ' Sorting is by plain string order, so lines that begin with date numbers of equal width
        ' are appended in date order.
        CurrentFiles.Sort()

        For i = 0 To CurrentFiles.Count - 1
            SMSAppend(CurrentFiles(i))
        Next

        Exit Sub
ErrHan:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub



    Private Sub SMSAppend(LineToAdd As String)
        'add line to the user's SMS log file.
        On Error GoTo ErrHan

        Dim LogFile As String = UserName + "_SMS.txt"

        If Not File.Exists(UserFolder) Then

            Using sw As StreamWriter = File.CreateText(UserFolder)
                sw.WriteLine("Date, Event, SMS, PER")
            End Using
        End If

        Using sw As StreamWriter = File.AppendText(UserFolder)
            sw.WriteLine(LineToAdd)
        End Using

        Exit Sub
ErrHan:
        RC = MsgBox("Seldato is unable To access the Auto-SMS log file For update at " & UserFolder + ".  Please contact support@" & PubWebName & ".", MsgBoxStyle.OkOnly, GameName)
        ' Unlike the other handlers, this one abandons the append rather than continuing with the
        ' next statement.
        Resume ExitSub
ExitSub:
    End Sub


    ''' <summary>
    ''' Loads a user's Auto-SMS log (Date, Event, SMS, PER, with payments and payment requests in
    ''' the same file) into the statement: the lines newest first in lstSMS and mySMSitems (date in
    ''' columns 1-10, the event in 11-40, the texts or amount in 41-45, then PER, as the invoice
    ''' header lays them out), the texts sent per month over the last 12 months
    ''' in lstMonth, and the totals sent, cost, paid and still owed.
    ''' </summary>
    Private Sub AutoReport(ByVal TheFile As String)
        On Error GoTo ErrHan
        Dim t() As String, Row As String, MonthKey As String, MD As String
        Dim Sent As Integer = 0
        Dim Cost As Double = 0, Paid As Double = 0
        Dim MonthSent As New Dictionary(Of String, Integer)

        lstSMS.Items.Clear() : lstMonth.Items.Clear() : mySMSitems.Clear() : mySMSmonth.Clear()
        If File.Exists(TheFile) Then
            Dim Lines() As String = File.ReadAllLines(TheFile)
            ' Line 0 is the header.
            For i As Integer = Lines.Length - 1 To 1 Step -1
                t = Split(Lines(i), ",")
                If t.Length < 3 Then Continue For
                ' Both payments received and payment requests are shown, but only received
                ' payments reduce the balance; a request's amount is never added to any total.
                If InStr(t(1), "PAYMENT") Then
                    If InStr(t(1), "PAYMENT RCVD") Then Paid += Val(t(2))
                    Row = MakeDate(Val(t(0)), True).PadRight(10, " ") & Make25Max(t(1), 30) & Trim(t(2))
                Else
                    Sent += Val(t(2))
                    ' Cost is the count times the per-text price: a line "...,Reminder,3,0.05"
                    ' adds 3 to Sent and 0.15 to Cost.
                    Cost += Val(t(2)) * Val(t(3))
                    MD = MakeDate(Val(t(0)), False, False, True)
                    ' The key is built from the first two characters of MD, passed to MonthID,
                    ' plus "20" and characters 7-8 of MD.
                    MonthKey = MonthID(Val(Mid(MD, 1, 2))) & " 20" & Mid(MD, 7, 2)
                    If MonthSent.ContainsKey(MonthKey) Then
                        MonthSent(MonthKey) += Val(t(2))
                    ElseIf MonthSent.Count < 12 Then
                        MonthSent.Add(MonthKey, Val(t(2)))
                    End If
                    Row = MakeDate(Val(t(0)), True).PadRight(10, " ") & Make25Max(t(1), 30) & Trim(t(2)).PadRight(5, " ") & Trim(t(3))
                End If
                mySMSitems.Add(Row)
                lstSMS.Items.Add(Row)
            Next
        End If
        For Each M As KeyValuePair(Of String, Integer) In MonthSent
            mySMSmonth.Add(M.Key.PadRight(10, " ") & M.Value.ToString.PadLeft(5, " "))
            lstMonth.Items.Add(M.Key.PadRight(10, " ") & M.Value.ToString.PadLeft(5, " "))
        Next
        labTtlSent.Text = CStr(Sent)
        labTotalUse.Text = Format(Cost, "0.00")
        labTtlPayment.Text = Format(Paid, "0.00")
        ' A negative balance here means the customer has paid more than the usage cost.
        labBalanceOwe.Text = Format(Cost - Paid, "0.00")
        Exit Sub
ErrHan:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    Private Sub SMSpayment(IsRequest As Boolean, MyPay As Double)
        ' The trailing comma leaves an empty PER field, so the line still splits into four fields.
        Dim LineToAdd As String = CStr(TodayNum) + ",PAYMENT RCVD," + Format(MyPay, "0.00") + ","

        Dim LogFile As String = UserName + "_SMS.txt"
        Dim LoadFile As String = UserFolder

        If Not File.Exists(LoadFile) Then
            Using sw As StreamWriter = File.CreateText(LoadFile)
                sw.WriteLine("Date" + "," + "Event" + "," + "SMS" + "," + "PER")
            End Using
        End If

        Using sw As StreamWriter = File.AppendText(LoadFile)
            sw.WriteLine(LineToAdd)
            sw.Close()
        End Using
    End Sub

    Private Sub lstSMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSMS.SelectedIndexChanged
    End Sub

    Private Sub butInvoice_Click(sender As Object, e As EventArgs) Handles butInvoice.Click
        PaymentRequest(False)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PaymentRequest(True)
    End Sub

    Private Sub PaymentRequest(Optional FullStatement As Boolean = False)
        Dim i As Short
        Dim MyStarting As Short = 0
        Dim owe, Mylines, FinalFile As String

        If Trim(UserDirOnly) = "" Then
            RC = MsgBox("Load a user first.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        If FullStatement = False Then
            ' Find Last new request.   LAST one...look for lowest number or first found.

            MyStarting = -1
            ' mySMSitems is newest first, so the first match is the most recent request.
            For i = 0 To mySMSitems.Count - 1
                If InStr(mySMSitems(i), "PAYMENT REQUEST") Then
                    MyStarting = i
                    Exit For
                End If
            Next

            ' Index 0 means that the newest row is itself a request, so nothing has happened since
            ' then.
            If MyStarting = 0 Then
                RC = MsgBox("No new activity since last invoice.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If

            If MyStarting = -1 Then
                MyStarting = mySMSitems.Count
                RC = MsgBox("Issuing very 1st invoice for this account.", MsgBoxStyle.OkOnly, GameName)
            End If
        Else
            MyStarting = mySMSitems.Count - 1
        End If


        ' The balance is captured before the request line is appended, and this amount is stored
        ' in the request row's SMS column.
        owe = labBalanceOwe.Text
        Mylines = "" & TodayNum & ",PAYMENT REQUEST " & Trim(Str(TodayNum)) & Format(Now, "HHmm") & ":," & owe & ","
        ' The invoice number is the day number followed by HHmm, so a second request in the same
        ' minute is refused.
        If File.Exists(UserDirOnly + UserName + "_" + Trim(Str(TodayNum)) + Format(Now, "HHmm") + "_Request_SMS.txt") Then
            RC = MsgBox("This request already exist.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Dim LogFile As String = UserName + "_SMS.txt"

        FinalFile = UserFolder
        If Not File.Exists(FinalFile) Then

            Using sw As StreamWriter = File.CreateText(FinalFile)
                sw.WriteLine("Date" + "," + "Event" + "," + "SMS" + "," + "PER")
            End Using
        End If

        Using sw As StreamWriter = File.AppendText(FinalFile)
            sw.WriteLine(Mylines)
            sw.Close()
        End Using

        ' Reloading inserts the new request at index 0 and shifts every older row down by one, so
        ' looping 0 to MyStarting covers exactly the rows newer than the previous request. For
        ' example, an old request at index 3 moves to 4, and the loop writes old rows 0-2.
        AutoReport(UserFolder)

        FinalFile = UserDirOnly + UserName + "_" + Trim(Str(TodayNum)) + Format(Now, "HHmm") + "_Request_SMS.txt"


        If Not File.Exists(FinalFile) Then
            Using sw As StreamWriter = File.CreateText(FinalFile)
                If chkShort.Checked = False Then
                    sw.WriteLine("COPY AND PASTE BELOW INTO PAYPAL SELLER NOTE / REMOVE SHIPPING CHECKMARK / ENTER EMAIL, $, AND INVOICE #." + vbCrLf + vbCrLf)
                    sw.WriteLine("Invoice #: " + Trim(Str(TodayNum)) + Format(Now, "HHmm"))
                    sw.WriteLine("Your statement of activity since your last invoice:")
                    sw.WriteLine("")
                    sw.WriteLine("Date".PadRight(10, " ") + "DESCRIPTION".PadRight(30, " ") + "SMS".PadRight(5, " ") + "PER")
                    sw.WriteLine("")
                Else
                    sw.WriteLine("Activity since your last invoice:")
                    sw.WriteLine("Date".PadRight(10, " ") + "SMS".PadRight(5, " ") + "PER")
                End If

                ' Header above...then lines with info and $ amounts.
                For i = 0 To MyStarting
                    ' Request rows are left out, and so are rows whose 4 characters from column 41
                    ' (the count or amount) are zero or blank.
                    If InStr(mySMSitems(i), "PAYMENT REQUEST") = 0 And Val(Mid(mySMSitems(i), 41, 4)) > 0 Then
                        If chkShort.Checked = False Then
                            sw.WriteLine(mySMSitems(i))
                        Else
                            ' The short form keeps only the 10-character date and the text from
                            ' column 41 on, which drops the description.
                            sw.WriteLine(Mid(mySMSitems(i), 1, 10) + Trim(Mid(mySMSitems(i), 41)))
                        End If
                    End If
                Next
                If chkShort.Checked = False Then sw.WriteLine("")

                sw.WriteLine("")
                If FullStatement Then
                    sw.WriteLine("Total Auto-Texts sent: " & labTtlSent.Text)
                    sw.WriteLine("Total Auto-Texts Cost: " & Format(Val(labTotalUse.Text), "$0.00"))
                End If
                sw.WriteLine("Balanced Owed: " & Format(Val(owe), "$0.00"))


                If chkShort.Checked = False Then sw.WriteLine("")
                sw.Close()
                Try
                    ' If starting Notepad fails, the file is opened through the shell instead.
                    Process.Start("notepad.exe", FinalFile)
                Catch ex As Exception
                    RunShellExecute("open", FinalFile, 0, 0, SW_SHOWNORMAL)
                End Try
            End Using
        Else
            RC = MsgBox("This request already exist.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub

    Private Sub labDirect_Click(sender As Object, e As EventArgs) Handles labDirect.Click
        If Trim(UserDirOnly) = "" Then
            RC = MsgBox("Load a user first.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Opens the loaded customer's folder through the shell.
        RunShellExecute("open", UserDirOnly, &H0L, &H0L, &H1L)
    End Sub
End Class
