''' <summary>
''' Edits the scan groups in place; grid row n always shows Groups(n). frmSearchGroupEditor runs the
''' same code on the search groups, which share the TypeFileGroup layout.
''' </summary>
Public Class FrmScanGroupEditor
    Friend Groups() As TypeFileGroup
    Friend Header As TypeFileHeader
    Friend FilePath As String

    ''' <summary>
    ''' Points the editor at the loaded scan group file. Groups is the loaded array itself, so an edit
    ''' made through Groups(n) changes the element that the loader filled.
    ''' </summary>
    Protected Overridable Sub SelectFile()
        Groups = ScanGroups
        Header = ScanFileHD
        FilePath = ScanFilePath
    End Sub

    Private Sub GroupEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SelectFile()
        CenterToParent()
        lblFile.Text = FilePath
        lblInfo.Text = Header.Title & " " & Header.Type & " " & Header.Device & " " & Header.Firmware & " " & Header.DateTime
        Grid.Rows.Clear()
        ' The array has more slots than the file has rows; the slots past the last row stay empty.
        For Each Group In Groups
            If Group.RowName Is Nothing Then Exit For
            Grid.Rows.Add(Group.BankNum, Group.Byte1, Group.Byte2, Group.Byte3, Group.Byte4, Group.Byte5, Group.Delay, Group.Free, Group.Auto)
        Next
    End Sub

    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        Dim value As String = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        Select Case e.ColumnIndex
            Case 1 : Groups(e.RowIndex).Byte1 = value
            Case 2 : Groups(e.RowIndex).Byte2 = value
            Case 3 : Groups(e.RowIndex).Byte3 = value
            Case 4 : Groups(e.RowIndex).Byte4 = value
            Case 5 : Groups(e.RowIndex).Byte5 = value
            Case 6 : Groups(e.RowIndex).Delay = value
            Case 7 : Groups(e.RowIndex).Free = value
            Case 8 : Groups(e.RowIndex).Auto = value
        End Select
    End Sub

    Private Sub TsbSaveFile_Click(sender As Object, e As EventArgs) Handles tsbSaveFile.Click
        Dim records As New List(Of String)
        For n = 0 To Grid.Rows.Count - 1
            With Groups(n)
                records.Add(String.Join(CHAR_DELIMITER, .RowName, .BankNum, .Byte1, .Byte2, .Byte3, .Byte4, .Byte5, .Delay, .Free, .Dummy1, .Auto, .Dummy2, .Dummy3))
            End With
        Next
        WriteFileWithBackup(FilePath, Header, records)
    End Sub

    Private Sub TsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click
        Me.Close()
    End Sub
End Class
