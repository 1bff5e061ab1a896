Imports RX1_Info
Imports Res = RX1_Info.My.Resources

''' <summary>
''' The rules that the tab rests on, each through the first tab's StatForm fed by the stand-in's
''' data: Enable = True reads the printer at once, as a click on the tab does.
''' </summary>
Public Class StatusRuleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own window.
    ''' </summary>
    Private ReadOnly Form As MainForm
    ''' <summary>
    ''' Shared by every Read in a test, so changes pile up. The colour test relies on that, carrying
    ''' earlier keys into later reads.
    ''' </summary>
    Private ReadOnly Data As Dictionary(Of String, String) = Sim.Printer()

    Public Sub New()
        Sim.WriteData(Data)
        Form = Sim.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>Writes the data with these changes and has the first tab read it.</summary>
    Private Function Read(ParamArray changes() As String) As StatForm
        ' Changes come as key/value pairs, so the count of arguments must be even.
        For i = 0 To changes.Length - 1 Step 2
            Data(changes(i)) = changes(i + 1)
        Next
        Sim.WriteData(Data)
        Dim tab = Sim.Tab(Form, 0)
        ' Setting Enable to True on a tab that is already enabled must still make it read again,
        ' and every Read depends on that.
        tab.Enable = True
        Return tab
    End Function

    <Fact>
    Public Sub TheStatusWordIsDecodedInEachCategory()
        ' Unknown codes show txtStatUnknown plus the decimal value. For example, 0x10003 = 65539
        ' and 0x200000 = 2097152.
        Dim expected As New Dictionary(Of String, String) From {
            {"0x10001", Res.txtStatIdle}, {"0x10002", Res.txtStatPrinting}, {"0x10008", Res.txtStatPaperEnd},
            {"0x10010", Res.txtStatRibonEnd}, {"0x10020", Res.txtStatHeadCooling}, {"0x10040", Res.txtStatMotCooling},
            {"0x20001", Res.txtStatDoorOpen}, {"0x20002", Res.txtStatPaperJam}, {"0x20004", Res.txtStatRibbonErr},
            {"0x20008", Res.txtStatDefinitionErr}, {"0x20010", Res.txtStatDataErr}, {"0x20020", Res.txtStatScrapBox},
            {"0x40001", Res.txtStatHardErr01}, {"0x40002", Res.txtStatHardErr02}, {"0x40004", Res.txtStatHardErr03},
            {"0x40008", Res.txtStatHardErr04}, {"0x40010", Res.txtStatHardErr05}, {"0x40020", Res.txtStatHardErr06},
            {"0x40040", Res.txtStatHardErr07}, {"0x40080", Res.txtStatHardErr08}, {"0x40100", Res.txtStatHardErr09},
            {"0x40200", Res.txtStatHardErr10}, {"0x80004", Res.txtStatSystemErr},
            {"0x10003", Res.txtStatUnknown & " 65539"}, {"0x20040", Res.txtStatUnknown & " 131136"},
            {"0x40003", Res.txtStatUnknown & " 262147"}, {"0x200000", Res.txtStatUnknown & " 2097152"}}
        For Each kv In expected
            Assert.Equal(kv.Value, Read("status", kv.Key).txtStatus.Text)
        Next
    End Sub

    <Fact>
    Public Sub TheExplanationFollowsTheStatus()
        ' Some statuses share or lack an explanation. 0x10010 shows the media-end explanation,
        ' while 0x20010 has none, and 0x80000000 means offline.
        Dim expected As New Dictionary(Of String, String) From {
            {"0x10001", ""}, {"0x10008", Res.txtStatusInf_MediaEnd}, {"0x10010", Res.txtStatusInf_MediaEnd},
            {"0x10040", Res.txtStatusInf_CoolDown}, {"0x10003", Res.txtStatusInf_SystemError},
            {"0x20001", Res.txtStatusInf_DoorOpen}, {"0x20002", Res.txtStatusInf_PaperJam},
            {"0x20004", Res.txtStatusInf_RibbonError}, {"0x20008", Res.txtStatusInf_PaperSizeError},
            {"0x20010", ""}, {"0x20040", Res.txtStatusInf_SystemError}, {"0x40001", Res.txtStatusInf_SystemError},
            {"0x80004", Res.txtStatusInf_SystemError}, {"0x80000000", Res.txtStatusInf_OffLine}}
        For Each kv In expected
            Dim tab = Read("status", kv.Key)
            ' The icon is captured before a second identical read, which must put a different
            ' Image object in place.
            Dim icon = tab.PictureBox1.Image
            Assert.Equal(kv.Value, tab.lblStatusExplain.Text)
            ' Each read loads the status's icon afresh in place of the old one.
            Read("status", kv.Key)
            Assert.NotSame(icon, tab.PictureBox1.Image)
        Next
    End Sub

    <Fact>
    Public Sub OfflineAndFlashProgrammingClearEveryField()
        For Each status In {"0x80000000", "0x100000"}
            ' Reading idle first fills every field, so the offline or flash read must visibly
            ' clear them to "---" and the bar to 0.
            Read("status", "0x10001")
            Dim tab = Read("status", status)
            For Each field In {tab.lblMedia, tab.lblMediaCounter, tab.lblMediaInitialCounter, tab.lblLifeCounter,
                               tab.lblSerialNo, tab.lblFirmwareVer, tab.lblCWDVer300, tab.lblCWDchksum300,
                               tab.lblCWDVer600, tab.lblCWDchksum600}
                Assert.Equal("---", field.Text)
            Next
            Assert.Equal(0, tab.ProgressBar1.Value)
        Next
    End Sub

    <Fact>
    Public Sub TheMediaNumberComesFromTheMediaTextAndBoundsTheCounters()
        ' PK000 means no media and hides the counter. PK999 and PK205 are unknown sizes, yet PK205
        ' still shows 68-50=18.
        Dim tab = Read("media", "PK000")
        Assert.Equal(Res.txtMediaSize_None, tab.lblMedia.Text)
        Assert.Equal("---", tab.lblMediaCounter.Text)
        Assert.Equal(Res.txtMediaSize_Unknown, Read("media", "PK999").lblMedia.Text)
        Assert.Equal("---", tab.lblMediaInitialCounter.Text)
        Assert.Equal(Res.txtMediaSize_Unknown, Read("media", "PK205").lblMedia.Text)
        Assert.Equal("18", tab.lblMediaCounter.Text.Trim())
        Assert.Equal(Res.txtMediaSize_5x35, Read("media", "PK200").lblMedia.Text)
        Assert.Equal(Res.txtMediaSize_8x12, Read("media", "PK510").lblMedia.Text)
        ' PK511 lies past the known media, so the counter shows "---" and the bar 0.
        Read("media", "PK511")
        Assert.Equal("---", tab.lblMediaCounter.Text)
        Assert.Equal(0, tab.ProgressBar1.Value)
        ' With no media key at all, both the media name and the counter show "---".
        Data.Remove("media")
        Assert.Equal("---", Read().lblMedia.Text)
        Assert.Equal("---", tab.lblMediaCounter.Text)
    End Sub

    <Fact>
    Public Sub TheOffsetIsTakenFromTheCountsAndTheBarShowsWhatRemains()
        ' An offset of -1 must act as 50: 68-50=18, 86-50=36, and 18/36 gives 50%.
        Dim tab = Read("offset", "-1", "count", "68", "initial", "86")
        Assert.Equal("18", tab.lblMediaCounter.Text.Trim())
        Assert.Equal("36", tab.lblMediaInitialCounter.Text.Trim())
        Assert.Equal(50, tab.ProgressBar1.Value)
        ' 5-10 is negative and shows "0", 8-10 shows "---", and the bar stays at 0.
        Read("offset", "10", "count", "5", "initial", "8")
        Assert.Equal("0", tab.lblMediaCounter.Text.Trim())
        Assert.Equal("---", tab.lblMediaInitialCounter.Text)
        Assert.Equal(0, tab.ProgressBar1.Value)
        ' 2/3*100=66.67 must show as 67, so the bar rounds rather than truncates.
        Read("offset", "0", "count", "2", "initial", "3")
        Assert.Equal(67, tab.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub FirmwareAndSerialAreReadOncePerEnableAndAgainAfterOffline()
        ' After the first read, new firmware and serial values in the file are ignored by the next
        ' polls. They appear only when the tab is enabled again.
        Dim tab = Read()
        Data("firmware") = "2.00" : Data("serial") = "NEW"
        Sim.WriteData(Data)
        Sim.Pump(1100)
        Assert.Equal("1.10 A", tab.lblFirmwareVer.Text)
        Assert.Equal("SA0001", tab.lblSerialNo.Text)
        Read()
        Assert.Equal("2.00", tab.lblFirmwareVer.Text)
        Assert.Equal("NEW", tab.lblSerialNo.Text)

        ' Going offline and coming back to idle must make the next poll read the firmware again,
        ' which gives 3.00.
        Read("status", "0x80000000")
        Data("status") = "0x10001" : Data("firmware") = "3.00"
        Sim.WriteData(Data)
        Sim.Pump(1100)
        Assert.Equal("3.00", tab.lblFirmwareVer.Text)
    End Sub

    <Fact>
    Public Sub TheColourDataOfOneResolutionOrOfBoth()
        ' At resolution 300, the plain cwdver and cwdsum keys fill the 300 fields, the 600 fields
        ' are hidden, and Label12 is shown.
        Dim tab = Read("resolution", "300")
        Assert.Equal("V300-1", tab.lblCWDVer300.Text)
        Assert.Equal("1A2B", tab.lblCWDchksum300.Text)
        Assert.False(tab.lblCWDVer600.Visible)
        Assert.True(tab.Label12.Visible)

        ' At 600, the plain keys fill the 600 fields instead, and Label11 replaces Label12.
        Read("resolution", "600", "cwdver", "V600-1", "cwdsum", "3C4D")
        Assert.Equal("V600-1", tab.lblCWDVer600.Text)
        Assert.Equal("3C4D", tab.lblCWDchksum600.Text)
        Assert.False(tab.lblCWDVer300.Visible)
        Assert.True(tab.Label11.Visible)
        Assert.False(tab.Label12.Visible)

        ' 400 is neither resolution, so all four fields show "Error" and are visible.
        Read("resolution", "400")
        For Each field In {tab.lblCWDVer300, tab.lblCWDchksum300, tab.lblCWDVer600, tab.lblCWDchksum600}
            Assert.Equal("Error", field.Text)
            Assert.True(field.Visible)
        Next

        ' With romcheck 1, the per-resolution keys are used and the plain ones are ignored. " A300
        ' " is trimmed, and cwdsum300 keeps 1A2B.
        Read("romcheck", "1", "cwdver300", " A300 ", "cwdsum600", "FF00")
        Assert.Equal("A300", tab.lblCWDVer300.Text)
        Assert.Equal("1A2B", tab.lblCWDchksum300.Text)
        Assert.Equal("V600-1", tab.lblCWDVer600.Text)
        Assert.Equal("FF00", tab.lblCWDchksum600.Text)
        Assert.False(tab.Label11.Visible Or tab.Label12.Visible)
        ' Once cwdver600 is missing, the 600 version must show "---".
        Data.Remove("cwdver600")
        Assert.Equal("---", Read().lblCWDVer600.Text)
    End Sub

    <Fact>
    Public Sub AVersionOf24OrMoreCharactersIsSplitOverTwoLines()
        ' This 30-character version splits after 24 characters with a CRLF, aligns top-left and
        ' becomes 32 high. A 23-character one stays on one line, centred, 16 high.
        Dim tab = Read("cwdver", "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234")
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVWX" & vbCrLf & "YZ1234", tab.lblCWDVer300.Text)
        Assert.Equal(ContentAlignment.TopLeft, tab.lblCWDVer300.TextAlign)
        Assert.Equal(32, tab.lblCWDVer300.Height)
        Read("cwdver", "ABCDEFGHIJKLMNOPQRSTUVW")
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVW", tab.lblCWDVer300.Text)
        Assert.Equal(ContentAlignment.MiddleCenter, tab.lblCWDVer300.TextAlign)
        Assert.Equal(16, tab.lblCWDVer300.Height)
    End Sub
End Class
