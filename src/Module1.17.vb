' Fills the shared MyHall record with default tables for payouts, handicap grids, score races,
' point scales and the skill matrix, and saves and loads that whole record as one binary record in
' LocHall.hal under GamePath & DataPath. GetHall and SaveHall move MyHall between memory and disk,
' while the loaders only write into MyHall and the module-level FennerenCalcD and FennerenCalcS
' arrays. SetCalcPayout decides whether to apply its defaults by reading MyHall, so its check only
' reflects the saved hall once GetHall has loaded it, and it calls SaveHall itself when it does
' copy them. ParseKey splits a registry path into a root-key handle and a subkey for the registry
' helpers.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module Module1
	''' <summary>
	''' Gang picks which of two payout tables to rewrite: 0 skips rows 1-9 and rewrites only rows
	''' 10-16, 1 rewrites only rows 1-9, and any other value, including the default 2, rewrites
	''' both. Gang is never assigned, so the caller's variable is unchanged even though it is passed
	''' ByRef.
	''' </summary>
	Sub ResetPayout(Optional ByRef Gang As Short = 2) 'reset payout to actual,
		If Gang <> 0 Then
			' Row 1 rises across the columns (4 to 128), while rows 2-9 form a staircase where row
			' k is zero in its early columns. In column 4, for example, rows 2-5 hold 60, 25, 10
			' and 5 and rows 6-9 hold 0.
			MyHall.PayOut(1, 1) = 0 : MyHall.PayOut(1, 2) = 4 : MyHall.PayOut(1, 3) = 12 : MyHall.PayOut(1, 4) = 16 : MyHall.PayOut(1, 5) = 32 : MyHall.PayOut(1, 6) = 64 : MyHall.PayOut(1, 7) = 96 : MyHall.PayOut(1, 8) = 128
			MyHall.PayOut(2, 1) = 0 : MyHall.PayOut(2, 2) = 100 : MyHall.PayOut(2, 3) = 70 : MyHall.PayOut(2, 4) = 60 : MyHall.PayOut(2, 5) = 57 : MyHall.PayOut(2, 6) = 55 : MyHall.PayOut(2, 7) = 50 : MyHall.PayOut(2, 8) = 47
			MyHall.PayOut(3, 1) = 0 : MyHall.PayOut(3, 2) = 0 : MyHall.PayOut(3, 3) = 30 : MyHall.PayOut(3, 4) = 25 : MyHall.PayOut(3, 5) = 23 : MyHall.PayOut(3, 6) = 21 : MyHall.PayOut(3, 7) = 18 : MyHall.PayOut(3, 8) = 16
			MyHall.PayOut(4, 1) = 0 : MyHall.PayOut(4, 2) = 0 : MyHall.PayOut(4, 3) = 0 : MyHall.PayOut(4, 4) = 10 : MyHall.PayOut(4, 5) = 9 : MyHall.PayOut(4, 6) = 8 : MyHall.PayOut(4, 7) = 8 : MyHall.PayOut(4, 8) = 7
			MyHall.PayOut(5, 1) = 0 : MyHall.PayOut(5, 2) = 0 : MyHall.PayOut(5, 3) = 0 : MyHall.PayOut(5, 4) = 5 : MyHall.PayOut(5, 5) = 5 : MyHall.PayOut(5, 6) = 5 : MyHall.PayOut(5, 7) = 5 : MyHall.PayOut(5, 8) = 5
			MyHall.PayOut(6, 1) = 0 : MyHall.PayOut(6, 2) = 0 : MyHall.PayOut(6, 3) = 0 : MyHall.PayOut(6, 4) = 0 : MyHall.PayOut(6, 5) = 3 : MyHall.PayOut(6, 6) = 3 : MyHall.PayOut(6, 7) = 3 : MyHall.PayOut(6, 8) = 3
			' Entries such as 2.5 and 1.5 keep their fraction only if PayOut has a non-integer
			' element type; with Option Strict Off an integer element would silently round them.
			MyHall.PayOut(7, 1) = 0 : MyHall.PayOut(7, 2) = 0 : MyHall.PayOut(7, 3) = 0 : MyHall.PayOut(7, 4) = 0 : MyHall.PayOut(7, 5) = 0 : MyHall.PayOut(7, 6) = 2.5 : MyHall.PayOut(7, 7) = 2.5 : MyHall.PayOut(7, 8) = 2.5
			MyHall.PayOut(8, 1) = 0 : MyHall.PayOut(8, 2) = 0 : MyHall.PayOut(8, 3) = 0 : MyHall.PayOut(8, 4) = 0 : MyHall.PayOut(8, 5) = 0 : MyHall.PayOut(8, 6) = 0 : MyHall.PayOut(8, 7) = 2 : MyHall.PayOut(8, 8) = 2
			MyHall.PayOut(9, 1) = 0 : MyHall.PayOut(9, 2) = 0 : MyHall.PayOut(9, 3) = 0 : MyHall.PayOut(9, 4) = 0 : MyHall.PayOut(9, 5) = 0 : MyHall.PayOut(9, 6) = 0 : MyHall.PayOut(9, 7) = 0 : MyHall.PayOut(9, 8) = 1.5
			' Gang = 1 returns here so rows 10-16 keep whatever values they already had.
			If Gang = 1 Then Exit Sub
		End If
		' Reached when Gang is 0 or any value other than 1. Row 10 is cleared to zero, and rows
		' 11-16 fill only columns 2-6, with columns 7 and 8 held at zero.
		MyHall.PayOut(10, 1) = 0 : MyHall.PayOut(10, 2) = 0 : MyHall.PayOut(10, 3) = 0 : MyHall.PayOut(10, 4) = 0 : MyHall.PayOut(10, 5) = 0 : MyHall.PayOut(10, 6) = 0 : MyHall.PayOut(10, 7) = 0 : MyHall.PayOut(10, 8) = 0
		MyHall.PayOut(11, 1) = 0 : MyHall.PayOut(11, 2) = 8 : MyHall.PayOut(11, 3) = 16 : MyHall.PayOut(11, 4) = 32 : MyHall.PayOut(11, 5) = 64 : MyHall.PayOut(11, 6) = 128 : MyHall.PayOut(11, 7) = 0 : MyHall.PayOut(11, 8) = 0
		MyHall.PayOut(12, 1) = 0 : MyHall.PayOut(12, 2) = 100 : MyHall.PayOut(12, 3) = 70 : MyHall.PayOut(12, 4) = 65 : MyHall.PayOut(12, 5) = 60 : MyHall.PayOut(12, 6) = 53 : MyHall.PayOut(12, 7) = 0 : MyHall.PayOut(12, 8) = 0
		MyHall.PayOut(13, 1) = 0 : MyHall.PayOut(13, 2) = 0 : MyHall.PayOut(13, 3) = 30 : MyHall.PayOut(13, 4) = 25 : MyHall.PayOut(13, 5) = 20 : MyHall.PayOut(13, 6) = 14 : MyHall.PayOut(13, 7) = 0 : MyHall.PayOut(13, 8) = 0
		MyHall.PayOut(14, 1) = 0 : MyHall.PayOut(14, 2) = 0 : MyHall.PayOut(14, 3) = 0 : MyHall.PayOut(14, 4) = 5 : MyHall.PayOut(14, 5) = 5 : MyHall.PayOut(14, 6) = 3.5 : MyHall.PayOut(14, 7) = 0 : MyHall.PayOut(14, 8) = 0
		MyHall.PayOut(15, 1) = 0 : MyHall.PayOut(15, 2) = 0 : MyHall.PayOut(15, 3) = 0 : MyHall.PayOut(15, 4) = 0 : MyHall.PayOut(15, 5) = 2.5 : MyHall.PayOut(15, 6) = 2.5 : MyHall.PayOut(15, 7) = 0 : MyHall.PayOut(15, 8) = 0
		MyHall.PayOut(16, 1) = 0 : MyHall.PayOut(16, 2) = 0 : MyHall.PayOut(16, 3) = 0 : MyHall.PayOut(16, 4) = 0 : MyHall.PayOut(16, 5) = 0 : MyHall.PayOut(16, 6) = 2 : MyHall.PayOut(16, 7) = 0 : MyHall.PayOut(16, 8) = 0
	End Sub
	''' <summary>
	''' Writes the entire MyHall structure as a single fixed-length record at the start of the file,
	''' replacing the previous contents of that record.
	''' </summary>
	Sub SaveHall()
		On Error GoTo ErrorHandler
		' File number 2 is shared with GetHall, so it is closed first so that the open below can
		' reuse it.
		FileClose(2)
		FileOpen(2, GamePath & DataPath & "LocHall.hal", OpenMode.Binary, , , Len(MyHall))
		Seek(2, 1)
		FilePut(2, MyHall)
		FileClose(2)
		Exit Sub
