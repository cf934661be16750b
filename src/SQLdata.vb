' Declares the controls and working state of a Windows Forms form for entering and browsing person
' records. It holds contact text boxes, a data grid, login fields, picture boxes with a file
' dialog and crop button, gender radio buttons, a timer and copy and paste context menus. Each
' Friend WithEvents field lets methods of this class attach handlers to that control through
' Handles clauses. No field here is given an initial value, so each one starts at its type's
' default, which is False, zero or Nothing, until other code assigns it.
Imports ICSharpCode.SharpZipLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picPLay As System.Windows.Forms.PictureBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    ''' <summary>
    ''' SDGV is the form's DataGridView, the only grid declared here.
    ''' </summary>
    Friend WithEvents SDGV As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents NameLable As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtNickName As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWorkN As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtWorkExtN As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtHomeN As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents butLogin As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnGetPic As System.Windows.Forms.Button
    ''' <summary>
    ''' The dialog is a component rather than a visible control, so nothing appears on the form
    ''' until code shows it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Despite its name, CropBitmap is a PictureBox control, not a Bitmap.
    ''' </summary>
    Friend WithEvents CropBitmap As System.Windows.Forms.PictureBox
    Friend WithEvents btnCrop As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radFemale As System.Windows.Forms.RadioButton
    Friend WithEvents radMale As System.Windows.Forms.RadioButton
    Friend WithEvents lblIDgrid As System.Windows.Forms.Label
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents cmdLate As System.Windows.Forms.Button
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents lblPicSize As System.Windows.Forms.Label
    Friend WithEvents labSkillRankIcon As System.Windows.Forms.Label
    Friend WithEvents labSkillRank As System.Windows.Forms.Label
    Friend WithEvents labFennerenImport As System.Windows.Forms.Label
    Friend WithEvents txtGivenName As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblScissor As System.Windows.Forms.Label
    ''' <summary>
    ''' The timer raises Tick events only while it is enabled.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents lblSciBurn As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblOldTopName As System.Windows.Forms.Label
    Friend WithEvents labSingle As System.Windows.Forms.Label
    Friend WithEvents lblSplitInfo As System.Windows.Forms.Label
    Friend WithEvents labBill As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The copy and paste menus are separate ContextMenuStrip objects, each holding one menu item.
    ''' </summary>
    Friend WithEvents ContextCP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labGrey As System.Windows.Forms.Label
    Friend WithEvents ContextPP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PasteInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labStamp As System.Windows.Forms.Label

    Public HasIPP As Boolean
    Public HasIPP_ID As String
    Public isWEBzip As Boolean
    ''' <summary>
    ''' The WebClient is Nothing until code assigns one, so any download through it needs an
    ''' instance first.
    ''' </summary>
    Public wcD As Net.WebClient
    ''' <summary>
    ''' One Dim declares both fields as Short, so each holds only values from -32768 to 32767 and
    ''' starts at 0.
    ''' </summary>
    Dim DraggedLineUp, DraggedIndex As Short

    'copied from Pop19
    Dim SOColumn As Short
    ''' <summary>
    ''' SOdirection holds a ListSortDirection and starts as Ascending, the enum's zero value;
    ''' SOColumn above is a Short and starts at 0.
    ''' </summary>
    Dim SOdirection As System.ComponentModel.ListSortDirection

    Dim Moving As Boolean
    ''' <summary>
    ''' The cx and cy pair shares one Integer declaration and starts at 0, 0.
    ''' </summary>
    Dim cx, cy As Integer

    Dim PassSQLnum As Integer
    ''' <summary>
    ''' CountTick is a Short, so counting past 32767 raises an overflow error under Visual Basic's
    ''' default checked arithmetic.
    ''' </summary>
    Dim CountTick As Short
    Dim BulkJam As Short
    Dim BulkMoved As Short
    Dim BulkExist As Boolean

    ''' <summary>
    ''' The shared DataRow stays Nothing until assigned, so any read of it before then fails.
    ''' </summary>
    Dim r As DataRow
    ''' <summary>
    ''' Position, LastRecord and RDCurRecord are three Integers declared together, each starting at
    ''' 0.
    ''' </summary>
    Dim Position, LastRecord, RDCurRecord As Integer
    Public LoadRecord As Boolean
    Dim UniString As String

    Dim LoadForm As Boolean
    ''' <summary>
    ''' tempCnt is a Boolean, so it holds only True or False.
    ''' </summary>
    Dim tempCnt As Boolean

    ''' <summary>
    ''' Both bitmaps start as Nothing.
    ''' </summary>
    Dim bm_dest As Bitmap
    Dim bm_source As Bitmap
    Dim mErrorMessageString As String
    ''' <summary>
    ''' Int32 is the same type as Integer, so this count starts at 0.
    ''' </summary>
    Dim mRecordCountInt32 As Int32
    Dim SQLQuery As String
    ''' <summary>
    ''' The record field starts as Nothing until code creates or assigns a CopyRecord.
    ''' </summary>
    Dim CopyRec As CopyRecord

End Class
