Imports System.Globalization

''' <summary>
''' Edits the shared SearchBanks array in place; grid row n always shows SearchBanks(n).
''' </summary>
Public Class FrmSearchBanksEditor
    Private Sub SearchBanksEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        lblFile.Text = SearchBanksFilePath
        lblInfo.Text = SearchBanksFileHD.Title & " " & SearchBanksFileHD.Type & " " & SearchBanksFileHD.Device
        lblInfo.Text &= " " & SearchBanksFileHD.Firmware & " " & SearchBanksFileHD.DateTime
        Grid.Rows.Clear()
        ' The array has more slots than the file has banks; the slots past the last bank stay empty.
        For Each Bank In SearchBanks
            If Bank.RowNameSB1 Is Nothing Then Exit For
            Grid.Rows.Add(Bank.BankNum, Bank.FrequencyLOW, Bank.FrequencyHI, Bank.FrequencyStep, Bank.DigitalModeEnable, Bank.AnalogReceiveMode, Bank.DigitalDecodeMode, Bank.IFBandWidth, Bank.Tag.Trim)
        Next
    End Sub

    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        Dim cell As DataGridViewCell = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex)
        Dim frequencyCheck As Double

        ' The frequency limits follow the channel editor's rule: 0.1 to 1300, kept as "0000.00000".
        If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then
            Double.TryParse(cell.Value, frequencyCheck)
            If frequencyCheck < 0.1 Or frequencyCheck > 1300 Then
                MessageBox.Show("Error: Range correct from 0.1 KHz to 1300 MHz", "Invalid Value!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                If e.ColumnIndex = 1 Then cell.Value = SearchBanks(e.RowIndex).FrequencyLOW Else cell.Value = SearchBanks(e.RowIndex).FrequencyHI
                Exit Sub
            End If
            cell.Value = frequencyCheck.ToString("0000.00000", CultureInfo.CreateSpecificCulture("en-GB"))
        End If

        If e.ColumnIndex = 8 AndAlso cell.Value.Length > 12 Then
            MessageBox.Show("Error: Maximum TAG length is 12", "Invalid Lenght!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cell.Value = cell.Value.Substring(0, 12)
        End If

        Select Case e.ColumnIndex
            Case 1 : SearchBanks(e.RowIndex).FrequencyLOW = cell.Value
            Case 2 : SearchBanks(e.RowIndex).FrequencyHI = cell.Value
            Case 3 : SearchBanks(e.RowIndex).FrequencyStep = cell.Value
            Case 4 : SearchBanks(e.RowIndex).DigitalModeEnable = cell.Value
            Case 5 : SearchBanks(e.RowIndex).AnalogReceiveMode = cell.Value
            Case 6 : SearchBanks(e.RowIndex).DigitalDecodeMode = cell.Value
            Case 7 : SearchBanks(e.RowIndex).IFBandWidth = cell.Value
            Case 8 : SearchBanks(e.RowIndex).Tag = cell.Value
        End Select
    End Sub

    Private Sub TsbSaveFile_Click(sender As Object, e As EventArgs) Handles tsbSaveFile.Click
        Dim records As New List(Of String)
        For n = 0 To Grid.Rows.Count - 1
            With SearchBanks(n)
                records.Add(String.Join(CHAR_DELIMITER, .RowNameSB1, .BankNum, .FrequencyLOW, .FrequencyHI, .FrequencyStep, .NotUsed0, .NotUsed1, .NotUsed2, .NotUsed3, .NotUsed4,
                                        .NotUsed5, .NotUsed6, .NotUsed7, .NotUsed8, .NotUsed9))
                ' The tag has no carriage return: the loader reads SB2 and SB3 with one ReadLine each.
                records.Add(String.Join(CHAR_DELIMITER, .RowNameSB2, .NotUsed10, .NotUsed11, .NotUsed12, .NotUsed13, .NotUsed14, .DigitalModeEnable, .AnalogReceiveMode,
                                        .DigitalDecodeMode, .IFBandWidth, .NotUsed15, .NotUsed16, .NotUsed17, .NotUsed18, .NotUsed19, .NotUsed20, """" & .Tag.Trim.PadRight(12) & """"))
                records.Add(String.Join(CHAR_DELIMITER, .RowNameSB3, .NotUsed21, .NotUsed22, .NotUsed23, .NotUsed24, .NotUsed25, .NotUsed26, .NotUsed27, .NotUsed28, .NotUsed29))
            End With
        Next
        WriteFileWithBackup(SearchBanksFilePath, SearchBanksFileHD, records)
    End Sub

    Private Sub TsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click
        Me.Close()
    End Sub
End Class