' Resume Next carries on with the statement after the failing one, so a failed open lets the
' remaining file calls run and report their own errors through ErrorNotice.
ErrorHandler: ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
		Resume Next
	End Sub
	Sub GetHall()
		On Error GoTo ErrorHandler
		' Binary mode creates LocHall.hal if it does not exist, so on a first run the file is
		' present but empty.
		FileClose(2) : FileOpen(2, GamePath & DataPath & "LocHall.hal", OpenMode.Binary, , , Len(MyHall))
		' An empty file leaves MyHall exactly as it was, so any defaults already placed in it
		' survive.
		If EOF(2) = True Then FileClose(2) : Exit Sub
		Seek(2, 1)
		FileGet(2, MyHall)
		FileClose(2)
		Exit Sub
' Error number 5 is resumed silently; every other error is reported through ErrorNotice before
' resuming.
ErrorHandler: If Err.Number = 5 Then Resume Next
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub
    ''' <summary>
    ''' Marks the handicap data as set and writes the built-in 10x10 handicap grid. It then seeds
    ''' the three custom grids, the three custom score lists and the open/even grid from those
    ''' defaults, and blanks HcpTable2 and HcpTable3.
    ''' </summary>
    Private Sub LoadDefaultHcpTable()
        MyHall.HcpOK = True
        ' Each cell is a text pair, not a number. Within each row, columns 1 and 2 match and
        ' columns 7-10 match, and rows 7-10 are identical.
        MyHall.HcpTable1(1, 1) = "2/2" : MyHall.HcpTable1(1, 2) = "2/2" : MyHall.HcpTable1(1, 3) = "2/3" : MyHall.HcpTable1(1, 4) = "2/4" : MyHall.HcpTable1(1, 5) = "2/5" : MyHall.HcpTable1(1, 6) = "2/6" : MyHall.HcpTable1(1, 7) = "2/7" : MyHall.HcpTable1(1, 8) = "2/7" : MyHall.HcpTable1(1, 9) = "2/7" : MyHall.HcpTable1(1, 10) = "2/7"
        MyHall.HcpTable1(2, 1) = "2/2" : MyHall.HcpTable1(2, 2) = "2/2" : MyHall.HcpTable1(2, 3) = "2/3" : MyHall.HcpTable1(2, 4) = "2/4" : MyHall.HcpTable1(2, 5) = "2/5" : MyHall.HcpTable1(2, 6) = "2/6" : MyHall.HcpTable1(2, 7) = "2/7" : MyHall.HcpTable1(2, 8) = "2/7" : MyHall.HcpTable1(2, 9) = "2/7" : MyHall.HcpTable1(2, 10) = "2/7"
        MyHall.HcpTable1(3, 1) = "3/2" : MyHall.HcpTable1(3, 2) = "3/2" : MyHall.HcpTable1(3, 3) = "2/2" : MyHall.HcpTable1(3, 4) = "2/3" : MyHall.HcpTable1(3, 5) = "2/4" : MyHall.HcpTable1(3, 6) = "2/5" : MyHall.HcpTable1(3, 7) = "2/6" : MyHall.HcpTable1(3, 8) = "2/6" : MyHall.HcpTable1(3, 9) = "2/6" : MyHall.HcpTable1(3, 10) = "2/6"
        MyHall.HcpTable1(4, 1) = "4/2" : MyHall.HcpTable1(4, 2) = "4/2" : MyHall.HcpTable1(4, 3) = "3/2" : MyHall.HcpTable1(4, 4) = "3/3" : MyHall.HcpTable1(4, 5) = "3/4" : MyHall.HcpTable1(4, 6) = "3/5" : MyHall.HcpTable1(4, 7) = "2/5" : MyHall.HcpTable1(4, 8) = "2/5" : MyHall.HcpTable1(4, 9) = "2/5" : MyHall.HcpTable1(4, 10) = "2/5"
        MyHall.HcpTable1(5, 1) = "5/2" : MyHall.HcpTable1(5, 2) = "5/2" : MyHall.HcpTable1(5, 3) = "4/2" : MyHall.HcpTable1(5, 4) = "4/3" : MyHall.HcpTable1(5, 5) = "4/4" : MyHall.HcpTable1(5, 6) = "4/5" : MyHall.HcpTable1(5, 7) = "3/5" : MyHall.HcpTable1(5, 8) = "3/5" : MyHall.HcpTable1(5, 9) = "3/5" : MyHall.HcpTable1(5, 10) = "3/5"
        MyHall.HcpTable1(6, 1) = "6/2" : MyHall.HcpTable1(6, 2) = "6/2" : MyHall.HcpTable1(6, 3) = "5/2" : MyHall.HcpTable1(6, 4) = "5/3" : MyHall.HcpTable1(6, 5) = "5/4" : MyHall.HcpTable1(6, 6) = "5/5" : MyHall.HcpTable1(6, 7) = "4/5" : MyHall.HcpTable1(6, 8) = "4/5" : MyHall.HcpTable1(6, 9) = "4/5" : MyHall.HcpTable1(6, 10) = "4/5"
        MyHall.HcpTable1(7, 1) = "7/2" : MyHall.HcpTable1(7, 2) = "7/2" : MyHall.HcpTable1(7, 3) = "6/2" : MyHall.HcpTable1(7, 4) = "5/2" : MyHall.HcpTable1(7, 5) = "5/3" : MyHall.HcpTable1(7, 6) = "5/4" : MyHall.HcpTable1(7, 7) = "5/5" : MyHall.HcpTable1(7, 8) = "5/5" : MyHall.HcpTable1(7, 9) = "5/5" : MyHall.HcpTable1(7, 10) = "5/5"
        MyHall.HcpTable1(8, 1) = "7/2" : MyHall.HcpTable1(8, 2) = "7/2" : MyHall.HcpTable1(8, 3) = "6/2" : MyHall.HcpTable1(8, 4) = "5/2" : MyHall.HcpTable1(8, 5) = "5/3" : MyHall.HcpTable1(8, 6) = "5/4" : MyHall.HcpTable1(8, 7) = "5/5" : MyHall.HcpTable1(8, 8) = "5/5" : MyHall.HcpTable1(8, 9) = "5/5" : MyHall.HcpTable1(8, 10) = "5/5"
        MyHall.HcpTable1(9, 1) = "7/2" : MyHall.HcpTable1(9, 2) = "7/2" : MyHall.HcpTable1(9, 3) = "6/2" : MyHall.HcpTable1(9, 4) = "5/2" : MyHall.HcpTable1(9, 5) = "5/3" : MyHall.HcpTable1(9, 6) = "5/4" : MyHall.HcpTable1(9, 7) = "5/5" : MyHall.HcpTable1(9, 8) = "5/5" : MyHall.HcpTable1(9, 9) = "5/5" : MyHall.HcpTable1(9, 10) = "5/5"
        MyHall.HcpTable1(10, 1) = "7/2" : MyHall.HcpTable1(10, 2) = "7/2" : MyHall.HcpTable1(10, 3) = "6/2" : MyHall.HcpTable1(10, 4) = "5/2" : MyHall.HcpTable1(10, 5) = "5/3" : MyHall.HcpTable1(10, 6) = "5/4" : MyHall.HcpTable1(10, 7) = "5/5" : MyHall.HcpTable1(10, 8) = "5/5" : MyHall.HcpTable1(10, 9) = "5/5" : MyHall.HcpTable1(10, 10) = "5/5"
        MyHall.ProOffset = 2
        Dim a, b As Short
        For a = 1 To 10
            For b = 1 To 10
                ' All three custom handicap grids start as exact copies of HcpTable1, so they can
                ' be edited later without changing the default grid.
                MyHall.CustHand1(a, b) = MyHall.HcpTable1(a, b)
                MyHall.CustHand2(a, b) = MyHall.HcpTable1(a, b)
                MyHall.CustHand3(a, b) = MyHall.HcpTable1(a, b)
            Next
        Next
        ' FixedScoreRace climbs from 14 to 85, and the loop below copies it into each of the three
        ' custom score lists.
        MyHall.FixedScoreRace(1) = 14 : MyHall.FixedScoreRace(2) = 19 : MyHall.FixedScoreRace(3) = 25 : MyHall.FixedScoreRace(4) = 31 : MyHall.FixedScoreRace(5) = 38 : MyHall.FixedScoreRace(6) = 46 : MyHall.FixedScoreRace(7) = 55 : MyHall.FixedScoreRace(8) = 65 : MyHall.FixedScoreRace(9) = 75 : MyHall.FixedScoreRace(10) = 85
        For b = 1 To 10
            MyHall.CustScore1(b) = MyHall.FixedScoreRace(b)
            MyHall.CustScore2(b) = MyHall.FixedScoreRace(b)
            MyHall.CustScore3(b) = MyHall.FixedScoreRace(b)
        Next
        ' CustOpen is blanked completely before the diagonal is set, so cell (1,1) stays empty
        ' while (2,2) through (10,10) read EVEN.
        For a = 1 To 10
            For b = 1 To 10
                MyHall.CustOpen(a, b) = ""
            Next
        Next
        'fill in even/even
        MyHall.CustOpen(2, 2) = "EVEN"
        MyHall.CustOpen(3, 3) = "EVEN"
        MyHall.CustOpen(4, 4) = "EVEN"
        MyHall.CustOpen(5, 5) = "EVEN"
        MyHall.CustOpen(6, 6) = "EVEN"
        MyHall.CustOpen(7, 7) = "EVEN"
        MyHall.CustOpen(8, 8) = "EVEN"
        MyHall.CustOpen(9, 9) = "EVEN"
        MyHall.CustOpen(10, 10) = "EVEN"
        For a = 1 To 10
            For b = 1 To 10
                MyHall.HcpTable2(a, b) = ""
                MyHall.HcpTable3(a, b) = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' HcpTable4 is used only on and above its diagonal (column &gt;= row), which gives 55 cells in
    ''' row-major order. Each step here, including the reading and writing of files, walks the cells
    ''' in that same order.
    ''' </summary>
    Sub LoadNAPAtable()
        For b As Integer = 1 To 10
            For c As Integer = b To 10
                ' Clearing first means that any cell not filled later stays an empty string
                ' instead of holding a value from an earlier load.
                MyHall.HcpTable4(b, c) = ""
            Next
        Next
        Dim dsk As String = "SkillMatrix.txt"
        If System.IO.File.Exists(GamePath & DataPath & dsk) = True Then
            Dim f As New System.IO.StreamReader(GamePath & DataPath & dsk)
            Dim t As String
            For b As Integer = 1 To 10
                For c As Integer = b To 10
                    t = f.ReadLine
                    ' ReadLine returns Nothing at end of file. The GoTo leaves both loops at once,
                    ' so a short file fills only the leading cells and the rest stay blank.
                    If t Is Nothing Then GoTo jump1
                    MyHall.HcpTable4(b, c) = t
                Next
            Next
