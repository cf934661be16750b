<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMSauto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSauto))
        Me.lstSMS = New System.Windows.Forms.ListBox()
        Me.lstMonth = New System.Windows.Forms.ListBox()
        Me.labTotalUse = New System.Windows.Forms.Label()
        Me.labTtlPayment = New System.Windows.Forms.Label()
        Me.labBalanceOwe = New System.Windows.Forms.Label()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.butLog = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labPlease = New System.Windows.Forms.Label()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labTtlSent = New System.Windows.Forms.Label()
        Me.lstFolder = New System.Windows.Forms.ListBox()
        Me.butLoadUser = New System.Windows.Forms.Button()
        Me.butInvoice = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.labDirect = New System.Windows.Forms.Label()
        Me.chkShort = New System.Windows.Forms.CheckBox()
        Me.lstOwed = New System.Windows.Forms.ListBox()
        Me.labInvoiceNeeded = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstSMS
        '
        Me.lstSMS.BackColor = System.Drawing.Color.White
        Me.lstSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstSMS.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSMS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lstSMS.FormattingEnabled = True
        Me.lstSMS.ItemHeight = 16
        Me.lstSMS.Location = New System.Drawing.Point(158, 72)
        Me.lstSMS.Name = "lstSMS"
        Me.lstSMS.Size = New System.Drawing.Size(384, 178)
        Me.lstSMS.TabIndex = 0
        '
        'lstMonth
        '
        Me.lstMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstMonth.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMonth.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lstMonth.FormattingEnabled = True
        Me.lstMonth.ItemHeight = 16
        Me.lstMonth.Location = New System.Drawing.Point(160, 283)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstMonth.Size = New System.Drawing.Size(134, 194)
        Me.lstMonth.TabIndex = 1
        '
        'labTotalUse
        '
        Me.labTotalUse.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labTotalUse.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTotalUse.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labTotalUse.Location = New System.Drawing.Point(454, 322)
        Me.labTotalUse.Name = "labTotalUse"
        Me.labTotalUse.Size = New System.Drawing.Size(91, 19)
        Me.labTotalUse.TabIndex = 2
        Me.labTotalUse.Text = "Label1"
        '
        'labTtlPayment
        '
        Me.labTtlPayment.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labTtlPayment.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labTtlPayment.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labTtlPayment.Location = New System.Drawing.Point(454, 361)
        Me.labTtlPayment.Name = "labTtlPayment"
        Me.labTtlPayment.Size = New System.Drawing.Size(91, 19)
        Me.labTtlPayment.TabIndex = 3
        Me.labTtlPayment.Text = "Label1"
        '
        'labBalanceOwe
        '
        Me.labBalanceOwe.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labBalanceOwe.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labBalanceOwe.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labBalanceOwe.Location = New System.Drawing.Point(454, 400)
        Me.labBalanceOwe.Name = "labBalanceOwe"
        Me.labBalanceOwe.Size = New System.Drawing.Size(91, 19)
        Me.labBalanceOwe.TabIndex = 4
        Me.labBalanceOwe.Text = "Label1"
        '
        'txtPayment
        '
        Me.txtPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayment.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txtPayment.Location = New System.Drawing.Point(3, 397)
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.Size = New System.Drawing.Size(113, 20)
        Me.txtPayment.TabIndex = 5
        Me.txtPayment.Visible = False
        '
        'butLog
        '
        Me.butLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butLog.Location = New System.Drawing.Point(12, 354)
        Me.butLog.Name = "butLog"
        Me.butLog.Size = New System.Drawing.Size(90, 37)
        Me.butLog.TabIndex = 6
        Me.butLog.Text = "Log Payment"
        Me.butLog.UseVisualStyleBackColor = False
        Me.butLog.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(30, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 64)
        Me.Label1.TabIndex = 7
        '
        'labPlease
        '
        Me.labPlease.BackColor = System.Drawing.Color.WhiteSmoke
        Me.labPlease.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlease.ForeColor = System.Drawing.Color.DimGray
        Me.labPlease.Location = New System.Drawing.Point(603, 354)
        Me.labPlease.Name = "labPlease"
        Me.labPlease.Size = New System.Drawing.Size(171, 153)
        Me.labPlease.TabIndex = 8
        Me.labPlease.Text = "Instructions:"
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHead.ForeColor = System.Drawing.Color.Green
        Me.lblHead.Location = New System.Drawing.Point(157, 50)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(382, 22)
        Me.lblHead.TabIndex = 9
        Me.lblHead.Text = "DATE      EVENT                      SMS / PER"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(162, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 22)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "LAST 12 MONTHS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(100, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(512, 22)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "AUTO-TEXT USAGE STATEMENT"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labTtlSent
        '
        Me.labTtlSent.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labTtlSent.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTtlSent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labTtlSent.Location = New System.Drawing.Point(454, 283)
        Me.labTtlSent.Name = "labTtlSent"
        Me.labTtlSent.Size = New System.Drawing.Size(90, 19)
        Me.labTtlSent.TabIndex = 12
        Me.labTtlSent.Text = "Label1"
        '
        'lstFolder
        '
        Me.lstFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFolder.FormattingEnabled = True
        Me.lstFolder.ItemHeight = 16
        Me.lstFolder.Location = New System.Drawing.Point(600, 41)
        Me.lstFolder.Name = "lstFolder"
        Me.lstFolder.Size = New System.Drawing.Size(174, 180)
        Me.lstFolder.TabIndex = 13
        '
        'butLoadUser
        '
        Me.butLoadUser.BackColor = System.Drawing.Color.Silver
        Me.butLoadUser.Location = New System.Drawing.Point(603, 240)
        Me.butLoadUser.Name = "butLoadUser"
        Me.butLoadUser.Size = New System.Drawing.Size(171, 28)
        Me.butLoadUser.TabIndex = 14
        Me.butLoadUser.Text = "Load User Data"
        Me.butLoadUser.UseVisualStyleBackColor = False
        '
        'butInvoice
        '
        Me.butInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butInvoice.Location = New System.Drawing.Point(300, 432)
        Me.butInvoice.Name = "butInvoice"
        Me.butInvoice.Size = New System.Drawing.Size(148, 45)
        Me.butInvoice.TabIndex = 15
        Me.butInvoice.Text = "Create Invoice"
        Me.butInvoice.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(300, 400)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 19)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "To be Invoiced:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(300, 361)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 19)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Invoiced to date:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(300, 322)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 19)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Total SMS Cost:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(300, 283)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 19)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "TTL SMS Sent:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(12, 439)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 66)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Payment Request / Full Statement"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'labDirect
        '
        Me.labDirect.BackColor = System.Drawing.Color.Transparent
        Me.labDirect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDirect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDirect.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labDirect.Image = CType(resources.GetObject("labDirect.Image"), System.Drawing.Image)
        Me.labDirect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labDirect.Location = New System.Drawing.Point(609, 283)
        Me.labDirect.Name = "labDirect"
        Me.labDirect.Size = New System.Drawing.Size(160, 21)
        Me.labDirect.TabIndex = 598
        Me.labDirect.Text = "Open User Directory"
        Me.labDirect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkShort
        '
        Me.chkShort.AutoSize = True
        Me.chkShort.BackColor = System.Drawing.Color.White
        Me.chkShort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShort.Location = New System.Drawing.Point(457, 450)
        Me.chkShort.Name = "chkShort"
        Me.chkShort.Size = New System.Drawing.Size(52, 18)
        Me.chkShort.TabIndex = 599
        Me.chkShort.Text = "Short"
        Me.chkShort.UseVisualStyleBackColor = False
        '
        'lstOwed
        '
        Me.lstOwed.Enabled = False
        Me.lstOwed.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOwed.ForeColor = System.Drawing.Color.Black
        Me.lstOwed.FormattingEnabled = True
        Me.lstOwed.ItemHeight = 14
        Me.lstOwed.Location = New System.Drawing.Point(795, 41)
        Me.lstOwed.Name = "lstOwed"
        Me.lstOwed.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOwed.Size = New System.Drawing.Size(174, 466)
        Me.lstOwed.TabIndex = 601
        '
        'labInvoiceNeeded
        '
        Me.labInvoiceNeeded.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labInvoiceNeeded.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInvoiceNeeded.ForeColor = System.Drawing.Color.Firebrick
        Me.labInvoiceNeeded.Location = New System.Drawing.Point(795, 12)
        Me.labInvoiceNeeded.Name = "labInvoiceNeeded"
        Me.labInvoiceNeeded.Size = New System.Drawing.Size(173, 18)
        Me.labInvoiceNeeded.TabIndex = 602
        Me.labInvoiceNeeded.Text = "PROCESS INVOICE "
        Me.labInvoiceNeeded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labInvoiceNeeded.Visible = False
        '
        'frmSMSauto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(991, 536)
        Me.Controls.Add(Me.labInvoiceNeeded)
        Me.Controls.Add(Me.lstOwed)
        Me.Controls.Add(Me.chkShort)
        Me.Controls.Add(Me.labDirect)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.butInvoice)
        Me.Controls.Add(Me.butLoadUser)
        Me.Controls.Add(Me.lstFolder)
        Me.Controls.Add(Me.labTtlSent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.labPlease)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butLog)
        Me.Controls.Add(Me.txtPayment)
        Me.Controls.Add(Me.labBalanceOwe)
        Me.Controls.Add(Me.labTtlPayment)
        Me.Controls.Add(Me.labTotalUse)
        Me.Controls.Add(Me.lstMonth)
        Me.Controls.Add(Me.lstSMS)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMSauto"
        Me.Text = "Auto-Text Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstSMS As ListBox
    Friend WithEvents lstMonth As ListBox
    Friend WithEvents labTotalUse As Label
    Friend WithEvents labTtlPayment As Label
    Friend WithEvents labBalanceOwe As Label
    Friend WithEvents txtPayment As TextBox
    Friend WithEvents butLog As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents labPlease As Label
    Friend WithEvents lblHead As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents labTtlSent As Label
    Friend WithEvents lstFolder As ListBox
    Friend WithEvents butLoadUser As Button
    Friend WithEvents butInvoice As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents labDirect As Label
    Friend WithEvents chkShort As CheckBox
    Friend WithEvents lstOwed As ListBox
    Friend WithEvents labInvoiceNeeded As Label
End Class
