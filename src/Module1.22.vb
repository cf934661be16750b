' Declares the record structures that hold the program's league, round-robin, tournament, player
' and match data, plus the startup routines that size their arrays. Array fields in a VB Structure
' cannot be given a size where they are declared, so each structure with arrays has an Initialize
' method that ReDims every array to fixed upper bounds. Until Initialize runs on a variable, its
' array fields are Nothing, and any indexing into them fails. Some bounds come from the module
' values MaxTable and MatchStartDimension, read when Initialize runs. Shuffle and Tdata hold
' single values only and need no setup.
Imports FluentFTP
Imports WeldeRa.Module1.FargoCSVout
Imports WeldeRa.Module1.RobinDetail
Imports QRCoder

Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Reflection
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Data.SqlDbType


Partial Module Module1

    Partial Structure LocSet

        ''' <summary>
        ''' Gives each LocSet array a fresh, zero-filled allocation. ReDim without Preserve throws
        ''' away any earlier contents, so calling this on a populated LocSet wipes its tables.
        ''' </summary>
        Public Sub Initialize()
            ReDim HcpTable1(10, 10)
            ReDim HcpTable2(10, 10)
            ReDim HcpTable3(10, 10)
            ReDim HcpTable4(10, 10)
            ReDim HcpTable5(10, 10)

            ' VB upper bounds are inclusive, so RaceArr(8, 21) gives 9 rows by 22 columns, indexes
            ' 0..8 and 0..21.
            ReDim RaceArr(8, 21)
            ReDim PayOut(17, 8)
            ReDim Definition(7)
            ReDim HCalcTableD(7, 8)
            ReDim HCalcTableS(5, 8)
            ReDim FixedScoreRace(10)
            ReDim CustScore1(10)
            ReDim CustScore2(10)
            ReDim CustScore3(10)
            ReDim CustHand1(10, 10)
            ReDim CustHand2(10, 10)
            ReDim CustHand3(10, 10)
            ReDim CustOpen(10, 10)

            ' HDP and HSP each get 15 slots, indexes 0 through 14.
            ReDim HDP(14)
            ReDim HSP(14)
        End Sub
    End Structure

    ''' <summary>
    ''' Every array here is two-dimensional or sized 65 by Initialize, except TRobinName. Because
    ''' this is a value type, assigning one RobinDetail to another copies the array references, not
    ''' the arrays, so both copies share the same data until one of them is re-initialized.
    ''' </summary>
    Structure RobinDetail
        Dim TRRSGLGamesPerRound() As Short
        Dim TRRMatchPerRnd() As Short
        Dim TBackGroundPath() As String
        Public TPointsSysSPAREpointsValue(,) As Short
        Public TPointsSysSPAREstringValue(,) As String
        Public SpareBool(,) As Boolean

        'table setup
        Public RoundTID() As String
        Public RoundTLastUpTime() As String
        Public NeedSessions() As Boolean
        Public SessionLocation(,) As String
        Public TRobinName() As String
        Public RoundRace() As Short
        Public TableLock() As Boolean
        Public TableOn(,) As Boolean
        Public IsClose As Boolean

        ''' <summary>
        ''' Scalar settings are not touched by Initialize; they start at 0 or False and keep their
        ''' values across a later Initialize call.
        ''' </summary>
        Public TScoringSystem As Short
        Public TPointsSys1017Points As Short
        Public TPointsSysMaxHCPgiven As Short
        Public TPointsSysMinPlayerAVG As Short
        Public TPointsSysRoundHCP As Boolean
        Public TPointsSysFFNEWAVG As Short
        Public TPointsNoTeamPoint As Boolean
        Public TPointsSysRateSPHP As Boolean
        Public TPointsSysNoAVGonFirst As Boolean
        Public TPointsSysCtrlPayment As Boolean
        Public TPointsSysEROpoints As Short
        Public TPointsSysFIRSTpoints As Short
        Public TPointsSys10ZIPpoints As Short
        Public TPointsSysNOSHOTpoints As Short
        Public TPointsSysSPINallowed As Short
        Public TPointsSysCurrentSPIN As Short

        Public TPassTable() As Short
        Public TPassTune1() As Short
        Public TPassMinRace1() As Short

        Public TRoundSkillinUse() As Short

        'Custom Score #1,2,3
        Public TCustScore(,) As String

        Public TCustHand(,) As String


        'Grid Data
        Public GridPos(,) As Short
        Public GridIDNick(,) As String
        Public GridRack(,) As Boolean

        Public TWinScore(,) As Short
        Public TLoseScore(,) As Short
        Public TBothScore1(,) As Short
        Public TBothScore2(,) As Short
        Public GameComment(,) As String
        Public MatchTime(,) As String

        ''' <summary>
        ''' Sizes the per-round arrays with a first dimension of 0..64, giving 65 rows. It must be
        ''' called on the variable itself, such as an array element or field. A copy returned from a
        ''' property or function would be initialized and then thrown away.
        ''' </summary>
        Public Sub Initialize()

            ReDim TRRSGLGamesPerRound(64)
            ReDim TRRMatchPerRnd(64)
            ReDim TBackGroundPath(64)
            ' TRobinName has only 11 entries, 0..10, unlike the 65-row arrays around it, so it
            ' cannot be indexed with the same row index.
            ReDim TRobinName(10)
            ReDim RoundTID(64)
            ReDim RoundTLastUpTime(64)
            ReDim SpareBool(64, 64)
            ReDim NeedSessions(64)
            ReDim SessionLocation(64, 64)
            ReDim TableLock(64)
            ' The spare points table has 65 columns, but the matching string table has 193
            ' (0..192). The two cannot be walked with one shared column bound.
            ReDim TPointsSysSPAREpointsValue(64, 64)
            ReDim TPointsSysSPAREstringValue(64, 192)
            ReDim TPassTable(64)
            ReDim TPassTune1(64)
            ReDim TPassMinRace1(64)
            ReDim TRoundSkillinUse(64)
            ReDim TCustScore(64, 10)
            ReDim TCustHand(64, 55)
            ' The second bound is whatever MaxTable holds at call time. If MaxTable grows later,
            ' existing TableOn arrays keep the old size until Initialize runs again.
            ReDim TableOn(64, MaxTable)
            ReDim RoundRace(64)
            ' Each grid and score array is 65 by 193, which is 12,545 elements. The nine arrays
            ' that follow all share that shape, so one row/column pair indexes the same game
            ' across them.
            ReDim GridPos(64, 192)
            ReDim GridIDNick(64, 192)
            ReDim GridRack(64, 192)
            ReDim TWinScore(64, 192)
            ReDim TLoseScore(64, 192)
            ReDim TBothScore1(64, 192)
            ReDim TBothScore2(64, 192)
            ReDim GameComment(64, 192)
            ReDim MatchTime(64, 192)

        End Sub
    End Structure

    ''' <summary>
    ''' Tournament record that mixes scalars with arrays. Most per-player arrays are sized 0..128 by
    ''' Initialize, and the table arrays are sized 0..MaxTable. Like RobinDetail, its array fields
    ''' are shared by reference when the structure is copied.
    ''' </summary>
    Structure TourDetail
        Dim TdBaseID As String

        '12/15/2014
        Dim TourName As String
        Dim Tname As String
        Dim TconfirmWinner As Boolean
        Dim TourFullPath As String
        Dim TtourType As Short
        Dim TPassTable As Short
        Dim TPassTune1 As Short
        Dim TPassMinRace1 As Short
        Dim TFixedScoreRace() As Short
        Dim Flow As Short
        Dim TDefaultRace As Short
        Dim TRaceArr(,) As Short
        Dim TCustScore() As String
        Dim TCustHand(,) As String
        Dim EventDate As Short
        Dim TDrawTime As String
        Dim Tsingle As Short
        Dim TGameType As Short
        Dim TGameSType As String
        Dim TentryFee As Double
        Public DblTable(,) As Double
        Dim TpayManual As Boolean
        Dim PayManData() As Double
        Dim PayData() As Double
        Dim Tskill() As Short
        Dim TskillDouble() As Double
        Dim TManDraw() As Short
        Dim TRegisterSeq() As Short
        Dim Tlisting As Short
        Dim TfreeBoolean() As Boolean
        Dim TbyEmail() As Boolean
        Dim IsSQLplayer() As Boolean
        Dim TPlayName() As String
        Dim TPlayFullName() As String
        Dim TPlayNameMainID() As Short
        Dim Tsex() As Short
        Dim TWorldStd() As Short
        Dim TPlayFeePaid() As Double
        Dim TCalcOwner() As String
        Dim TCalcAmount() As Double
        Dim TBreakBought() As Short
        Dim TBreakWon() As Short
        Dim Tseeded() As Boolean
        Dim Calcutta As Short
        Dim BreakPool As Short
        Dim TBreakFee As Double
        Dim TBreakPOT As Double
        Dim Tstatus As Short

        Public GridPos() As Short
        Public GridIDNick() As String
        Public GridRack() As Boolean

        Dim TableOn() As Boolean
        Dim TableNumber() As Short
        ''' <summary>
        ''' VBFixedString only sets the length that VB file functions such as FilePut and FileGet
        ''' use for these strings. It does not limit what the array elements can hold in memory.
        ''' </summary>
        <VBFixedString(12)> Dim TablePlayer1() As String
        <VBFixedString(12)> Dim TablePlayer2() As String
        Dim TableTime() As Int32
        Dim TableMatch() As Short
        Dim TPercPrize As Double
        Dim TimeAllowed As Short
        Public TDefinition() As Short
        Dim TMen As Boolean
        Dim Twomen As Boolean
        Dim Tpro As Boolean
        Dim Tamateur As Boolean
        Dim Tmaxentry As Short
        Dim Tlock As Boolean
        Dim Thandicap As Short
        Dim Trandomized As Short
        Dim Tclose As Boolean
        Dim Tadded As Double
        Dim TminEntry As Short
        Dim TFree As Short
        Dim Tid As String
        Dim Tweb As String
        Dim TlastUpload As Short
        Dim TLastUpTime As String
        <VBFixedString(40)> Dim Trules() As String
        Dim TRandoBreak As Short
        Dim TRandoList() As Short
        Dim TbreakDrawn As Short
        Dim TCalcTableD(,) As Double
        Dim TCalcTableS(,) As Double
        Dim TWinScore() As Short
        Dim TLoseScore() As Short
        Dim TBothScore(,) As Short
        Dim GameComment() As String
        Dim MachStartAt() As String
        Dim MatchLen() As Short
        Dim TimeLock As Short
        Dim MatchTime() As String

        Dim EnableScheduling As Boolean
        Dim TgamingStamp As String
        Dim Torganisation As String
        Dim Tallotment As Double
        Dim TCharHall As Short

        Dim TCharName As String
        Dim TCharAddress As String
        Dim TCharCityState As String

        <VBFixedString(30)> Dim TWagerAddress() As String
        <VBFixedString(30)> Dim TWagerCity() As String
        <VBFixedString(30)> Dim TWagerContact() As String
        Dim TcalcRando As Short
        <VBFixedString(35)> Dim TWagerNote() As String
        Dim TWagerPaid() As Boolean
        <VBFixedString(25)> Dim TWagerID() As String
        Dim TRecordScore As Boolean
        Dim TRecordGame As Boolean
        Dim TCalcPayout() As Double
        Dim TpublicNote As String
        Dim Tteam As Boolean
        Dim TteamOf As Short

        Dim TknockOut As Short

        Dim TknockImage() As Boolean

        Dim TkickOut As Boolean

        Dim Tversion As String

        Dim Tasterix() As Short
        Dim TgreenFee As Double
        Dim TProFee As Double

        Dim TProCutOut As Short

        Dim TtimeOption As String

        Dim TRanMan As Short

        Dim TbreakWinner As String
        Dim Tspin() As Boolean
        Dim TupResults As Boolean
        Dim TourSWID As String

        Dim TimeS() As String
        Dim TimeE() As String
        Dim Tcompiled() As Short

        ''' <summary>
        ''' Allocates every TourDetail array. Because ReDim without Preserve is used, calling it
        ''' again clears all player, table and score data already stored.
        ''' </summary>
        Public Sub Initialize()
            ReDim PayManData(14)
            ReDim PayData(14)

            ReDim DblTable(17, 8)
            ReDim Tskill(128)
            ReDim TskillDouble(128)
            ReDim TManDraw(128)
            ReDim TRegisterSeq(128)
            ReDim TfreeBoolean(128)
            ReDim Tcompiled(128)
            ReDim TbyEmail(128)
            ReDim IsSQLplayer(128)
            ReDim TPlayName(128)
            ReDim TPlayFullName(128)
            ReDim TPlayNameMainID(128)
            ReDim Tsex(128)
            ReDim TWorldStd(128)
            ' TPlayFeePaid has 257 slots (0..256), while the other per-player arrays have 129
            ' (0..128). An index valid for TPlayFeePaid is not necessarily valid for them.
            ReDim TPlayFeePaid(256)
            ReDim TCalcOwner(128)
            ReDim TCalcAmount(128)
            ReDim TBreakBought(128)
            ReDim TBreakWon(128)
            ReDim Tseeded(128)
            ReDim GridPos(511)
            ReDim GridIDNick(511)
            ' GridPos and GridIDNick reach index 511, but GridRack stops at 507. A loop over all
            ' 512 grid positions must bound GridRack separately or it will go out of range.
            ReDim GridRack(507)
            ReDim TableOn(MaxTable)
            ReDim TableNumber(MaxTable)
            ReDim TablePlayer1(MaxTable)
            ReDim TablePlayer2(MaxTable)
            ReDim TableTime(MaxTable)
            ReDim TableMatch(MaxTable)
            ReDim TDefinition(7)

            ' TRandoList gets 2,561 entries, indexes 0..2560.
            ReDim TRandoList(2560)
            ReDim TCalcTableD(7, 8)
            ReDim TCalcTableS(7, 8)
            ' These per-match arrays take their size from MatchStartDimension when Initialize
            ' runs. They all end at the same upper bound, so one match index is valid for each of
            ' them.
            ReDim TWinScore(MatchStartDimension)
            ReDim TLoseScore(MatchStartDimension)
            ReDim GameComment(MatchStartDimension)
            ReDim MachStartAt(MatchStartDimension)
            ReDim MatchLen(MatchStartDimension)

            ' TBothScore is fixed at 256 rows by 3 columns and does not follow
            ' MatchStartDimension. It can therefore be shorter or longer than the other per-match
            ' arrays.
            ReDim TBothScore(255, 2)

            ReDim MatchTime(MatchStartDimension)

            ReDim TWagerPaid(128)
            ReDim TWagerID(128)

            ReDim TCalcPayout(128)
            ReDim TknockImage(64)

            ReDim Tasterix(5)
            ReDim Trules(5)
            ReDim Tspin(128)
            ReDim TWagerAddress(128)
            ReDim TWagerCity(128)
            ReDim TWagerContact(128)
            ReDim TWagerNote(128)

            ReDim TRaceArr(8, 21)
            ReDim TFixedScoreRace(10)
            ReDim TCustScore(10)
            ReDim TCustHand(10, 10)

            ReDim TimeS(7)
            ReDim TimeE(7)
        End Sub
    End Structure

    ''' <summary>
    ''' Every field is a String, including skills and win values. Callers must convert numbers to
    ''' text before filling it and parse them back when reading.
    ''' </summary>
    Structure FargoCSVout
        Public Fairmatch As String

        Public Player1ID As String
        Public Player1Skill As String
        Public Player1Name As String
        Public Player1City As String
        Public Player1State As String
        Public Player1Cell As String
        Public Player1Email As String

        Public Player2ID As String
        Public Player2Skill As String
        Public Player2Name As String
        Public Player2City As String
        Public Player2State As String
        Public Player2Cell As String
        Public Player2Email As String

        Public Player1Win As String
        Public Player2Win As String
        Public TableType As String
    End Structure

    ''' <summary>
    ''' Plain record with no arrays, usable without an Initialize call. Expiry is an Integer, and
    ''' exist is a Short.
    ''' </summary>
    Structure GamPath
        Public exist As Short
        Public FennerenPath As String
        Public Password As String
        Public Login As String
        Public Expiry As Integer
    End Structure

    ''' <summary>
    ''' With VB file functions, Halias is read and written as 12 characters and Result10 as 500, so
    ''' the record has a fixed length.
    ''' </summary>
    Structure History
        <VBFixedString(12)> Public Halias As String
        <VBFixedString(500)> Public Result10 As String
        Public HisSQL As Boolean
    End Structure

    ''' <summary>
    ''' Player record built from fixed-length strings and value fields, so its size under VB file
    ''' I/O is constant. If it is stored with FilePut or FileGet, adding, removing or reordering
    ''' fields, or changing a VBFixedString length, shifts every later field. Records written with
    ''' the old layout would then be read wrongly.
    ''' </summary>
    Structure PlInfo
        <VBFixedString(8)> Public DataBaseID As String
        Public Used As Boolean
        Public Male As Boolean

        Public Female As Boolean

        Public NumRec As Short
        Public TTLteamMember As Short
        <VBFixedString(12)> Public NickName As String
        <VBFixedString(25)> Public FullName As String
        <VBFixedString(40)> Public Street As String
        <VBFixedString(25)> Public City As String
        <VBFixedString(20)> Public State As String
        <VBFixedString(20)> Public Country As String
        <VBFixedString(12)> Public Postal As String
        <VBFixedString(15)> Public Wnumber As String
        <VBFixedString(6)> Public Wextension As String
        <VBFixedString(15)> Public Hnumber As String
        <VBFixedString(75)> Public Email As String
        Public TourAdvise As Boolean
        Public Handicap As Double
        Public LastHandiFactor As Double
        <VBFixedString(100)> Public AddInfo As String
        Public spareLong As Integer
        Public SpareBool1 As Boolean
        Public SpareBool2 As Boolean
        Public SpareBool3 As Boolean
        Public SpareBool4 As Boolean
        Public TL1 As Short
        Public TL2 As Short
        Public TL3 As Short
        Public TL4 As Short
        Public TL5 As Short
        Public TL6 As Short
        Public TL7 As Short
        Public TL8 As Short
        Public TL9 As Short
        Public TL10 As Short
        Public Mixed As Boolean
        Public IsAteam As Boolean


        <VBFixedString(20)> Public WagerMemo As String
        <VBFixedString(20)> Public WagerIDinfo As String
        ''' <summary>
        ''' Last25match is the largest field, at 1,250 characters under VB file I/O.
        ''' </summary>
        <VBFixedString(1250)> Public Last25match As String
        Public AliasChange As Boolean
        Public HasPic As Boolean
    End Structure

    ''' <summary>
    ''' Holds only scalars and strings, so it needs no Initialize call. A new RaceCard starts with
    ''' zeros and Nothing strings.
    ''' </summary>
    Structure RaceCard
        Dim Race As Short
        Dim RaceRange As Short
        Dim MenuSelectX As Short

        Dim Elo1 As String
        Dim Elo2 As String
        Dim WinnerIsCarddata_1or2 As Short

        Dim WinScore As Short
        Dim LoseScore As Short

        Dim TableSize As String
        Dim Alias1 As String
        Dim Alias2 As String
        Dim Fname1 As String
        Dim Fname2 As String
        Dim MatchComment As String
        Dim MatchNumber As Short

        Dim PassSpot As Short
        Dim Spot1 As Short
        Dim Spot2 As Short
        Dim pass_HSTR As String
        Dim TxtHandicap As String
        Dim Skill1 As Short
        Dim Skill2 As Short
        Dim Slate As Short
        Dim Slatename As String
        Dim Sex1 As Short
        Dim Sex2 As Short
        Dim Line1 As Short
        Dim Line2 As Short
        Dim FileID1 As Int32
        Dim FileID2 As Int32
    End Structure

    ''' <summary>
    ''' Each field has the same name as a per-player array in TourDetail and that array's element
    ''' type, so one player's entry can be held as a single value. EloFR_Rating, EloRating,
    ''' FargoRating and TPlayFeePaid256 have no same-named TourDetail array here.
    ''' </summary>
    Structure Shuffle
        Dim TPlayName As String
        Dim IsSQLplayer As Boolean
        Dim TPlayFullName As String
        Dim TPlayNameMainID As Short
        Dim Tsex As Short
        Dim TWorldStd As Short
        Dim TPlayFeePaid As Double
        Dim TPlayFeePaid256 As Double
        Dim TCalcOwner As String
        Dim TCalcAmount As Double
        Dim TBreakBought As Short
        Dim TBreakWon As Short
        Dim Tseeded As Boolean
        Dim TWagerAddress As String
        Dim TWagerCity As String
        Dim EloFR_Rating As String
        Dim EloRating As String
        Dim FargoRating As String
        Dim TWagerContact As String
        Dim TWagerNote As String
        Dim TWagerPaid As Boolean
        Dim TWagerID As String
        Dim TfreeBoolean As Boolean
        Dim Tskill As Short
        Dim TskillDouble As Double
        Dim TManDraw As Short
        Dim TRegisterSeq As Short
        Dim Tbyemail As Boolean
        Dim tspin As Boolean
    End Structure

    ''' <summary>
    ''' Three Short counters with no arrays, usable as soon as declared.
    ''' </summary>
    Structure Tdata

        Dim Female As Short
        Dim Male As Short
        'added may 11 , 2003
        Dim Handicap As Short
    End Structure

End Module
