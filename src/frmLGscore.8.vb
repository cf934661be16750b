' Builds the panels and labels laid over the score grid, tests whether a score card holds any real
' entry, marks and saves an edited card, and draws rotated header text in grid DGH. LoadGraphLabel
' creates indexed panel arrays under panDGH and then fills them with label arrays; every panel and
' label starts hidden except the match and break labels, whose own panels start hidden. Some
' designer controls are moved out of their original containers into the new panels. SomeEntry and
' SaveThisCard both work on the card in RCard indexed by RoundInPlay and RoundMatchNUmber, which
' LoadCardVariable fills. SaveThisCard writes 888 into WasSaved, and only that value lets
' SomeEntry's loading path inspect the card.
Option Strict Off
Option Explicit On
Partial Public Class frmLGscore
	Inherits System.Windows.Forms.Form

#Region "variable definition  LOAD GRAPH LABEL"
	
	' definition
	
#End Region

#Region "LOADS & SAVE"

    ''' <summary>
    ''' Creates every runtime overlay control in a fixed order: first the containers PanMatch,
    ''' PanTotalH and PanTotalV, then the labels that are parented to them. Label loops index into
    ''' the panel arrays, so the panels must already exist.
    ''' </summary>
    Private Sub LoadGraphLabel()

        Dim i As Short


        ' On any error the handler reports it and resumes at the next statement, so one failed
        ' control setting does not stop the rest of the controls from being built.
        On Error GoTo er_Renamed

        ' PanMatch is filled from index 1 to 6, so slot 0 stays unset; its Tag holds the index so
        ' a handler can tell the panels apart.
        ReDim Preserve PanMatch(6)
        For i = 1 To 6
            PanMatch(i) = New System.Windows.Forms.Panel()
            With PanMatch(i)
                .Name = "PanMatch"
                .Parent = panDGH
                .Visible = False
                .BackgroundImageLayout = ImageLayout.Stretch
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .Text = ""
                .Tag = i
            End With
            panDGH.Controls.Add(PanMatch(i))
        Next i

        ' The total panels use indexes 0 to 6. Slot 0 is the extra one that the export labels are
        ' moved into below.
        ReDim Preserve PanTotalH(7)
        For i = 0 To 6
            PanTotalH(i) = New System.Windows.Forms.Panel()
            With PanTotalH(i)
                .Name = "PanTotalH"
                .Parent = panDGH
                .Visible = False
                .BackgroundImageLayout = ImageLayout.None
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .Text = ""
                .Tag = i
            End With
            panDGH.Controls.Add(PanTotalH(i))
        Next i
        ' panTB is detached from panDGH and rehosted in the last horizontal total panel, so it now
        ' shows and hides with PanTotalH(6).
        panDGH.Controls.Remove(Me.panTB)
        PanTotalH(6).Controls.Add(Me.panTB)


        ReDim Preserve PanTotalV(7)
        For i = 0 To 6
            PanTotalV(i) = New System.Windows.Forms.Panel()
            With PanTotalV(i)
                .Name = "PanTotalV"
                .Parent = panDGH
                .Visible = False
                .BackgroundImageLayout = ImageLayout.None
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .Text = ""
                .Tag = i
            End With
            panDGH.Controls.Add(PanTotalV(i))
        Next i
        ' The export and print-blank labels are moved from panSheet into PanTotalV(0), and their
        ' positions below are relative to that panel.
        panSheet.Controls.Remove(Me.lblToHtml)
        PanTotalV(0).Controls.Add(Me.lblToHtml)
        panSheet.Controls.Remove(Me.lblSaveJPG)
        PanTotalV(0).Controls.Add(Me.lblSaveJPG)
        panSheet.Controls.Remove(Me.lblPrintBlank)
        PanTotalV(0).Controls.Add(Me.lblPrintBlank)
        panSheet.Controls.Remove(Me.labPBL)
        PanTotalV(0).Controls.Add(Me.labPBL)
        Me.lblToHtml.Left = 10
        Me.lblToHtml.Top = 2
        ' Each label is placed after the width of the one before it. For example, if lblToHtml is
        ' 60 wide, lblSaveJPG starts at 10 + 60 + 10 = 80.
        Me.lblSaveJPG.Left = Me.lblToHtml.Left + Me.lblToHtml.Width + 10
        Me.lblSaveJPG.Top = 2
        Me.lblPrintBlank.Left = Me.lblSaveJPG.Left
        Me.lblPrintBlank.Top = 15
        ' labPBL sits 1 pixel above lblPrintBlank and 5 pixels to its right, so the two read as
        ' one line.
        Me.labPBL.Top = Me.lblPrintBlank.Top - 1
        Me.labPBL.Left = Me.lblPrintBlank.Left + Me.lblPrintBlank.Width + 5

        ' Labels at indexes 1 to 6 of these arrays match panels 1 to 6 one to one, and each label
        ' is added to the Controls of its panel.
        ReDim Preserve LabWinXH(6)
        For i = 1 To 6
            LabWinXH(i) = New System.Windows.Forms.Label()
            With LabWinXH(i)
                .Name = "LabWinXH"
                .Font = FontA8B
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Navy
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Top = 2
                .Left = 76
                .Height = 12
                .Width = 12
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabWinXH(i))
        Next i

        ' LabRTTLH shares Top 16 and Left 65 with LabMidInfo, so in each panel the two overlap and
        ' are told apart only by what is made visible.
        ReDim Preserve LabRTTLH(6)
        For i = 1 To 6
            LabRTTLH(i) = New System.Windows.Forms.Label()
            With LabRTTLH(i)
                .Name = "LabRTTLH"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Top = 16
                .Left = 65
                .Height = 12
                .Width = 30
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabRTTLH(i))
        Next i
        ' Only the sixth running-total label reacts to mouse clicks, through LabError_click.
        AddHandler LabRTTLH(6).MouseDown, AddressOf Me.LabError_click

        ' The handicap labels cover panels 1 to 5 only, with no Top or Width set here, so those
        ' values must be set where the labels are shown.
        ReDim Preserve LabHcpH(5)
        For i = 1 To 5
            LabHcpH(i) = New System.Windows.Forms.Label()
            With LabHcpH(i)
                .Name = "LabHcpH"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabHcpH(i))
        Next i

        ' LabTotalRowH covers panels 0 to 5 and LabCumulH covers 0 to 6, so panel 0 carries totals
        ' but no handicap or win marker.
        ReDim Preserve LabTotalRowH(6)
        For i = 0 To 5
            LabTotalRowH(i) = New System.Windows.Forms.Label()
            With LabTotalRowH(i)
                .Name = "LabTotalRowH"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabTotalRowH(i))
        Next i

        ReDim Preserve LabCumulH(7)
        For i = 0 To 6
            LabCumulH(i) = New System.Windows.Forms.Label()
            With LabCumulH(i)
                .Name = "LabCumulH"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabCumulH(i))
        Next i

        ' LabMidInfo is 30 high, against 12 for LabRTTLH, so it can hold two lines at the same
        ' spot.
        ReDim Preserve LabMidInfo(6)
        For i = 1 To 6
            LabMidInfo(i) = New System.Windows.Forms.Label()
            With LabMidInfo(i)
                .Name = "LabMidInfo"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Navy
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Top = 16
                .Left = 65
                .Height = 30
                .Width = 30
                .Tag = i
            End With
            PanTotalH(i).Controls.Add(LabMidInfo(i))
        Next i

        '''''''''''''''''''  VERTICAL ''''''''''''''
        ReDim Preserve LabWinXV(6)
        ' The vertical set mirrors the horizontal one with the same sizes and offsets, but is
        ' parented to PanTotalV.
        For i = 1 To 6
            LabWinXV(i) = New System.Windows.Forms.Label()
            With LabWinXV(i)
                .Name = "LabWinXV"
                .Font = FontA8B
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalV(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Navy
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Top = 2
                .Left = 76
                .Height = 12
                .Width = 12
                .Tag = i
            End With
            PanTotalV(i).Controls.Add(LabWinXV(i))
        Next i

        ' LabRTTLV covers indexes 1 to 5 only, unlike LabRTTLH, which reaches 6.
        ReDim Preserve LabRTTLV(5)
        For i = 1 To 5
            LabRTTLV(i) = New System.Windows.Forms.Label()
            With LabRTTLV(i)
                .Name = "LabRTTLV"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalH(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Top = 16
                .Left = 65
                .Height = 12
                .Width = 30
                .Tag = i
            End With
            PanTotalV(i).Controls.Add(LabRTTLV(i))
        Next i

        ReDim Preserve LabHcpV(5)
        For i = 1 To 5
            LabHcpV(i) = New System.Windows.Forms.Label()
            With LabHcpV(i)
                .Name = "LabHcpV"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalV(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalV(i).Controls.Add(LabHcpV(i))
        Next i

        ReDim Preserve LabTotalRowV(6)
        For i = 0 To 5
            LabTotalRowV(i) = New System.Windows.Forms.Label()
            With LabTotalRowV(i)
                .Name = "LabTotalRowV"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalV(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalV(i).Controls.Add(LabTotalRowV(i))
        Next i

        ReDim Preserve LabCumulV(7)
        For i = 0 To 6
            LabCumulV(i) = New System.Windows.Forms.Label()
            With LabCumulV(i)
                .Name = "LabCumulV"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanTotalV(i)
                .Visible = False
                .ForeColor = System.Drawing.Color.Black
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .UseMnemonic = False
                .Left = 3
                .Height = 15
                .Tag = i
            End With
            PanTotalV(i).Controls.Add(LabCumulV(i))
        Next i

        ' Match and break labels start visible. Their panels start hidden, so they show only once
        ' PanMatch(i) is made visible.
        ReDim Preserve LabMatch(6)
        For i = 1 To 6
            LabMatch(i) = New System.Windows.Forms.Label()
            With LabMatch(i)
                .Name = "LabMatch"
                .Font = FontA8B
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanMatch(i)
                .Visible = True
                .ForeColor = System.Drawing.Color.White
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .Height = 15
                .Top = 0
                .Left = 0
                .Text = ""
                .Tag = i
            End With
            PanMatch(i).Controls.Add(LabMatch(i))
        Next i

        ' LabBreak sits at Top 18, just under the 15-high LabMatch in the same panel.
        ReDim Preserve LabBreak(6)
        For i = 1 To 6
            LabBreak(i) = New System.Windows.Forms.Label()
            With LabBreak(i)
                .Name = "LabBreak"
                .Font = FontA7
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Parent = PanMatch(i)
                .Visible = True
                .ForeColor = System.Drawing.Color.White
                .BackColor = System.Drawing.Color.Transparent
                .BorderStyle = BorderStyle.None
                .Height = 10
                .Top = 18
                .Left = 0
                .Text = ""
                .Tag = i
            End With
            PanMatch(i).Controls.Add(LabBreak(i))
        Next i
        ' Exit Sub keeps normal completion out of the error handler below.
        Exit Sub

er_Renamed:
        Call ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        ' Resume Next goes back to the statement after the one that failed.
        Resume Next
    End Sub

	''' <summary>
	''' Order matters: the card is reloaded from its variables, then marked, then written, so
	''' SaveCard stores the marker together with the current card.
	''' </summary>
	Private Sub SaveThisCard()
		
		
		'this card, after loading, has been changed, thus altering necessary "saved status" and calling for saving
		Call LoadCardVariable()
		' 888 is the exact value that SomeEntry's loading path checks for.
		RCard.WasSaved(RoundInPlay, RoundMatchNUmber) = 888
		Call SaveCard()
	End Sub
	
	''' <summary>
	''' Returns True once a real entry is found and False otherwise, since the function value starts
	''' as False. With IsLoading, only a card whose WasSaved is 888 is inspected. That path skips
	''' LoadCardVariable, so RCard must already hold the card.
	''' </summary>
	Private Function SomeEntry(Optional ByVal IsLoading As Boolean = False) As Boolean
		Dim HVSUB As Short
		Dim SecMid As Integer
		Dim PL As Integer
		' This function determines if some entry has been provided
		
		'testing for entry in the top information section of the box
		If IsLoading Then
			If RCard.WasSaved(RoundInPlay, RoundMatchNUmber) = 888 Then GoTo FromLoading
			SomeEntry = False
			Exit Function
		End If
		' The normal path reloads RCard first so the checks below see the current card.
		Call LoadCardVariable()
