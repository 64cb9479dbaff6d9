<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChannels
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChannels))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSaveChannels = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPathFileChannel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTypeFileChannel = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCopyRow = New System.Windows.Forms.ToolStripButton()
        Me.tsbPasteRow = New System.Windows.Forms.ToolStripButton()
        Me.tsbCutRow = New System.Windows.Forms.ToolStripButton()
        Me.tsCleanRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbUpRow = New System.Windows.Forms.ToolStripButton()
        Me.tsbDownRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAbout = New System.Windows.Forms.ToolStripButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbBankName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPathFileBank = New System.Windows.Forms.Label()
        Me.lblTypeFileBank = New System.Windows.Forms.Label()
        Me.mnuChannelsEditor = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportPrisatroCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportPrisatroCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExportSimpleCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportSDRSharpCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindDuplicateFrequencies = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuClearPassChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuClearProtectChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSaveBankName = New System.Windows.Forms.Button()
        Me.colBank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStep = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colMode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colIfBand = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCCode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colSlot = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colPass = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colProtect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.mnuChannelsEditor.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBank, Me.colChannel, Me.colFrequency, Me.colTag, Me.colStep, Me.colMode, Me.colIfBand, Me.colCCode, Me.colSlot, Me.colPass, Me.colProtect})
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(11, 271)
        Me.Grid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 62
        Me.Grid.RowTemplate.Height = 28
        Me.Grid.Size = New System.Drawing.Size(1280, 508)
        Me.Grid.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(996, 235)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSaveChannels
        '
        Me.btnSaveChannels.Location = New System.Drawing.Point(1119, 234)
        Me.btnSaveChannels.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveChannels.Name = "btnSaveChannels"
        Me.btnSaveChannels.Size = New System.Drawing.Size(172, 28)
        Me.btnSaveChannels.TabIndex = 6
        Me.btnSaveChannels.Text = "Save File Channels"
        Me.btnSaveChannels.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(14, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 24)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Channel File:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPathFileChannel
        '
        Me.lblPathFileChannel.AutoSize = True
        Me.lblPathFileChannel.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPathFileChannel.Location = New System.Drawing.Point(159, 166)
        Me.lblPathFileChannel.Name = "lblPathFileChannel"
        Me.lblPathFileChannel.Size = New System.Drawing.Size(208, 23)
        Me.lblPathFileChannel.TabIndex = 8
        Me.lblPathFileChannel.Text = "lblPathFileChannel"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(21, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Info:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTypeFileChannel
        '
        Me.lblTypeFileChannel.AutoSize = True
        Me.lblTypeFileChannel.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeFileChannel.Location = New System.Drawing.Point(159, 189)
        Me.lblTypeFileChannel.Name = "lblTypeFileChannel"
        Me.lblTypeFileChannel.Size = New System.Drawing.Size(208, 23)
        Me.lblTypeFileChannel.TabIndex = 13
        Me.lblTypeFileChannel.Text = "lblTypeFileChannel"
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveFile, Me.ToolStripSeparator1, Me.tsbCopyRow, Me.tsbPasteRow, Me.tsbCutRow, Me.tsCleanRow, Me.ToolStripSeparator2, Me.tsbUpRow, Me.tsbDownRow, Me.ToolStripSeparator3, Me.tsbAbout})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 28)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1301, 41)
        Me.ToolStrip.TabIndex = 17
        Me.ToolStrip.Text = "ToolStrip"
        '
        'tsbSaveFile
        '
        Me.tsbSaveFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveFile.Image = CType(resources.GetObject("tsbSaveFile.Image"), System.Drawing.Image)
        Me.tsbSaveFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveFile.Name = "tsbSaveFile"
        Me.tsbSaveFile.Size = New System.Drawing.Size(36, 38)
        Me.tsbSaveFile.Text = "tsbSaveFile"
        Me.tsbSaveFile.ToolTipText = "Save File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(20, 41)
        '
        'tsbCopyRow
        '
        Me.tsbCopyRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopyRow.Image = CType(resources.GetObject("tsbCopyRow.Image"), System.Drawing.Image)
        Me.tsbCopyRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopyRow.Name = "tsbCopyRow"
        Me.tsbCopyRow.Size = New System.Drawing.Size(36, 38)
        Me.tsbCopyRow.Text = "tsbCopyRow"
        Me.tsbCopyRow.ToolTipText = "Copy Row"
        '
        'tsbPasteRow
        '
        Me.tsbPasteRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPasteRow.Image = CType(resources.GetObject("tsbPasteRow.Image"), System.Drawing.Image)
        Me.tsbPasteRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPasteRow.Name = "tsbPasteRow"
        Me.tsbPasteRow.Size = New System.Drawing.Size(36, 38)
        Me.tsbPasteRow.Text = "tsbPasteRow"
        Me.tsbPasteRow.ToolTipText = "Paste Row"
        '
        'tsbCutRow
        '
        Me.tsbCutRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCutRow.Image = CType(resources.GetObject("tsbCutRow.Image"), System.Drawing.Image)
        Me.tsbCutRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCutRow.Name = "tsbCutRow"
        Me.tsbCutRow.Size = New System.Drawing.Size(36, 38)
        Me.tsbCutRow.Text = "tsbCutRow"
        Me.tsbCutRow.ToolTipText = "Cut Row"
        '
        'tsCleanRow
        '
        Me.tsCleanRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCleanRow.Image = CType(resources.GetObject("tsCleanRow.Image"), System.Drawing.Image)
        Me.tsCleanRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCleanRow.Name = "tsCleanRow"
        Me.tsCleanRow.Size = New System.Drawing.Size(36, 38)
        Me.tsCleanRow.Text = "tsbCleanRow"
        Me.tsCleanRow.ToolTipText = "Clean Row"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(20, 41)
        '
        'tsbUpRow
        '
        Me.tsbUpRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpRow.Image = CType(resources.GetObject("tsbUpRow.Image"), System.Drawing.Image)
        Me.tsbUpRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpRow.Name = "tsbUpRow"
        Me.tsbUpRow.Size = New System.Drawing.Size(36, 38)
        Me.tsbUpRow.Text = "tsbUpRow"
        Me.tsbUpRow.ToolTipText = "Move Up Row"
        '
        'tsbDownRow
        '
        Me.tsbDownRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDownRow.Image = CType(resources.GetObject("tsbDownRow.Image"), System.Drawing.Image)
        Me.tsbDownRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDownRow.Name = "tsbDownRow"
        Me.tsbDownRow.Size = New System.Drawing.Size(36, 38)
        Me.tsbDownRow.Text = "tsbDownRow"
        Me.tsbDownRow.ToolTipText = "Move Down Row"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(20, 41)
        '
        'tsbAbout
        '
        Me.tsbAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbout.Image = CType(resources.GetObject("tsbAbout.Image"), System.Drawing.Image)
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Size = New System.Drawing.Size(36, 38)
        Me.tsbAbout.Text = "tsbAbout"
        Me.tsbAbout.ToolTipText = "About"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(36, 231)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 23)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Bank Name:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBankName
        '
        Me.cmbBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankName.FormattingEnabled = True
        Me.cmbBankName.Location = New System.Drawing.Point(164, 225)
        Me.cmbBankName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBankName.Name = "cmbBankName"
        Me.cmbBankName.Size = New System.Drawing.Size(237, 37)
        Me.cmbBankName.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(18, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 24)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Bank File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(14, 194)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 22)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Info:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPathFileBank
        '
        Me.lblPathFileBank.AutoSize = True
        Me.lblPathFileBank.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPathFileBank.Location = New System.Drawing.Point(159, 94)
        Me.lblPathFileBank.Name = "lblPathFileBank"
        Me.lblPathFileBank.Size = New System.Drawing.Size(175, 23)
        Me.lblPathFileBank.TabIndex = 26
        Me.lblPathFileBank.Text = "lblPathFileBank"
        '
        'lblTypeFileBank
        '
        Me.lblTypeFileBank.AutoSize = True
        Me.lblTypeFileBank.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeFileBank.Location = New System.Drawing.Point(159, 118)
        Me.lblTypeFileBank.Name = "lblTypeFileBank"
        Me.lblTypeFileBank.Size = New System.Drawing.Size(175, 23)
        Me.lblTypeFileBank.TabIndex = 27
        Me.lblTypeFileBank.Text = "lblTypeFileBank"
        '
        'mnuChannelsEditor
        '
        Me.mnuChannelsEditor.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mnuChannelsEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.ToolsToolStripMenuItem})
        Me.mnuChannelsEditor.Location = New System.Drawing.Point(0, 0)
        Me.mnuChannelsEditor.Name = "mnuChannelsEditor"
        Me.mnuChannelsEditor.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.mnuChannelsEditor.Size = New System.Drawing.Size(1301, 28)
        Me.mnuChannelsEditor.TabIndex = 28
        Me.mnuChannelsEditor.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportPrisatroCSV, Me.mnuExportPrisatroCSV, Me.ToolStripSeparator5, Me.mnuExportSimpleCSV, Me.mnuExportSDRSharpCSV, Me.ToolStripSeparator6, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 24)
        Me.mnuFile.Text = "File"
        '
        'mnuImportPrisatroCSV
        '
        Me.mnuImportPrisatroCSV.Name = "mnuImportPrisatroCSV"
        Me.mnuImportPrisatroCSV.Size = New System.Drawing.Size(235, 26)
        Me.mnuImportPrisatroCSV.Text = "Import Prisatro CSV"
        '
        'mnuExportPrisatroCSV
        '
        Me.mnuExportPrisatroCSV.Name = "mnuExportPrisatroCSV"
        Me.mnuExportPrisatroCSV.Size = New System.Drawing.Size(235, 26)
        Me.mnuExportPrisatroCSV.Text = "Export Prisatro CSV"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(232, 6)
        '
        'mnuExportSimpleCSV
        '
        Me.mnuExportSimpleCSV.Name = "mnuExportSimpleCSV"
        Me.mnuExportSimpleCSV.Size = New System.Drawing.Size(235, 26)
        Me.mnuExportSimpleCSV.Text = "Export Simple CSV"
        '
        'mnuExportSDRSharpCSV
        '
        Me.mnuExportSDRSharpCSV.Name = "mnuExportSDRSharpCSV"
        Me.mnuExportSDRSharpCSV.Size = New System.Drawing.Size(235, 26)
        Me.mnuExportSDRSharpCSV.Text = "Export SDRSharp CSV"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(232, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(235, 26)
        Me.mnuExit.Text = "Exit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFindDuplicateFrequencies, Me.MnuClearPassChannels, Me.MnuClearProtectChannels})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(58, 24)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'mnuFindDuplicateFrequencies
        '
        Me.mnuFindDuplicateFrequencies.Name = "mnuFindDuplicateFrequencies"
        Me.mnuFindDuplicateFrequencies.Size = New System.Drawing.Size(286, 26)
        Me.mnuFindDuplicateFrequencies.Text = "Find Duplicate Frequencies"
        '
        'MnuClearPassChannels
        '
        Me.MnuClearPassChannels.Name = "MnuClearPassChannels"
        Me.MnuClearPassChannels.Size = New System.Drawing.Size(286, 26)
        Me.MnuClearPassChannels.Text = "Clear Pass channels in Grid"
        '
        'MnuClearProtectChannels
        '
        Me.MnuClearProtectChannels.Name = "MnuClearProtectChannels"
        Me.MnuClearProtectChannels.Size = New System.Drawing.Size(286, 26)
        Me.MnuClearProtectChannels.Text = "Clear Protect channels in Grid"
        '
        'btnSaveBankName
        '
        Me.btnSaveBankName.Location = New System.Drawing.Point(415, 232)
        Me.btnSaveBankName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSaveBankName.Name = "btnSaveBankName"
        Me.btnSaveBankName.Size = New System.Drawing.Size(173, 33)
        Me.btnSaveBankName.TabIndex = 29
        Me.btnSaveBankName.Text = "Save Bank Name"
        Me.btnSaveBankName.UseVisualStyleBackColor = True
        '
        'colBank
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colBank.DefaultCellStyle = DataGridViewCellStyle1
        Me.colBank.HeaderText = "BANK"
        Me.colBank.MaxInputLength = 2
        Me.colBank.MinimumWidth = 8
        Me.colBank.Name = "colBank"
        Me.colBank.ReadOnly = True
        Me.colBank.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colBank.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBank.ToolTipText = "Memory Bank number"
        Me.colBank.Width = 50
        '
        'colChannel
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colChannel.DefaultCellStyle = DataGridViewCellStyle2
        Me.colChannel.HeaderText = "CHANNEL"
        Me.colChannel.MaxInputLength = 2
        Me.colChannel.MinimumWidth = 8
        Me.colChannel.Name = "colChannel"
        Me.colChannel.ReadOnly = True
        Me.colChannel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colChannel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colChannel.ToolTipText = "Memory Channel number"
        Me.colChannel.Width = 80
        '
        'colFrequency
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colFrequency.DefaultCellStyle = DataGridViewCellStyle3
        Me.colFrequency.HeaderText = "FREQUENCY"
        Me.colFrequency.MinimumWidth = 8
        Me.colFrequency.Name = "colFrequency"
        Me.colFrequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colFrequency.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFrequency.ToolTipText = "RX Frequency"
        Me.colFrequency.Width = 130
        '
        'colTag
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colTag.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTag.HeaderText = "TAG"
        Me.colTag.MaxInputLength = 12
        Me.colTag.MinimumWidth = 8
        Me.colTag.Name = "colTag"
        Me.colTag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTag.ToolTipText = "Memory name"
        Me.colTag.Width = 150
        '
        'colStep
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colStep.DefaultCellStyle = DataGridViewCellStyle5
        Me.colStep.HeaderText = "STEP"
        Me.colStep.Items.AddRange(New Object() {"10Hz", "50Hz", "0.1kHz", "0.5kHz", "1kHz", "2kHz", "5kHz", "6.25kHz", "7.5kHz", "8.33kHz", "9kHz", "10kHz", "12.5kHz", "15kHz", "20kHz", "25kHz", "30kHz", "50kHz", "100kHz", "250kHz", "500kHz"})
        Me.colStep.MinimumWidth = 8
        Me.colStep.Name = "colStep"
        Me.colStep.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colStep.ToolTipText = "Frequency step"
        Me.colStep.Width = 150
        '
        'colMode
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colMode.DefaultCellStyle = DataGridViewCellStyle6
        Me.colMode.HeaderText = "MODE"
        Me.colMode.Items.AddRange(New Object() {"FM", "AM", "YAESU", "USB", "LSB", "CW", "DMR", "DSTAR", "ALINCO", "D-CR", "P25", "dPMR", "T-DM", "T-TC", "Aut1"})
        Me.colMode.MinimumWidth = 8
        Me.colMode.Name = "colMode"
        Me.colMode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colMode.Width = 80
        '
        'colIfBand
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colIfBand.DefaultCellStyle = DataGridViewCellStyle9
        Me.colIfBand.HeaderText = "IF BAND"
        Me.colIfBand.Items.AddRange(New Object() {"100KHz", "30KHz", "15KHz", "6KHz", "15KHz", "8KHz", "5.5KHz", "3.8KHz", "5.5KHz", "1.8KHz", "2.6KHz", "1.8KHz", "500Hz", "200Hz"})
        Me.colIfBand.MinimumWidth = 8
        Me.colIfBand.Name = "colIfBand"
        Me.colIfBand.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colIfBand.ToolTipText = "Bandwith"
        Me.colIfBand.Width = 80
        '
        'colCCode
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colCCode.DefaultCellStyle = DataGridViewCellStyle10
        Me.colCCode.HeaderText = "C.CODE"
        Me.colCCode.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15"})
        Me.colCCode.MinimumWidth = 8
        Me.colCCode.Name = "colCCode"
        Me.colCCode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCCode.ToolTipText = "DMR Color Code"
        Me.colCCode.Width = 60
        '
        'colSlot
        '
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colSlot.DefaultCellStyle = DataGridViewCellStyle11
        Me.colSlot.HeaderText = "SLOT"
        Me.colSlot.Items.AddRange(New Object() {"1+2", "2+1", "1", "2"})
        Me.colSlot.MinimumWidth = 8
        Me.colSlot.Name = "colSlot"
        Me.colSlot.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSlot.ToolTipText = "DMR Slot"
        Me.colSlot.Width = 60
        '
        'colPass
        '
        Me.colPass.HeaderText = "PASS"
        Me.colPass.MinimumWidth = 8
        Me.colPass.Name = "colPass"
        Me.colPass.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPass.ToolTipText = "Scan pass"
        Me.colPass.Width = 60
        '
        'colProtect
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.NullValue = False
        Me.colProtect.DefaultCellStyle = DataGridViewCellStyle12
        Me.colProtect.HeaderText = "PR.CT"
        Me.colProtect.MinimumWidth = 8
        Me.colProtect.Name = "colProtect"
        Me.colProtect.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colProtect.ToolTipText = "Memory channel protect"
        Me.colProtect.Width = 60
        '
        'FrmChannels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1301, 789)
        Me.Controls.Add(Me.btnSaveBankName)
        Me.Controls.Add(Me.lblTypeFileBank)
        Me.Controls.Add(Me.lblPathFileBank)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbBankName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.mnuChannelsEditor)
        Me.Controls.Add(Me.lblTypeFileChannel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPathFileChannel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSaveChannels)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Grid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuChannelsEditor
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FrmChannels"
        Me.Text = "CHANNELS EDITOR"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.mnuChannelsEditor.ResumeLayout(False)
        Me.mnuChannelsEditor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid As DataGridView
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSaveChannels As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lblPathFileChannel As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTypeFileChannel As Label
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents tsbSaveFile As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbCopyRow As ToolStripButton
    Friend WithEvents tsbPasteRow As ToolStripButton
    Friend WithEvents tsbCutRow As ToolStripButton
    Friend WithEvents tsCleanRow As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbUpRow As ToolStripButton
    Friend WithEvents tsbDownRow As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAbout As ToolStripButton
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbBankName As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblPathFileBank As Label
    Friend WithEvents lblTypeFileBank As Label
    Friend WithEvents mnuChannelsEditor As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuFindDuplicateFrequencies As ToolStripMenuItem
    Friend WithEvents mnuImportPrisatroCSV As ToolStripMenuItem
    Friend WithEvents mnuExportPrisatroCSV As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents mnuExportSimpleCSV As ToolStripMenuItem
    Friend WithEvents mnuExportSDRSharpCSV As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btnSaveBankName As Button
    Friend WithEvents MnuClearPassChannels As ToolStripMenuItem
    Friend WithEvents MnuClearProtectChannels As ToolStripMenuItem
    Friend WithEvents colBank As DataGridViewTextBoxColumn
    Friend WithEvents colChannel As DataGridViewTextBoxColumn
    Friend WithEvents colFrequency As DataGridViewTextBoxColumn
    Friend WithEvents colTag As DataGridViewTextBoxColumn
    Friend WithEvents colStep As DataGridViewComboBoxColumn
    Friend WithEvents colMode As DataGridViewComboBoxColumn
    Friend WithEvents colIfBand As DataGridViewComboBoxColumn
    Friend WithEvents colCCode As DataGridViewComboBoxColumn
    Friend WithEvents colSlot As DataGridViewComboBoxColumn
    Friend WithEvents colPass As DataGridViewCheckBoxColumn
    Friend WithEvents colProtect As DataGridViewCheckBoxColumn
End Class
