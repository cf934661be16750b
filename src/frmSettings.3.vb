Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents chkShowBid As System.Windows.Forms.CheckBox
    Public WithEvents chkDatBack As System.Windows.Forms.CheckBox
    Public WithEvents chkCHIPInaRow As System.Windows.Forms.CheckBox
    Public WithEvents cmbInRow As System.Windows.Forms.ComboBox
    Public WithEvents chkCHIPbacktoback As System.Windows.Forms.CheckBox
    Public WithEvents chkMoveWinUp As System.Windows.Forms.CheckBox
    Public WithEvents chkCHIPcount As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoText As System.Windows.Forms.CheckBox
    Public WithEvents chkCHIPRoundUp As System.Windows.Forms.CheckBox
    Public WithEvents chkAVG As System.Windows.Forms.CheckBox
#End Region

    '* Constants used by the SystemParametersInfo API call

    '* This function performs the work of setting the registry values and calling the APIs
    '* necessary to change the Windows desktop background to the specified image.

    Friend Sub SetWallpaper(ByVal img As Drawing.Image)

        '* This is the file where the custom bitmap will be stored

        Dim strFile As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyPictures, WallpaperFile)

        '* Save our selected image with the bitmap file format to 
        '* the location specified by the strFile variable. Resave it over our bitmap.
        Try
            img.Save(strFile, System.Drawing.Imaging.ImageFormat.Bmp)

            '* Set the registry values to specify that the image should be stretched over the desktop

            '* We use "0" which specifies not to tile the image, tiling would repeat the 
            '* image until the entire screen is covered.

            SetRegistryKey("TileWallpaper", "0")

            '* We use "2" which specifies to stretch the image to fit the screen. The value of "0" 
            '* here specifies that the image should be centered.

            SetRegistryKey("WallpaperStyle", "2")

            '* Apply our new bitmap and update the screen using the parameters 
            '* defined in the API call specification.

            SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, strFile, 3)
            RC = MsgBox("Your wallpaper has been successfully updated.", MsgBoxStyle.OkOnly, GameName)
        Catch ex As Exception
            MsgBox("There was an error setting the wallpaper: " & ex.Message)
        End Try


    End Sub
    Private Function CheckWeBdata() As String
        CheckWeBdata = "0" 'Only to stop conpiler flagging
        DatabaseIDwith = "NA"

        On Error GoTo NA
        Dim request As Net.FtpWebRequest = Net.FtpWebRequest.Create("ftp://" & "ftp." & PubWebName)
        request.Method = Net.WebRequestMethods.Ftp.ListDirectory
        request.Credentials = New System.Net.NetworkCredential(Decser, Decass)
        request.EnableSsl = True

        request.KeepAlive = False

        request.Timeout = HTTPTimeOut

        Dim response As System.Net.FtpWebResponse = request.GetResponse()
        Dim responseStream As System.IO.Stream = response.GetResponseStream()
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(responseStream)

        'Read the stream for all files
        Dim LineF As Char = Str(10)
        Dim Return1 As Char = Str(13)
        Dim selector() As Char = {Return1, LineF}


        Dim ItemsArr() As String
        ItemsArr = sr.ReadToEnd().Split(vbCr)
        sr.Close()
        response.Close()
        For i As Integer = 0 To ItemsArr.Length - 1 'get the full list of files from website

            If InStr(UCase(ItemsArr(i)), ".ZIP") = 0 Then GoTo nextI
            ItemsArr(i) = Replace(ItemsArr(i), vbLf, "")
            ItemsArr(i) = Replace(ItemsArr(i), vbCr, "")
            If Mid$(ItemsArr(i), 1, 3) = "DEL" Or ItemsArr(i).Length < 24 Then GoTo nextI


            If Trim(Mid$(ItemsArr(i), 1, Len(ItemsArr(i)) - 12)) = SessionUser Then
                DatabaseIDwith = Mid$(ItemsArr(i), Len(ItemsArr(i)) - 11, 8) 'they are paired with this player
            End If
nextI:
        Next

        Console.WriteLine("Paired with is " & DatabaseIDwith)

        Select Case DatabaseIDwith
            Case "00000000" 'not registered with any player - offer available
                Return ("1")
            Case SessionUser
                Return ("2")
            Case "NA"
                Return ("0")
            Case Else
                Return (DatabaseIDwith)
        End Select
        Exit Function

NA:     'its not right to just fail this as the site may just be busy so let the inactivity timer deal with it
        If sr IsNot Nothing Then sr.Close()
        If response IsNot Nothing Then response.Close()
        Return ("999")

    End Function

    Private Sub SetRegistryKey(ByVal keyName As String, ByVal Value As String)

        '* First, get the registry key needed based on the machine storing the value. 
        '* Second, get the sub registry key containing the values of interest.
        '* Third, set the "value" of the "keyName" to the value in the registry.      

        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", True)
            key.SetValue(keyName, Value)
        End Using

    End Sub

    Private Sub chkSbleepdispatch_CheckedChanged(sender As Object, e As EventArgs) Handles chkSbleepdispatch.CheckedChanged
        cmdApply.Enabled = True
    End Sub

End Class
