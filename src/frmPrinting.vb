''' <summary>
''' Print screen control of the points screen: ScreenControl holds the number of the screen whose
''' report is to be printed (frmPoints sets 19 for a player's points detail).
''' </summary>
Public Class frmPrinting
    Inherits System.Windows.Forms.Form

    Public Shared ScreenControl As Short

End Class
