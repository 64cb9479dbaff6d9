Public Class GroupEditorTests
    Inherits ProgramTest

    ''' <summary>Opens the editor from its menu, runs act on it, then leaves through its Exit button.</summary>
    Private Sub OpenEditor(Of T As FrmScanGroupEditor)(menu As ToolStripMenuItem, act As Action(Of T))
        WhenShown(Of T)(Sub(f)
                            act(f)
                            f.tsbExit.PerformClick()
                        End Sub)
        menu.PerformClick()
    End Sub

    Private Sub EditSaveAndReopen(Of T As FrmScanGroupEditor)(menu As ToolStripMenuItem, file As String, row As String)
        ReadFolder()
        Dim before = System.IO.File.ReadAllLines(CardFile(file))
        Dim shown As New List(Of String)
        OpenEditor(Of T)(menu, Sub(f)
                                   shown.Add(f.lblFile.Text)
                                   shown.Add(f.Grid.Rows.Count & " " & f.Grid(0, 2).Value & " " & f.Grid(8, 1).Value)
                                   TypeInto(f.Grid, 1, 2, "0x7F")
                                   TypeInto(f.Grid, 6, 2, "05")
                                   f.tsbSaveFile.PerformClick()
                               End Sub)
        OpenEditor(Of T)(menu, Sub(f) shown.Add(f.Grid(1, 2).Value & " " & f.Grid(6, 2).Value))

        Assert.Equal({Folder & "\" & file, "3 02 1", "0x7F 05"}, shown)
        Assert.DoesNotMatch("[^\r]\n", System.IO.File.ReadAllText(CardFile(file)))
        Dim after = System.IO.File.ReadAllLines(CardFile(file))
        Assert.Equal(before.Skip(1).Select(Function(l) l.Replace(row & "1,02,0x02,0x00,0x00,0x00,0x00,02", row & "1,02,0x7F,0x00,0x00,0x00,0x00,05")), after.Skip(1))
        Assert.Matches("^SD-BACKUP,.+,AR-DV10,1\.02,\d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", after(0))
        Assert.NotEqual(before(0), after(0))
        Assert.Single(Directory.GetFiles(Folder, "*.BAK"))
    End Sub

    <Fact>
    Public Sub ScanGroupEditSavedAndShownOnReopen()
        EditSaveAndReopen(Of FrmScanGroupEditor)(Main.mnuScanGroupEditor, "SCANGRP.csv", "MG")
    End Sub

    <Fact>
    Public Sub SearchGroupEditSavedAndShownOnReopen()
        EditSaveAndReopen(Of frmSearchGroupEditor)(Main.mnuSearchGroupEditor, "SRCHGRP.csv", "SG")
    End Sub

    <Fact>
    Public Sub SearchBankLimitsAndTagSavedAndShownOnReopen()
        ReadFolder()
        Dim before = System.IO.File.ReadAllLines(CardFile("SRCHBANK.csv"))
        Dim shown As New List(Of String)
        Dim alert As List(Of String) = Nothing
        WhenShown(Of FrmSearchBanksEditor)(Sub(f)
                                               shown.Add(f.lblFile.Text)
                                               shown.Add(String.Join(",", f.Grid.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
                                               TypeInto(f.Grid, 1, 0, "99.5")
                                               alert = AnswerMessage()
                                               TypeInto(f.Grid, 2, 0, "2000")
                                               shown.Add(f.Grid(2, 0).Value)
                                               TypeInto(f.Grid, 8, 0, "AIRPORT")
                                               f.tsbSaveFile.PerformClick()
                                               f.tsbExit.PerformClick()
                                           End Sub)
        Main.mnuSearchBankEditor.PerformClick()
        WhenShown(Of FrmSearchBanksEditor)(Sub(f)
                                               shown.Add(f.Grid(1, 0).Value & " " & f.Grid(8, 0).Value)
                                               f.tsbExit.PerformClick()
                                           End Sub)
        Main.mnuSearchBankEditor.PerformClick()

        Assert.Equal({Folder & "\SRCHBANK.csv", "01,0101.00000,0106.00000,012.50,0,1,000,3,SRCH 1", "0105.00000", "0099.50000 AIRPORT"}, shown)
        Assert.Equal({"Error: Range correct from 0.1 KHz to 1300 MHz"}, alert)
        Dim expected = before.Skip(1).ToArray()
        expected(1) = expected(1).Replace("0100.00000", "0099.50000")
        expected(2) = expected(2).Replace("""SRCH 0      """, """AIRPORT     """)
        Assert.DoesNotMatch("[^\r]\n", System.IO.File.ReadAllText(CardFile("SRCHBANK.csv")))
        Dim after = System.IO.File.ReadAllLines(CardFile("SRCHBANK.csv"))
        Assert.Equal(expected, after.Skip(1))
        Assert.NotEqual(before(0), after(0))
        Assert.Single(Directory.GetFiles(Folder, "SRCHBANK *.BAK"))
    End Sub
End Class
