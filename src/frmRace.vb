' Declares the designer-marked part of a Windows form: a component container, eight WithEvents
' labels that handlers can bind to with Handles clauses, and private fields and Short constant
' codes for the rest of the class to use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFRHOT As Windows.Forms.Label
    Friend WithEvents lblFRMILD As Windows.Forms.Label
    Friend WithEvents lblFRMED As Windows.Forms.Label
    Friend WithEvents lblBlankFR As Windows.Forms.Label
    Friend WithEvents lblLegacy As Windows.Forms.Label
    Friend WithEvents labLegacy As Windows.Forms.Label
    Friend WithEvents labWarn1 As Windows.Forms.Label
    Friend WithEvents labWarn2 As Windows.Forms.Label

#Region "DECLARATIONS"
    Private ProbTop As Decimal, ProbBot As Decimal
    Private TopWin As Double, BotWin As Double, TopRace As Short, BotRace As Short
    Private TopDog As Short             'for standard 9 ball elo, this must be zero.
    Private WinnerIs As Short, ImaIndex As Short
    Private LoadingCard As Boolean
    Private SelText As String
    Private Const PW As Short = 615, PH As Short = 225
    Private Const SK1 As Short = 1, SK2 As Short = 2, SKAVG As Short = 3, RTG As Short = 4, FG As Short = 5, ELO As Short = 6
    ''' <summary>
    ''' These handicap codes are 0, 14 and 15, so none of them collides with the 1 to 6 codes above.
    ''' </summary>
    Private Const HndHDCP As Short = 0, NapaHDCP As Short = 14, ShayODDS As Short = 15
    ''' <summary>
    ''' These reuse the values 1 to 3 of SK1, SK2 and SKAVG, so compare a value only against codes
    ''' from the same group.
    ''' </summary>
    Private Const ShayHOT As Short = 1, ShayMED As Short = 2, ShayMILD As Short = 3
    ''' <summary>
    ''' Typed Short constants keep Short arithmetic free of the Integer widening that a bare literal
    ''' would cause.
    ''' </summary>
    Private Const shortOne As Short = 1, shortTEN As Short = 10
    ''' <summary>
    ''' Tournament state codes are 0 and 1.
    ''' </summary>
    Private Const TournInLimbo As Short = 0, TournInProgress As Short = 1
    'AVG UPDATE
    Private ChangeWarning As Boolean
    Private TourRace As Boolean
    Private OutX As Short, OutY As Short, Curtype As Short
    Private MyX As Short, MyY As Short
    Private gridXY As String
#End Region
End Class
