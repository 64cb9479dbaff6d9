' Edits the shared channel list AppInit.Channels in a grid and writes it back to the channel file;
' bank names go to the bank file. The grid shows either every channel or the 50-record block of
' one bank picked in the bank combo. GridChannelPopulate turns each record's stored codes into
' display text through the lookup tables filled in Load, and Grid_CellEndEdit turns edited text
' back into codes in the same record. Toolbar actions copy, paste, cut, clear and move records,
' then repopulate the grid. Every row-to-record mapping expects the list ordered by bank with 50
' records each: in the ALL view the row index is the list index, otherwise it is bank * 50 + row.
' Other handlers import and export CSV text, report repeated frequencies and clear pass or protect
' flags.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FrmChannels

    ''' <summary>
    ''' Keys are the step text stored in the channel file, such as "012.50", and values are the
    ''' grid's display text, such as "12.5kHz". GridChannelPopulate looks up by key, while the CSV
    ''' import and Grid_CellEndEdit search the values to get the key back.
    ''' </summary>
    Dim dStep As New Dictionary(Of String, String)          'Simple lenght List, only for the control of the format result column STEP
    ''' <summary>
    ''' IF bandwidth labels for FM and the digital modes. A label's position in the list is the
    ''' IFBandWidth code kept in the record, so code 3 means "15KHz". The AM, SSB and CW lists below
    ''' work the same way.
    ''' </summary>
    Dim lIFFM As New List(Of String)()
    Dim lIFAM As New List(Of String)()
    Dim lIFSS As New List(Of String)()
    Dim lIFCW As New List(Of String)()
    ''' <summary>
    ''' Slot labels whose positions are the DMRSlotSelection codes, so "2+1" is code 1.
    ''' </summary>
    Dim lDmrSlot As New List(Of String)
    ''' <summary>
    ''' Last record taken by copy or cut; paste writes a Copy() of it over the selected channel.
    ''' </summary>
    Dim recordCopied As New AppInit.FileMemoryChannel
    ''' <summary>
    ''' Bank combo index last chosen by the user: 0 is ALL and k is Banks(k - 1). The bank-name save
    ''' uses it to pick the bank and to reselect it after rebuilding the combo.
    ''' </summary>
    Dim indexComboBank As Integer

    ''' <summary>
    ''' Sets culture and size, fills the lookup tables that the grid, editing and import code index
    ''' into, builds the bank combo, and shows all channels plus the file paths and headers. The
    ''' lookups must be filled before the first GridChannelPopulate, because that method indexes
    ''' dStep.
    ''' </summary>
    Private Sub ChannelsFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' CDbl and Double.TryParse later in the form follow this culture, so a frequency such as
        ' 0145.50000 is read with "." as the decimal mark.
        Application.CurrentCulture = New CultureInfo("EN-US")
        'Setting size form
        Me.Size = New System.Drawing.Size(1012, 680)
        Me.CenterToParent()

        ' Paste refuses to run while this record's RowNameMc1 is empty, so nothing can be pasted
        ' before a copy or cut.
        recordCopied.Clear()

        dStep.Add("000.01", "10Hz")
        dStep.Add("000.05", "50Hz")
        dStep.Add("000.10", "0.1kHz")
        dStep.Add("000.50", "0.5kHz")
        dStep.Add("001.00", "1kHz")
        dStep.Add("002.00", "2kHz")
        dStep.Add("005.00", "5kHz")
        dStep.Add("006.25", "6.25kHz")
        dStep.Add("007.50", "7.5kHz")
        dStep.Add("008.33", "8.33kHz")
        dStep.Add("009.00", "9kHz")
        dStep.Add("010.00", "10kHz")
        dStep.Add("012.50", "12.5kHz")
        dStep.Add("015.00", "15kHz")
        dStep.Add("020.00", "20kHz")
        dStep.Add("025.00", "25kHz")
        dStep.Add("030.00", "30kHz")
        dStep.Add("050.00", "50kHz")
        dStep.Add("100.00", "100kHz")
        dStep.Add("250.00", "250kHz")
        dStep.Add("500.00", "500kHz")

        lIFFM.Add("200KHz")
        lIFFM.Add("100KHz")
        lIFFM.Add("30KHz")
        lIFFM.Add("15KHz")
        lIFFM.Add("6KHz")

        lIFAM.Add("15KHz")
        lIFAM.Add("8KHz")
        lIFAM.Add("5.5KHz")
        lIFAM.Add("3.8KHz")

        lIFSS.Add("2.6KHz")
        lIFSS.Add("1.8KHz")

        lIFCW.Add("500Hz")
        lIFCW.Add("200Hz")

        lDmrSlot.Add("1+2")
        lDmrSlot.Add("2+1")
        lDmrSlot.Add("1")
        lDmrSlot.Add("2")

        'populate the combo bank name
        cmbBankName.Items.Clear()
        ' ALL sits at index 0, so combo index k shows Banks(k - 1), and GridChannelPopulate
        ' subtracts one to get the bank number.
        cmbBankName.Items.Add("ALL")
        For Each Bank In AppInit.Banks
            cmbBankName.Items.Add(Bank.BankNum & " " & Bank.Name)
        Next
        cmbBankName.SelectedIndex = 0

        ' Setting SelectedIndex above already raised SelectedIndexChanged, which fills the grid
        ' too; this call fills it again with all channels.
        GridChannelPopulate(cmbBankName.SelectedIndex)

        lblPathFileBank.Text = AppInit.BankFilePath
        lblTypeFileBank.Text = AppInit.BanksFileHD.Title & " " & AppInit.BanksFileHD.Type & " " & AppInit.BanksFileHD.Device & " " & AppInit.BanksFileHD.Firmware & " " & AppInit.BanksFileHD.DateTime

        lblPathFileChannel.Text = AppInit.ChannelFilePath
        lblTypeFileChannel.Text = AppInit.ChannelsFileHD.Title & " " & AppInit.ChannelsFileHD.Type & " " & AppInit.ChannelsFileHD.Device & " " & AppInit.ChannelsFileHD.Firmware & " " & AppInit.ChannelsFileHD.DateTime

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from AppInit.Channels. It shows every channel when numBank is 0, otherwise
    ''' only records whose NumBank equals numBank - 1, and grid row j is the j-th matching record.
    ''' Each stored code becomes display text: step through dStep, mode through DecodeMode, and
    ''' bandwidth, colour code and slot by position in the cell's item list. Pass and protect become
    ''' checkboxes. The edit, move and clear handlers call it afterwards to show their changes.
    ''' </summary>
    Private Sub GridChannelPopulate(numBank As Integer)
        Dim iBanda As Integer, I As Integer, j As Integer, modeKey As String, strSelModeAnalog As String
        Dim csel As DataGridViewComboBoxCell
        Dim selectedBank As Integer = numBank

        'reset
        If numBank > 0 Then selectedBank -= 1
        ' Clearing first makes the row counter j below start at 0 for the view being built.
        Grid.Rows.Clear()

        I = 0
        j = 0
        Do Until I = AppInit.Channels.Count
            ' With combo index 3, selectedBank is 2, so only records with NumBank "02" are listed;
            ' CInt turns the two-digit text into a number for the comparison.
            If numBank = 0 Or selectedBank = CInt(AppInit.Channels(I).NumBank) Then
                Grid.Rows.Add()

                Grid.Item(0, j).Value = AppInit.Channels(I).NumBank
                Grid.Item(1, j).Value = AppInit.Channels(I).NumChannel
                Grid.Item(2, j).Value = AppInit.Channels(I).FrequencyRx
                Grid.Item(3, j).Value = AppInit.Channels(I).MemoryTag
                ' A FrequencyStep that is not among the dStep keys makes this lookup throw
                ' KeyNotFoundException.
                Grid.Item(4, j).Value = dStep(AppInit.Channels(I).FrequencyStep)
                ' Joins 1 + 1 + 3 + 1 characters, and DecodeMode reads the first five as the mode.
                ' For example, DigitalModeEnable "1", AnalogReceiveMode "0", DigitalDecodeMode
                ' "006" and IFBandWidth "3" give "100063", which decodes as DMR.
                modeKey = AppInit.Channels(I).DigitalModeEnable & AppInit.Channels(I).AnalogReceiveMode & AppInit.Channels(I).DigitalDecodeMode & AppInit.Channels(I).IFBandWidth
                Grid.Item(5, j).Value = DecodeMode(modeKey)

                'populate Bandwidth
                csel = CType(Grid("colIfBand", j), DataGridViewComboBoxCell)
                ' The stored code is an index into the list chosen next: code 3 shows "15KHz" in
                ' an FM-family mode and "3.8KHz" in AM.
                iBanda = Convert.ToInt32(AppInit.Channels(I).IFBandWidth)
                strSelModeAnalog = Grid(5, j).Value
                ' FM and the digital modes share the FM bandwidth list, matching lIFFM and the
                ' import's Select Case.
                If strSelModeAnalog = "FM" Or strSelModeAnalog = "DMR" Or strSelModeAnalog = "Aut1" Or strSelModeAnalog = "DSTAR" Or strSelModeAnalog = "YAESU" Or strSelModeAnalog = "T-TC" _
                    Or strSelModeAnalog = "D-CR" Or strSelModeAnalog = "dPMR" Or strSelModeAnalog = "ALINCO" Or strSelModeAnalog = "P25" Or strSelModeAnalog = "T-DM" Then
                    CType(Grid.Item(6, j), DataGridViewComboBoxCell).DataSource = New String() {"200KHz", "100KHz", "30KHz", "15KHz", "6KHz"}
                End If
                If strSelModeAnalog = "AM" Then
                    csel.DataSource = New String() {"15KHz", "8KHz", "5.5KHz", "3.8KHz"}
                End If
                If strSelModeAnalog = "LSB" Or strSelModeAnalog = "USB" Then
                    CType(Grid.Item(6, j), DataGridViewComboBoxCell).DataSource = New String() {"2.6KHz", "1.8KHz"}
                End If
                If strSelModeAnalog = "CW" Then
                    CType(Grid.Item(6, j), DataGridViewComboBoxCell).DataSource = New String() {"500Hz", "200Hz"}
                End If

                ' Late-bound index into the array just assigned, so the code must be within that
                ' list's length, for example 0 or 1 for SSB and CW.
                csel.Value = csel.DataSource(iBanda)

                'populate color code
                csel = CType(Grid("colCCode", j), DataGridViewComboBoxCell)
                ' The colour code is shown as the item at its numeric position in the column's
                ' item list, so "07" selects the eighth item.
                csel.Value = csel.Items(Convert.ToInt32(AppInit.Channels(I).DMRColorCode))

                'popuate slot
                csel = CType(Grid("colSlot", j), DataGridViewComboBoxCell)
                ' DMRSlotSelection is likewise an item position; when an edit is written back,
                ' Grid_CellEndEdit converts the chosen text to a position through lDmrSlot.
                csel.Value = csel.Items(Convert.ToInt32(AppInit.Channels(I).DMRSlotSelection))

                'populate pass channel
                Grid("colPass", j).Value = Convert.ToBoolean(CInt(AppInit.Channels(I).PassChannel))

                'populate protect channels
                Grid("colProtect", j).Value = Convert.ToBoolean(CInt(AppInit.Channels(I).WriteProtect))
                j += 1
            End If

            I += 1
        Loop

    End Sub

    ''' <summary>
    ''' Repopulates for the chosen bank and stores the index for the bank-name save.
    ''' </summary>
    Private Sub CmbBankName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBankName.SelectedIndexChanged

        GridChannelPopulate(cmbBankName.SelectedIndex)
        indexComboBank = cmbBankName.SelectedIndex

    End Sub

    ''' <summary>
    ''' Maps the current row to its list index and keeps that record for a later paste. In a bank
    ''' view, bank "03" row 7 gives 3 * 50 + 7 = 157; in the ALL view the row index is used
    ''' directly.
    ''' </summary>
    Private Sub TsbCopyRow_Click(sender As Object, e As EventArgs) Handles tsbCopyRow.Click
        Dim indexStart As Integer

        If cmbBankName.SelectedIndex = 0 Then
            indexStart = Grid.CurrentRow.Index
        Else
            ' The multiplication converts NumBank text such as "03" to a number. The formula
            ' expects each bank to hold 50 consecutive records starting at bank * 50.
            indexStart = CInt(Grid.Rows(Grid.CurrentRow.Index).Cells(0).Value * 50 + Grid.CurrentRow.Index)
        End If

        recordCopied = AppInit.Channels(indexStart)

    End Sub
    ''' <summary>
    ''' Overwrites the selected channel with a copy of recordCopied, then puts back the target's own
    ''' NumBank and NumChannel so the record keeps its place in the numbering. It exits quietly when
    ''' nothing has been copied.
    ''' </summary>
    Private Sub TsbPasteRow_Click(sender As Object, e As EventArgs) Handles tsbPasteRow.Click
        Dim indexStart As Integer, indexEnd As Integer

        If recordCopied.RowNameMc1 = "" Then Exit Sub

        indexEnd = Grid.CurrentRow.Index
        If cmbBankName.SelectedIndex = 0 Then
            indexStart = indexEnd
        Else
            indexStart = CInt(Grid.Rows(indexEnd).Cells(0).Value * 50 + indexEnd)
        End If
        Dim bank As String = AppInit.Channels(indexStart).NumBank
        Dim ch As String = AppInit.Channels(indexStart).NumChannel
        AppInit.Channels(indexStart) = recordCopied.Copy()
        ' Without restoring these two fields, the pasted record would carry the source's bank and
        ' channel numbers, and the saved file would hold two records with the same numbering.
        AppInit.Channels(indexStart).NumBank = bank
        AppInit.Channels(indexStart).NumChannel = ch

        GridChannelPopulate(cmbBankName.SelectedIndex)
        ' Repopulating rebuilds every row, so the selection is put back on the same row index.
        Grid.CurrentCell = Grid.Rows(indexEnd).Cells(0)

    End Sub

    ''' <summary>
    ''' Keeps the selected record in recordCopied for paste, then puts a new default record in its
    ''' list slot that keeps only the row names, bank and channel number. Its defaults differ from
    ''' TsCleanRow's: step 12.50, slot code 2, bandwidth code 3. Its ChannelRegisteredFlg "1" is
    ''' recomputed as "0" on save because the frequency is zero.
    ''' </summary>
    Private Sub TsbCutRow_Click(sender As Object, e As EventArgs) Handles tsbCutRow.Click
        Dim indexStart As Integer, indexEnd As Integer
        Dim recordEmpty As New AppInit.FileMemoryChannel

        indexEnd = Grid.CurrentRow.Index
        If cmbBankName.SelectedIndex = 0 Then
            indexStart = indexEnd
        Else
            indexStart = CInt(Grid.Rows(indexEnd).Cells(0).Value * 50 + indexEnd)
        End If

        ' recordCopied keeps the record read here, while the list slot receives recordEmpty
        ' further down.
        recordCopied = AppInit.Channels(indexStart)

        recordEmpty.RowNameMc1 = AppInit.Channels(indexStart).RowNameMc1
        recordEmpty.NumBank = AppInit.Channels(indexStart).NumBank                      'do not write IFF bank, otherwise the channelfile could be irreversibly corrupted
        recordEmpty.NumChannel = AppInit.Channels(indexStart).NumChannel

        recordEmpty.FrequencyRx = "0000.00000"
        recordEmpty.FrequencyStep = "012.50"
        recordEmpty.Offset = "000.00"
        recordEmpty.Adjust = "+00"
        recordEmpty.Dummy1 = "+00000"
        recordEmpty.CwPitch = "0800"
        recordEmpty.VoiceDescramblerFrequency = "3500"
        recordEmpty.DCREncryptionCode = "00000"
        recordEmpty.VoiceSquelch = "0"
        recordEmpty.SelectSquelch = "2"
        recordEmpty.AGC = "0"
        recordEmpty.Dummy2 = "0x0000"

        recordEmpty.RowNameMc2 = AppInit.Channels(indexStart).RowNameMc2
        recordEmpty.AutoNotch = "0"
        recordEmpty.NoiseReduction = "0"
        recordEmpty.DMRSlotSelection = "2"
        recordEmpty.SquelchType = "0"
        recordEmpty.DigitalDataOutput = "1"
        recordEmpty.DigitalModeEnable = "0"
        recordEmpty.AnalogReceiveMode = "0"
        recordEmpty.DigitalDecodeMode = "000"
        recordEmpty.IFBandWidth = "3"
        recordEmpty.ToneSquelchFrequency = "00"
        recordEmpty.VoiceDescrambler = "00"
        recordEmpty.DCSCode = "000"
        recordEmpty.ChannelRegisteredFlg = "1"
        recordEmpty.Dummy3 = "0"
        recordEmpty.PassChannel = "0"
        recordEmpty.Dummy4 = "0"
        recordEmpty.WriteProtect = "0"
        recordEmpty.Dummy5 = "0"
        recordEmpty.MemoryTag = ""

        recordEmpty.RowNameMc3 = AppInit.Channels(indexStart).RowNameMc3
        recordEmpty.DMRColorCode = "00"
        recordEmpty.DMRMuteByColorCode = "0"
        recordEmpty.TTCSlotNumber = "0"
        recordEmpty.APCOP25NACCode = "0x000"
        recordEmpty.APCOP25MuteByNACCode = "0"
        recordEmpty.Dummy7 = "0"
        recordEmpty.NXDNRanCode = "00"
        recordEmpty.NXDNMuteByRanCode = "0"
        recordEmpty.Dummy8 = "0"

        AppInit.Channels(indexStart) = recordEmpty

        GridChannelPopulate(cmbBankName.SelectedIndex)
        Grid.CurrentCell = Grid.Rows(indexEnd).Cells(0)

    End Sub

    ''' <summary>
    ''' Moves the selected channel's contents one place up by swapping it with the previous list
    ''' record, then swaps NumBank and NumChannel back so the numbers stay with the positions. For
    ''' example, moving channel 06 of bank 02 up makes its contents channel 05, and the old 05
    ''' contents become channel 06. Row 0 is refused, which in a bank view keeps the move inside the
    ''' bank.
    ''' </summary>
    Private Sub TsbUpRow_Click(sender As Object, e As EventArgs) Handles tsbUpRow.Click
        Dim indexStart As Integer, indexEnd As Integer, rTemp As AppInit.FileMemoryChannel
        Dim bank As String, ch As String

        If Grid.CurrentRow.Index = 0 Then
            MessageBox.Show("Reached the start of the grid")
            Exit Sub
        End If

        indexEnd = Grid.CurrentRow.Index
        If cmbBankName.SelectedIndex = 0 Then
            indexStart = indexEnd
        Else
            indexStart = CInt(Grid.Rows(indexEnd).Cells(0).Value * 50 + indexEnd)
        End If

        rTemp = AppInit.Channels(indexStart - 1)
        AppInit.Channels(indexStart - 1) = AppInit.Channels(indexStart)
        AppInit.Channels(indexStart) = rTemp

        ' After the record swap each record still carries its old numbers; this swap and the next
        ' one return them to their positions.
        bank = AppInit.Channels(indexStart - 1).NumBank
        AppInit.Channels(indexStart - 1).NumBank = AppInit.Channels(indexStart).NumBank
        AppInit.Channels(indexStart).NumBank = bank

        ch = AppInit.Channels(indexStart - 1).NumChannel
        AppInit.Channels(indexStart - 1).NumChannel = AppInit.Channels(indexStart).NumChannel
        AppInit.Channels(indexStart).NumChannel = ch

        GridChannelPopulate(cmbBankName.SelectedIndex)
        ' The selection follows the moved channel to the row above.
        Grid.CurrentCell = Grid.Rows(indexEnd - 1).Cells(0)

    End Sub

    ''' <summary>
    ''' Mirror of TsbUpRow_Click toward the next record. The last grid row is refused, which in a
    ''' bank view keeps the move inside the bank.
    ''' </summary>
    Private Sub TsbDownRow_Click(sender As Object, e As EventArgs) Handles tsbDownRow.Click
        Dim indexStart As Integer, indexEnd As Integer, rTemp As AppInit.FileMemoryChannel

        Dim bank As String, ch As String
        If Grid.CurrentRow.Index = Grid.Rows.Count - 1 Then
            MessageBox.Show("End of grid reached")
            Exit Sub
        End If

        indexEnd = Grid.CurrentRow.Index
        If cmbBankName.SelectedIndex = 0 Then
            indexStart = indexEnd
        Else
            indexStart = CInt(Grid.Rows(indexEnd).Cells(0).Value * 50 + indexEnd)
        End If

        rTemp = AppInit.Channels(indexStart + 1)
        AppInit.Channels(indexStart + 1) = AppInit.Channels(indexStart)
        AppInit.Channels(indexStart) = rTemp

        bank = AppInit.Channels(indexStart + 1).NumBank
        AppInit.Channels(indexStart + 1).NumBank = AppInit.Channels(indexStart).NumBank
        AppInit.Channels(indexStart).NumBank = bank

        ch = AppInit.Channels(indexStart + 1).NumChannel
        AppInit.Channels(indexStart + 1).NumChannel = AppInit.Channels(indexStart).NumChannel
        AppInit.Channels(indexStart).NumChannel = ch

        GridChannelPopulate(cmbBankName.SelectedIndex)
        ' The selection follows the moved channel to the row below.
        Grid.CurrentCell = Grid.Rows(indexEnd + 1).Cells(0)

    End Sub

    ''' <summary>
    ''' Builds three comma-separated lines per channel from AppInit.Channels and hands them to
    ''' WriteFileWithBackup with the channel file path and header. Two fields are adjusted on the
    ''' way and stored back into the records: bandwidth code 2 becomes 3, and ChannelRegisteredFlg
    ''' is set from the frequency.
    ''' </summary>
    Private Sub BtnSaveChannels_Click(sender As Object, e As EventArgs) Handles btnSaveChannels.Click

        Dim newRow As String, outputData As New List(Of String), strTemp As String
        Dim i As Integer

        ' Three lines (MC1, MC2, MC3) for each channel in list order, between the header, Row2
        ' and RowEnd that WriteFileWithBackup adds.

        For i = 0 To AppInit.Channels.Count - 1

            newRow = AppInit.Channels(i).RowNameMc1 & "," & AppInit.Channels(i).NumBank & "," & AppInit.Channels(i).NumChannel & "," & AppInit.Channels(i).FrequencyRx & "," & AppInit.Channels(i).FrequencyStep & "," & AppInit.Channels(i).Offset & "," &
                AppInit.Channels(i).Adjust & "," & AppInit.Channels(i).Dummy1 & "," & AppInit.Channels(i).CwPitch & "," & AppInit.Channels(i).VoiceDescramblerFrequency & "," & AppInit.Channels(i).DCREncryptionCode & "," & AppInit.Channels(i).VoiceSquelch & "," &
                AppInit.Channels(i).SelectSquelch & "," & AppInit.Channels(i).AGC & "," & AppInit.Channels(i).Dummy2
            ' Field order in each concatenation is the file's column order, so reordering any of
            ' them changes what a reader of the file sees.
            outputData.Add(newRow)

            'manages a bug in the original Aof/prisatro software if you read and save a channel file the original software doesn't read it
            If AppInit.Channels(i).IFBandWidth = 2 Then AppInit.Channels(i).IFBandWidth = 3

            newRow = AppInit.Channels(i).RowNameMc2 & "," & AppInit.Channels(i).AutoNotch & "," & AppInit.Channels(i).NoiseReduction & "," & AppInit.Channels(i).DMRSlotSelection & "," & AppInit.Channels(i).SquelchType & "," &
                AppInit.Channels(i).DigitalDataOutput & "," & AppInit.Channels(i).DigitalModeEnable & "," & AppInit.Channels(i).AnalogReceiveMode & "," & AppInit.Channels(i).DigitalDecodeMode & "," & AppInit.Channels(i).IFBandWidth & "," &
                AppInit.Channels(i).ToneSquelchFrequency & "," & AppInit.Channels(i).VoiceDescrambler & "," & AppInit.Channels(i).DCSCode & ","

            ' A zero frequency marks the channel unregistered ("0") and any other frequency
            ' registered, whatever value the flag held before.
            If AppInit.Channels(i).FrequencyRx = "0000.00000" Then AppInit.Channels(i).ChannelRegisteredFlg = "0" Else AppInit.Channels(i).ChannelRegisteredFlg = "1"

            newRow = newRow & AppInit.Channels(i).ChannelRegisteredFlg & "," & AppInit.Channels(i).Dummy3 & "," & AppInit.Channels(i).PassChannel & "," & AppInit.Channels(i).Dummy4 & "," & AppInit.Channels(i).WriteProtect & "," & AppInit.Channels(i).Dummy5 & ","
            ' A tag under 12 characters is written as trimmed text plus a carriage return, padded
            ' with spaces to 12 characters and quoted, so "AIR" becomes "AIR", CR and eight
            ' spaces. A tag of 12 or more is written trimmed without padding. The length test uses
            ' the untrimmed tag.
            If AppInit.Channels(i).MemoryTag.Length < 12 Then
                strTemp = (Trim(AppInit.Channels(i).MemoryTag) & vbCr).PadRight(12)
            Else
                strTemp = Trim(AppInit.Channels(i).MemoryTag)
            End If
            newRow = newRow & Chr(34) & strTemp & Chr(34)
            outputData.Add(newRow)

            ' The MC3 line ends without a trailing comma, unlike MC2, whose last field is the
            ' quoted tag.
            newRow = AppInit.Channels(i).RowNameMc3 & "," & AppInit.Channels(i).DMRColorCode & "," & AppInit.Channels(i).DMRMuteByColorCode & "," & AppInit.Channels(i).TTCSlotNumber & "," & AppInit.Channels(i).APCOP25NACCode & "," &
                AppInit.Channels(i).APCOP25MuteByNACCode & "," & AppInit.Channels(i).Dummy7 & "," & AppInit.Channels(i).NXDNRanCode & "," & AppInit.Channels(i).NXDNMuteByRanCode & "," & AppInit.Channels(i).Dummy8
            outputData.Add(newRow)

        Next

        ' This method does not repopulate the grid, so a bandwidth code changed above appears only
        ' after the next refresh.
        WriteFileWithBackup(AppInit.ChannelFilePath, AppInit.ChannelsFileHD, outputData)
    End Sub

    ''' <summary>
    ''' The toolbar save reuses the button's handler.
    ''' </summary>
    Private Sub TsbSaveFile_Click(sender As Object, e As EventArgs) Handles tsbSaveFile.Click
        btnSaveChannels.PerformClick()
    End Sub

    ''' <summary>
    ''' Asks before closing, and "No" keeps the form open. Closing does not undo edits this form has
    ''' already written into AppInit.Channels.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        If MessageBox.Show("You want to exit without saving the data?", "CLOSE FORM", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then Exit Sub
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets the selected channel's record in place. Bank and channel numbers come from grid cells
    ''' 0 and 1, and the row names become MC1, MC2 and MC3. IFBandWidth is not reset, so after the
    ''' refresh the kept code is read against the FM list: a former CW code 1 then shows "100KHz".
    ''' </summary>
    Private Sub TsCleanRow_Click(sender As Object, e As EventArgs) Handles tsCleanRow.Click
        Dim i As Integer, rowIndex As Integer

        rowIndex = Grid.CurrentRow.Index
        If cmbBankName.SelectedIndex = 0 Then
            i = rowIndex
        Else
            i = CInt(Grid.Rows(rowIndex).Cells(0).Value * 50 + rowIndex)
        End If

        AppInit.Channels(i).RowNameMc1 = "MC1"
        AppInit.Channels(i).NumBank = Grid.CurrentRow.Cells(0).Value
        AppInit.Channels(i).NumChannel = Grid.CurrentRow.Cells(1).Value
        AppInit.Channels(i).FrequencyRx = "0000.00000"
        AppInit.Channels(i).FrequencyStep = "020.00"
        AppInit.Channels(i).Offset = "000.00"
        AppInit.Channels(i).Adjust = "+00"
        AppInit.Channels(i).Dummy1 = "+00000"
        AppInit.Channels(i).CwPitch = "0800"
        AppInit.Channels(i).VoiceDescramblerFrequency = "3500"
        AppInit.Channels(i).DCREncryptionCode = "00000"
        AppInit.Channels(i).VoiceSquelch = "0"
        AppInit.Channels(i).SelectSquelch = "2"
        AppInit.Channels(i).AGC = "0"
        AppInit.Channels(i).Dummy2 = "0x0000"
        AppInit.Channels(i).RowNameMc2 = "MC2"
        AppInit.Channels(i).AutoNotch = "0"
        AppInit.Channels(i).NoiseReduction = "0"
        AppInit.Channels(i).DMRSlotSelection = "0"
        AppInit.Channels(i).SquelchType = "0"
        AppInit.Channels(i).DigitalDataOutput = "1"
        AppInit.Channels(i).DigitalModeEnable = "0"
        AppInit.Channels(i).AnalogReceiveMode = "0"
        AppInit.Channels(i).DigitalDecodeMode = "000"
        AppInit.Channels(i).ToneSquelchFrequency = "00"
        AppInit.Channels(i).VoiceDescrambler = "00"
        AppInit.Channels(i).DCSCode = "000"
        ' Flag "0" matches what the save derives from the zero frequency.
        AppInit.Channels(i).ChannelRegisteredFlg = "0"
        AppInit.Channels(i).Dummy3 = "0"
        AppInit.Channels(i).PassChannel = "0"
        AppInit.Channels(i).Dummy4 = "0"
        AppInit.Channels(i).WriteProtect = "0"
        AppInit.Channels(i).Dummy5 = "0"
        AppInit.Channels(i).MemoryTag = ""
        AppInit.Channels(i).RowNameMc3 = "MC3"
        AppInit.Channels(i).DMRColorCode = "00"
        AppInit.Channels(i).DMRMuteByColorCode = "0"
        AppInit.Channels(i).TTCSlotNumber = "0"
        AppInit.Channels(i).APCOP25NACCode = "0x000"
        AppInit.Channels(i).APCOP25MuteByNACCode = "0"
        AppInit.Channels(i).Dummy7 = "0"
        AppInit.Channels(i).NXDNRanCode = "00"
        AppInit.Channels(i).NXDNMuteByRanCode = "0"
        AppInit.Channels(i).Dummy8 = "0"

        GridChannelPopulate(cmbBankName.SelectedIndex)
        Grid.CurrentCell = Grid.Rows(rowIndex).Cells(0)

    End Sub
    ''' <summary>
    ''' Replaces every channel record from a CSV in the Export Prisatro CSV column order, one line
    ''' per record in list order. Bank and channel numbers are regenerated from the position rather
    ''' than read from the file. Record y gets bank y \ 50 and channel y Mod 50 as two digits, so y
    ''' = 123 gives bank "02", channel "23". Fields the CSV lacks get fixed defaults.
    ''' </summary>
    Private Sub MnuImportPrisatroCSV_Click(sender As Object, e As EventArgs) Handles mnuImportPrisatroCSV.Click
        Dim csv As OpenFileDialog
        Dim sr As StreamReader

        'make a copy of file
        If My.Computer.FileSystem.FileExists(AppInit.ChannelFilePath) Then
            ' The channel file is copied to .BAK, replacing any older backup, before the dialog
            ' opens, so a cancelled import still refreshes the backup.
            My.Computer.FileSystem.CopyFile(AppInit.ChannelFilePath, AppInit.ChannelFilePath & ".BAK", True)
        End If

        csv = New OpenFileDialog With {.Filter = "csv files (*.txt)|*.csv",
            .FilterIndex = 2,
            .RestoreDirectory = True}
        Dim result As DialogResult = csv.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub

        sr = New StreamReader(csv.FileName, True)               'the file is open here

        Dim strLoad As String, chMode As String, sTemp As String()
        Dim sStep As String = ""
        Dim numBank As Integer = 0, numCh As Integer = 0

        ' One line is read per record, starting at the first line with no header skipped, so the
        ' CSV must hold at least as many lines as the list has records.
        For y As Integer = 0 To AppInit.Channels.Count - 1
            strLoad = sr.ReadLine

            ' The column order matches Export Prisatro CSV: 0 bank, 1 channel, 2 frequency, 3 tag, 4
            ' step text, 5 mode, 6 bandwidth, 7 colour code, 8 slot, 9 pass, 10 protect.
            sTemp = strLoad.Split(",")

            AppInit.Channels(y).RowNameMc1 = "MC1"
            AppInit.Channels(y).NumBank = Microsoft.VisualBasic.Strings.Right("00" & numBank.ToString, 2)
            AppInit.Channels(y).NumChannel = Microsoft.VisualBasic.Strings.Right("00" & numCh.ToString, 2)
            ' CDbl uses the culture set in Load. A value that is not positive becomes the empty
            ' frequency "0000.00000", which the save then marks unregistered.
            If CDbl(sTemp(2)) > 0 Then AppInit.Channels(y).FrequencyRx = sTemp(2) Else AppInit.Channels(y).FrequencyRx = "0000.00000"
            ' Reverse lookup from display text to the file's step key. sStep is declared outside
            ' the loop, so a line whose step text matches nothing keeps the previous line's step,
            ' or "" on the first line.
            For Each i As KeyValuePair(Of String, String) In dStep
                If i.Value = sTemp(4) Then sStep = i.Key
            Next
            AppInit.Channels(y).FrequencyStep = sStep
            AppInit.Channels(y).Offset = "000.00"
            AppInit.Channels(y).Adjust = "+00"
            AppInit.Channels(y).Dummy1 = "+00000"
            AppInit.Channels(y).CwPitch = "0800"
            AppInit.Channels(y).VoiceDescramblerFrequency = "3500"
            AppInit.Channels(y).DCREncryptionCode = "00000"
            AppInit.Channels(y).VoiceSquelch = "0"
            AppInit.Channels(y).SelectSquelch = "2"
            AppInit.Channels(y).AGC = "0"
            AppInit.Channels(y).Dummy2 = "0x0000"
            AppInit.Channels(y).RowNameMc2 = "MC2"
            AppInit.Channels(y).AutoNotch = "0"
            AppInit.Channels(y).NoiseReduction = "0"
            ' Position of the slot text in lDmrSlot; text not in the list gives -1.
            AppInit.Channels(y).DMRSlotSelection = lDmrSlot.IndexOf(sTemp(8)) 'DecodeDmrSlot is the same of PRISATRO so no translate
            AppInit.Channels(y).SquelchType = "0"

            'working to decode Mode
            chMode = EncodeMode(sTemp(5))
            AppInit.Channels(y).DigitalDataOutput = "1"
            ' EncodeMode's five characters are split 1 + 1 + 3 into the three mode fields, so the
            ' mode text must be one that EncodeMode knows.
            AppInit.Channels(y).DigitalModeEnable = chMode.Substring(0, 1)
            AppInit.Channels(y).AnalogReceiveMode = chMode.Substring(1, 1)
            AppInit.Channels(y).DigitalDecodeMode = chMode.Substring(2, 3)

            ' Bandwidth text becomes its position in the mode's list, the same code
            ' GridChannelPopulate turns back into text. Text missing from the list gives -1, and a
            ' mode outside these cases leaves IFBandWidth unchanged.
            Select Case sTemp(5)
                Case "FM", "DMR", "Aut1", "DSTAR", "YAESU", "T-TC", "D-CR", "dPMR", "ALINCO", "P25", "T-DM"
                    AppInit.Channels(y).IFBandWidth = lIFFM.IndexOf(sTemp(6))
                Case "AM", "SAH", "SAL"
                    AppInit.Channels(y).IFBandWidth = lIFAM.IndexOf(sTemp(6))
                Case "LSB", "USB"
                    AppInit.Channels(y).IFBandWidth = lIFSS.IndexOf(sTemp(6))
                Case "CW"
                    AppInit.Channels(y).IFBandWidth = lIFCW.IndexOf(sTemp(6))
            End Select

            AppInit.Channels(y).ToneSquelchFrequency = "00"
            AppInit.Channels(y).VoiceDescrambler = "00"
            AppInit.Channels(y).DCSCode = "000"
            AppInit.Channels(y).ChannelRegisteredFlg = "1"
            AppInit.Channels(y).Dummy3 = "0"
            ' Pass and protect are read as "True"/"False" text, as the Prisatro export writes
            ' them, and stored as 1 or 0.
            AppInit.Channels(y).PassChannel = Convert.ToInt32(CBool(sTemp(9)))
            AppInit.Channels(y).Dummy4 = "0"
            AppInit.Channels(y).WriteProtect = Convert.ToInt32(CBool(sTemp(10)))
            AppInit.Channels(y).Dummy5 = "0"
            AppInit.Channels(y).MemoryTag = sTemp(3)

            AppInit.Channels(y).RowNameMc3 = "MC3"
            AppInit.Channels(y).DMRColorCode = sTemp(7)
            AppInit.Channels(y).DMRMuteByColorCode = "0"
            AppInit.Channels(y).TTCSlotNumber = "0"
            AppInit.Channels(y).APCOP25NACCode = "0x000"
            AppInit.Channels(y).APCOP25MuteByNACCode = "0"
            AppInit.Channels(y).Dummy7 = "0"
            AppInit.Channels(y).NXDNRanCode = "00"
            AppInit.Channels(y).NXDNMuteByRanCode = "0"
            AppInit.Channels(y).Dummy8 = "0"
            ' After every 50 records the channel number wraps to 0 and the bank number advances.
            numCh += 1

            If numCh Mod 50 = 0 Then
                numBank += 1
                numCh = 0
            End If

        Next
        sr.Close()

        ' Shows all channels, whatever bank the combo currently displays.
        GridChannelPopulate(0)

    End Sub

    ''' <summary>
    ''' Writes a text report of channels that share a receive frequency. For each non-zero frequency
    ''' it scans only later records and compares the frequency text exactly. The first match prints
    ''' a separator and the earlier channel, then each matching later channel follows. Three
    ''' channels A, B and C on one frequency give a group A, B, C and then a group B, C.
    ''' </summary>
    Private Sub MnuFindDuplicateFrequencies_Click(sender As Object, e As EventArgs) Handles mnuFindDuplicateFrequencies.Click
        Dim outputData As New List(Of String)
        Dim strLine As String


        Dim saveCSV As SaveFileDialog = New SaveFileDialog With {
            .Filter = "txt files (*.txt)|*.txt",
            .FilterIndex = 2,
            .RestoreDirectory = True,
            .FileName = "Duplicate Frequencies " & Format(Date.Now, "yyyy MMMM dd HH-mm") & ".txt"
        }
        Dim result As DialogResult = saveCSV.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub

        For I = 0 To AppInit.Channels.Count - 1

            ' Bank names come from AppInit.Banks indexed by the channel's numeric NumBank, so bank
            ' "02" reads Banks(2).
            strLine = "Bank>" & AppInit.Channels(I).NumBank & " " & AppInit.Banks(CInt(AppInit.Channels(I).NumBank)).Name & " - Channel>" & AppInit.Channels(I).NumChannel & " - Frq>" & AppInit.Channels(I).FrequencyRx & " " & AppInit.Channels(I).MemoryTag

            If AppInit.Channels(I).FrequencyRx <> "0000.00000" Then
                For J As Integer = I + 1 To AppInit.Channels.Count - 1
                    If AppInit.Channels(I).FrequencyRx = AppInit.Channels(J).FrequencyRx Then

                        ' strLine is emptied after its first use, so the earlier channel's header
                        ' is written once per group.
                        If strLine <> "" Then
                            outputData.Add("-------------------------------------------")
                            outputData.Add(strLine)
                            strLine = ""
                        End If
                        outputData.Add("Bank>" & AppInit.Channels(J).NumBank & " " & AppInit.Banks(CInt(AppInit.Channels(J).NumBank)).Name & " - Channel>" & AppInit.Channels(J).NumChannel & " - Frq>" & AppInit.Channels(J).FrequencyRx & " " & AppInit.Channels(J).MemoryTag)

                    End If

                Next
            End If

        Next

        Using objWriter As New System.IO.StreamWriter(saveCSV.FileName)
            For Each i As String In outputData
                objWriter.WriteLine(i)
            Next

            objWriter.Flush()
            objWriter.Close()
        End Using
        ' Processes pending window messages before the message box is shown.
        Application.DoEvents()
        MessageBox.Show(Me, "Procedure terminate.", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Exports the rows currently in the grid, all channels or one bank. Each line holds two false
    ''' flags, tag, bank, frequency, mode, 0, bandwidth in hertz and 0. Only the folder of the
    ''' picked file is used; the file is named "SDRSharp channels " plus the combo text, for example
    ''' "SDRSharp channels ALL.csv".
    ''' </summary>
    Private Sub MnuExportSDRSharpCSV_Click(sender As Object, e As EventArgs) Handles mnuExportSDRSharpCSV.Click
        Dim rowsInGrid As Integer
        Dim outputData As New List(Of String)
        Dim strLine As String


        Dim saveCSV As SaveFileDialog = New SaveFileDialog With {
            .Filter = "csv files (*.csv)|*.csv",
            .FilterIndex = 2,
            .RestoreDirectory = True
        }
        Dim result As DialogResult = saveCSV.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub

        Dim csvFile As FileInfo = New FileInfo(saveCSV.FileName)


        ' Maps the bandwidth labels from the grid to hertz, so "15KHz" becomes "15000". A label
        ' not in this table makes the lookup below throw KeyNotFoundException.
        Dim decodeStep As New Dictionary(Of String, String)
        decodeStep.Add("100KHz", "100000")
        decodeStep.Add("30KHz", "30000")
        decodeStep.Add("15KHz", "15000")
        decodeStep.Add("6KHz", "6000")
        decodeStep.Add("8KHz", "8000")
        decodeStep.Add("3.8KHz", "3800")
        decodeStep.Add("2.6KHz", "2600")
        decodeStep.Add("1.8KHz", "1800")
        decodeStep.Add("500Hz", "500")
        decodeStep.Add("200Hz", "200")
        decodeStep.Add("200KHz", "200000")
        decodeStep.Add("5.5KHz", "5500")
        decodeStep.Add("1.6KHz", "1600")

        ' Rows.Count - 1 is the last row index; the rows hold display text, not the stored codes.
        rowsInGrid = Grid.Rows.Count - 1
        For I = 0 To rowsInGrid

            strLine = "false,false," & Grid(3, I).Value & "," & Grid(0, I).Value & "," & Grid(2, I).Value & "," & Grid(5, I).Value & "," & "0" & "," & decodeStep(Grid(6, I).Value) & "," & "0"

            outputData.Add(strLine)
        Next

        File.WriteAllLines(csvFile.DirectoryName & "\" & "SDRSharp channels " & cmbBankName.Items(cmbBankName.SelectedIndex) & ".csv", outputData)

    End Sub


    ''' <summary>
    ''' Exports channel, frequency, tag and mode of the displayed rows, each line ending in a comma.
    ''' The file is named "Simple channels " plus the combo text and goes in the picked file's
    ''' folder; the picked name itself is not used.
    ''' </summary>
    Private Sub MnuExportSimpleCSV_Click(sender As Object, e As EventArgs) Handles mnuExportSimpleCSV.Click
        Dim rowsInGrid As Integer
        Dim outputData As New List(Of String)
        Dim strLine As String
        Dim saveCSV As SaveFileDialog = New SaveFileDialog With {
            .Filter = "txt files (*.txt)|*.txt",
            .FilterIndex = 2,
            .RestoreDirectory = True
        }
        Dim result As DialogResult = saveCSV.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub

        Dim csvFile As FileInfo = New FileInfo(saveCSV.FileName)

        rowsInGrid = Grid.Rows.Count - 1
        For I = 0 To rowsInGrid

            strLine = Grid(1, I).Value & "," & Grid(2, I).Value & "," & Grid(3, I).Value & "," & Grid(5, I).Value & ","

            outputData.Add(strLine)
        Next

        File.WriteAllLines(csvFile.DirectoryName & "\" & "Simple channels " & cmbBankName.Items(cmbBankName.SelectedIndex) & ".csv", outputData)

    End Sub

    ''' <summary>
    ''' Writes all eleven grid columns of the displayed rows to the picked file, in the order
    ''' MnuImportPrisatroCSV_Click reads them. Values are display text, so step is "12.5kHz" and
    ''' pass and protect are "True"/"False", which the import converts back. The import numbers
    ''' records by line position, not by the bank column written here.
    ''' </summary>
    Private Sub MnuExportPrisatroCSV_Click(sender As Object, e As EventArgs) Handles mnuExportPrisatroCSV.Click
        Dim rowsInGrid As Integer
        Dim outputData As New List(Of String)
        Dim newRow As String

        Dim saveCSV As SaveFileDialog = New SaveFileDialog With {
            .Filter = "csv files (*.csv)|*.csv",
            .FilterIndex = 2,
            .RestoreDirectory = True
        }
        Dim result As DialogResult = saveCSV.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub
        Dim csvFile As FileInfo = New FileInfo(saveCSV.FileName)

        rowsInGrid = Grid.Rows.Count - 1
        For I = 0 To rowsInGrid
            newRow = Grid(0, I).Value & "," & Grid(1, I).Value & "," & Grid(2, I).Value & "," & Grid(3, I).Value & "," & Grid(4, I).Value & "," & Grid(5, I).Value & "," & Grid(6, I).Value & "," & Grid(7, I).Value & "," & Grid(8, I).Value _
                & "," & Grid(9, I).Value & "," & Grid(10, I).Value & ","

            outputData.Add(newRow)

        Next

        ' create new file with all changes applied
        File.WriteAllLines(saveCSV.FileName, outputData)

    End Sub

    Private Sub MnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub TsbAbout_Click(sender As Object, e As EventArgs) Handles tsbAbout.Click
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Keeps the value from before the edit in Grid.Tag so Grid_CellEndEdit can restore it when a
    ''' frequency is rejected.
    ''' </summary>
    Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles Grid.CellBeginEdit
        'Save the current value to check with possible change
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Grid.Tag = Grid.CurrentCell.Value
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited cell back into the matching AppInit.Channels record, translating display
    ''' text into stored codes column by column. Columns 0 and 1, bank and channel, are not written.
    ''' The record index uses the same ALL-or-bank mapping as the toolbar handlers.
    ''' </summary>
    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        Dim chMode As String, iBandWith As Integer, strIFBand As String, iChannel As Integer
        Dim frequencyCheck As Double, key As String
        Dim strSelModeAnalog As String

        'found the bank
        If cmbBankName.SelectedIndex = 0 Then
            iChannel = e.RowIndex
        Else
            iChannel = CInt(Grid.Rows(e.RowIndex).Cells(0).Value * 50 + e.RowIndex)
        End If


        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 2 Then
            'Frequency
            If e.ColumnIndex = 2 Then
                ' A failed parse leaves frequencyCheck at 0, which the range test rejects like any
                ' other out-of-range value.
                Double.TryParse(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, frequencyCheck)
                If frequencyCheck < 0.1 Or frequencyCheck > 1300 Then
                    MessageBox.Show("Error: Range correct from 0.1 KHz to 1300 MHz", "Invalid Value!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'Operate restoring using saved value before change start
                    Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Grid.Tag
                    Exit Sub
                Else
                    ' Stored with four integer digits and five decimals, so 145.5 becomes
                    ' "0145.50000"; the en-GB culture fixes "." as the separator.
                    Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = frequencyCheck.ToString("0000.00000", CultureInfo.CreateSpecificCulture("en-GB"))
                    AppInit.Channels(iChannel).FrequencyRx = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If

            End If

            'TAG
            If e.ColumnIndex = 3 Then
                ' A cleared cell holds no string, so it is kept as an empty one.
                Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Convert.ToString(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                ' A tag longer than 12 characters triggers a warning and is cut to its first 12.
                If Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.Length > 12 Then
                    MessageBox.Show("Error: Maximum TAG length is 12", "Invalid Lenght!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.Substring(0, 12)
                End If
                AppInit.Channels(iChannel).MemoryTag = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            End If


            'STEP
            If e.ColumnIndex = 4 Then
                ' Looks the display text up among dStep's values to get the file key; text that
                ' matches none leaves FrequencyStep unchanged.
                For Each key In dStep.Keys
                    If dStep(key) = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Then
                        AppInit.Channels(iChannel).FrequencyStep = key
                    End If
                Next
            End If

            'Mode
            If e.ColumnIndex = 5 Then
                chMode = EncodeMode(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                ' Grid_CellValidated shows the first entry of a new mode's IF list, so a channel
                ' whose mode changes takes that entry too.
                If chMode <> AppInit.Channels(iChannel).DigitalModeEnable & AppInit.Channels(iChannel).AnalogReceiveMode & AppInit.Channels(iChannel).DigitalDecodeMode Then AppInit.Channels(iChannel).IFBandWidth = "0"
                ' The five code characters are split 1 + 1 + 3, so "DMR", encoded as "10006",
                ' gives DigitalModeEnable "1", AnalogReceiveMode "0" and DigitalDecodeMode "006".
                AppInit.Channels(iChannel).DigitalModeEnable = chMode.Substring(0, 1)
                AppInit.Channels(iChannel).AnalogReceiveMode = chMode.Substring(1, 1)
                AppInit.Channels(iChannel).DigitalDecodeMode = chMode.Substring(2, 3)
            End If

            'IFBand
            If e.ColumnIndex = 6 Then
                ' The label's position in the current mode's list becomes the code, so "1.8KHz"
                ' under USB is 1. A mode outside the four lists leaves the code at 0, and a label
                ' missing from the list gives -1.
                strIFBand = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                strSelModeAnalog = Grid.Rows(e.RowIndex).Cells(5).Value
                If strSelModeAnalog = "FM" Or strSelModeAnalog = "DMR" Or strSelModeAnalog = "Aut1" Or strSelModeAnalog = "DSTAR" Or strSelModeAnalog = "YAESU" Or strSelModeAnalog = "T-TC" _
                    Or strSelModeAnalog = "D-CR" Or strSelModeAnalog = "dPMR" Or strSelModeAnalog = "ALINCO" Or strSelModeAnalog = "P25" Or strSelModeAnalog = "T-DM" Then iBandWith = lIFFM.IndexOf(strIFBand)
                If strSelModeAnalog = "AM" Then iBandWith = lIFAM.IndexOf(strIFBand)
                If strSelModeAnalog = "LSB" Or strSelModeAnalog = "USB" Then iBandWith = lIFSS.IndexOf(strIFBand)
                If strSelModeAnalog = "CW" Then iBandWith = lIFCW.IndexOf(strIFBand)

                AppInit.Channels(iChannel).IFBandWidth = iBandWith
            End If

            'DMR Color code
            If e.ColumnIndex = 7 Then
                ' Stored as the selected item's text.
                AppInit.Channels(iChannel).DMRColorCode = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            End If

            'DMR Slot
            If e.ColumnIndex = 8 Then
                ' A choice of "2+1" is stored as 1.
                AppInit.Channels(iChannel).DMRSlotSelection = lDmrSlot.IndexOf(CType(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, String))
            End If

            'Pass Channel
            If e.ColumnIndex = 9 Then
                ' A checked box becomes 1 and an unchecked one 0.
                AppInit.Channels(iChannel).PassChannel = Convert.ToInt32(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            End If

            'Protect Channel
            If e.ColumnIndex = 10 Then
                AppInit.Channels(iChannel).WriteProtect = Convert.ToInt32(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            End If

        End If
    End Sub

    ''' <summary>
    ''' After a mode cell is validated, rebinds that row's bandwidth cell to the entered mode's list
    ''' and selects one of its entries.
    ''' </summary>
    Private Sub Grid_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellValidated
        Dim csel As DataGridViewComboBoxCell
        Dim iBanda As Integer
        Dim strSelModeAnalog As String, iChannel As Integer

        'populate Bandwidth
        If e.ColumnIndex = 5 Then
            csel = CType(Grid("colIfBand", e.RowIndex), DataGridViewComboBoxCell)
            ' Same row-to-record mapping as the other handlers.
            If cmbBankName.SelectedIndex = 0 Then iChannel = e.RowIndex Else iChannel = CInt(Grid.Rows(e.RowIndex).Cells(0).Value * 50 + e.RowIndex)
            iBanda = Convert.ToInt32(AppInit.Channels(iChannel).IFBandWidth)
            strSelModeAnalog = Grid(e.ColumnIndex, e.RowIndex).EditedFormattedValue
            ' The channel's own mode keeps its bandwidth; another mode starts at the list's first entry.
            If EncodeMode(strSelModeAnalog) <> AppInit.Channels(iChannel).DigitalModeEnable & AppInit.Channels(iChannel).AnalogReceiveMode & AppInit.Channels(iChannel).DigitalDecodeMode Then iBanda = 0
            If strSelModeAnalog = "FM" Or strSelModeAnalog = "DMR" Or strSelModeAnalog = "Aut1" Or strSelModeAnalog = "DSTAR" Or strSelModeAnalog = "YAESU" Or strSelModeAnalog = "T-TC" _
                    Or strSelModeAnalog = "D-CR" Or strSelModeAnalog = "dPMR" Or strSelModeAnalog = "ALINCO" Or strSelModeAnalog = "P25" Or strSelModeAnalog = "T-DM" Then
                CType(Grid.Item(6, e.RowIndex), DataGridViewComboBoxCell).DataSource = New String() {"200KHz", "100KHz", "30KHz", "15KHz", "6KHz"}
                ' Switching a channel from FM to CW gives iBanda 0 and shows "500Hz". Re-entering
                ' the stored mode keeps its code, so AM code 2 shows "5.5KHz".
                csel.Value = csel.DataSource(iBanda)
            End If
            If strSelModeAnalog = "AM" Then
                csel.DataSource = New String() {"15KHz", "8KHz", "5.5KHz", "3.8KHz"}
                csel.Value = csel.DataSource(iBanda)
            End If
            If strSelModeAnalog = "LSB" Or strSelModeAnalog = "USB" Then
                CType(Grid.Item(6, e.RowIndex), DataGridViewComboBoxCell).DataSource = New String() {"2.6KHz", "1.8KHz"}
                csel.Value = csel.DataSource(iBanda)
            End If
            If strSelModeAnalog = "CW" Then
                CType(Grid.Item(6, e.RowIndex), DataGridViewComboBoxCell).DataSource = New String() {"500Hz", "200Hz"}
                csel.Value = csel.DataSource(iBanda)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Maps the first five characters of a channel's mode key to the mode name shown in column 5.
    ''' The input must be at least six characters, because the sixth is read too. Unknown codes give
    ''' "err", which matches none of the bandwidth lists.
    ''' </summary>
    Private Function DecodeMode(dataMode As String) As String
        Dim strDataMode As String, strAnalogMode As String, strDigitalMode As String
        strDataMode = ""
        strAnalogMode = dataMode.Substring(5, 1)
        strDigitalMode = dataMode.Substring(0, 5)

        'Decoding for the digital mode

        Select Case strDigitalMode
            Case "00000"
                strDataMode = "FM"
            Case "10128"
                strDataMode = "Aut1"
            Case "10008"
                strDataMode = "T-TC"
            Case "01000"
                strDataMode = "AM"
            Case "04000"
                strDataMode = "USB"
            Case "05000"
                strDataMode = "LSB"
            Case "06000"
                strDataMode = "CW"
            Case "10000"
                strDataMode = "DSTAR"
            Case "10001"
                strDataMode = "YAESU"
            Case "10006"
                strDataMode = "DMR"
            Case "10003"
                strDataMode = "D-CR"
            Case "10005"
                strDataMode = "dPMR"
            Case "10002"
                strDataMode = "ALINCO"
            Case "10004"
                strDataMode = "P25"
            Case "10007"
                strDataMode = "T-DM"
        End Select


        'check if mode is determinate or error
        If strDataMode = "" Then DecodeMode = "err" Else DecodeMode = strDataMode
    End Function

    ''' <summary>
    ''' Inverse of DecodeMode: maps a mode name to its five code characters, so "USB" becomes
    ''' "04000". An unknown name gives "Err", with a capital E unlike DecodeMode, so callers that
    ''' split the result 1 + 1 + 3 need a known name.
    ''' </summary>
    Private Function EncodeMode(strMode As Object) As String
        Dim strDataMode As String
        strDataMode = ""

        Select Case strMode
            Case "Aut1"
                strDataMode = "10128"
            Case "T-TC"
                strDataMode = "10008"
            Case "FM"
                strDataMode = "00000"
            Case "AM"
                strDataMode = "01000"
            Case "USB"
                strDataMode = "04000"
            Case "LSB"
                strDataMode = "05000"
            Case "CW"
                strDataMode = "06000"
            Case "DSTAR"
                strDataMode = "10000"
            Case "YAESU"
                strDataMode = "10001"
            Case "DMR"
                strDataMode = "10006"
            Case "D-CR"
                strDataMode = "10003"
            Case "dPMR"
                strDataMode = "10005"
            Case "ALINCO"
                strDataMode = "10002"
            Case "P25"
                strDataMode = "10004"
            Case "T-DM"
                strDataMode = "10007"
        End Select

        If strDataMode = "" Then EncodeMode = "Err" Else EncodeMode = strDataMode

    End Function

    ''' <summary>
    ''' Load fills these with Add, and Dictionary.Add rejects a key already present, so without
    ''' emptying them a second Load on this instance would fail on dStep.
    ''' </summary>
    Private Sub FrmChannelEditor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        dStep.Clear()
        lIFFM.Clear()
        lIFAM.Clear()
        lIFSS.Clear()
        lIFCW.Clear()
        lDmrSlot.Clear()
    End Sub

    ''' <summary>
    ''' Renames the bank chosen in the combo to the combo's trimmed text and backs up the bank file
    ''' under a timestamped name. It then rewrites the whole file: header with a new time, "MB0",
    ''' one line per bank, "MB9". Finally it rebuilds the combo. Nothing happens while ALL is
    ''' selected.
    ''' </summary>
    Private Sub BtnSaveBankName_Click(sender As Object, e As EventArgs) Handles btnSaveBankName.Click
        Dim outputData As New List(Of String), newRow As String, Bank As String
        Dim bankRegex As New Regex("\r")

        If indexComboBank = 0 Then Exit Sub
        AppInit.Banks(indexComboBank - 1).Name = cmbBankName.Text.Trim
        Dim tempFileName As String

        If My.Computer.FileSystem.FileExists(AppInit.BankFilePath) Then
            ' The backup name replaces the extension with the date, time and ".BAK". The format
            ' stops at minutes, so two saves in the same minute write the same backup file.
            tempFileName = AppInit.BankFilePath.Substring(0, AppInit.BankFilePath.LastIndexOf(".")) & " " & Format(Date.Now, "dd-MM-yyyy HH-mm") & ".BAK"
            My.Computer.FileSystem.CopyFile(AppInit.BankFilePath, tempFileName, True)
        End If

        AppInit.BanksFileHD.DateTime = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
        outputData.Add(AppInit.BanksFileHD.Title & "," & AppInit.BanksFileHD.Type & "," & AppInit.BanksFileHD.Device & "," & AppInit.BanksFileHD.Firmware & "," & AppInit.BanksFileHD.DateTime)

        outputData.Add("MB0")

        For bk = 0 To AppInit.Banks.Count - 1
            Bank = AppInit.Banks(bk).Name
            ' Names over 12 characters are cut to 12 and written unquoted. Shorter names get a
            ' carriage return and spaces up to 12 characters and are quoted, so "AIR" becomes a
            ' quoted "AIR", CR and eight spaces. A name of exactly 12 characters is written as it
            ' is.
            If Bank.Length > 12 Then
                Bank = Bank.Substring(0, 12)
            ElseIf Bank.Length < 12 Then
                Bank = Bank & vbCr & "           "
                Bank = Chr(34) & Bank.Substring(0, 12) & Chr(34)
            End If
            ' Only the file line gets the padded, quoted form; Banks keeps the plain name.
            newRow = AppInit.Banks(bk).RowName & "," & AppInit.Banks(bk).BankNum & "," & AppInit.Banks(bk).MaxChannel & "," & AppInit.Banks(bk).Dummy1 & "," & AppInit.Banks(bk).Dummy2 & "," & AppInit.Banks(bk).Dummy3 & "," & Bank
            outputData.Add(newRow)
        Next

        outputData.Add("MB9")

        ' Lines are joined with CRLF, and the file ends with one more CRLF.
        File.WriteAllText(AppInit.BankFilePath, String.Join(vbCrLf, outputData) & vbCrLf)

        'Se devo aggiornare le Bank name dovete fare Clear e Poplate della combo Nome bank
        cmbBankName.Items.Clear()

        cmbBankName.Items.Add("ALL")
        For Each BankName In AppInit.Banks
            ' Banks with an empty name get no combo entry, and double quotes are removed from the
            ' names shown.
            If BankName.Name <> "" Then
                Name = Replace(BankName.Name, Chr(34), "")
                Name = bankRegex.Replace(Name, vbCr, 1)
                cmbBankName.Items.Add(BankName.BankNum & " " & Name)
            End If
        Next
        'Write back the previous used index selection
        cmbBankName.SelectedIndex = indexComboBank
    End Sub

    ''' <summary>
    ''' Sets PassChannel to "0" on as many consecutive records as the grid shows. It starts at the
    ''' shown bank's first record (bank * 50), or at 0 in the ALL view. It then saves the channel
    ''' file at once through the save button and refreshes the grid. For example, bank "02" with 50
    ''' rows clears records 100 to 149.
    ''' </summary>
    Private Sub MnuClearPassChannels_Click(sender As Object, e As EventArgs) Handles MnuClearPassChannels.Click
        Dim indexEnd As Integer, iChannel As Integer, startBank As Integer

        indexEnd = Grid.CurrentRow.Index
        ' The bank is taken from the current row, and every row in a bank view carries the same
        ' bank.
        startBank = Grid.Rows(indexEnd).Cells(0).Value * 50
        If cmbBankName.SelectedIndex = 0 Then startBank = 0
        For x = 0 To Grid.Rows.Count - 1
            iChannel = startBank + x
            AppInit.Channels(iChannel).PassChannel = "0"
        Next

        btnSaveChannels.PerformClick()
        GridChannelPopulate(cmbBankName.SelectedIndex)


    End Sub

    ''' <summary>
    ''' Same as MnuClearPassChannels_Click but for WriteProtect, including the immediate save.
    ''' </summary>
    Private Sub MnuClearProtectChannels_Click(sender As Object, e As EventArgs) Handles MnuClearProtectChannels.Click
        Dim indexEnd As Integer, iChannel As Integer, startBank As Integer

        indexEnd = Grid.CurrentRow.Index
        startBank = Grid.Rows(indexEnd).Cells(0).Value * 50
        If cmbBankName.SelectedIndex = 0 Then startBank = 0
        For x = 0 To Grid.Rows.Count - 1
            iChannel = startBank + x
            AppInit.Channels(iChannel).WriteProtect = "0"
        Next

        btnSaveChannels.PerformClick()
        GridChannelPopulate(cmbBankName.SelectedIndex)


    End Sub
End Class
