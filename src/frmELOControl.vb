' Defines a Windows Form: the constructor builds its controls through InitializeComponent, Dispose
' frees the component container before the base form cleans up, and fields hold a button, a check
' box and form-level state.
Imports FluentFTP
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure base disposal still runs if freeing the components throws.
        Try
            ' Components are freed only on an explicit Dispose, not during finalization, and only
            ' if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCreate As Button
    Friend WithEvents chkZipIt As CheckBox

    Private UnzipSuccess As Boolean = False
    Dim RandOutput As String
    Dim OutputRes As String

    Dim PRAH As String = ""
    Dim Loading As Boolean = True

    Dim FavPath As String

    Dim Initial As String
    Dim InitialSingle As String
    ''' <summary>
    ''' Indexes 0 through 50 give 51 Int16 elements.
    ''' </summary>
    Dim ArrRes(50) As Int16

    Dim TopNum As Int16

End Class