jump1:      f.Close()
        Else

            ' The built-in matrix fills 32 cells: (1,1)-(1,10), (2,2)-(2,10), (3,3)-(3,10) and
            ' (4,4)-(4,8). Cells (4,9), (4,10) and rows 5-10 remain blank.
            MyHall.HcpTable4(1, 1) = "39 19 +0/2" : MyHall.HcpTable4(1, 2) = "39 -- +1/2" : MyHall.HcpTable4(1, 3) = "49 10 +0/3" : MyHall.HcpTable4(1, 4) = "49 26 +1/3" : MyHall.HcpTable4(1, 5) = "49 -- +2/4" : MyHall.HcpTable4(1, 6) = "69 06 +0/4" : MyHall.HcpTable4(1, 7) = "69 18 +1/4" : MyHall.HcpTable4(1, 8) = "69 29 +2/5" : MyHall.HcpTable4(1, 9) = "69 39 +2/4" : MyHall.HcpTable4(1, 10) = "69 48 +3/5" : MyHall.HcpTable4(2, 2) = "69 -- +4/6" : MyHall.HcpTable4(2, 3) = "89 05 +0/5" : MyHall.HcpTable4(2, 4) = "89 14 +1/5" : MyHall.HcpTable4(2, 5) = "89 21 +2/6" : MyHall.HcpTable4(2, 6) = "89 28 +2/5" : MyHall.HcpTable4(2, 7) = "89 36 +3/6" : MyHall.HcpTable4(2, 8) = "89 46 +4/7" : MyHall.HcpTable4(2, 9) = "89 56 +4/6" : MyHall.HcpTable4(2, 10) = "89 62 +5/7" : MyHall.HcpTable4(3, 3) = "89 -- +6/8" : MyHall.HcpTable4(3, 4) = "-- 04 +0/6" : MyHall.HcpTable4(3, 5) = "-- 11 +1/6"
            MyHall.HcpTable4(3, 6) = "-- 17 +2/7" : MyHall.HcpTable4(3, 7) = "-- 22 +2/6" : MyHall.HcpTable4(3, 8) = "-- 28 +3/7" : MyHall.HcpTable4(3, 9) = "-- 35 +4/8" : MyHall.HcpTable4(3, 10) = "-- 42 +4/7" : MyHall.HcpTable4(4, 4) = "-- 48 +5/8" : MyHall.HcpTable4(4, 5) = "-- 58 +6/9" : MyHall.HcpTable4(4, 6) = "-- 68 +6/8"
            MyHall.HcpTable4(4, 7) = "-- 74 +7/9" : MyHall.HcpTable4(4, 8) = "-- -- +8/10"
            ' The defaults are exported once, and an existing NAPASkillMatrix.txt is never
            ' overwritten. The read branch above looks only for SkillMatrix.txt, not this file.
            If System.IO.File.Exists(GamePath & DataPath & "NAPA" & dsk) = False Then
                Dim f As System.IO.StreamWriter = System.IO.File.CreateText(GamePath & DataPath & "NAPA" & dsk)
                For b As Integer = 1 To 10
                    For c As Integer = b To 10
                        ' All 55 cells are written, blanks included, so the file has the same line
                        ' order and count that the reader expects.
                        f.WriteLine(MyHall.HcpTable4(b, c))
                    Next
                Next
                f.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the module-level default tables, with 7 rows for FennerenCalcD and 5 for FennerenCalcS
    ''' and 8 columns each. It copies them into the hall's own tables only when the hall has none.
    ''' </summary>
    Sub SetCalcPayout()
        FennerenCalcD(1, 1) = 0 : FennerenCalcD(1, 2) = 4 : FennerenCalcD(1, 3) = 12 : FennerenCalcD(1, 4) = 16 : FennerenCalcD(1, 5) = 32 : FennerenCalcD(1, 6) = 64 : FennerenCalcD(1, 7) = 96 : FennerenCalcD(1, 8) = 128
        FennerenCalcD(2, 1) = 0 : FennerenCalcD(2, 2) = 100 : FennerenCalcD(2, 3) = 70 : FennerenCalcD(2, 4) = 65 : FennerenCalcD(2, 5) = 60 : FennerenCalcD(2, 6) = 55 : FennerenCalcD(2, 7) = 50 : FennerenCalcD(2, 8) = 50
        FennerenCalcD(3, 1) = 0 : FennerenCalcD(3, 2) = 0 : FennerenCalcD(3, 3) = 30 : FennerenCalcD(3, 4) = 25 : FennerenCalcD(3, 5) = 25 : FennerenCalcD(3, 6) = 20 : FennerenCalcD(3, 7) = 20 : FennerenCalcD(3, 8) = 20
        FennerenCalcD(4, 1) = 0 : FennerenCalcD(4, 2) = 0 : FennerenCalcD(4, 3) = 0 : FennerenCalcD(4, 4) = 10 : FennerenCalcD(4, 5) = 10 : FennerenCalcD(4, 6) = 8 : FennerenCalcD(4, 7) = 8 : FennerenCalcD(4, 8) = 7
        FennerenCalcD(5, 1) = 0 : FennerenCalcD(5, 2) = 0 : FennerenCalcD(5, 3) = 0 : FennerenCalcD(5, 4) = 0 : FennerenCalcD(5, 5) = 5 : FennerenCalcD(5, 6) = 5 : FennerenCalcD(5, 7) = 5 : FennerenCalcD(5, 8) = 4
        FennerenCalcD(6, 1) = 0 : FennerenCalcD(6, 2) = 0 : FennerenCalcD(6, 3) = 0 : FennerenCalcD(6, 4) = 0 : FennerenCalcD(6, 5) = 0 : FennerenCalcD(6, 6) = 4 : FennerenCalcD(6, 7) = 5 : FennerenCalcD(6, 8) = 6
        FennerenCalcD(7, 1) = 0 : FennerenCalcD(7, 2) = 0 : FennerenCalcD(7, 3) = 0 : FennerenCalcD(7, 4) = 0 : FennerenCalcD(7, 5) = 0 : FennerenCalcD(7, 6) = 2 : FennerenCalcD(7, 7) = 3.5 : FennerenCalcD(7, 8) = 3.5
        'single
        FennerenCalcS(1, 1) = 0 : FennerenCalcS(1, 2) = 4 : FennerenCalcS(1, 3) = 12 : FennerenCalcS(1, 4) = 16 : FennerenCalcS(1, 5) = 32 : FennerenCalcS(1, 6) = 64 : FennerenCalcS(1, 7) = 96 : FennerenCalcS(1, 8) = 128
        FennerenCalcS(2, 1) = 0 : FennerenCalcS(2, 2) = 100 : FennerenCalcS(2, 3) = 75 : FennerenCalcS(2, 4) = 70 : FennerenCalcS(2, 5) = 67 : FennerenCalcS(2, 6) = 65 : FennerenCalcS(2, 7) = 64 : FennerenCalcS(2, 8) = 60
        FennerenCalcS(3, 1) = 0 : FennerenCalcS(3, 2) = 0 : FennerenCalcS(3, 3) = 25 : FennerenCalcS(3, 4) = 20 : FennerenCalcS(3, 5) = 19 : FennerenCalcS(3, 6) = 17 : FennerenCalcS(3, 7) = 16 : FennerenCalcS(3, 8) = 15
        FennerenCalcS(4, 1) = 0 : FennerenCalcS(4, 2) = 0 : FennerenCalcS(4, 3) = 0 : FennerenCalcS(4, 4) = 5 : FennerenCalcS(4, 5) = 3 : FennerenCalcS(4, 6) = 3 : FennerenCalcS(4, 7) = 4 : FennerenCalcS(4, 8) = 4.5
        FennerenCalcS(5, 1) = 0 : FennerenCalcS(5, 2) = 0 : FennerenCalcS(5, 3) = 0 : FennerenCalcS(5, 4) = 0 : FennerenCalcS(5, 5) = 2 : FennerenCalcS(5, 6) = 3 : FennerenCalcS(5, 7) = 3 : FennerenCalcS(5, 8) = 4
        ' A hall with no Calcutta table of its own yet (the first run) takes these as its default, which new
        ' tournaments start from.
        If MyHall.HCalcTableS(1, 2) = 0 Then
            ' HCalcTableS(1,2) acts as the marker because its default is 4, which is nonzero. A
            ' hall whose own entry there has been set to 0 is overwritten with these defaults on
            ' the next call.
            For a As Short = 1 To 7
                For b As Short = 1 To 8
                    MyHall.HCalcTableD(a, b) = FennerenCalcD(a, b)
                    ' FennerenCalcS has only rows 1-5, so for a = 6 and 7 only the D table is
                    ' copied.
                    If a <= 5 Then MyHall.HCalcTableS(a, b) = FennerenCalcS(a, b)
                Next
            Next
            ' Saving right away stores the nonzero marker, so later loads of the hall skip this
            ' copy.
            SaveHall()
        End If
    End Sub
    ''' <summary>
    ''' Default point scales: HDP has 14 places, stepping 6, 5, 4, 3, 2 and then 1 for places 6-14.
    ''' HSP has 8 places, stepping 6, 5, 4, 2 and then 1 for places 5-8.
    ''' </summary>
    Private Sub LoadDefPoint()
        MyHall.HDP(1) = 6 : MyHall.HDP(2) = 5 : MyHall.HDP(3) = 4 : MyHall.HDP(4) = 3 : MyHall.HDP(5) = 2 : MyHall.HDP(6) = 1 : MyHall.HDP(7) = 1 : MyHall.HDP(8) = 1 : MyHall.HDP(9) = 1 : MyHall.HDP(10) = 1 : MyHall.HDP(11) = 1 : MyHall.HDP(12) = 1 : MyHall.HDP(13) = 1 : MyHall.HDP(14) = 1
        MyHall.HSP(1) = 6 : MyHall.HSP(2) = 5 : MyHall.HSP(3) = 4 : MyHall.HSP(4) = 2 : MyHall.HSP(5) = 1 : MyHall.HSP(6) = 1 : MyHall.HSP(7) = 1 : MyHall.HSP(8) = 1
    End Sub
    ''' <summary>
    ''' Splits a full registry path into a root handle and the subkey that remains, changing both
    ''' ByRef arguments. rtn is not declared here, so each call overwrites that shared variable.
    ''' </summary>
    Private Sub ParseKey(ByRef KeyName As String, ByRef Keyhandle As Integer)
        rtn = InStr(KeyName, "\")
        ' A path that does not start with HKEY_ or that ends in a backslash only shows a message,
        ' leaving both KeyName and Keyhandle unchanged.
        If Left(KeyName, 5) <> "HKEY_" Or Right(KeyName, 1) = "\" Then
            MsgBox("Incorrect Format:" & vbLf & vbLf & KeyName)
            Exit Sub
        End If
        ' With no backslash, the whole name is a root key and the subkey becomes empty.
        If rtn = 0 Then
            Keyhandle = GetMainKeyHandle(KeyName)
            KeyName = ""
        Else
            ' For "HKEY_LOCAL_MACHINE\Software\X", rtn is 19, so the root is the first 18
            ' characters and Right keeps the last 29 - 19 = 10 characters, "Software\X".
            Keyhandle = GetMainKeyHandle(Left(KeyName, rtn - 1))
            KeyName = Right(KeyName, Len(KeyName) - rtn)
        End If
    End Sub
End Module
