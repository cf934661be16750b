<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGang
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGang))
    Me.lblCP1 = New System.Windows.Forms.Label
    Me.lblCP2 = New System.Windows.Forms.Label
    Me.lblPrint = New System.Windows.Forms.Label
    Me.picPlay2 = New System.Windows.Forms.PictureBox
    Me.picPlay1 = New System.Windows.Forms.PictureBox
    Me.lblSpot2 = New System.Windows.Forms.Label
    Me.lblSpot1 = New System.Windows.Forms.Label
    Me.lblRaceTo = New System.Windows.Forms.Label
    Me.lblWT = New System.Windows.Forms.Label
    Me.lblCA1 = New System.Windows.Forms.Label
    Me.lblCA2 = New System.Windows.Forms.Label
    Me.lblHandDesc = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.labDual = New System.Windows.Forms.Label
    Me.labDrag = New System.Windows.Forms.Label
    Me.lblMatchNumber = New System.Windows.Forms.Label
    Me.labSpeaker = New System.Windows.Forms.Label
    Me.labSPKon = New System.Windows.Forms.Label
    Me.labSPKoff = New System.Windows.Forms.Label
    Me.GimaRack = New System.Windows.Forms.PictureBox
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.lblText2 = New System.Windows.Forms.Label
    Me.lblText1 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.lblTG = New System.Windows.Forms.Label
    Me.lblTO = New System.Windows.Forms.Label
    Me.lblTR = New System.Windows.Forms.Label
    Me.lblTB = New System.Windows.Forms.Label
    Me.lblTY = New System.Windows.Forms.Label
    Me.lblTUP = New System.Windows.Forms.Label
    Me.lblTexting = New System.Windows.Forms.Label
    Me.TextStick = New System.Windows.Forms.TextBox
    Me.picGuard = New System.Windows.Forms.PictureBox
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.labID = New System.Windows.Forms.Label
    CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GimaRack, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picGuard, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblCP1
    '
    Me.lblCP1.BackColor = System.Drawing.Color.Transparent
    Me.lblCP1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblCP1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCP1.ForeColor = System.Drawing.Color.White
    Me.lblCP1.Location = New System.Drawing.Point(4, 2)
    Me.lblCP1.Name = "lblCP1"
    Me.lblCP1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblCP1.Size = New System.Drawing.Size(156, 14)
    Me.lblCP1.TabIndex = 573
    Me.lblCP1.Text = "-"
    Me.lblCP1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblCP2
    '
    Me.lblCP2.BackColor = System.Drawing.Color.Transparent
    Me.lblCP2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblCP2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCP2.ForeColor = System.Drawing.Color.White
    Me.lblCP2.Location = New System.Drawing.Point(65, 150)
    Me.lblCP2.Name = "lblCP2"
    Me.lblCP2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblCP2.Size = New System.Drawing.Size(183, 14)
    Me.lblCP2.TabIndex = 574
    Me.lblCP2.Text = "-"
    Me.lblCP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblPrint
    '
    Me.lblPrint.BackColor = System.Drawing.Color.Transparent
    Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblPrint.Image = CType(resources.GetObject("lblPrint.Image"), System.Drawing.Image)
    Me.lblPrint.Location = New System.Drawing.Point(168, 76)
    Me.lblPrint.Name = "lblPrint"
    Me.lblPrint.Size = New System.Drawing.Size(21, 22)
    Me.lblPrint.TabIndex = 579
    Me.ToolTip1.SetToolTip(Me.lblPrint, "Print Scorecard...")
    '
    'picPlay2
    '
    Me.picPlay2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.picPlay2.Location = New System.Drawing.Point(189, 37)
    Me.picPlay2.Name = "picPlay2"
    Me.picPlay2.Size = New System.Drawing.Size(60, 80)
    Me.picPlay2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.picPlay2.TabIndex = 578
    Me.picPlay2.TabStop = False
    '
    'picPlay1
    '
    Me.picPlay1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.picPlay1.Location = New System.Drawing.Point(2, 37)
    Me.picPlay1.Name = "picPlay1"
    Me.picPlay1.Size = New System.Drawing.Size(60, 80)
    Me.picPlay1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.picPlay1.TabIndex = 577
    Me.picPlay1.TabStop = False
    '
    'lblSpot2
    '
    Me.lblSpot2.BackColor = System.Drawing.Color.Silver
    Me.lblSpot2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblSpot2.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSpot2.ForeColor = System.Drawing.Color.Black
    Me.lblSpot2.Location = New System.Drawing.Point(123, 115)
    Me.lblSpot2.Name = "lblSpot2"
    Me.lblSpot2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblSpot2.Size = New System.Drawing.Size(125, 16)
    Me.lblSpot2.TabIndex = 586
    Me.lblSpot2.Text = "-"
    Me.lblSpot2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.lblSpot2.UseMnemonic = False
    '
    'lblSpot1
    '
    Me.lblSpot1.BackColor = System.Drawing.Color.Silver
    Me.lblSpot1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblSpot1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSpot1.ForeColor = System.Drawing.Color.Black
    Me.lblSpot1.Location = New System.Drawing.Point(3, 115)
    Me.lblSpot1.Name = "lblSpot1"
    Me.lblSpot1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblSpot1.Size = New System.Drawing.Size(120, 16)
    Me.lblSpot1.TabIndex = 585
    Me.lblSpot1.Text = "-"
    Me.lblSpot1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblSpot1.UseMnemonic = False
    '
    'lblRaceTo
    '
    Me.lblRaceTo.BackColor = System.Drawing.Color.Transparent
    Me.lblRaceTo.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblRaceTo.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRaceTo.ForeColor = System.Drawing.Color.White
    Me.lblRaceTo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.lblRaceTo.Location = New System.Drawing.Point(63, 96)
    Me.lblRaceTo.Name = "lblRaceTo"
    Me.lblRaceTo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblRaceTo.Size = New System.Drawing.Size(126, 19)
    Me.lblRaceTo.TabIndex = 584
    Me.lblRaceTo.Text = "-"
    Me.lblRaceTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblWT
    '
    Me.lblWT.BackColor = System.Drawing.Color.Transparent
    Me.lblWT.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblWT.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblWT.ForeColor = System.Drawing.Color.White
    Me.lblWT.Location = New System.Drawing.Point(61, 38)
    Me.lblWT.Name = "lblWT"
    Me.lblWT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblWT.Size = New System.Drawing.Size(129, 58)
    Me.lblWT.TabIndex = 581
    Me.lblWT.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'lblCA1
    '
    Me.lblCA1.BackColor = System.Drawing.Color.Yellow
    Me.lblCA1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblCA1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCA1.ForeColor = System.Drawing.Color.Black
    Me.lblCA1.Location = New System.Drawing.Point(3, 16)
    Me.lblCA1.Name = "lblCA1"
    Me.lblCA1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblCA1.Size = New System.Drawing.Size(245, 20)
    Me.lblCA1.TabIndex = 582
    Me.lblCA1.Text = "-"
    Me.lblCA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblCA2
    '
    Me.lblCA2.BackColor = System.Drawing.Color.Yellow
    Me.lblCA2.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.lblCA2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCA2.ForeColor = System.Drawing.Color.Black
    Me.lblCA2.Location = New System.Drawing.Point(3, 132)
    Me.lblCA2.Name = "lblCA2"
    Me.lblCA2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblCA2.Size = New System.Drawing.Size(245, 18)
    Me.lblCA2.TabIndex = 583
    Me.lblCA2.Text = "-"
    Me.lblCA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblHandDesc
    '
    Me.lblHandDesc.BackColor = System.Drawing.Color.Transparent
    Me.lblHandDesc.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblHandDesc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHandDesc.ForeColor = System.Drawing.Color.White
    Me.lblHandDesc.Image = CType(resources.GetObject("lblHandDesc.Image"), System.Drawing.Image)
    Me.lblHandDesc.Location = New System.Drawing.Point(2, 151)
    Me.lblHandDesc.Name = "lblHandDesc"
    Me.lblHandDesc.Size = New System.Drawing.Size(57, 14)
    Me.lblHandDesc.TabIndex = 588
    Me.lblHandDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lblHandDesc, "Players already set to their assigned table.")
    Me.lblHandDesc.Visible = False
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
    Me.Label1.Location = New System.Drawing.Point(232, 1)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(15, 15)
    Me.Label1.TabIndex = 587
    '
    'labDual
    '
    Me.labDual.BackColor = System.Drawing.Color.Silver
    Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
    Me.labDual.Image = CType(resources.GetObject("labDual.Image"), System.Drawing.Image)
    Me.labDual.Location = New System.Drawing.Point(145, 1)
    Me.labDual.Name = "labDual"
    Me.labDual.Size = New System.Drawing.Size(12, 12)
    Me.labDual.TabIndex = 607
    Me.labDual.Visible = False
    '
    'labDrag
    '
    Me.labDrag.BackColor = System.Drawing.Color.Transparent
    Me.labDrag.Cursor = System.Windows.Forms.Cursors.Hand
    Me.labDrag.Image = CType(resources.GetObject("labDrag.Image"), System.Drawing.Image)
    Me.labDrag.Location = New System.Drawing.Point(199, 1)
    Me.labDrag.Name = "labDrag"
    Me.labDrag.Size = New System.Drawing.Size(15, 15)
    Me.labDrag.TabIndex = 608
    '
    'lblMatchNumber
    '
    Me.lblMatchNumber.AutoSize = True
    Me.lblMatchNumber.Location = New System.Drawing.Point(26, 5)
    Me.lblMatchNumber.Name = "lblMatchNumber"
    Me.lblMatchNumber.Size = New System.Drawing.Size(47, 13)
    Me.lblMatchNumber.TabIndex = 609
    Me.lblMatchNumber.Text = "Match #"
    Me.lblMatchNumber.Visible = False
    '
    'labSpeaker
    '
    Me.labSpeaker.BackColor = System.Drawing.Color.Transparent
    Me.labSpeaker.Cursor = System.Windows.Forms.Cursors.Hand
    Me.labSpeaker.Image = CType(resources.GetObject("labSpeaker.Image"), System.Drawing.Image)
    Me.labSpeaker.Location = New System.Drawing.Point(217, 1)
    Me.labSpeaker.Name = "labSpeaker"
    Me.labSpeaker.Size = New System.Drawing.Size(15, 15)
    Me.labSpeaker.TabIndex = 610
    '
    'labSPKon
    '
    Me.labSPKon.BackColor = System.Drawing.Color.Transparent
    Me.labSPKon.Cursor = System.Windows.Forms.Cursors.Hand
    Me.labSPKon.Image = CType(resources.GetObject("labSPKon.Image"), System.Drawing.Image)
    Me.labSPKon.Location = New System.Drawing.Point(108, 1)
    Me.labSPKon.Name = "labSPKon"
    Me.labSPKon.Size = New System.Drawing.Size(15, 15)
    Me.labSPKon.TabIndex = 611
    Me.labSPKon.Visible = False
    '
    'labSPKoff
    '
    Me.labSPKoff.BackColor = System.Drawing.Color.Transparent
    Me.labSPKoff.Cursor = System.Windows.Forms.Cursors.Hand
    Me.labSPKoff.Image = CType(resources.GetObject("labSPKoff.Image"), System.Drawing.Image)
    Me.labSPKoff.Location = New System.Drawing.Point(124, 1)
    Me.labSPKoff.Name = "labSPKoff"
    Me.labSPKoff.Size = New System.Drawing.Size(15, 15)
    Me.labSPKoff.TabIndex = 612
    Me.labSPKoff.Visible = False
    '
    'GimaRack
    '
    Me.GimaRack.BackColor = System.Drawing.Color.Yellow
    Me.GimaRack.Cursor = System.Windows.Forms.Cursors.Hand
    Me.GimaRack.Location = New System.Drawing.Point(3, 132)
    Me.GimaRack.Name = "GimaRack"
    Me.GimaRack.Size = New System.Drawing.Size(25, 18)
    Me.GimaRack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.GimaRack.TabIndex = 695
    Me.GimaRack.TabStop = False
    '
    'ToolTip1
    '
    Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
    Me.ToolTip1.ForeColor = System.Drawing.Color.Black
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ShowAlways = True
    '
    'lblText2
    '
    Me.lblText2.BackColor = System.Drawing.Color.Transparent
    Me.lblText2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblText2.Image = CType(resources.GetObject("lblText2.Image"), System.Drawing.Image)
    Me.lblText2.Location = New System.Drawing.Point(232, 99)
    Me.lblText2.Name = "lblText2"
    Me.lblText2.Size = New System.Drawing.Size(15, 15)
    Me.lblText2.TabIndex = 696
    Me.ToolTip1.SetToolTip(Me.lblText2, "Text Player")
    '
    'lblText1
    '
    Me.lblText1.BackColor = System.Drawing.Color.Transparent
    Me.lblText1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblText1.Image = CType(resources.GetObject("lblText1.Image"), System.Drawing.Image)
    Me.lblText1.Location = New System.Drawing.Point(3, 99)
    Me.lblText1.Name = "lblText1"
    Me.lblText1.Size = New System.Drawing.Size(15, 15)
    Me.lblText1.TabIndex = 697
    Me.ToolTip1.SetToolTip(Me.lblText1, "Text Player")
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Silver
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
    Me.Label3.Location = New System.Drawing.Point(185, 2)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(12, 12)
    Me.Label3.TabIndex = 699
    Me.ToolTip1.SetToolTip(Me.Label3, "Post it note")
    '
    'lblTG
    '
    Me.lblTG.BackColor = System.Drawing.Color.Transparent
    Me.lblTG.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTG.Image = CType(resources.GetObject("lblTG.Image"), System.Drawing.Image)
    Me.lblTG.Location = New System.Drawing.Point(273, 18)
    Me.lblTG.Name = "lblTG"
    Me.lblTG.Size = New System.Drawing.Size(15, 15)
    Me.lblTG.TabIndex = 702
    Me.ToolTip1.SetToolTip(Me.lblTG, "Text Player")
    Me.lblTG.Visible = False
    '
    'lblTO
    '
    Me.lblTO.BackColor = System.Drawing.Color.Transparent
    Me.lblTO.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTO.Image = CType(resources.GetObject("lblTO.Image"), System.Drawing.Image)
    Me.lblTO.Location = New System.Drawing.Point(273, 42)
    Me.lblTO.Name = "lblTO"
    Me.lblTO.Size = New System.Drawing.Size(15, 15)
    Me.lblTO.TabIndex = 703
    Me.ToolTip1.SetToolTip(Me.lblTO, "Text Player")
    Me.lblTO.Visible = False
    '
    'lblTR
    '
    Me.lblTR.BackColor = System.Drawing.Color.Transparent
    Me.lblTR.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTR.Image = CType(resources.GetObject("lblTR.Image"), System.Drawing.Image)
    Me.lblTR.Location = New System.Drawing.Point(273, 67)
    Me.lblTR.Name = "lblTR"
    Me.lblTR.Size = New System.Drawing.Size(15, 15)
    Me.lblTR.TabIndex = 704
    Me.ToolTip1.SetToolTip(Me.lblTR, "Text Player")
    Me.lblTR.Visible = False
    '
    'lblTB
    '
    Me.lblTB.BackColor = System.Drawing.Color.Transparent
    Me.lblTB.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTB.Image = CType(resources.GetObject("lblTB.Image"), System.Drawing.Image)
    Me.lblTB.Location = New System.Drawing.Point(273, 96)
    Me.lblTB.Name = "lblTB"
    Me.lblTB.Size = New System.Drawing.Size(15, 15)
    Me.lblTB.TabIndex = 705
    Me.ToolTip1.SetToolTip(Me.lblTB, "Text Player")
    Me.lblTB.Visible = False
    '
    'lblTY
    '
    Me.lblTY.BackColor = System.Drawing.Color.Transparent
    Me.lblTY.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTY.Image = CType(resources.GetObject("lblTY.Image"), System.Drawing.Image)
    Me.lblTY.Location = New System.Drawing.Point(273, 118)
    Me.lblTY.Name = "lblTY"
    Me.lblTY.Size = New System.Drawing.Size(15, 15)
    Me.lblTY.TabIndex = 706
    Me.ToolTip1.SetToolTip(Me.lblTY, "Text Player")
    Me.lblTY.Visible = False
    '
    'lblTUP
    '
    Me.lblTUP.BackColor = System.Drawing.Color.Transparent
    Me.lblTUP.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblTUP.Image = CType(resources.GetObject("lblTUP.Image"), System.Drawing.Image)
    Me.lblTUP.Location = New System.Drawing.Point(273, -2)
    Me.lblTUP.Name = "lblTUP"
    Me.lblTUP.Size = New System.Drawing.Size(15, 15)
    Me.lblTUP.TabIndex = 707
    Me.ToolTip1.SetToolTip(Me.lblTUP, "Text Player")
    Me.lblTUP.Visible = False
    '
    'lblTexting
    '
    Me.lblTexting.BackColor = System.Drawing.Color.Transparent
    Me.lblTexting.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTexting.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTexting.ForeColor = System.Drawing.Color.White
    Me.lblTexting.Image = CType(resources.GetObject("lblTexting.Image"), System.Drawing.Image)
    Me.lblTexting.Location = New System.Drawing.Point(1, 115)
    Me.lblTexting.Name = "lblTexting"
    Me.lblTexting.Size = New System.Drawing.Size(246, 16)
    Me.lblTexting.TabIndex = 709
    Me.lblTexting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lblTexting, "Players already set to their assigned table.")
    Me.lblTexting.Visible = False
    '
    'TextStick
    '
    Me.TextStick.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.TextStick.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextStick.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextStick.ForeColor = System.Drawing.Color.Black
    Me.TextStick.Location = New System.Drawing.Point(185, 18)
    Me.TextStick.Multiline = True
    Me.TextStick.Name = "TextStick"
    Me.TextStick.Size = New System.Drawing.Size(43, 32)
    Me.TextStick.TabIndex = 700
    Me.TextStick.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.TextStick.Visible = False
    '
    'picGuard
    '
    Me.picGuard.BackColor = System.Drawing.Color.DimGray
    Me.picGuard.Location = New System.Drawing.Point(66, 154)
    Me.picGuard.Name = "picGuard"
    Me.picGuard.Size = New System.Drawing.Size(8, 9)
    Me.picGuard.TabIndex = 701
    Me.picGuard.TabStop = False
    '
    'Timer1
    '
    Me.Timer1.Interval = 1500
    '
    'labID
    '
    Me.labID.BackColor = System.Drawing.Color.Transparent
    Me.labID.Cursor = System.Windows.Forms.Cursors.Help
    Me.labID.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.labID.ForeColor = System.Drawing.Color.Black
    Me.labID.Location = New System.Drawing.Point(162, 2)
    Me.labID.Name = "labID"
    Me.labID.Size = New System.Drawing.Size(20, 12)
    Me.labID.TabIndex = 710
    Me.labID.Text = "#64"
    Me.labID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ToolTip1.SetToolTip(Me.labID, "Dispatch ID#")
    Me.labID.UseCompatibleTextRendering = True
    '
    'frmGang
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.White
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(248, 166)
    Me.ControlBox = False
    Me.Controls.Add(Me.labID)
    Me.Controls.Add(Me.lblTexting)
    Me.Controls.Add(Me.lblTUP)
    Me.Controls.Add(Me.lblTY)
    Me.Controls.Add(Me.lblTB)
    Me.Controls.Add(Me.lblTR)
    Me.Controls.Add(Me.lblTO)
    Me.Controls.Add(Me.lblTG)
    Me.Controls.Add(Me.picGuard)
    Me.Controls.Add(Me.TextStick)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.GimaRack)
    Me.Controls.Add(Me.lblText1)
    Me.Controls.Add(Me.lblText2)
    Me.Controls.Add(Me.labSPKoff)
    Me.Controls.Add(Me.labSPKon)
    Me.Controls.Add(Me.labSpeaker)
    Me.Controls.Add(Me.lblMatchNumber)
    Me.Controls.Add(Me.labDrag)
    Me.Controls.Add(Me.lblPrint)
    Me.Controls.Add(Me.labDual)
    Me.Controls.Add(Me.lblHandDesc)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblSpot2)
    Me.Controls.Add(Me.lblSpot1)
    Me.Controls.Add(Me.lblRaceTo)
    Me.Controls.Add(Me.lblCA1)
    Me.Controls.Add(Me.picPlay2)
    Me.Controls.Add(Me.picPlay1)
    Me.Controls.Add(Me.lblCP1)
    Me.Controls.Add(Me.lblCP2)
    Me.Controls.Add(Me.lblWT)
    Me.Controls.Add(Me.lblCA2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmGang"
    Me.Opacity = 0
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.TopMost = True
    CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GimaRack, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picGuard, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblPrint As System.Windows.Forms.Label
	Friend WithEvents picPlay2 As System.Windows.Forms.PictureBox
	Friend WithEvents picPlay1 As System.Windows.Forms.PictureBox
	Public WithEvents lblCP1 As System.Windows.Forms.Label
	Public WithEvents lblCP2 As System.Windows.Forms.Label
	Public WithEvents lblSpot2 As System.Windows.Forms.Label
	Public WithEvents lblSpot1 As System.Windows.Forms.Label
	Public WithEvents lblRaceTo As System.Windows.Forms.Label
	Public WithEvents lblWT As System.Windows.Forms.Label
	Public WithEvents lblCA1 As System.Windows.Forms.Label
	Public WithEvents lblCA2 As System.Windows.Forms.Label
  Friend WithEvents lblHandDesc As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents labDual As System.Windows.Forms.Label
  Friend WithEvents labDrag As System.Windows.Forms.Label
  Friend WithEvents lblMatchNumber As System.Windows.Forms.Label
  Friend WithEvents labSpeaker As System.Windows.Forms.Label
  Friend WithEvents labSPKon As System.Windows.Forms.Label
  Friend WithEvents labSPKoff As System.Windows.Forms.Label
  Friend WithEvents GimaRack As System.Windows.Forms.PictureBox
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents lblText2 As System.Windows.Forms.Label
  Friend WithEvents lblText1 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TextStick As System.Windows.Forms.TextBox
  Friend WithEvents picGuard As System.Windows.Forms.PictureBox
  Friend WithEvents lblTG As System.Windows.Forms.Label
  Friend WithEvents lblTO As System.Windows.Forms.Label
  Friend WithEvents lblTR As System.Windows.Forms.Label
  Friend WithEvents lblTB As System.Windows.Forms.Label
  Friend WithEvents lblTY As System.Windows.Forms.Label
  Friend WithEvents lblTUP As System.Windows.Forms.Label
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents lblTexting As System.Windows.Forms.Label
  Friend WithEvents labID As System.Windows.Forms.Label
End Class
