' SetBluePrint fills the form's BluePrintText field with one of many predefined values, chosen
' first by Tour.Tsingle and then by Bk, two entries of Tour.TDefinition, or PassUboundWheel. It
' stores SGL16 before testing anything. Every path that finds no matching case, whether through
' Exit Sub or by falling out of a Select, therefore leaves that default in place. The method only
' reads the shared form and Tour state and returns nothing, so those values must be set before it
' runs and BluePrintText read after it.
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip
Imports FluentFTP

Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices
Imports System.Data.SqlClient
Imports QRCoder
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method never writes Tour, Bk or PassUboundWheel; its only side effect is the assignment
    ''' to BluePrintText.
    ''' </summary>
    Private Sub SetBluePrint()

        ' This default is assigned before any test, so each Exit Sub below returns with SGL16
        ' still set. An unsupported Bk such as 8, or an unlisted Tour.TDefinition value, silently
        ' yields SGL16 rather than raising an error.
        BluePrintText = SGL16

        ' Tour.Tsingle values outside 1 to 5 match no Case and also keep SGL16.
        Select Case Tour.Tsingle

            Case 1
                ' Bk must be exactly 16, 32, 64 or 128 for the XSGL value of that size to replace
                ' the default.
                Select Case Bk
                    Case 16
                        BluePrintText = XSGL16
                    Case 32
                        BluePrintText = XSGL32
                    Case 64
                        BluePrintText = XSGL64
                    Case 128
                        BluePrintText = XSGL128
                    Case Else
                        Exit Sub
                End Select
            ' Values 2 and 3 share one mapping, so Tsingle 2 and Tsingle 3 give the same result
            ' for the same Bk.
            Case 2, 3
                Select Case Bk
                    Case 16
                        BluePrintText = XDBL16
                    Case 32
                        BluePrintText = XDBL32
                    Case 64
                        BluePrintText = XDBL64
                    Case 128
                        BluePrintText = XDBL128
                    Case Else
                        Exit Sub
                End Select
            ' Three keys decide here. Bk comes first, then Tour.TDefinition(7) as 0 or 1 selects
            ' the NX or X group of names, then Tour.TDefinition(6) selects the variant. For
            ' example, Bk 64 with TDefinition(7) 1 and TDefinition(6) 3 gives XMOD64X4L.
            Case 4
                Select Case Bk
                    Case 16
                        ' With Bk 16, only TDefinition(6) equal to 4 is accepted, whichever of 0
                        ' or 1 TDefinition(7) holds; any other value exits with SGL16.
                        Select Case (Tour.TDefinition(7))
                            Case 0
                                Select Case (Tour.TDefinition(6))
                                    Case 4
                                        BluePrintText = XMOD16NX2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case 1
                                Select Case (Tour.TDefinition(6))
                                    Case 4
                                        BluePrintText = XMOD16X2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case Else
                                Exit Sub
                        End Select
                    Case 32
                        ' For Bk 32 the accepted TDefinition(6) values are 3 and 4. The lowest
                        ' accepted value drops by one each time Bk doubles, reaching 1 at Bk 128.
                        Select Case (Tour.TDefinition(7))
                            Case 0
                                Select Case (Tour.TDefinition(6))
                                    Case 3
                                        BluePrintText = XMOD32NX4L
                                    Case 4
                                        BluePrintText = XMOD32NX2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case 1
                                Select Case (Tour.TDefinition(6))
                                    Case 3
                                        BluePrintText = XMOD32X4L
                                    Case 4
                                        BluePrintText = XMOD32X2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case Else
                                Exit Sub
                        End Select
                    Case 64
                        ' For Bk 64, TDefinition(6) may be 2, 3 or 4; a value of 1 is accepted
                        ' only at Bk 128.
                        Select Case (Tour.TDefinition(7))
                            Case 0
                                Select Case (Tour.TDefinition(6))
                                    Case 2
                                        BluePrintText = XMOD64NX8L
                                    Case 3
                                        BluePrintText = XMOD64NX4L
                                    Case 4
                                        BluePrintText = XMOD64NX2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case 1
                                Select Case (Tour.TDefinition(6))
                                    Case 2
                                        BluePrintText = XMOD64X8L
                                    Case 3
                                        BluePrintText = XMOD64X4L
                                    Case 4
                                        BluePrintText = XMOD64X2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case Else
                                Exit Sub
                        End Select
                    Case 128
                        ' Bk 128 is the only size that accepts TDefinition(6) of 1, which gives
                        ' the 16L values.
                        Select Case (Tour.TDefinition(7))
                            Case 0
                                Select Case (Tour.TDefinition(6))
                                    Case 1
                                        BluePrintText = XMOD128NX16L
                                    Case 2
                                        BluePrintText = XMOD128NX8L
                                    Case 3
                                        BluePrintText = XMOD128NX4L
                                    Case 4
                                        BluePrintText = XMOD128NX2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case 1
                                Select Case (Tour.TDefinition(6))
                                    Case 1
                                        BluePrintText = XMOD128X16L
                                    Case 2
                                        BluePrintText = XMOD128X8L
                                    Case 3
                                        BluePrintText = XMOD128X4L
                                    Case 4
                                        BluePrintText = XMOD128X2L
                                    Case Else
                                        Exit Sub
                                End Select
                            Case Else
                                Exit Sub
                        End Select
                    ' Any other Bk keeps SGL16, even when both TDefinition entries hold otherwise
                    ' accepted values.
                    Case Else
                        Exit Sub
                End Select
            ' In this branch Bk and Tour.TDefinition are ignored, and the choice depends only on
            ' PassUboundWheel.
            Case 5
                ' The number matched is PassUboundWheel plus 1, so PassUboundWheel 7 gives 8 and
                ' RROBIN8. Only even results from 2 to 64 are listed. An odd result such as 7
                ' (from PassUboundWheel 6), or one above 64, falls out of this Select with no Exit
                ' Sub and leaves SGL16 set.
                Select Case PassUboundWheel + 1
                    Case 2
                        BluePrintText = RROBIN2
                    Case 4
                        BluePrintText = RROBIN4
                    Case 6
                        BluePrintText = RROBIN6
                    Case 8
                        BluePrintText = RROBIN8
                    Case 10
                        BluePrintText = RROBIN10
                    Case 12
                        BluePrintText = RROBIN12
                    Case 14
                        BluePrintText = RROBIN14
                    Case 16
                        BluePrintText = RROBIN16
                    Case 18
                        BluePrintText = RROBIN18
                    Case 20
                        BluePrintText = RROBIN20
                    Case 22
                        BluePrintText = RROBIN22
                    Case 24
                        BluePrintText = RROBIN24
                    Case 26
                        BluePrintText = RROBIN26
                    Case 28
                        BluePrintText = RROBIN28
                    Case 30
                        BluePrintText = RROBIN30
                    Case 32
                        BluePrintText = RROBIN32
                    Case 34
                        BluePrintText = RROBIN34
                    Case 36
                        BluePrintText = RROBIN36
                    Case 38
                        BluePrintText = RROBIN38
                    Case 40
                        BluePrintText = RROBIN40
                    Case 42
                        BluePrintText = RROBIN42
                    Case 44
                        BluePrintText = RROBIN44
                    Case 46
                        BluePrintText = RROBIN46
                    Case 48
                        BluePrintText = RROBIN48
                    Case 50
                        BluePrintText = RROBIN50
                    Case 52
                        BluePrintText = RROBIN52
                    Case 54
                        BluePrintText = RROBIN54
                    Case 56
                        BluePrintText = RROBIN56
                    Case 58
                        BluePrintText = RROBIN58
                    Case 60
                        BluePrintText = RROBIN60
                    Case 62
                        BluePrintText = RROBIN62
                    Case 64
                        ' 64 is the largest listed count, so PassUboundWheel 63 is the highest
                        ' value that selects anything in this branch.
                        BluePrintText = RROBIN64
                End Select
        End Select

    End Sub

End Class
