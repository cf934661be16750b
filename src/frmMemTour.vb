' Declares the controls of a Windows Forms form and the form-level state its code shares. Every
' control is a WithEvents field, so handlers can attach through Handles clauses, and assigning a
' new control to a field moves those handlers to it. The plain Dim fields are private to the class
' and start at their type defaults (zero, False, Nothing) until code assigns them. The unsized
' arrays stay Nothing until something dimensions them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to its events. Being Public, code
    ''' outside the form can also reach it.
    ''' </summary>
    Public ToolTip1 As ToolTip
    Friend WithEvents PicStart As Panel
    Friend WithEvents lblED11 As Label
    Friend WithEvents lblED10 As Label
    Friend WithEvents lblED9 As Label
    Friend WithEvents lblED8 As Label
    Friend WithEvents lblED2 As Label
    Friend WithEvents lblED3 As Label
    Friend WithEvents lblED5 As Label
    Friend WithEvents cmdEmail As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPprize As TextBox
    Friend WithEvents picPayGuard As PictureBox
    Friend WithEvents lblTtlReg As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtTime As TextBox
    Friend WithEvents lblED1 As Label
    Friend WithEvents lblED6 As Label
    Friend WithEvents lblED0 As Label
    Friend WithEvents lblOwner2 As Label
    Friend WithEvents lblOwner0 As Label
    Friend WithEvents lblOwner1 As Label
    Friend WithEvents picGuard As Panel
    Friend WithEvents DTP As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbTime As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents lblRegist As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents panWait As Panel
    Friend WithEvents lblHID As Label
    Friend WithEvents lblTID As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents OptRandom1 As RadioButton
    Friend WithEvents OptRandom0 As RadioButton
    Friend WithEvents OptType2 As RadioButton
    Friend WithEvents OptType3 As RadioButton
    Friend WithEvents OptType0 As RadioButton
    Friend WithEvents OptType1 As RadioButton
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents panFlyer As Panel
    Friend WithEvents lblAddress As Label
    Friend WithEvents lblHall As Label
    Friend WithEvents lblTour As Label
    Friend WithEvents lblStaCount As Label
    Friend WithEvents lblPrize As Label
    Friend WithEvents lblFee As Label
    Friend WithEvents lblFormat As Label
    Friend WithEvents lblWebsite As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents lblSS1print As Label
    Friend WithEvents lblSS2print As Label
    Friend WithEvents lblPAL As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtBKname As TextBox
    Friend WithEvents lblBBPMT As Label
    Friend WithEvents panMemFargo As Panel
    Friend WithEvents OptSD5 As RadioButton
    Friend WithEvents OptSD6 As RadioButton
    Friend WithEvents labCloseAdd As Label
    Friend WithEvents panBattle As Panel
    Friend WithEvents labChipStrip As Label
    Friend WithEvents NUDchip As NumericUpDown
    Friend WithEvents RBChip2 As RadioButton
    Friend WithEvents RBChip1 As RadioButton
    Friend WithEvents RBChip3 As RadioButton
    Friend WithEvents Label35 As Label
    Friend WithEvents labOpenChip As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents labFPrint As Label
    Friend WithEvents labCust2 As Label
    Friend WithEvents labCust5 As Label
    Friend WithEvents labCust4 As Label
    Friend WithEvents labCust3 As Label
    ''' <summary>
    ''' The menu items below are separate WithEvents fields, so each item's Click can be handled on
    ''' its own, apart from the strip that shows it.
    ''' </summary>
    Friend WithEvents Context1 As ContextMenuStrip
    Friend WithEvents mnuRebON As ToolStripMenuItem
    Friend WithEvents mnuRebOFF As ToolStripMenuItem
    Friend WithEvents LabVid As Label
    Friend WithEvents lblPrtScreen As Label
    Friend WithEvents panSpareOption As Panel
    Friend WithEvents panPayBot As Panel
    Friend WithEvents Label43 As Label
    ''' <summary>
    ''' Command5 through Command4 are Labels, not Buttons. They raise Click, but a Label cannot take
    ''' keyboard focus, so Tab and Enter never reach them. A Label also cannot serve as the form's
    ''' AcceptButton or CancelButton.
    ''' </summary>
    Friend WithEvents Command5 As Label
    Friend WithEvents cmdAssign As Label
    Friend WithEvents cmdCopy As Label
    Friend WithEvents btnEditPayout As Label
    Friend WithEvents cmdUpdate As Label
    Friend WithEvents Command1 As Label
    Friend WithEvents btnDatabase As Label
    Friend WithEvents Command4 As Label
    Friend WithEvents labCheckedIn As Label
    Friend WithEvents labCheckedOut As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblBlog As Label
    Friend WithEvents lblPMpot As Label
    Friend WithEvents Context2 As ContextMenuStrip
    Friend WithEvents mnuAddToPayout As ToolStripMenuItem
    ''' <summary>
    ''' Like the other menu items, this one is live only after it is added to a ContextMenuStrip and
    ''' that strip is shown.
    ''' </summary>
    Friend WithEvents mnuKeepAsSep As ToolStripMenuItem

    Dim SpliSecSelectedOptionNum As Short
    Dim SplitSecSelected As Short
    Dim List2Col As Short 'flag for column adding
    Dim PerNum() As Short 'link persons entry number to sequence
    Dim SkipLostFocus As Boolean
    Dim IwantAWrap As Boolean
    ''' <summary>
    ''' These Public Label arrays are unsized, so each is Nothing until code ReDims or assigns it.
    ''' Indexing one before that throws NullReferenceException.
    ''' </summary>
    Public lblRMA() As Label
    Public OptDPA() As Label
    ''' <summary>
    ''' Typed as Label despite the txt prefix, so its elements offer no text editing.
    ''' </summary>
    Public txtDcentA() As Label
    Public lblDcentA() As Label
    Dim HouseAbsorb As Double
    ''' <summary>
    ''' A plain reference without WithEvents, so it can point at any existing radio button without
    ''' hooking its events. RBPOPCOL is a Color structure, so it holds Color.Empty until assigned.
    ''' </summary>
    Dim RBPOP As RadioButton
    Dim RBPOPCOL As Color
    Dim DraggedLineUp As Short
    Dim DraggedIndex As Short
    Dim FeeChecker As Double 'how much in fees do you show?
    Dim CurPush As Short
    ''' <summary>
    ''' Nothing until dimensioned, like the other unsized arrays here.
    ''' </summary>
    Dim TMR() As Short
    Dim HoldNew As Short
    Dim HoldPlay As String
    Dim TeamList As String
    ''' <summary>
    ''' Two-dimensional arrays get their bounds only from a later ReDim. A ReDim without Preserve
    ''' discards any values already stored, and Preserve can resize only the last dimension.
    ''' </summary>
    Dim WinDCent(,) As Double
    Dim Ball As Short
    Dim TxtOne As TextBox
    Dim WinSCent(,) As Double
    ''' <summary>
    ''' Each String element stays Nothing until written, so string operations on an unwritten
    ''' element need a Nothing check.
    ''' </summary>
    Dim WebStr(,) As String
    Dim OFSS As Short
    Dim TempIn As String
    ''' <summary>
    ''' These Boolean flags begin False on every new form instance, so any flag set during one
    ''' session does not carry into another instance.
    ''' </summary>
    Dim CapGo As Boolean
    Dim GoodSave As Boolean
    Dim HoldV As String
    Dim CurSearch As Short
    Public Selected1 As Short
    Dim NeedSave As Boolean
    Dim QX As Short
    Dim ValidWrap As Boolean
    ''' <summary>
    ''' Private Short constants fixed at compile time. Changing them affects every use only after
    ''' recompiling, and nothing can alter them at run time.
    ''' </summary>
    Const C As Short = 2
    Const R As Short = 3
End Class
