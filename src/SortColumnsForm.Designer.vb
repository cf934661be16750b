<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SortColumnsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SortColumnsForm))
        Me.btnReset = New System.Windows.Forms.Button
        Me.chkCloseSort = New System.Windows.Forms.CheckBox
        Me.btnSort = New System.Windows.Forms.Button
        Me.dgvSortColumns = New System.Windows.Forms.DataGridView
        Me.cmbField = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.cmbOrder = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDeleteLevel = New System.Windows.Forms.Button
        Me.btnAddLevel = New System.Windows.Forms.Button
        CType(Me.dgvSortColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReset
        '
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(216, 10)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(87, 23)
        Me.btnReset.TabIndex = 15
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'chkCloseSort
        '
        Me.chkCloseSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCloseSort.AutoSize = True
        Me.chkCloseSort.Checked = True
        Me.chkCloseSort.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCloseSort.Location = New System.Drawing.Point(28, 231)
        Me.chkCloseSort.Name = "chkCloseSort"
        Me.chkCloseSort.Size = New System.Drawing.Size(89, 17)
        Me.chkCloseSort.TabIndex = 14
        Me.chkCloseSort.Text = "Close on Sort"
        Me.chkCloseSort.UseVisualStyleBackColor = True
        '
        'btnSort
        '
        Me.btnSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSort.Location = New System.Drawing.Point(184, 225)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(75, 23)
        Me.btnSort.TabIndex = 13
        Me.btnSort.Text = "Sort"
        Me.btnSort.UseVisualStyleBackColor = True
        '
        'dgvSortColumns
        '
        Me.dgvSortColumns.AllowUserToAddRows = False
        Me.dgvSortColumns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSortColumns.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSortColumns.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cmbField, Me.cmbOrder})
        Me.dgvSortColumns.Location = New System.Drawing.Point(28, 39)
        Me.dgvSortColumns.Name = "dgvSortColumns"
        Me.dgvSortColumns.RowHeadersWidth = 90
        Me.dgvSortColumns.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvSortColumns.Size = New System.Drawing.Size(312, 180)
        Me.dgvSortColumns.TabIndex = 12
        '
        'cmbField
        '
        Me.cmbField.FillWeight = 139.0863!
        Me.cmbField.HeaderText = "Column"
        Me.cmbField.Name = "cmbField"
        Me.cmbField.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'cmbOrder
        '
        Me.cmbOrder.FillWeight = 60.9137!
        Me.cmbOrder.HeaderText = "Order"
        Me.cmbOrder.Items.AddRange(New Object() {SORT_MODE_ASCENDING, SORT_MODE_DESCENDING})
        Me.cmbOrder.Name = "cmbOrder"
        Me.cmbOrder.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cmbOrder.Width = 97
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(265, 225)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDeleteLevel
        '
        Me.btnDeleteLevel.Image = CType(resources.GetObject("btnDeleteLevel.Image"), System.Drawing.Image)
        Me.btnDeleteLevel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteLevel.Location = New System.Drawing.Point(116, 10)
        Me.btnDeleteLevel.Name = "btnDeleteLevel"
        Me.btnDeleteLevel.Size = New System.Drawing.Size(94, 23)
        Me.btnDeleteLevel.TabIndex = 10
        Me.btnDeleteLevel.Text = "Delete Level"
        Me.btnDeleteLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteLevel.UseVisualStyleBackColor = True
        '
        'btnAddLevel
        '
        Me.btnAddLevel.Image = CType(resources.GetObject("btnAddLevel.Image"), System.Drawing.Image)
        Me.btnAddLevel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddLevel.Location = New System.Drawing.Point(28, 10)
        Me.btnAddLevel.Name = "btnAddLevel"
        Me.btnAddLevel.Size = New System.Drawing.Size(82, 23)
        Me.btnAddLevel.TabIndex = 9
        Me.btnAddLevel.Text = "Add Level"
        Me.btnAddLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddLevel.UseVisualStyleBackColor = True
        '
        'SortColumnsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 258)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.chkCloseSort)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.dgvSortColumns)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteLevel)
        Me.Controls.Add(Me.btnAddLevel)
        Me.Name = "SortColumnsForm"
        Me.Text = "SortColumnsForm"
        CType(Me.dgvSortColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnReset As System.Windows.Forms.Button
    Private WithEvents chkCloseSort As System.Windows.Forms.CheckBox
    Private WithEvents btnSort As System.Windows.Forms.Button
    Private WithEvents dgvSortColumns As System.Windows.Forms.DataGridView
    Private WithEvents cmbField As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents cmbOrder As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents btnDeleteLevel As System.Windows.Forms.Button
    Private WithEvents btnAddLevel As System.Windows.Forms.Button
End Class
