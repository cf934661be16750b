' Paints a fixed 9-by-9 blue square near the top-left corner whenever the box is checked.
Option Strict Off
Option Explicit On
Imports System.Drawing.Color

Public Class ColorCheckBox
    Inherits CheckBox

    Private CheckRegionColor As Color = Blue

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim r As New Rectangle(2, 3, 9, 9)
        ' Base painting runs first so the filled square lands on top of it.
        MyBase.OnPaint(e)


        If Checked Then
            Using b As New SolidBrush(CheckRegionColor)
                e.Graphics.FillRectangle(b, r)
            End Using
        End If
    End Sub
End Class
