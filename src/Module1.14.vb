' Sets shared module state from other shared values: connection fields only when FluentUp is true,
' the play-time column width and font from Lwidth, and the currency symbol DolSign from the hall's
' country.
Partial Module Module1

    Sub SetAccess()
        ' When FluentUp is false, MainAss and MainSer keep their previous values.
        If FluentUp Then
            MainAss = "prmmloq=" & encrypt(PubWebName, 3)
            MainSer = FTPSaccess
        End If
    End Sub
    Sub SetPlayTimefont()
        ' The threshold is inclusive: an Lwidth of 1440 gives width 56 with FontA8B, while 1439
        ' gives 48 with narrowFont.
        If Lwidth >= 1440 Then
            MinPlaywidth = 56
            PlaytimeFont = FontA8B
        Else
            MinPlaywidth = 48
            PlaytimeFont = narrowFont
        End If
    End Sub
    Public Sub GetCurr()
        If MyHall.Hcountry = Nothing Then
            DolSign = ""
        ElseIf CountFlag.ContainsKey(MyHall.Hcountry) Then
            ' Matching uses the upper-cased name, so "Mexico" and "MEXICO" both give "$".
            Select Case UCase(MyHall.Hcountry)
                Case "CANADA", "ARGENTINA", "AUSTRALIA", "BAHAMAS", "BARBADOS", "BERMUDA", "CHILE", "COLOMBIA"
                    DolSign = "$"
                Case "CAYMAN ISLANDS", "EL SALVADOR", "FIJI", "GUYANA", "HONG KONG", "LIBERIA", "MEXICO", "NAMIBIA", "NEW ZEALAND"
                    DolSign = "$"
                Case "SINGAPORE", "SOLOMAN ISLANDS", "SURINAME", "TUVALU", "UNITED STATES"
                    DolSign = "$"
                Case "BOTSWANA"
                    DolSign = "P"
                Case "EGYPT", "FALKLAND ISLANDS", "GIBRALTAR", "SYRIA", "UNITED KINGDOM"
                    DolSign = "£"
                Case "SOMALIA"
                    DolSign = "S"
                Case "THAILAND"
                    DolSign = "฿"
                Case Else
                    DolSign = ""
            End Select
        Else
            DolSign = ""
        End If
    End Sub

End Module
