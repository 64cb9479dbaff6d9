Public Class BankEditorTests
    Inherits ProgramTest

    <Fact>
    Public Sub BanksAreRenamedMovedAndSavedWithTheChannelsInTheNewOrder()
        ReadFolder()
        Dim editor As New frmMemoryBanksEditor
        editor.Show()
        Assert.Equal({"00 AIRBAND", "01 MARINE"}, editor.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value))
        TypeInto(editor.Grid, 1, 0, "AIR")
        ' The moved row stays the current one, so a second Down reaches the end.
        editor.Grid.CurrentCell = editor.Grid(0, 0)
        editor.tsbDownRow.PerformClick()
        Dim last = AnswerMessage()
        editor.tsbDownRow.PerformClick()
        Dim first = AnswerMessage()
        editor.Grid.CurrentCell = editor.Grid(0, 0)
        editor.tsbUpRow.PerformClick()
        Assert.Equal({"Raggiunto l'inizio della griglia", "Raggiunta la fine della griglia"}, first.Concat(last))

        editor.tsbSaveFile.PerformClick()
        Assert.Equal({"MB0", "MB1,00,49,0,0,0,""MARINE      """, "MB1,01,49,0,0,0,""AIR         """, "MB9"}, System.IO.File.ReadAllLines(CardFile("MEMBANK.csv")).Skip(1))
        Assert.DoesNotMatch("[^\r]\n", System.IO.File.ReadAllText(CardFile("MEMBANK.csv")) & System.IO.File.ReadAllText(CardFile("MEMCH.csv")))
        Dim channels = System.IO.File.ReadAllLines(CardFile("MEMCH.csv")).Where(Function(l) l.StartsWith("MC1")).ToList()
        Assert.StartsWith("MC1,00,00,0145.50000,", channels(0))
        Assert.StartsWith("MC1,01,00,0118.10000,", channels(50))

        ' A second move and Save in the same session writes the lines as the first one does.
        editor.tsbDownRow.PerformClick()
        editor.tsbSaveFile.PerformClick()
        Assert.Equal({"MB1,00,49,0,0,0,""AIR         """, "MB1,01,49,0,0,0,""MARINE      """}, System.IO.File.ReadAllLines(CardFile("MEMBANK.csv")).Skip(2).Take(2))
        Assert.StartsWith("MC1,00,00,0118.10000,", System.IO.File.ReadAllLines(CardFile("MEMCH.csv")).First(Function(l) l.StartsWith("MC1")))
        editor.tsbExit.PerformClick()
        Assert.False(editor.Visible)
    End Sub
End Class
