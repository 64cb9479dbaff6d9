<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScanGroupEditor
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveFile = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.colNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colByte1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colByte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colByte3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colByte4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colByte5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAuto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveFile, Me.tsbExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(600, 25)
        Me.ToolStrip.TabIndex = 0
        '
        'tsbSaveFile
        '
        Me.tsbSaveFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSaveFile.Name = "tsbSaveFile"
        Me.tsbSaveFile.Text = "Save"
        Me.tsbSaveFile.ToolTipText = "Save File"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Text = "Exit"
        Me.tsbExit.ToolTipText = "Exit"
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(10, 30)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(580, 20)
        Me.lblFile.TabIndex = 1
        Me.lblFile.Text = "FILE"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(10, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(580, 20)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "FILE"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNum, Me.colByte1, Me.colByte2, Me.colByte3, Me.colByte4, Me.colByte5, Me.colDelay, Me.colFree, Me.colAuto})
        Me.Grid.Location = New System.Drawing.Point(10, 75)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(580, 330)
        Me.Grid.TabIndex = 3
        '
        'colNum
        '
        Me.colNum.HeaderText = "NUM"
        Me.colNum.Name = "colNum"
        Me.colNum.ReadOnly = True
        Me.colNum.Width = 50
        '
        'colByte1
        '
        Me.colByte1.HeaderText = "BYTE1"
        Me.colByte1.Name = "colByte1"
        Me.colByte1.Width = 65
        '
        'colByte2
        '
        Me.colByte2.HeaderText = "BYTE2"
        Me.colByte2.Name = "colByte2"
        Me.colByte2.Width = 65
        '
        'colByte3
        '
        Me.colByte3.HeaderText = "BYTE3"
        Me.colByte3.Name = "colByte3"
        Me.colByte3.Width = 65
        '
        'colByte4
        '
        Me.colByte4.HeaderText = "BYTE4"
        Me.colByte4.Name = "colByte4"
        Me.colByte4.Width = 65
        '
        'colByte5
        '
        Me.colByte5.HeaderText = "BYTE5"
        Me.colByte5.Name = "colByte5"
        Me.colByte5.Width = 65
        '
        'colDelay
        '
        Me.colDelay.HeaderText = "DELAY"
        Me.colDelay.Name = "colDelay"
        Me.colDelay.Width = 65
        '
        'colFree
        '
        Me.colFree.HeaderText = "FREE"
        Me.colFree.Name = "colFree"
        Me.colFree.Width = 65
        '
        'colAuto
        '
        Me.colAuto.HeaderText = "AUTO"
        Me.colAuto.Name = "colAuto"
        Me.colAuto.Width = 65
        '
        'FrmScanGroupEditor
        '
        Me.ClientSize = New System.Drawing.Size(600, 415)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmScanGroupEditor"
        Me.Text = "SCAN GROUP EDITOR"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents tsbSaveFile As ToolStripButton
    Friend WithEvents tsbExit As ToolStripButton
    Friend WithEvents lblFile As Label
    Friend WithEvents lblInfo As Label
    Friend WithEvents Grid As DataGridView
    Friend WithEvents colNum As DataGridViewTextBoxColumn
    Friend WithEvents colByte1 As DataGridViewTextBoxColumn
    Friend WithEvents colByte2 As DataGridViewTextBoxColumn
    Friend WithEvents colByte3 As DataGridViewTextBoxColumn
    Friend WithEvents colByte4 As DataGridViewTextBoxColumn
    Friend WithEvents colByte5 As DataGridViewTextBoxColumn
    Friend WithEvents colDelay As DataGridViewTextBoxColumn
    Friend WithEvents colFree As DataGridViewTextBoxColumn
    Friend WithEvents colAuto As DataGridViewTextBoxColumn
End Class
