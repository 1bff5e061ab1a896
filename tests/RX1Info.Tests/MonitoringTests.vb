Imports RX1_Info
Imports Res = RX1_Info.My.Resources

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The assembly attribute above makes tests run one at a time. All of them share the data file, the
''' CVSTAT_DATA variable, the default MainForm and the CUPS queues.
''' </summary>
Public Class MonitoringTests
    Implements IDisposable

    ''' <summary>
    ''' The form is opened only after the data is written, hence the check for Nothing in Dispose.
    ''' </summary>
    Private Form As MainForm

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsOneTabPerSimulatedPrinterInReverseOrderFilledFromItsData()
        Dim a = Sim.Printer()
        ' Printer A reports 0x10008, the paper-end status with its explanation. Printer B keeps
        ' idle status but gets other media and counters.
        a("status") = "0x10008"
        Dim b = Sim.Printer()
        b("media") = "PK500" : b("offset") = "20" : b("count") = "65" : b("initial") = "80"
        Sim.WriteData(a, b)
        Dim queues = Sim.SimQueues()
        Assert.Equal(2, queues.Count)

        Form = Sim.Open()

        Dim tabs As New List(Of String)
        For Each page As TabPage In Form.TabControl.TabPages
            tabs.Add(page.Text)
        Next
        ' Tabs must list the simulated queues in the reverse of InstalledPrinters' order.
        queues.Reverse()
        Assert.Equal(queues, tabs)
        Assert.Contains("OfficePrinter", Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String)())
        Dim first = Sim.Tab(Form, 0)
        ' Which data the first tab shows depends on the port its queue uses.
        Dim data = If(GetCvPort.GetPortName(queues(0)) = Sim.PortA, a, b)
        Assert.Equal(If(data Is a, Res.txtStatPaperEnd, Res.txtStatIdle), first.txtStatus.Text)
        Assert.Equal(If(data Is a, Res.txtStatusInf_MediaEnd, ""), first.lblStatusExplain.Text)
        Assert.Equal(If(data Is a, Res.txtMediaSize_6x8, Res.txtMediaSize_8x10), first.lblMedia.Text)
        Dim offset = CInt(data("offset"))
        ' Counters are shown minus the offset. For B: 65-20=45 and 80-20=60, so the bar is
        ' Round(45/60*100)=75. For A: 68-50=18 and 86-50=36, so the bar is 50.
        Assert.Equal(CStr(CInt(data("count")) - offset), first.lblMediaCounter.Text.Trim())
        Assert.Equal(CStr(CInt(data("initial")) - offset), first.lblMediaInitialCounter.Text.Trim())
        Assert.Equal(CInt(Math.Round((CInt(data("count")) - offset) / (CInt(data("initial")) - offset) * 100)), first.ProgressBar1.Value)
        Assert.True(first.Enable)
        ' Only the first tab polls at start.
        Assert.False(Sim.Tab(Form, 1).Enable)

        ' An edit of the data file shows in the open tab within a second.
        data("status") = "0x20001"
        ' Rewriting the file and waiting 1100 ms must be enough for the open tab to show door
        ' open.
        Sim.WriteData(a, b)
        Sim.Pump(1100)
        Assert.Equal(Res.txtStatDoorOpen, first.txtStatus.Text)
    End Sub
End Class
