' Main window of an editor for the CSV backup files that PRISATRO receivers keep in an SD card
' folder. The user picks a folder, and ReadHeaderFile resets the shared collections and file
' paths. It then reads the first line of each .csv, checks the device field for AR-DV10 or AR-DV1,
' and hands the file to the loader for its type, which fills a header record and a collection.
' Channel rows are first stored raw in flMemoryChannel, then MemoryChannelsParse turns each
' three-row group into a FileMemoryChannel. Editor menu items need the path set by an earlier
' read, open a modal editor, then reread the folder so the shared state matches the files on disk.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Public Class MainForm

    ''' <summary>
    ''' Raw lines of the channel file in file order: the header, the MC0 row, the MC1/MC2/MC3
    ''' triples, then the MC9 trailer. Lines with any other prefix are dropped. MemoryChannelsParse
    ''' finds each triple only by its index in this list, so the order must hold.
    ''' </summary>
    Public flMemoryChannel As New List(Of String)

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The en-US culture makes numbers format and parse with a dot as decimal separator,
        ' whatever the system locale is.
        Application.CurrentCulture = New CultureInfo("EN-US")
        Me.Size = New Size(650, 500)
        Me.Text = "ALL PRISATRO DV - SD CARD EDITOR   Vers. " & AppVersion
        Me.CenterToScreen()
        ' Both export items stay disabled until ReadHeaderFile reads a header and enables the item
        ' for the other receiver model.
        mnuExportPrisatroDV1.Enabled = False
        mnuExportPrisatroDV10.Enabled = False

    End Sub
    Private Sub MnuReadSdCard_Click(sender As Object, e As EventArgs) Handles MnuReadSdCard.Click
        ReadSdCard()


    End Sub
    ''' <summary>
    ''' This is the only way to start a first read. It sets SdCardPath and fills every shared
    ''' collection through ReadHeaderFile. Cancelling the dialog closes the form instead of
    ''' returning to it.
    ''' </summary>
    Private Sub ReadSdCard()
        Dim fdlg As New FolderBrowserDialog
        fdlg.RootFolder = Environment.SpecialFolder.Desktop
        fdlg.SelectedPath = "C:\MEMORIE PRISATRO DV10"

        ' Show the FolderBrowserDialog. 
        Dim result As DialogResult = fdlg.ShowDialog()

        If result = DialogResult.OK Then

            ' SdCardPath is kept because the editor handlers and ExportPRISATROFile reuse it to reload
            ' or copy the same folder.
            SdCardPath = fdlg.SelectedPath

            ReadHeaderFile(SdCardPath)

        Else

            ' "The user chose cancel operation"
            MessageBox.Show(Me, "The user chose cancel operation", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
            Exit Sub

        End If
        fdlg = Nothing


    End Sub

    Private Sub MnuExportPrisatroDV1_Click(sender As Object, e As EventArgs) Handles mnuExportPrisatroDV1.Click
        ExportPRISATROFile("AR-DV1")
    End Sub
    Private Sub MnuExportPrisatroDV10_Click(sender As Object, e As EventArgs) Handles mnuExportPrisatroDV10.Click
        ExportPRISATROFile("AR-DV10")

    End Sub
    ''' <summary>
    ''' Copies each .csv in SdCardPath to a folder the user picks and rewrites only the first line
    ''' so its device field names rxType. The rest of each file is copied unchanged. SdCardPath is
    ''' set before the export items can be enabled, because only ReadHeaderFile enables them.
    ''' </summary>
    Private Sub ExportPRISATROFile(ByVal rxType As String)
        Dim pathSource As String
        Dim ln As String
        Dim lnOut As String
        Dim pathDest As String
        Dim fr As StreamReader
        Dim fInfoSource As FileInfo

        Dim fldg As New FolderBrowserDialog
        fldg.RootFolder = Environment.SpecialFolder.Desktop
        fldg.SelectedPath = "C:\MEMORIE PRISATRO DV10"

        ' Show the FolderBrowserDialog. 
        Dim result As DialogResult = fldg.ShowDialog()

        If result = DialogResult.OK Then
            pathDest = fldg.SelectedPath

        Else

            ' "The user chose cancel operation"
            MessageBox.Show(Me, "The user chose cancel operation", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Cancelling here closes the whole form, not just the export.
            Me.Close()
            Exit Sub

        End If
        fldg = Nothing

        fr = Nothing

        Dim DirInfo = New DirectoryInfo(SdCardPath)
        Dim Files() As FileInfo = DirInfo.GetFiles()
        For Each fInfoSource In Files
            If Path.GetExtension(fInfoSource.Name) = ".csv" Then
                pathSource = SdCardPath & "\" & fInfoSource.Name
                ' True turns on byte-order-mark detection, so the reader takes its encoding from
                ' the file's BOM when one is present.
                fr = New StreamReader(pathSource, True)


                ln = fr.ReadLine()
                ' Example: with rxType "AR-DV1", the header "SD-BACKUP,MEM CH,AR-DV10,..." becomes
                ' "SD-BACKUP,MEM CH,AR-DV1,...". The AR-DV10 item is enabled only after a header
                ' naming AR-DV1 is read, so the else branch expects AR-DV1 in the line.
                If rxType = "AR-DV1" Then
                    lnOut = Replace(ln, "AR-DV10", "AR-DV1")
                Else
                    lnOut = Replace(ln, "AR-DV1", "AR-DV10")
                End If

                ' A file with this name already in the destination is deleted first, so the writer,
                ' which opens in append mode, starts a new file instead of adding to the old one.
                File.Delete(pathDest & "\" & fInfoSource.Name)
                Dim sw As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathDest & "\" & fInfoSource.Name, True)

                ' ReadLine drops the line ending, so vbCrLf puts it back. ReadToEnd then copies
                ' every remaining line exactly as read, since the reader has already consumed the
                ' first line.
                sw.Write(lnOut & vbCrLf)
                sw.Write(fr.ReadToEnd())
                sw.Flush()

                ' Both streams are closed inside the loop, so no file handle stays open past its
                ' own file.
                fr.Close()
                sw.Close()

            End If

        Next


    End Sub

    ''' <summary>
    ''' Every editor handler follows the same pattern: check the path, show the editor modally, then
    ''' reread. ChannelFilePath stays "" after a read of a folder with no MEM CH file, so the guard
    ''' also stops the editor in that case.
    ''' </summary>
    Private Sub ChannelsEditor_Click(sender As Object, e As EventArgs) Handles mnuChannelsEditor.Click

        If ChannelFilePath = "" Then
            MessageBox.Show(Me, "You must first use the File > Read SdCard menu", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' ShowDialog blocks until the editor closes. The reread that follows rebuilds every shared
        ' collection and label from the files in SdCardPath.
        FrmChannels.ShowDialog()

        ReadHeaderFile(SdCardPath)

    End Sub

    Private Sub BanksEditor_Click(sender As Object, e As EventArgs) Handles mnuMemoryBanksEditor.Click
        ' Same guard as the channel editor, on the path that is set only for a MEM BANK header.
        If BankFilePath = "" Then
            MessageBox.Show(Me, "You must first use the File > Read SdCard menu", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        frmMemoryBanksEditor.ShowDialog()
        ReadHeaderFile(SdCardPath)

    End Sub

    Private Sub MnuScanGroup_Click(sender As Object, e As EventArgs) Handles mnuScanGroupEditor.Click
        ' Same guard, on the path that is set only for a SCAN GRP header.
        If ScanFilePath = "" Then
            MessageBox.Show(Me, "You must first use the File > Read SdCard menu", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        FrmScanGroupEditor.ShowDialog()
        ReadHeaderFile(SdCardPath)

    End Sub

    Private Sub MnuSearchBankEditor_Click(sender As Object, e As EventArgs) Handles mnuSearchBankEditor.Click
        ' Same guard, on the path that is set only for a SRCH BANK header.
        If SearchBanksFilePath = "" Then
            MessageBox.Show(Me, "You must first use the File > Read SdCard menu", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        FrmSearchBanksEditor.ShowDialog()
        ReadHeaderFile(SdCardPath)

    End Sub

    Private Sub MnuSearchGroupEditor_Click(sender As Object, e As EventArgs) Handles mnuSearchGroupEditor.Click
        ' Same guard, on the path that is set only for a SRCH GRP header.
        If SearchGroupFilePath = "" Then
            MessageBox.Show(Me, "You must first use the File > Read SdCard menu", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        frmSearchGroupEditor.ShowDialog()
        ReadHeaderFile(SdCardPath)

    End Sub

    ''' <summary>
    ''' Reads the first line of each .csv to identify it. Field 0 is the title, 1 the type, 2 the
    ''' device, 3 the firmware and 4 the date and time, matching the header records the loaders
    ''' fill. The label and export menu state come from the last .csv read, because each file
    ''' overwrites them.
    ''' </summary>
    Private Sub ReadHeaderFile(ByVal folderPath As String)
        Dim lineSplit() As String
        'Read the files in the path
        Dim DirInfo = New DirectoryInfo(folderPath)
        Dim Files() As FileInfo = DirInfo.GetFiles()

        ' The collections and file paths are reset on every read, so a folder lacking one file type
        ' leaves that collection empty and its path unset instead of keeping the previous folder's.
        ' The fixed arrays hold 11 scan groups (indexes 0 to 10), 41 search banks and 12 search
        ' groups. The loaders fill them in file order, and one record row too many indexes past the
        ' end.
        Banks = New List(Of FileMemoryBank)
        Channels = New List(Of FileMemoryChannel)
        ScanGroups = New TypeFileGroup(10) {}
        SearchBanks = New FileSearchBank(40) {}
        SearchGroups = New TypeFileGroup(11) {}
        ChannelFilePath = ""
        BankFilePath = ""
        ScanFilePath = ""
        SearchBanksFilePath = ""
        SearchGroupFilePath = ""

        For Each fInfo As FileInfo In Files
            If Path.GetExtension(fInfo.Name) = ".csv" Then
                Dim pathSource As String = folderPath + "\" + fInfo.Name
                Dim fr As StreamReader = New StreamReader(pathSource, True)
                ' Example: "SD-BACKUP,MEM CH,AR-DV10,..." gives the type "MEM CH" in field 1 and
                ' the device "AR-DV10" in field 2. The header needs at least five comma-separated
                ' fields, or building the info labels below throws.
                lineSplit = fr.ReadLine.Split(","c)

                ' The device is checked before the type. A .csv with any other device stops the
                ' whole read: files after it are not loaded, and collections whose files were not
                ' reached stay empty after the reset above.
                If lineSplit(2) = "AR-DV10" Then
                    lblReceiverType.Text = "FILE FOR RECEIVER AR-DV10"
                    mnuExportPrisatroDV10.Enabled = False
                    mnuExportPrisatroDV1.Enabled = True
                ElseIf lineSplit(2) = "AR-DV1" Then
                    lblReceiverType.Text = "FILE FOR RECEIVER AR-DV1"
                    mnuExportPrisatroDV1.Enabled = False
                    mnuExportPrisatroDV10.Enabled = True
                Else
                    'In questo caso il file non è di tipo PRISATRO
                    Dim msg As String = "The file " + pathSource + " is not of type PRISATRO"
                    MessageBox.Show(Me, msg, "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    fr.Close()
                    Exit Sub
                End If
                ' Dispatch on the type field. A .csv with an unknown type is skipped and only its
                ' reader is closed. Each loader opens its own reader on the same path while fr is
                ' still open, and both are read-only.
                Select Case lineSplit(1)
                    Case "MEM CH"
                        lblChannelFile.Text = pathSource
                        ChannelFilePath = pathSource
                        lblChannelFileInfo.Text = lineSplit(0) + "  " + lineSplit(1) + "  " + lineSplit(2) + "  " + lineSplit(3) + "  " + lineSplit(4)
                        LoadFileChannels(ChannelFilePath)
                        ' Must run after LoadFileChannels, because it parses the lines that
                        ' LoadFileChannels has just stored in flMemoryChannel.
                        MemoryChannelsParse()

                    Case "MEM BANK"
                        lblBankFile.Text = pathSource
                        BankFilePath = pathSource
                        lblBankFileInfo.Text = lineSplit(0) + "  " + lineSplit(1) + "  " + lineSplit(2) + "  " + lineSplit(3) + "  " + lineSplit(4)
                        LoadFileBanksName(BankFilePath)
                    Case "SCAN GRP"
                        lblScanGroup.Text = pathSource
                        ScanFilePath = pathSource
                        lblScanGroupInfo.Text = lineSplit(0) + "  " + lineSplit(1) + "  " + lineSplit(2) + "  " + lineSplit(3) + "  " + lineSplit(4)
                        LoadFileScanGroup(ScanFilePath)
                    Case "SRCH BANK"
                        lblSearchBank.Text = pathSource
                        SearchBanksFilePath = pathSource
                        lblSearchBankInfo.Text = lineSplit(0) + "  " + lineSplit(1) + "  " + lineSplit(2) + "  " + lineSplit(3) + "  " + lineSplit(4)
                        LoadFileSearchBanks(SearchBanksFilePath)
                    Case "SRCH GRP"
                        lblSearchGroup.Text = pathSource
                        SearchGroupFilePath = pathSource
                        lblSearchGroupInfo.Text = lineSplit(0) + "  " + lineSplit(1) + "  " + lineSplit(2) + "  " + lineSplit(3) + "  " + lineSplit(4)
                        LoadFileSearchGroup(SearchGroupFilePath)
                End Select

                fr.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Filters the channel file into flMemoryChannel and fills ChannelsFileHD. Parsing of the rows
    ''' is left to MemoryChannelsParse. It returns False only for a header of another type, and
    ''' ReadHeaderFile ignores the return value.
    ''' </summary>
    Private Function LoadFileChannels(ByVal fileChannelsName As String) As Boolean
        Dim readerFileChannels As StreamReader
        Dim ln As String

        readerFileChannels = New StreamReader(fileChannelsName, True)
        Dim regex = New Regex("\r")
        ' Clearing both lists here, and not only in ReadHeaderFile, means a reload never appends
        ' to the rows of an earlier read.
        flMemoryChannel.Clear()
        Channels.Clear()

        While readerFileChannels.Peek <> -1
            'Leggi una riga alla volta dal file
            ln = readerFileChannels.ReadLine

            ' If it's header file
            If ln.StartsWith("SD-BACKUP") = True Then
                ' Check if this is channel file (return TRUE) else
                ' exit with false return
                If ln.Contains("MEM CH") = False Then
                    MessageBox.Show(Me, "This is not a channel memory file", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    flMemoryChannel.Clear()

                    Me.Close()
                    Return False
                End If

                'Parse the line of header file and save in ChannelsFileHD 
                Dim lSp As String()
                ' The header fields map to ChannelsFileHD in the same order ReadHeaderFile uses
                ' for its labels.
                lSp = ln.Split(","c)
                ChannelsFileHD.Title = lSp(0)
                ChannelsFileHD.Type = lSp(1)
                ChannelsFileHD.Device = lSp(2)
                ChannelsFileHD.Firmware = lSp(3)
                ChannelsFileHD.DateTime = lSp(4)

            End If
            'This is the second line of channels file
            If ln.StartsWith("MC0") = True Then
                ' The MC0 row is kept verbatim in Row2 and is also added to the list below.
                ChannelsFileHD.Row2 = ln
            End If

            ' Only these prefixes are kept, so blank or unknown lines cannot shift the layout. The
            ' header and MC0 land at indexes 0 and 1 only if they are the first two kept lines of
            ' the file.
            If ln.StartsWith("MC1") Or ln.StartsWith("MC2") Or ln.StartsWith("MC3") Or ln.StartsWith("SD-BACKUP") Or ln.StartsWith("MC0") Or ln.StartsWith("MC9") Then
                ' Double quotes are removed from MC2 rows only. As a result, MemoryTag in field 19
                ' reaches FileMemoryChannel without them.
                If ln.StartsWith("MC2") Then
                    ' Sostituisco una virgolette doppia e i caretteri \r in \r (nel caso della tag che può contenere entramby
                    ln = regex.Replace(ln, vbCr, 1)
                    ln = Replace(ln, """", "")
                End If

                flMemoryChannel.Add(ln)
            End If
            If ln.StartsWith("MC9") = True Then
                ChannelsFileHD.RowEnd = ln
            End If
        End While
        readerFileChannels.Close()

        Return True

    End Function

    ''' <summary>
    ''' Appends one FileMemoryBank to Banks for each MB1 row and fills BanksFileHD. Banks is not
    ''' cleared here; it depends on the new list created by ReadHeaderFile. Each MB1 row needs at
    ''' least seven fields.
    ''' </summary>
    Private Function LoadFileBanksName(ByVal fileBanksName As String) As Boolean

        Dim lineSplit() As String
        Dim line As String
        Dim fb As FileMemoryBank
        Dim readerFile As StreamReader

        readerFile = New StreamReader(fileBanksName, True)


        While readerFile.Peek <> -1
            ' A new object is made on every line but added only for MB1 rows, so each item in
            ' Banks is a separate instance.
            fb = New FileMemoryBank
            line = readerFile.ReadLine

            ' If it's header file
            If line.StartsWith("SD-BACKUP") = True Then
                ' Check if this is memory banks file (return TRUE) else
                ' exit with false return
                If line.Contains("MEM BANK") = False Then
                    MessageBox.Show(Me, "It's not a Memory Banks file", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                'Parse the line of header file and save in BanksFileHD 
                lineSplit = line.Split(","c)
                BanksFileHD.Title = lineSplit(0)
                BanksFileHD.Type = lineSplit(1)
                BanksFileHD.Device = lineSplit(2)
                BanksFileHD.Firmware = lineSplit(3)
                BanksFileHD.DateTime = lineSplit(4)
            End If

            If line.StartsWith("MB0") = True Then
                BanksFileHD.Row2 = line
            End If

            If line.StartsWith("MB1") = True Then
                lineSplit = line.Split(","c)

                fb.RowName = lineSplit(0)   ' "MB1" for rowname MB1
                fb.BankNum = lineSplit(1)   ' Numero progressivo da 0 a 9 per A,b,c,d,e,f,g,h,i,J rispettivamente
                fb.MaxChannel = lineSplit(2)    ' Canale di arrivo
                fb.Dummy1 = lineSplit(3)
                fb.Dummy2 = lineSplit(4)
                fb.Dummy3 = lineSplit(5)
                ' The bank name is stored without its double quotes.
                fb.Name = Replace(lineSplit(6), """", "")
                Banks.Add(fb)

            End If

            If line.StartsWith("MB9") = True Then
                BanksFileHD.RowEnd = line
            End If

        End While
        readerFile.Close()

        Return True

    End Function

    ''' <summary>
    ''' Fills ScanGroups from index 0 in file order, so the nth MG1 row goes to slot n-1. Each MG1
    ''' row needs at least 13 fields. The array is not cleared here; it depends on the new one
    ''' created by ReadHeaderFile.
    ''' </summary>
    Private Function LoadFileScanGroup(ByVal fileScanGroup As String) As Boolean
        Dim line As String
        Dim lineSplit() As String
        Dim readerFileScanGroup As StreamReader
        Dim numGroup As Integer = 0

        readerFileScanGroup = New StreamReader(fileScanGroup, True)

        While readerFileScanGroup.Peek <> -1
            line = readerFileScanGroup.ReadLine

            ' If it's header file
            If line.StartsWith("SD-BACKUP") Then
                ' Check if this is scan group file (return TRUE) else
                ' exit with false return
                If line.Contains("SCAN GRP") = False Then
                    MessageBox.Show(Me, "It's not a Scan Group file", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                'Parse the line of header file and save in ScanFileHD 
                lineSplit = line.Split(","c)
                ScanFileHD.Title = lineSplit(0)
                ScanFileHD.Type = lineSplit(1)
                ScanFileHD.Device = lineSplit(2)
                ScanFileHD.Firmware = lineSplit(3)
                ScanFileHD.DateTime = lineSplit(4)
            End If

            If line.StartsWith("MG0") Then
                ScanFileHD.Row2 = line
            End If

            If line.StartsWith("MG1") Then
                lineSplit = line.Split(","c)

                ScanGroups(numGroup).RowName = lineSplit(0)
                ScanGroups(numGroup).BankNum = lineSplit(1)
                ScanGroups(numGroup).Byte1 = lineSplit(2)
                ScanGroups(numGroup).Byte2 = lineSplit(3)
                ScanGroups(numGroup).Byte3 = lineSplit(4)
                ScanGroups(numGroup).Byte4 = lineSplit(5)
                ScanGroups(numGroup).Byte5 = lineSplit(6)
                ScanGroups(numGroup).Delay = lineSplit(7)
                ScanGroups(numGroup).Free = lineSplit(8)
                ScanGroups(numGroup).Dummy1 = lineSplit(9)
                ScanGroups(numGroup).Auto = lineSplit(10)
                ScanGroups(numGroup).Dummy2 = lineSplit(11)
                ScanGroups(numGroup).Dummy3 = lineSplit(12)

                numGroup += 1

            End If

            If line.StartsWith("MG9") Then
                ScanFileHD.RowEnd = line
            End If

        End While
        readerFileScanGroup.Close()

        Return True

    End Function
    ''' <summary>
    ''' One search bank spans three consecutive rows. An SB1 row makes the loop read the next two
    ''' rows straight away, without checking their prefixes, so each SB1 row must be followed
    ''' directly by its SB2 and SB3 rows. These rows need at least 15, 17 and 10 fields.
    ''' </summary>
    Private Function LoadFileSearchBanks(ByVal fileSearchBanks As String) As Boolean
        Dim line As String
        Dim lineSplit() As String
        Dim readerFileSearchBanks As StreamReader
        Dim numBank As Integer = 0
        Dim tagName As String

        readerFileSearchBanks = New StreamReader(fileSearchBanks, True)
        Dim regex = New Regex("\r")


        While readerFileSearchBanks.Peek <> -1
            line = readerFileSearchBanks.ReadLine

            ' If it's header file
            If line.StartsWith("SD-BACKUP") = True Then
                ' Check if this is search banks file (return TRUE) else
                ' exit with false return
                If line.Contains("SRCH BANK") = False Then
                    MessageBox.Show(Me, "It's not a Memory Banks file", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                'Parse the line of header file and save in SearchBanksFileHD 
                lineSplit = line.Split(","c)
                SearchBanksFileHD.Title = lineSplit(0)
                SearchBanksFileHD.Type = lineSplit(1)
                SearchBanksFileHD.Device = lineSplit(2)
                SearchBanksFileHD.Firmware = lineSplit(3)
                SearchBanksFileHD.DateTime = lineSplit(4)
            End If

            If line.StartsWith("SB0") = True Then
                SearchBanksFileHD.Row2 = line
            End If

            If line.StartsWith("SB1") Then
                lineSplit = line.Split(","c)

                SearchBanks(numBank).RowNameSB1 = lineSplit(0)
                SearchBanks(numBank).BankNum = lineSplit(1)
                SearchBanks(numBank).FrequencyLOW = lineSplit(2)
                SearchBanks(numBank).FrequencyHI = lineSplit(3)
                SearchBanks(numBank).FrequencyStep = lineSplit(4)
                SearchBanks(numBank).NotUsed0 = lineSplit(5)
                SearchBanks(numBank).NotUsed1 = lineSplit(6)
                SearchBanks(numBank).NotUsed2 = lineSplit(7)
                SearchBanks(numBank).NotUsed3 = lineSplit(8)
                SearchBanks(numBank).NotUsed4 = lineSplit(9)
                SearchBanks(numBank).NotUsed5 = lineSplit(10)
                SearchBanks(numBank).NotUsed6 = lineSplit(11)
                SearchBanks(numBank).NotUsed7 = lineSplit(12)
                SearchBanks(numBank).NotUsed8 = lineSplit(13)
                SearchBanks(numBank).NotUsed9 = lineSplit(14)

                ' Second row of the bank. Its field 16 holds the tag.
                line = readerFileSearchBanks.ReadLine
                lineSplit = line.Split(","c)
                SearchBanks(numBank).RowNameSB2 = lineSplit(0)
                SearchBanks(numBank).NotUsed10 = lineSplit(1)
                SearchBanks(numBank).NotUsed11 = lineSplit(2)
                SearchBanks(numBank).NotUsed12 = lineSplit(3)
                SearchBanks(numBank).NotUsed13 = lineSplit(4)
                SearchBanks(numBank).NotUsed14 = lineSplit(5)
                SearchBanks(numBank).DigitalModeEnable = lineSplit(6)
                SearchBanks(numBank).AnalogReceiveMode = lineSplit(7)
                SearchBanks(numBank).DigitalDecodeMode = lineSplit(8)
                SearchBanks(numBank).IFBandWidth = lineSplit(9)
                SearchBanks(numBank).NotUsed15 = lineSplit(10)
                SearchBanks(numBank).NotUsed16 = lineSplit(11)
                SearchBanks(numBank).NotUsed17 = lineSplit(12)
                SearchBanks(numBank).NotUsed18 = lineSplit(13)
                SearchBanks(numBank).NotUsed19 = lineSplit(14)
                SearchBanks(numBank).NotUsed20 = lineSplit(15)
                ' The tag is stored without its double quotes.
                tagName = Replace(lineSplit(16), """", "")
                tagName = regex.Replace(tagName, vbCr, 1)
                SearchBanks(numBank).Tag = tagName


                ' After this read, line holds the third row, so the SB9 check below tests that
                ' row. The loop then continues from the row after it.
                line = readerFileSearchBanks.ReadLine
                lineSplit = line.Split(","c)
                SearchBanks(numBank).RowNameSB3 = lineSplit(0)
                SearchBanks(numBank).NotUsed21 = lineSplit(1)
                SearchBanks(numBank).NotUsed22 = lineSplit(2)
                SearchBanks(numBank).NotUsed23 = lineSplit(3)
                SearchBanks(numBank).NotUsed24 = lineSplit(4)
                SearchBanks(numBank).NotUsed25 = lineSplit(5)
                SearchBanks(numBank).NotUsed26 = lineSplit(6)
                SearchBanks(numBank).NotUsed27 = lineSplit(7)
                SearchBanks(numBank).NotUsed28 = lineSplit(8)
                SearchBanks(numBank).NotUsed29 = lineSplit(9)

                ' Example: three SB1 groups fill SearchBanks(0) to SearchBanks(2), and numBank
                ' ends at 3.
                numBank += 1


            End If

            If line.StartsWith("SB9") = True Then
                SearchBanksFileHD.RowEnd = line
            End If


        End While
        readerFileSearchBanks.Close()

        Return True

    End Function
    ''' <summary>
    ''' Same layout as the scan group loader, but with SG prefixes. Rows fill SearchGroups from
    ''' index 0 and need at least 13 fields each.
    ''' </summary>
    Private Function LoadFileSearchGroup(ByVal fileSearchGroup As String) As Boolean
        Dim line As String
        Dim lineSplit() As String
        Dim readerFileSearchGroup As StreamReader
        Dim numGroup As Integer = 0

        readerFileSearchGroup = New StreamReader(fileSearchGroup, True)

        While readerFileSearchGroup.Peek <> -1
            line = readerFileSearchGroup.ReadLine

            ' If it's header file
            If line.StartsWith("SD-BACKUP") = True Then
                ' Check if this is search group file (return TRUE) else
                ' exit with false return
                If line.Contains("SRCH GRP") = False Then
                    MessageBox.Show(Me, "It's not a Scan Group file", "ALERT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                'Parse the line of header file and save in SearchGroupFileHD 
                lineSplit = line.Split(","c)
                SearchGroupFileHD.Title = lineSplit(0)
                SearchGroupFileHD.Type = lineSplit(1)
                SearchGroupFileHD.Device = lineSplit(2)
                SearchGroupFileHD.Firmware = lineSplit(3)
                SearchGroupFileHD.DateTime = lineSplit(4)
            End If

            If line.StartsWith("SG0") = True Then
                SearchGroupFileHD.Row2 = line
            End If

            If line.StartsWith("SG1") Then
                lineSplit = line.Split(","c)

                SearchGroups(numGroup).RowName = lineSplit(0)
                SearchGroups(numGroup).BankNum = lineSplit(1)
                SearchGroups(numGroup).Byte1 = lineSplit(2)
                SearchGroups(numGroup).Byte2 = lineSplit(3)
                SearchGroups(numGroup).Byte3 = lineSplit(4)
                SearchGroups(numGroup).Byte4 = lineSplit(5)
                SearchGroups(numGroup).Byte5 = lineSplit(6)
                SearchGroups(numGroup).Delay = lineSplit(7)
                SearchGroups(numGroup).Free = lineSplit(8)
                SearchGroups(numGroup).Dummy1 = lineSplit(9)
                SearchGroups(numGroup).Auto = lineSplit(10)
                SearchGroups(numGroup).Dummy2 = lineSplit(11)
                SearchGroups(numGroup).Dummy3 = lineSplit(12)
                numGroup += 1

            End If

            If line.StartsWith("SG9") Then
                SearchGroupFileHD.RowEnd = line
            End If

        End While
        readerFileSearchGroup.Close()

        Return True

    End Function
    ''' <summary>
    ''' Builds one FileMemoryChannel from each triple in flMemoryChannel, taken by position from
    ''' index 2. Example: header, MC0, MC1, MC2, MC3 and MC9 give Count 6, so the loop runs only for
    ''' i = 2 and reads items 2 to 4. Two channels give Count 9, so i takes the values 2 and 5. Row
    ''' names are stored but never checked.
    ''' </summary>
    Private Sub MemoryChannelsParse()
        Dim lnSplit() As String
        Dim fmc As FileMemoryChannel

        For i = 2 To flMemoryChannel.Count - 2 Step 3

            fmc = New FileMemoryChannel()

            ' The three rows need at least 15, 20 and 10 fields in turn, or the indexing below
            ' throws.
            lnSplit = flMemoryChannel(i).Split(","c)



            fmc.RowNameMc1 = lnSplit(0)
            fmc.NumBank = lnSplit(1)
            fmc.NumChannel = lnSplit(2)
            fmc.FrequencyRx = lnSplit(3)
            fmc.FrequencyStep = lnSplit(4)
            fmc.Offset = lnSplit(5)
            fmc.Adjust = lnSplit(6)
            fmc.Dummy1 = lnSplit(7)
            fmc.CwPitch = lnSplit(8)
            fmc.VoiceDescramblerFrequency = lnSplit(9)
            fmc.DCREncryptionCode = lnSplit(10)
            fmc.VoiceSquelch = lnSplit(11)
            fmc.SelectSquelch = lnSplit(12)
            fmc.AGC = lnSplit(13)
            fmc.Dummy2 = lnSplit(14)

            lnSplit = flMemoryChannel.Item(i + 1).Split(","c)

            fmc.RowNameMc2 = lnSplit(0)
            fmc.AutoNotch = lnSplit(1)
            fmc.NoiseReduction = lnSplit(2)
            fmc.DMRSlotSelection = lnSplit(3)
            fmc.SquelchType = lnSplit(4)
            fmc.DigitalDataOutput = lnSplit(5)
            fmc.DigitalModeEnable = lnSplit(6)
            fmc.AnalogReceiveMode = lnSplit(7)
            fmc.DigitalDecodeMode = lnSplit(8)
            fmc.IFBandWidth = lnSplit(9)
            fmc.ToneSquelchFrequency = lnSplit(10)
            fmc.VoiceDescrambler = lnSplit(11)
            fmc.DCSCode = lnSplit(12)
            fmc.ChannelRegisteredFlg = lnSplit(13)
            fmc.Dummy3 = lnSplit(14)
            fmc.PassChannel = lnSplit(15)
            fmc.Dummy4 = lnSplit(16)
            fmc.WriteProtect = lnSplit(17)
            fmc.Dummy5 = lnSplit(18)
            fmc.MemoryTag = lnSplit(19)

            lnSplit = flMemoryChannel.Item(i + 2).Split(","c)


            fmc.RowNameMc3 = lnSplit(0)

            fmc.DMRColorCode = lnSplit(1)
            fmc.DMRMuteByColorCode = lnSplit(2)
            fmc.TTCSlotNumber = lnSplit(3)
            fmc.APCOP25NACCode = lnSplit(4)
            fmc.APCOP25MuteByNACCode = lnSplit(5)
            fmc.Dummy7 = lnSplit(6)
            fmc.NXDNRanCode = lnSplit(7)
            fmc.NXDNMuteByRanCode = lnSplit(8)
            fmc.Dummy8 = lnSplit(9)


            ' Channels gets the channels in file order. It was cleared by LoadFileChannels, so no
            ' earlier entries remain.
            Channels.Add(fmc)

        Next


    End Sub

    Private Sub MnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub MnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
        ' Show is non-modal, so the main form stays usable while the about box is open.
        frmAbout.Show()

    End Sub

End Class