FromLoading: 
		' A player slot counts only when its forfeit flag is set and its alias is not the text
		' FORFEIT. This loop records True but does not exit, so the scan goes on.
		For HVSUB = 1 To TeamNum + Substitutes
			If RCard.HomeFF(RoundInPlay, RoundMatchNUmber, HVSUB) And RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, HVSUB) <> "FORFEIT" Then
				SomeEntry = True
			End If
			If RCard.VisiFF(RoundInPlay, RoundMatchNUmber, HVSUB) And RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, HVSUB) <> "FORFEIT" Then
				SomeEntry = True
			End If
		Next HVSUB
		' The match count per round is taken from element 1 of TRRMatchPerRnd, whatever the round
		' in play.
		For SecMid = 1 To TourRR.TRRMatchPerRnd(1)
			For HVSUB = 1 To TeamNum + Substitutes
				If RCard.HomePoints(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB) <> "" Then
					' A points string containing F is not counted, so "3F" is skipped and "3"
					' returns True at once.
					If InStr(RCard.HomePoints(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB), "F") = 0 Then
						SomeEntry = True
						Exit Function
					End If
				End If
				' Any of the four feat flags set for this player and match is enough to count as
				' an entry.
				For PL = 1 To 4
					If RCard.HomeFeat(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB, PL) = True Then
						SomeEntry = True
						Exit Function
					End If
				Next PL
				If RCard.VisiPoints(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB) <> "" Then
					If InStr(RCard.VisiPoints(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB), "F") = 0 Then
						SomeEntry = True
						Exit Function
					End If
				End If
				For PL = 1 To 4
					If RCard.VisiFeat(RoundInPlay, RoundMatchNUmber, SecMid, HVSUB, PL) = True Then
						SomeEntry = True
						Exit Function
					End If
				Next PL
			Next HVSUB
		Next SecMid
	End Function
	
	
