<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReadSdCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannelsEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMemoryBanksEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScanGroupEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchBankEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearchGroupEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblChannelFile = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBankFile = New System.Windows.Forms.Label()
        Me.lblScanGroup = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSearchGroup = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSearchBank = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblChannelFileInfo = New System.Windows.Forms.Label()
        Me.lblBankFileInfo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblScanGroupInfo = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSearchGroupInfo = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSearchBankInfo = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblReceiverType = New System.Windows.Forms.Label()
        Me.mnuExportPrisatroDV1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportPrisatroDV10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.EditorToolStripMenuItem, Me.mnuAbout})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(795, 33)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MainMenu"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuReadSdCard, Me.mnuSeparator1, Me.mnuExportPrisatroDV1, Me.mnuExportPrisatroDV10, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(54, 29)
        Me.mnuFile.Text = "File"
        '
        'MnuReadSdCard
        '
        Me.MnuReadSdCard.Name = "MnuReadSdCard"
        Me.MnuReadSdCard.Size = New System.Drawing.Size(277, 34)
        Me.MnuReadSdCard.Text = "Read PRISATRO SD Card..."
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(274, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(277, 34)
        Me.mnuExit.Text = "Exit"
        '
        'EditorToolStripMenuItem
        '
        Me.EditorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChannelsEditor, Me.mnuMemoryBanksEditor, Me.mnuScanGroupEditor, Me.mnuSearchBankEditor, Me.mnuSearchGroupEditor})
        Me.EditorToolStripMenuItem.Name = "EditorToolStripMenuItem"
        Me.EditorToolStripMenuItem.Size = New System.Drawing.Size(75, 29)
        Me.EditorToolStripMenuItem.Text = "Editor"
        '
        'mnuChannelsEditor
        '
        Me.mnuChannelsEditor.Name = "mnuChannelsEditor"
        Me.mnuChannelsEditor.Size = New System.Drawing.Size(270, 34)
        Me.mnuChannelsEditor.Text = "Channels..."
        '
        'mnuMemoryBanksEditor
        '
        Me.mnuMemoryBanksEditor.Name = "mnuMemoryBanksEditor"
        Me.mnuMemoryBanksEditor.Size = New System.Drawing.Size(270, 34)
        Me.mnuMemoryBanksEditor.Text = "Memory Banks..."
        '
        'mnuScanGroupEditor
        '
        Me.mnuScanGroupEditor.Name = "mnuScanGroupEditor"
        Me.mnuScanGroupEditor.Size = New System.Drawing.Size(270, 34)
        Me.mnuScanGroupEditor.Text = "Scan Group..."
        '
        'mnuSearchBankEditor
        '
        Me.mnuSearchBankEditor.Name = "mnuSearchBankEditor"
        Me.mnuSearchBankEditor.Size = New System.Drawing.Size(270, 34)
        Me.mnuSearchBankEditor.Text = "Search Bank..."
        '
        'mnuSearchGroupEditor
        '
        Me.mnuSearchGroupEditor.Name = "mnuSearchGroupEditor"
        Me.mnuSearchGroupEditor.Size = New System.Drawing.Size(270, 34)
        Me.mnuSearchGroupEditor.Text = "Search Group..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(78, 29)
        Me.mnuAbout.Text = "About"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(13, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 27)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Channel File:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannelFile
        '
        Me.lblChannelFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannelFile.ForeColor = System.Drawing.Color.Black
        Me.lblChannelFile.Location = New System.Drawing.Point(171, 140)
        Me.lblChannelFile.Name = "lblChannelFile"
        Me.lblChannelFile.Size = New System.Drawing.Size(611, 27)
        Me.lblChannelFile.TabIndex = 3
        Me.lblChannelFile.Text = "..."
        Me.lblChannelFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(13, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 27)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Bank File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankFile
        '
        Me.lblBankFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankFile.ForeColor = System.Drawing.Color.Black
        Me.lblBankFile.Location = New System.Drawing.Point(171, 240)
        Me.lblBankFile.Name = "lblBankFile"
        Me.lblBankFile.Size = New System.Drawing.Size(611, 27)
        Me.lblBankFile.TabIndex = 5
        Me.lblBankFile.Text = "..."
        Me.lblBankFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblScanGroup
        '
        Me.lblScanGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScanGroup.ForeColor = System.Drawing.Color.Black
        Me.lblScanGroup.Location = New System.Drawing.Point(171, 340)
        Me.lblScanGroup.Name = "lblScanGroup"
        Me.lblScanGroup.Size = New System.Drawing.Size(611, 27)
        Me.lblScanGroup.TabIndex = 7
        Me.lblScanGroup.Text = "..."
        Me.lblScanGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(13, 340)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 27)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Scan Group:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearchGroup
        '
        Me.lblSearchGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchGroup.ForeColor = System.Drawing.Color.Black
        Me.lblSearchGroup.Location = New System.Drawing.Point(171, 440)
        Me.lblSearchGroup.Name = "lblSearchGroup"
        Me.lblSearchGroup.Size = New System.Drawing.Size(611, 27)
        Me.lblSearchGroup.TabIndex = 9
        Me.lblSearchGroup.Text = "..."
        Me.lblSearchGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(13, 440)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 27)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Search Group:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearchBank
        '
        Me.lblSearchBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchBank.ForeColor = System.Drawing.Color.Black
        Me.lblSearchBank.Location = New System.Drawing.Point(171, 540)
        Me.lblSearchBank.Name = "lblSearchBank"
        Me.lblSearchBank.Size = New System.Drawing.Size(611, 27)
        Me.lblSearchBank.TabIndex = 11
        Me.lblSearchBank.Text = "..."
        Me.lblSearchBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(13, 540)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 27)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Search Bank:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(13, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 27)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "info:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannelFileInfo
        '
        Me.lblChannelFileInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannelFileInfo.ForeColor = System.Drawing.Color.Black
        Me.lblChannelFileInfo.Location = New System.Drawing.Point(171, 178)
        Me.lblChannelFileInfo.Name = "lblChannelFileInfo"
        Me.lblChannelFileInfo.Size = New System.Drawing.Size(611, 27)
        Me.lblChannelFileInfo.TabIndex = 13
        Me.lblChannelFileInfo.Text = "..."
        Me.lblChannelFileInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBankFileInfo
        '
        Me.lblBankFileInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankFileInfo.ForeColor = System.Drawing.Color.Black
        Me.lblBankFileInfo.Location = New System.Drawing.Point(171, 280)
        Me.lblBankFileInfo.Name = "lblBankFileInfo"
        Me.lblBankFileInfo.Size = New System.Drawing.Size(611, 27)
        Me.lblBankFileInfo.TabIndex = 15
        Me.lblBankFileInfo.Text = "..."
        Me.lblBankFileInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(13, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 27)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "info:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScanGroupInfo
        '
        Me.lblScanGroupInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScanGroupInfo.ForeColor = System.Drawing.Color.Black
        Me.lblScanGroupInfo.Location = New System.Drawing.Point(171, 380)
        Me.lblScanGroupInfo.Name = "lblScanGroupInfo"
        Me.lblScanGroupInfo.Size = New System.Drawing.Size(611, 27)
        Me.lblScanGroupInfo.TabIndex = 17
        Me.lblScanGroupInfo.Text = "..."
        Me.lblScanGroupInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(13, 380)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 27)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "info:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearchGroupInfo
        '
        Me.lblSearchGroupInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchGroupInfo.ForeColor = System.Drawing.Color.Black
        Me.lblSearchGroupInfo.Location = New System.Drawing.Point(171, 480)
        Me.lblSearchGroupInfo.Name = "lblSearchGroupInfo"
        Me.lblSearchGroupInfo.Size = New System.Drawing.Size(611, 27)
        Me.lblSearchGroupInfo.TabIndex = 19
        Me.lblSearchGroupInfo.Text = "..."
        Me.lblSearchGroupInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(13, 480)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 27)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "info:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearchBankInfo
        '
        Me.lblSearchBankInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchBankInfo.ForeColor = System.Drawing.Color.Black
        Me.lblSearchBankInfo.Location = New System.Drawing.Point(171, 580)
        Me.lblSearchBankInfo.Name = "lblSearchBankInfo"
        Me.lblSearchBankInfo.Size = New System.Drawing.Size(611, 27)
        Me.lblSearchBankInfo.TabIndex = 21
        Me.lblSearchBankInfo.Text = "..."
        Me.lblSearchBankInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(13, 580)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 27)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "info:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceiverType
        '
        Me.lblReceiverType.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiverType.ForeColor = System.Drawing.Color.Blue
        Me.lblReceiverType.Location = New System.Drawing.Point(18, 68)
        Me.lblReceiverType.Name = "lblReceiverType"
        Me.lblReceiverType.Size = New System.Drawing.Size(764, 37)
        Me.lblReceiverType.TabIndex = 22
        Me.lblReceiverType.Text = "ReceiverType"
        Me.lblReceiverType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mnuExportPrisatroDV1
        '
        Me.mnuExportPrisatroDV1.Name = "mnuExportPrisatroDV1"
        Me.mnuExportPrisatroDV1.Size = New System.Drawing.Size(277, 34)
        Me.mnuExportPrisatroDV1.Text = "Export PRISATRO DV1"
        '
        'mnuExportPrisatroDV10
        '
        Me.mnuExportPrisatroDV10.Name = "mnuExportPrisatroDV10"
        Me.mnuExportPrisatroDV10.Size = New System.Drawing.Size(277, 34)
        Me.mnuExportPrisatroDV10.Text = "Export PRISATRO DV10"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(274, 6)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 631)
        Me.Controls.Add(Me.lblReceiverType)
        Me.Controls.Add(Me.lblSearchBankInfo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblSearchGroupInfo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblScanGroupInfo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBankFileInfo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblChannelFileInfo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSearchBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSearchGroup)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblScanGroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBankFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblChannelFile)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "MainForm"
        Me.Text = "ALL PRISATRO DV Editor"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainMenu As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents lblChannelFile As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblBankFile As Label
    Friend WithEvents lblScanGroup As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblSearchGroup As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSearchBank As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblChannelFileInfo As Label
    Friend WithEvents lblBankFileInfo As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblScanGroupInfo As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblSearchGroupInfo As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblSearchBankInfo As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents EditorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuChannelsEditor As ToolStripMenuItem
    Friend WithEvents mnuMemoryBanksEditor As ToolStripMenuItem
    Friend WithEvents mnuScanGroupEditor As ToolStripMenuItem
    Friend WithEvents mnuSearchGroupEditor As ToolStripMenuItem
    Friend WithEvents mnuSearchBankEditor As ToolStripMenuItem
    Friend WithEvents MnuReadSdCard As ToolStripMenuItem
    Friend WithEvents mnuAbout As ToolStripMenuItem
    Friend WithEvents lblReceiverType As Label
    Friend WithEvents mnuExportPrisatroDV1 As ToolStripMenuItem
    Friend WithEvents mnuExportPrisatroDV10 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
End Class
