<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSearchBanksEditor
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
        Me.colFrequencyLow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrequencyHi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStep = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDigitalMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnalogMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDecodeMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIFBand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveFile, Me.tsbExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(660, 25)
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
        Me.lblFile.Size = New System.Drawing.Size(640, 20)
        Me.lblFile.TabIndex = 1
        Me.lblFile.Text = "FILE"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(10, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(640, 20)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "FILE"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNum, Me.colFrequencyLow, Me.colFrequencyHi, Me.colStep, Me.colDigitalMode, Me.colAnalogMode, Me.colDecodeMode, Me.colIFBand, Me.colTag})
        Me.Grid.Location = New System.Drawing.Point(10, 75)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(640, 330)
        Me.Grid.TabIndex = 3
        '
        'colNum
        '
        Me.colNum.HeaderText = "NUM"
        Me.colNum.Name = "colNum"
        Me.colNum.ReadOnly = True
        Me.colNum.Width = 50
        '
        'colFrequencyLow
        '
        Me.colFrequencyLow.HeaderText = "FREQ LOW"
        Me.colFrequencyLow.Name = "colFrequencyLow"
        Me.colFrequencyLow.Width = 90
        '
        'colFrequencyHi
        '
        Me.colFrequencyHi.HeaderText = "FREQ HIGH"
        Me.colFrequencyHi.Name = "colFrequencyHi"
        Me.colFrequencyHi.Width = 90
        '
        'colStep
        '
        Me.colStep.HeaderText = "STEP"
        Me.colStep.Name = "colStep"
        Me.colStep.Width = 60
        '
        'colDigitalMode
        '
        Me.colDigitalMode.HeaderText = "DIGITAL"
        Me.colDigitalMode.Name = "colDigitalMode"
        Me.colDigitalMode.Width = 60
        '
        'colAnalogMode
        '
        Me.colAnalogMode.HeaderText = "ANALOG"
        Me.colAnalogMode.Name = "colAnalogMode"
        Me.colAnalogMode.Width = 60
        '
        'colDecodeMode
        '
        Me.colDecodeMode.HeaderText = "DECODE"
        Me.colDecodeMode.Name = "colDecodeMode"
        Me.colDecodeMode.Width = 60
        '
        'colIFBand
        '
        Me.colIFBand.HeaderText = "IF BW"
        Me.colIFBand.Name = "colIFBand"
        Me.colIFBand.Width = 50
        '
        'colTag
        '
        Me.colTag.HeaderText = "TAG"
        Me.colTag.MaxInputLength = 12
        Me.colTag.Name = "colTag"
        Me.colTag.Width = 110
        '
        'FrmSearchBanksEditor
        '
        Me.ClientSize = New System.Drawing.Size(660, 415)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmSearchBanksEditor"
        Me.Text = "SEARCH BANK EDITOR"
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
    Friend WithEvents colFrequencyLow As DataGridViewTextBoxColumn
    Friend WithEvents colFrequencyHi As DataGridViewTextBoxColumn
    Friend WithEvents colStep As DataGridViewTextBoxColumn
    Friend WithEvents colDigitalMode As DataGridViewTextBoxColumn
    Friend WithEvents colAnalogMode As DataGridViewTextBoxColumn
    Friend WithEvents colDecodeMode As DataGridViewTextBoxColumn
    Friend WithEvents colIFBand As DataGridViewTextBoxColumn
    Friend WithEvents colTag As DataGridViewTextBoxColumn
End Class
