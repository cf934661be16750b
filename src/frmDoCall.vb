'Call information to board
Public Class frmDoCall
    ''' <summary>
    ''' Holds this board's own copy of the match fields, which are copied from CardData when the
    ''' form is shown and written back in PrintSheet.
    ''' </summary>
    Structure CardInfo

        Dim Race As Short
        Dim Alias1 As String
        Dim Alias2 As String
        Dim Fname1 As String
        Dim Fname2 As String
        Dim MatchComment As String
        Dim PassSpot As Short
        Dim Spot1 As Short
        Dim Spot2 As Short
        Dim TxtHandicap As String
        Dim Skill1 As Short
        Dim Skill2 As Short
        Dim Slate As Short
        Dim Sex1 As Short
        Dim Sex2 As Short
        Dim Line1 As Short
        Dim Line2 As Short
        Dim FileID1 As Integer
        Dim FileID2 As Integer
    End Structure

    ''' <summary>
    ''' Set True by every close path here. PrintSheet reads IsFree on entries 1 to 4 of FDC to
    ''' choose which of them to lower and raise.
    ''' </summary>
    Public IsFree As Boolean     'Dispatch board state
    Public CardDat As CardInfo

    Private Sub cmdCloseCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close door

        IsFree = True
        Me.Hide()


    End Sub

    Private Sub frmDoCall_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close door

        IsFree = True
        ' Cancelling the close keeps the form instance alive and only hides it, so it can be shown
        ' again and refilled by VisibleChanged.
        e.Cancel = True
        Me.Hide()


    End Sub

    Private Sub frmDoCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Pool.Icon
        ' Keeps the board above other windows. PrintSheet lowers and restores this for boards that
        ' are not free.
        Me.TopMost = True

    End Sub

    ''' <summary>
    ''' Opened from the Tool menu, the board calls the match in hand (CardData), the one its score card prints.
    ''' </summary>
    Private Sub frmDoCall_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires on Hide, so the copy runs only when the form becomes visible.
        If Not Visible Then Exit Sub
        ' Copies every field, so later changes to CardData do not alter what this board shows.
        With CardData
            CardDat.Race = .Race : CardDat.Alias1 = .Alias1 : CardDat.Alias2 = .Alias2 : CardDat.Fname1 = .Fname1 : CardDat.Fname2 = .Fname2
            CardDat.MatchComment = .MatchComment : CardDat.PassSpot = .PassSpot : CardDat.Spot1 = .Spot1 : CardDat.Spot2 = .Spot2
            CardDat.TxtHandicap = .TxtHandicap : CardDat.Skill1 = .Skill1 : CardDat.Skill2 = .Skill2 : CardDat.Slate = .Slate
            CardDat.Sex1 = .Sex1 : CardDat.Sex2 = .Sex2 : CardDat.Line1 = .Line1 : CardDat.Line2 = .Line2 : CardDat.FileID1 = .FileID1 : CardDat.FileID2 = .FileID2
        End With
        lblCA1.Text = CardDat.Alias1 : lblCA2.Text = CardDat.Alias2
        lblCP1.Text = CardDat.Fname1 : lblCP2.Text = CardDat.Fname2
        ' For example, Race 7 gives "Race to 7" and Race 0 gives a blank label. Spots below follow
        ' the same rule.
        lblRaceTo.Text = IIf(CardDat.Race > 0, "Race to " & CardDat.Race, "")
        lblSpot1.Text = IIf(CardDat.Spot1 > 0, "Spot: " & CardDat.Spot1, "") : lblSpot2.Text = IIf(CardDat.Spot2 > 0, "Spot: " & CardDat.Spot2, "")
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Close door

        IsFree = True
        Me.Hide()


    End Sub

    ''' <summary>
    ''' Overwrites the shared CardData with this board's snapshot before printing, so whatever match
    ''' CardData held is replaced.
    ''' </summary>
    Private Sub PrintSheet()
        ' Setup parameters for Print
        CardData.Alias1 = CardDat.Alias1
        CardData.Alias2 = CardDat.Alias2
        CardData.Fname1 = CardDat.Fname1
        CardData.Fname2 = CardDat.Fname2
        CardData.MatchComment = CardDat.MatchComment
        CardData.Race = CardDat.Race
        CardData.Skill1 = CardDat.Skill1
        CardData.Skill2 = CardDat.Skill2
        CardData.Slate = CardDat.Slate

        CardData.PassSpot = CardDat.PassSpot

        CardData.Spot1 = CardDat.Spot1
        CardData.Spot2 = CardDat.Spot2
        CardData.TxtHandicap = CardDat.TxtHandicap
        CardData.Sex1 = CardDat.Sex1
        CardData.Sex2 = CardDat.Sex2
        CardData.Line1 = CardDat.Line1
        CardData.Line2 = CardDat.Line2
        CardData.FileID1 = CardDat.FileID1
        CardData.FileID2 = CardDat.FileID2


        ' Lowers entries 1 to 4 of FDC that are not free, and the loop after the print restores
        ' them. Free entries are left unchanged both times.
        For n As Integer = 1 To 4
            If Not FDC(n).IsFree Then FDC(n).TopMost = False
        Next

        ' PreviewOnly is True only while PrintCard runs.
        PreviewOnly = True

        Pool.PrintCard()

        PreviewOnly = False

        For n As Integer = 1 To 4
            If Not FDC(n).IsFree Then FDC(n).TopMost = True
        Next

    End Sub


    Private Sub lblPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrint.Click
        ' Print Card from board
        If Not Setting.LearnFlag(LEARN.DOCALLSHEET) Then
            Setting.LearnFlag(LEARN.DOCALLSHEET) = True
            SaveSettings()
        End If

        PrintSheet()

    End Sub
End Class
