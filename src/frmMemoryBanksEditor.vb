' Lets the user reorder and rename memory banks held in the shared Banks list, then writes them
' back to disk together with the Channels list. Grid rows mirror Banks one-to-one by index, so
' every move swaps both and rebuilds the grid. The NUM column keeps each bank's old number until
' saving. Saving first regroups and renumbers channels by that column and writes the channel file,
' then rewrites the bank file with a fresh timestamp and the new bank numbers. Name edits go
' straight into Banks, capped at 12 characters.
Imports System.IO

Public Class frmMemoryBanksEditor
    Private Sub BanksEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        lblFile.Text = BankFilePath
        lblInfo.Text = BanksFileHD.Title & " " & BanksFileHD.Type & " " & BanksFileHD.Device
        lblInfo.Text &= " " & BanksFileHD.Firmware & " " & BanksFileHD.DateTime
        PopulateGrid()
    End Sub
    ''' <summary>
    ''' Appends rows without clearing, so callers that rebuild the grid must clear it first or rows
    ''' would be duplicated.
    ''' </summary>
    Private Sub PopulateGrid()
        For Each Bank In Banks
            Grid.Rows.Add(Bank.BankNum, Bank.Name.Trim)
        Next

    End Sub
    ''' <summary>
    ''' Swaps the selected bank with the one above it in Banks, then rebuilds the grid so row order
    ''' follows the list. The NUM column still shows the old numbers, which is how saving later
    ''' knows which channels belong to which bank. Example: moving the second of banks 0, 1, 2 up
    ''' shows 1, 0, 2.
    ''' </summary>
    Private Sub TsbUpRow_Click(sender As Object, e As EventArgs) Handles tsbUpRow.Click
        Dim tmpBank As FileMemoryBank
        Dim SelRow As Integer = Grid.CurrentRow.Index
        If SelRow = 0 Then
            MessageBox.Show("Raggiunto l'inizio della griglia")
            Exit Sub
        End If
        tmpBank = Banks(SelRow - 1)
        Banks(SelRow - 1) = Banks(SelRow)
        Banks(SelRow) = tmpBank
        Grid.Rows.Clear()
        PopulateGrid()
        ' Reselects the moved bank, now one row higher, so repeated clicks keep moving the same
        ' bank.
        Grid.CurrentCell = Grid.Rows(SelRow - 1).Cells(0)
    End Sub
    ''' <summary>
    ''' Mirrors the upward move; the last row cannot go lower.
    ''' </summary>
    Private Sub TsbDownRow_Click(sender As Object, e As EventArgs) Handles tsbDownRow.Click
        Dim tmpBank As FileMemoryBank
        Dim SelRow As Integer = Grid.CurrentRow.Index
        If SelRow = Grid.Rows.Count - 1 Then
            MessageBox.Show("Raggiunta la fine della griglia")
            Exit Sub
        End If
        tmpBank = Banks(SelRow + 1)
        Banks(SelRow + 1) = Banks(SelRow)
        Banks(SelRow) = tmpBank
        Grid.Rows.Clear()
        PopulateGrid()
        Grid.CurrentCell = Grid.Rows(SelRow + 1).Cells(0)
    End Sub
    ''' <summary>
    ''' Groups channels by the grid's bank order, keeping their relative order within a bank.
    ''' Example: rows numbered 2, 0, 1 put bank 2's channels first, then 0, then 1, and the NUM
    ''' column becomes 0, 1, 2, which each channel takes as its bank number ("00", "01", "02"). Only
    ''' channels whose NumBank matches a listed bank are kept.
    ''' </summary>
    Private Sub OrderChannelsForBanks()
        Dim newBankChannels As New List(Of FileMemoryChannel)

        For n = 0 To Grid.Rows.Count - 1
            For Each chnl In Channels
                If chnl.NumBank = Grid.Rows(n).Cells(0).Value Then
                    ' A copy takes the new number, so later rows still match on the old ones.
                    newBankChannels.Add(chnl.Copy())
                    newBankChannels(newBankChannels.Count - 1).NumBank = n.ToString("00")
                End If
            Next
            ' Renumbered only after this row's channels are collected, because the match above
            ' reads the old number from this same cell.
            Grid.Rows(n).Cells(0).Value = n
        Next
        ' Channels from no listed bank are dropped here, and the channel file is written at once.
        Channels = newBankChannels
        WriteFileChannels()
    End Sub
    Private Sub WriteFileChannels()
        Dim OutFileLines As New List(Of String)
        Dim OutString As String

        ' Each channel becomes three consecutive lines, in Mc1, Mc2, Mc3 order, with fields joined
        ' by commas in a fixed order.
        For n = 0 To Channels.Count - 1
            OutString = Channels(n).RowNameMc1 & "," & Channels(n).NumBank & "," & Channels(n).NumChannel & "," & Channels(n).FrequencyRx & "," & Channels(n).FrequencyStep & "," & Channels(n).Offset & "," & Channels(n).Adjust & "," & Channels(n).Dummy1 & "," & Channels(n).CwPitch & "," & Channels(n).VoiceDescramblerFrequency & "," & Channels(n).DCREncryptionCode & "," & Channels(n).VoiceSquelch & "," & Channels(n).SelectSquelch & "," & Channels(n).AGC & "," & Channels(n).Dummy2
            OutFileLines.Add(OutString)

            OutString = Channels(n).RowNameMc2 & "," & Channels(n).AutoNotch & "," & Channels(n).NoiseReduction & "," & Channels(n).DMRSlotSelection _
                    & "," & Channels(n).SquelchType & "," & Channels(n).DigitalDataOutput & "," & Channels(n).DigitalModeEnable _
                    & "," & Channels(n).AnalogReceiveMode & "," & Channels(n).DigitalDecodeMode & "," & Channels(n).IFBandWidth _
                    & "," & Channels(n).ToneSquelchFrequency & "," & Channels(n).VoiceDescrambler & "," & Channels(n).DCSCode _
                    & "," & Channels(n).ChannelRegisteredFlg & "," & Channels(n).Dummy3 & "," & Channels(n).PassChannel _
                    & "," & Channels(n).Dummy4 & "," & Channels(n).WriteProtect & "," & Channels(n).Dummy5 & ","

            Dim StrChannelTag As String
            ' A short tag gets a carriage return after its trimmed text and is then padded to 12
            ' characters: "AIR" becomes "AIR", a CR and eight spaces. A tag of 12 or more
            ' characters is written trimmed, without padding.
            If Channels(n).MemoryTag.Length < 12 Then
                StrChannelTag = (Trim(Channels(n).MemoryTag) & vbCr).PadRight(12)
            Else
                StrChannelTag = Trim(Channels(n).MemoryTag)
            End If

            OutString &= """" & StrChannelTag & """"
            OutFileLines.Add(OutString)

            OutString = Channels(n).RowNameMc3 & "," & Channels(n).DMRColorCode & "," & Channels(n).DMRMuteByColorCode & "," & Channels(n).TTCSlotNumber _
                        & "," & Channels(n).APCOP25NACCode & "," & Channels(n).APCOP25MuteByNACCode & "," & Channels(n).Dummy7 _
                        & "," & Channels(n).NXDNRanCode & "," & Channels(n).NXDNMuteByRanCode & "," & Channels(n).Dummy8
            OutFileLines.Add(OutString)
        Next

        ' The channel header is passed separately from the body lines to the helper that writes
        ' the file with a backup.
        WriteFileWithBackup(ChannelFilePath, ChannelsFileHD, OutFileLines)

    End Sub
    Private Sub TsbSaveFile_Click(sender As Object, e As EventArgs) Handles tsbSaveFile.Click
        ' Channels are regrouped first, while the NUM column still holds the numbers the rows had
        ' before the moves.
        OrderChannelsForBanks()
        Dim OutFileLines As New List(Of String)
        Dim OutString As String
        Dim StrName As String

        ' The backup copy of the bank file goes beside it as "name dd-MM-yyyy HH-mm.BAK". It is
        ' made only when the channel file exists, and it overwrites a backup from the same minute.
        If My.Computer.FileSystem.FileExists(ChannelFilePath) = True Then
            Dim BackUpFile As String = BankFilePath.Substring(0, BankFilePath.LastIndexOf(".")) & " " & Format(Date.Now, "dd-MM-yyyy HH-mm") & ".BAK"
            My.Computer.FileSystem.CopyFile(BankFilePath, BackUpFile, True)
        End If

        ' The header timestamp is refreshed on every save, in a different format from the backup
        ' name.
        BanksFileHD.DateTime = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
        OutFileLines.Add(BanksFileHD.Title & "," & BanksFileHD.Type & "," & BanksFileHD.Device & "," & BanksFileHD.Firmware & "," & BanksFileHD.DateTime)
        OutFileLines.Add(BanksFileHD.Row2)

        ' A name longer than 12 characters is trimmed and cut to 12. A shorter one is trimmed,
        ' padded with spaces and cut to exactly 12, so "VHF" becomes "VHF" plus nine spaces.
        ' Either way it is then quoted.
        For n = 0 To Grid.Rows.Count - 1
            StrName = Grid.Item(1, n).Value
            If StrName.Length > 12 Then
                StrName = Grid.Item(1, n).Value.Trim
                StrName = """" & StrName.Substring(0, 12) & """"
            Else
                StrName = Grid.Item(1, n).Value.Trim + "            "
                StrName = """" & StrName.Substring(0, 12) & """"
            End If
            ' Only the file line gets the quoted, padded form; BankNum takes the row's new number.
            Banks(n).BankNum = n.ToString("00")
            OutString = Banks(n).RowName & "," & Banks(n).BankNum & "," & Banks(n).MaxChannel & "," & Banks(n).Dummy1 & "," & Banks(n).Dummy2 & "," & Banks(n).Dummy3 & "," & StrName
            OutFileLines.Add(OutString)
        Next
        ' "MB9" is written as the last line after the banks, and the whole file ends with CRLF.
        OutFileLines.Add("MB9")
        File.WriteAllText(BankFilePath, String.Join(vbCrLf, OutFileLines) & vbCrLf)
    End Sub
    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        ' Header cells and the NUM column are not copied back to Banks; editing them only beeps.
        If (e.RowIndex < 0 OrElse e.ColumnIndex < 1) Then
            Beep()
            Exit Sub
        End If

        If (e.ColumnIndex = 1) Then
            ' A cleared cell holds no string, so it is kept as an empty one.
            Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Convert.ToString(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ' An over-long name is cut to its first 12 characters rather than rejected.
            If Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.Length > 12 Then
                MessageBox.Show("Error: Maximum TAG length is 12", "Invalid Lenght!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.Substring(0, 12)
            End If
            Banks(e.RowIndex).Name = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End If

    End Sub
    Private Sub TsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click
        ' Moves and name edits already live in Banks, so closing without saving leaves the files
        ' unchanged but keeps the changed shared list.
        Grid.Rows.Clear()
        Me.Close()
    End Sub

End Class
