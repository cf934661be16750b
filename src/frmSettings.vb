' Declares part of a settings form: the designer-created controls (panels, labels, a track bar, a
' check box and numbered help picture boxes), a set of form-level state fields, and a Win32 import
' for changing system parameters. The SystemParametersInfo declaration and its constants belong
' together: one constant selects the wallpaper action and the two flag constants say how the
' change is stored and announced.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents panTV As System.Windows.Forms.Panel
    ''' <summary>
    ''' cmdApply is a Label, not a Button, so it raises Click but cannot take keyboard focus or act
    ''' as the form's default button.
    ''' </summary>
    Friend WithEvents cmdApply As System.Windows.Forms.Label
    Friend WithEvents picHelp36 As System.Windows.Forms.PictureBox
    Friend WithEvents labAutoScrollSpeed As System.Windows.Forms.Label
    Friend WithEvents picHelp37 As System.Windows.Forms.PictureBox
    Friend WithEvents TBspeed2 As System.Windows.Forms.TrackBar
    Friend WithEvents picHelp38 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ckTable3 As System.Windows.Forms.CheckBox
    Friend WithEvents picHelp39 As System.Windows.Forms.PictureBox
    Friend WithEvents picHelp40 As System.Windows.Forms.PictureBox
    Friend WithEvents picHelp41 As System.Windows.Forms.PictureBox
    Friend WithEvents picHelp42 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents labVidSMS As System.Windows.Forms.Label
    Friend WithEvents picHelp43 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents labIM As System.Windows.Forms.Label
    Friend WithEvents picHelp44 As System.Windows.Forms.PictureBox
    Friend WithEvents panPlayTime As System.Windows.Forms.Panel
    Friend WithEvents labPlayTime As System.Windows.Forms.Label
    Friend WithEvents picHelp45 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' These state fields are shared by the whole form; the Short ones hold 16-bit values from
    ''' -32768 to 32767.
    ''' </summary>
    Dim OkRename As Boolean
    Dim IV As Short
    Dim CurColOn As Short
    Dim LoadSet As Boolean
    Dim SprizeAll As Double
    Dim MyX As Short, MyY As Short
    Dim gridXY As String
    Dim OFS As Short
    Dim mCol As Short
    Dim Mrow As Short
    Dim TW As Short
    Dim DumDbl As Double
    Dim GridHeight As Short
    Dim GridWidth As Short
    Dim CurCol As Short
    Dim CurRow As Short
    Dim Tfee As Double
    Dim RCE As Short
    Dim SX As Short

    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point at run time, and VBByRefStr passes lpvParam as a
    ''' string by reference; a return of zero means the call failed.
    ''' </summary>
    Private Declare Auto Function SystemParametersInfo Lib "user32.dll" (ByVal uAction As Integer, ByVal uParam As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpvParam As String, ByVal fuWinIni As Integer) As Integer
    ''' <summary>
    ''' Action 20 makes SystemParametersInfo set the desktop wallpaper from the image path given in
    ''' lpvParam.
    ''' </summary>
    Private Const SPI_SETDESKWALLPAPER As Integer = 20
    ''' <summary>
    ''' The flags are separate bits (1 and 2) so they can be combined with Or: the first writes the
    ''' change to the user profile, the second broadcasts it so other windows update.
    ''' </summary>
    Private Const SPIF_UPDATEINIFILE As Integer = &H1
    Private Const SPIF_SENDWININICHANGE As Integer = &H2
    Private Const WallpaperFile As String = "seldaTo.bmp"

End Class
