Public Class MainFormTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsTheVersionInTheTitle()
        Assert.Equal("ALL PRISATRO DV - SD CARD EDITOR   Vers. 5.1.0", Main.Text)
        Assert.False(Main.mnuExportPrisatroDV1.Enabled)
        Assert.False(Main.mnuExportPrisatroDV10.Enabled)
    End Sub

    <Fact>
    Public Sub ReadSdCardLoadsEveryFileAndOffersTheOtherModel()
        ReadFolder()
        Assert.Equal(Folder & "\MEMCH.csv", Main.lblChannelFile.Text)
        Assert.Equal("SD-BACKUP  MEM CH  AR-DV10  1.02  2024/05/01 12:00:00", Main.lblChannelFileInfo.Text)
        Assert.Equal(Folder & "\SRCHGRP.csv", Main.lblSearchGroup.Text)
        Assert.Equal("FILE FOR RECEIVER AR-DV10", Main.lblReceiverType.Text)
        Assert.True(Main.mnuExportPrisatroDV1.Enabled)
        Assert.False(Main.mnuExportPrisatroDV10.Enabled)
        Assert.Equal(100, AppInit.Channels.Count)
        Assert.Equal("TOWER", AppInit.Channels(0).MemoryTag)
        Assert.Equal("MARINE", AppInit.Banks(1).Name)
        Assert.Equal("SRCH 1      ", AppInit.SearchBanks(1).Tag)
        Assert.Equal("0x02", AppInit.ScanGroups(2).Byte1)
    End Sub
End Class

Public Class MainFormAlertTests
    Inherits ProgramTest

    <Fact>
    Public Sub CancelledFolderChoiceAlertsAndCloses()
        AnswerDialog(Of FolderBrowserDialog)(Nothing)
        Dim shown = AnswerMessage()
        Main.MnuReadSdCard.PerformClick()
        Assert.Equal({"The user chose cancel operation"}, shown)
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub UnknownDeviceAlerts()
        Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        WriteLines(CardFile("MEMBANK.csv"), {"SD-BACKUP,MEM BANK,XR-1,1.02,2024/05/01 12:00:00", "MB0", "MB9"})
        Dim shown = AnswerMessage()
        ReadFolder()
        Assert.Equal({"The file " & Folder & "\MEMBANK.csv is not of type PRISATRO"}, shown)
    End Sub

    <Fact>
    Public Sub ExitCloses()
        Main.mnuExit.PerformClick()
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Main.mnuAbout.PerformClick()
        Dim about = Application.OpenForms.OfType(Of frmAbout).Single()
        Assert.Equal("Version: 5.1.0", about.lblVersion.Text)
    End Sub
End Class

Public Class MainFormEditorMenuTests
    Inherits ProgramTest

    <Fact>
    Public Sub ExportWritesEveryFileNamingTheOtherModel()
        ReadFolder()
        Dim dest = Path.Combine(Folder, "out")
        Directory.CreateDirectory(dest)
        ' Exporting twice into the same folder leaves one copy of each file.
        For export = 1 To 2
            AnswerDialog(Of FolderBrowserDialog)(Sub(d) d.SelectedPath = dest)
            Main.mnuExportPrisatroDV1.PerformClick()
        Next
        Dim names = Directory.GetFiles(Folder, "*.csv").Select(Function(f) Path.GetFileName(f)).ToList()
        Assert.Equal(5, names.Count)
        For Each name In names
            Dim source = System.IO.File.ReadAllLines(CardFile(name)), copy = System.IO.File.ReadAllLines(Path.Combine(dest, name))
            Assert.Equal(source(0).Replace("AR-DV10", "AR-DV1"), copy(0))
            Assert.Equal(source.Skip(1), copy.Skip(1))
            Assert.DoesNotMatch("[^\r]\n", System.IO.File.ReadAllText(Path.Combine(dest, name)))
        Next
    End Sub

    <Fact>
    Public Sub EditorsNeedAReadFolderThenOpenAndTheFolderIsReadAgain()
        Dim menus = {Main.mnuChannelsEditor, Main.mnuMemoryBanksEditor, Main.mnuScanGroupEditor, Main.mnuSearchBankEditor, Main.mnuSearchGroupEditor}
        For Each menu In menus
            Dim shown = AnswerMessage()
            menu.PerformClick()
            Assert.Equal({"You must first use the File > Read SdCard menu"}, shown)
        Next

        ReadFolder()
        Dim opened As New List(Of String)
        For Each menu In menus
            WhenShown(Function(f) f IsNot Main, Sub(f)
                                   opened.Add(f.GetType().Name)
                                   ' A change on disk while the editor is open shows once it closes.
                                   WriteLines(CardFile("SCANGRP.csv"), {"SD-BACKUP,SCAN GRP,AR-DV10,1.02,2025/01/01 00:00:00", "MG0", "MG9"})
                                   f.Close()
                               End Sub)
            menu.PerformClick()
        Next
        Assert.Equal({"FrmChannels", "frmMemoryBanksEditor", "FrmScanGroupEditor", "FrmSearchBanksEditor", "frmSearchGroupEditor"}, opened)
        Assert.Equal("SD-BACKUP  SCAN GRP  AR-DV10  1.02  2025/01/01 00:00:00", Main.lblScanGroupInfo.Text)

        ' A folder read without a channel file leaves none to edit, not the one read before.
        System.IO.File.Delete(CardFile("MEMCH.csv"))
        ReadFolder()
        opened.Clear()
        WhenShown(Function(f) f IsNot Main, Sub(f)
                                   opened.Add(f.GetType().Name)
                                   f.Close()
                               End Sub)
        Main.mnuChannelsEditor.PerformClick()
        Assert.Equal({"MessageBoxForm"}, opened)
    End Sub
End Class
