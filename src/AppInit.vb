' Holds the in-memory model of several comma-separated files: record types for channels, banks,
' scan and search groups and search banks, plus each file's header. It also holds shared
' module-level state: the file paths, the five headers and the loaded collections, which any code
' can reach without passing them around. WriteFileWithBackup is the write-back path. It takes a
' header and records already turned into text lines, backs up the existing file, then rewrites the
' file with a fresh timestamp.
Imports System.IO

Module AppInit
    ''' <summary>
    ''' Every field is a string, so values keep the fixed-width text form their defaults show, such
    ''' as "0000.00000" for FrequencyRx and "0x0000" for Dummy2. Nothing here parses or range-checks
    ''' them.
    ''' </summary>
    Public Class FileMemoryChannel
        Public RowNameMc1 As String = ""
        Public NumBank As String = "0"
        Public NumChannel As String = "0"
        Public FrequencyRx As String = "0000.00000"
        Public FrequencyStep As String = "012.50"
        Public Offset As String = "000.00"
        Public Adjust As String = "+00"
        Public Dummy1 As String = "+00000"
        Public CwPitch As String = "0800"
        Public VoiceDescramblerFrequency As String = "3500"
        Public DCREncryptionCode As String = "00000"
        Public VoiceSquelch As String = "0"
        Public SelectSquelch As String = "2"
        Public AGC As String = "0"
        Public Dummy2 As String = "0x0000"

        Public RowNameMc2 As String = ""
        Public AutoNotch As String = "0"
        Public NoiseReduction As String = "0"
        Public DMRSlotSelection As String = "2"
        Public SquelchType As String = "0"
        Public DigitalDataOutput As String = "1"
        Public DigitalModeEnable As String = "0"
        Public AnalogReceiveMode As String = "0"
        Public DigitalDecodeMode As String = "000"
        Public IFBandWidth As String = "3"
        Public ToneSquelchFrequency As String = "00"
        Public VoiceDescrambler As String = "00"
        Public DCSCode As String = "000"

        Public ChannelRegisteredFlg As String = "1"
        Public Dummy3 As String = "0"
        Public PassChannel As String = "0"
        Public Dummy4 As String = "0"
        Public WriteProtect As String = "0"
        Public Dummy5 As String = "0"
        Public MemoryTag As String = ""

        Public RowNameMc3 As String = ""
        Public DMRColorCode As String = "00"
        Public DMRMuteByColorCode As String = "0"
        Public TTCSlotNumber As String = "0"
        Public APCOP25NACCode As String = "0x000"
        Public APCOP25MuteByNACCode As String = "0"
        Public Dummy7 As String = "0"
        Public NXDNRanCode As String = "00"
        Public NXDNMuteByRanCode As String = "0"
        Public Dummy8 As String = "0"

        ''' <summary>
        ''' Sets every field to the empty string rather than back to the declared defaults. A
        ''' cleared record therefore differs from a new one, for example NumBank is "" and not "0",
        ''' and ChannelRegisteredFlg is "" and not "1".
        ''' </summary>
        Public Sub Clear()
            RowNameMc1 = ""
            NumBank = ""
            NumChannel = ""
            FrequencyRx = ""
            FrequencyStep = ""
            Offset = ""
            Adjust = ""
            Dummy1 = ""
            CwPitch = ""
            VoiceDescramblerFrequency = ""
            DCREncryptionCode = ""
            VoiceSquelch = ""
            SelectSquelch = ""
            AGC = ""
            Dummy2 = ""

            RowNameMc2 = ""
            AutoNotch = ""
            NoiseReduction = ""
            DMRSlotSelection = ""
            SquelchType = ""
            DigitalDataOutput = ""
            DigitalModeEnable = ""
            AnalogReceiveMode = ""
            DigitalDecodeMode = ""
            IFBandWidth = ""
            ToneSquelchFrequency = ""
            VoiceDescrambler = ""
            DCSCode = ""

            ChannelRegisteredFlg = ""
            Dummy3 = ""
            PassChannel = ""
            Dummy4 = ""
            WriteProtect = ""
            Dummy5 = ""
            MemoryTag = ""

            RowNameMc3 = ""
            DMRColorCode = ""
            DMRMuteByColorCode = ""
            TTCSlotNumber = ""
            APCOP25NACCode = ""
            APCOP25MuteByNACCode = ""
            Dummy7 = ""
            NXDNRanCode = ""
            NXDNMuteByRanCode = ""
            Dummy8 = ""
        End Sub

        ''' <summary>
        ''' A new record with the same values, so a pasted channel does not share its object with the copied one.
        ''' </summary>
        Public Function Copy() As FileMemoryChannel
            ' A shallow clone is enough here because every field is an immutable string, so
            ' changing a field on either record never affects the other.
            Return CType(MemberwiseClone(), FileMemoryChannel)
        End Function
    End Class

    ''' <summary>
    ''' A structure, so assigning it copies all fields. Title, Type, Device, Firmware and DateTime
    ''' make up the comma-joined first line of a saved file, Row2 is the second line and RowEnd is
    ''' the last.
    ''' </summary>
    Public Structure TypeFileHeader
        Public Title As String
        Public Type As String
        Public Device As String
        Public Firmware As String
        Public DateTime As String
        Public Row2 As String
        Public RowEnd As String
    End Structure

    ''' <summary>
    ''' One structure shape serves both ScanGroups and SearchGroups. Its string fields are Nothing
    ''' until assigned, unlike the class records, which start with string defaults.
    ''' </summary>
    Public Structure TypeFileGroup
        Public RowName As String
        Public BankNum As String

        Public Byte1 As String
        Public Byte2 As String
        Public Byte3 As String
        Public Byte4 As String
        Public Byte5 As String
        Public Delay As String
        Public Free As String

        Public Dummy1 As String
        Public Auto As String
        Public Dummy2 As String
        Public Dummy3 As String
    End Structure

    ''' <summary>
    ''' A value type, so reading an element out of SearchBanks into a variable and editing it does
    ''' not change the array element. The element must be written back.
    ''' </summary>
    Public Structure FileSearchBank
        Public RowNameSB1 As String
        Public BankNum As String
        Public FrequencyLOW As String
        Public FrequencyHI As String
        Public FrequencyStep As String
        Public NotUsed0 As String
        Public NotUsed1 As String
        Public NotUsed2 As String
        Public NotUsed3 As String
        Public NotUsed4 As String

        Public NotUsed5 As String
        Public NotUsed6 As String
        Public NotUsed7 As String
        Public NotUsed8 As String
        Public NotUsed9 As String
        Public RowNameSB2 As String
        Public NotUsed10 As String
        Public NotUsed11 As String
        Public NotUsed12 As String
        Public NotUsed13 As String

        Public NotUsed14 As String
        Public DigitalModeEnable As String
        Public AnalogReceiveMode As String
        Public DigitalDecodeMode As String
        Public IFBandWidth As String
        Public NotUsed15 As String
        Public NotUsed16 As String
        Public NotUsed17 As String
        Public NotUsed18 As String
        Public NotUsed19 As String

        Public NotUsed20 As String
        Public Tag As String

        Public RowNameSB3 As String
        Public NotUsed21 As String
        Public NotUsed22 As String
        Public NotUsed23 As String
        Public NotUsed24 As String
        Public NotUsed25 As String
        Public NotUsed26 As String
        Public NotUsed27 As String
        Public NotUsed28 As String
        Public NotUsed29 As String
    End Structure

    ''' <summary>
    ''' A reference type like FileMemoryChannel, so a list entry and any variable holding it share
    ''' one object. All fields start as "".
    ''' </summary>
    Public Class FileMemoryBank
        Public RowName As String = ""
        Public BankNum As String = ""
        Public MaxChannel As String = ""
        Public Dummy1 As String = ""
        Public Dummy2 As String = ""
        Public Dummy3 As String = ""
        Public Name As String = ""
    End Class

    Public Const CHAR_DELIMITER As String = ","
    Public Const VERSION As String = "3.0.0"

    Public AppVersion As String = "5.1.0"
    ''' <summary>
    ''' The folder of the running assembly, taken once when the module is first used.
    ''' </summary>
    Public AppPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

    ''' <summary>
    ''' Declared without initial values, so each path is Nothing until something assigns it.
    ''' </summary>
    Public SdCardPath, ChannelFilePath, BankFilePath, ScanFilePath, SearchBanksFilePath, SearchGroupFilePath As String

    ''' <summary>
    ''' Left with no initialiser, BanksFileHD holds the same default value as the headers below it
    ''' that are set to Nothing: a structure whose fields are all Nothing.
    ''' </summary>
    Public BanksFileHD As TypeFileHeader
    Public ChannelsFileHD As TypeFileHeader = Nothing
    Public ScanFileHD As TypeFileHeader = Nothing
    Public SearchBanksFileHD As TypeFileHeader = Nothing
    Public SearchGroupFileHD As TypeFileHeader = Nothing

    ''' <summary>
    ''' The lists and arrays have no initialisers, so they are Nothing until created and must be
    ''' filled before they are indexed or enumerated.
    ''' </summary>
    Public Banks As List(Of FileMemoryBank)
    Public Channels As List(Of FileMemoryChannel)
    Public ScanGroups() As TypeFileGroup
    Public SearchBanks() As FileSearchBank
    Public SearchGroups() As TypeFileGroup

    Public RxType As String

    ''' <summary>
    ''' Rewrites an editor's file: first a copy named after the path without its extension plus
    ''' " dd-MM-yyyy HH-mm.BAK" (a second save within the same minute overwrites it, and the path
    ''' needs a dot), then the header with the date and time of the save, Row2, the records and RowEnd.
    ''' </summary>
    Public Sub WriteFileWithBackup(ByVal filePath As String, ByRef header As TypeFileHeader, ByVal records As List(Of String))
        Dim OutFileLines As New List(Of String)
        ' The backup is taken only when a file already exists, so the first save of a new path
        ' writes no .BAK file.
        If My.Computer.FileSystem.FileExists(filePath) = True Then
            Dim BackUpFile As String = filePath.Substring(0, filePath.LastIndexOf(".")) & " " & Format(Date.Now, "dd-MM-yyyy HH-mm") & ".BAK"
            ' Overwrite is True, so an existing backup with the same name is replaced rather than
            ' raising an error.
            My.Computer.FileSystem.CopyFile(filePath, BackUpFile, True)
        End If

        ' header is passed ByRef, so the caller's copy of the header also receives the new save
        ' time.
        header.DateTime = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
        OutFileLines.Add(header.Title & "," & header.Type & "," & header.Device & "," & header.Firmware & "," & header.DateTime)
        OutFileLines.Add(header.Row2)
        ' The records are written exactly as given, so each string must already be a complete
        ' delimited line.
        OutFileLines.AddRange(records)
        OutFileLines.Add(header.RowEnd)
        ' The lines are joined with CRLF and a final CRLF is added, so the file ends with a line
        ' break. WriteAllText replaces the whole file and uses UTF-8 without a byte-order mark.
        File.WriteAllText(filePath, String.Join(vbCrLf, OutFileLines) & vbCrLf)
    End Sub
End Module
