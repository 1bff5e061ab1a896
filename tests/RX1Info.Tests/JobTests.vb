Imports Microsoft.Win32
Imports RX1_Info
Imports Res = RX1_Info.My.Resources

''' <summary>The window's jobs, each through the controls and menu items as a user uses them.</summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Not ReadOnly, because the exit test replaces it with a freshly opened form. Dispose then
    ''' disposes whichever form is current.
    ''' </summary>
    Private Form As MainForm

    ''' <summary>
    ''' Both simulated ports get the default idle data before the window opens, so the first tab
    ''' reads a known state.
    ''' </summary>
    Public Sub New()
        Sim.WriteData(Sim.Printer())
        Form = Sim.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>
    ''' Returns each tab's Enable in tab order. In the expected lists, exactly one True marks the
    ''' tab being polled.
    ''' </summary>
    Private Function Polling() As List(Of Boolean)
        Dim states As New List(Of Boolean)
        For i = 0 To Form.TabControl.TabCount - 1
            states.Add(Sim.Tab(Form, i).Enable)
        Next
        Return states
    End Function

    <Fact>
    Public Sub RefreshRebuildsTheTabsFromTheSpoolersQueues()
        ' Kept so the test can check that the refresh dropped this old StatForm rather than
        ' reusing it.
        Dim before = Sim.Tab(Form, 0)
        ' Adds a third queue on PortA. Afterwards Button2 must find three tabs, and only the first
        ' one polls.
        Sim.Cups("lpadmin", "-p SimPrinterA2 -E -v " & Sim.PortA)
        Try
            Form.Button2.PerformClick()
            Assert.Equal(3, Form.TabControl.TabCount)
            Assert.Equal({True, False, False}, Polling())
            Assert.False(before.Enable)
            Assert.True(before.IsDisposed)
        Finally
            ' Removing the queue sits in Finally so that a failed assertion leaves the spooler as
            ' it was. The menu refresh after it must fall back to two tabs.
            Sim.Cups("lpadmin", "-x SimPrinterA2")
        End Try
        Form.RefreshToolStripMenuItem.PerformClick()
        Assert.Equal(2, Form.TabControl.TabCount)
        Assert.Equal({True, False}, Polling())
    End Sub

    <Fact>
    Public Sub ChangingTabsMovesThePollingToTheChosenPrinter()
        ' Port B's data gets a different serial. The serial shown then reveals which printer the
        ' chosen tab reads.
        Dim b = Sim.Printer()
        b("serial") = "OTHER"
        Sim.WriteData(Sim.Printer(), b)
        Dim chosen = Sim.Tab(Form, 1)
        Form.TabControl.SelectedIndex = 1
        Assert.Equal({False, True}, Polling())
        Dim port = GetCvPort.GetPortName(Form.TabControl.TabPages(1).Text)
        ' Tab order follows the spooler, so the expected serial depends on which port tab 1 turns
        ' out to have.
        Assert.Equal(If(port = Sim.PortB, "OTHER", "SA0001"), chosen.lblSerialNo.Text)
    End Sub

    <Fact>
    Public Sub TransparentAndAlwaysOnTopFollowTheirCheckBoxes()
        Form.chkTransparent.Checked = True
        ' Opacity is compared to 2 decimal places; checked means 0.7 and unchecked means 1.0.
        Assert.Equal(0.7, Form.Opacity, 2)
        Form.chkTransparent.Checked = False
        Assert.Equal(1.0, Form.Opacity, 2)
        ' The window starts always on top. Unchecking that must both drop TopMost and bring back
        ' the taskbar button, and re-checking reverses both.
        Assert.True(Form.TopMost)
        Form.chkTopMost.Checked = False
        Assert.False(Form.TopMost)
        Assert.True(Form.ShowInTaskbar)
        Form.chkTopMost.Checked = True
        Assert.True(Form.TopMost)
        Assert.False(Form.ShowInTaskbar)
    End Sub

    <Fact>
    Public Sub HideStopsPollingAndTheTrayIconsDoubleClickShowsItAgain()
        ' Hiding must stop every tab's polling. The tray double-click is reached through
        ' reflection, as the system would raise it.
        Form.Button3.PerformClick()
        Assert.False(Form.Visible)
        Assert.Equal({False, False}, Polling())
        Sim.Invoke(Form.NotifyIcon1, "OnDoubleClick", EventArgs.Empty)
        Assert.True(Form.Visible)
        Assert.Equal({True, False}, Polling())
    End Sub

    <Fact>
    Public Sub ExitByTheCloseButtonAndByTheTrayMenuEndsThePolling()
        Dim first = Sim.Tab(Form, 0)
        ' Button1 and the tray menu item must each dispose the window, stop the first tab's
        ' polling and hide the tray icon.
        Form.Button1.PerformClick()
        Assert.True(Form.IsDisposed)
        Assert.False(first.Enable)
        Assert.False(Form.NotifyIcon1.Visible)

        ' The default instance gives a new form once the old one is disposed, so the second exit
        ' path starts fresh.
        Form = Sim.Open()
        first = Sim.Tab(Form, 0)
        Form.ToolStripMenuItem1.PerformClick()
        Assert.True(Form.IsDisposed)
        Assert.False(first.Enable)
        Assert.False(Form.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub AJobWaitingInTheQueueShowsSendingDataWithoutAskingThePrinter()
        Dim queue = Form.TabControl.TabPages(0).Text
        Dim first = Sim.Tab(Form, 0)
        ' A disabled queue keeps the lp job waiting. The test then writes a door-open status,
        ' which the window must hide behind the grey sending-data text.
        Sim.Cups("cupsdisable", queue)
        Try
            Sim.Cups("lp", "-d " & queue & " " & Sim.DataPath)
            Dim data = Sim.Printer()
            data("status") = "0x20001"
            Sim.WriteData(data)
            ' 1100 ms is longer than one second, so at least one poll has run since the data
            ' changed.
            Sim.Pump(1100)
            Assert.Equal(Res.txtStatSendData, first.txtStatus.Text)
            Assert.Equal(Drawing.Color.Gray, first.txtStatus.ForeColor)
            Sim.Cups("cancel", "-a " & queue)
            Sim.Pump(1100)
            ' Once the queue is empty, the printer's own status (door open) shows again, in black.
            Assert.Equal(Res.txtStatDoorOpen, first.txtStatus.Text)
            Assert.Equal(Drawing.Color.Black, first.txtStatus.ForeColor)
        Finally
            Sim.Cups("cancel", "-a " & queue)
            Sim.Cups("cupsenable", queue)
        End Try
    End Sub

    <Fact>
    Public Sub ALeftClickOnTheBackgroundLeavesTheWindowOpen()
        ' &H201 is WM_LBUTTONDOWN. It is sent straight to WndProc, and the window must stay open
        ' and visible.
        Dim click = Message.Create(Form.Handle, &H201, IntPtr.Zero, IntPtr.Zero)
        Sim.Invoke(Form, "WndProc", click)
        Sim.Pump(100)
        Assert.False(Form.IsDisposed)
        Assert.True(Form.Visible)
    End Sub

    <Fact>
    Public Sub SuspendStopsAndResumeRestartsTheSelectedTabsPolling()
        ' Called with a Nothing sender, as the test does. Suspend must stop all polling, and
        ' resume must restart only the selected first tab.
        Sim.Invoke(Form, "SystemEvents_PowerModeChanged", Nothing, New PowerModeChangedEventArgs(PowerModes.Suspend))
        Assert.Equal({False, False}, Polling())
        Sim.Invoke(Form, "SystemEvents_PowerModeChanged", Nothing, New PowerModeChangedEventArgs(PowerModes.Resume))
        Assert.Equal({True, False}, Polling())
    End Sub
End Class