#End Region





	''' <summary>
	''' Replaces the default header paint for selected columns with text turned 90 degrees, reading
	''' bottom to top.
	''' </summary>
	Private Sub DGH_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGH.CellPainting
		Dim GridD As Rectangle
		Dim PntSize As Size
		' RowIndex -1 is the column-header row. Column 2 and every column after ColHVAVG get
		' rotated text, and the others keep default painting.
		If e.RowIndex = -1 And (e.ColumnIndex = 2 Or e.ColumnIndex >= ColHVAVG + 1) Then
			e.PaintBackground(e.ClipBounds, True)
			GridD = DGH.GetColumnDisplayRectangle(e.ColumnIndex, True)
			' The measured text width becomes the vertical distance the rotated text needs.
			PntSize = TextRenderer.MeasureText(e.Value.ToString, FontA7)
			' Shifting down by the text width before turning -90 degrees makes the string end near
			' the top instead of above the cell.
			e.Graphics.TranslateTransform(0, PntSize.Width)
			e.Graphics.RotateTransform(-90)
			' In the rotated frame the coordinates swap: the point (GridD.Y, GridD.X) lands at
			' screen x = GridD.X, y = width − GridD.Y. If GridD.Y is 0 and the text is 40 wide, it
			' starts 40 pixels down and runs upward.
			e.Graphics.DrawString(e.Value.ToString, FontA7, Brushes.Black, New PointF(GridD.Y, GridD.X))
			' The rotation and the shift are undone in reverse order because the Graphics object
			' is shared with later cell painting.
			e.Graphics.RotateTransform(90)
			e.Graphics.TranslateTransform(0, 0 - PntSize.Width)
			' Handled = True stops the grid from drawing its own horizontal header text over the
			' rotated text.
			e.Handled = True
		End If
	End Sub
End Class
