Imports System.IO
Imports RX1_Info

''' <summary>
''' The tests' simulated printers (the data file that the CvStat stand-in reads) and the
''' program's window, driven as a user would drive it.
''' </summary>
Module Sim
    Public Const PortA As String = "usb://Sim/PrinterA?serial=0001"
    Public Const PortB As String = "usb://Sim/PrinterB?serial=0002"
    Public ReadOnly DataPath As String = Path.Combine(Path.GetTempPath(), "rx1-tests-printers.txt")

    ''' <summary>The data of one simulated printer, idle with 6x8 media.</summary>
    Public Function Printer() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"status", "0x10001"}, {"total", "12345"}, {"media", "PK310"}, {"offset", "50"},
            {"count", "68"}, {"initial", "86"}, {"firmware", "1.10 A"}, {"serial", "SA0001"},
            {"resolution", "300"}, {"cwdver", "V300-1"}, {"cwdsum", "1A2B"}, {"cwdver300", "V300-1"},
            {"cwdsum300", "1A2B"}, {"cwdver600", "V600-1"}, {"cwdsum600", "3C4D"}, {"romcheck", "0"}}
    End Function

    ''' <summary>Writes both printers' data; B gets A's data when it is not given.</summary>
    Public Sub WriteData(a As Dictionary(Of String, String), Optional b As Dictionary(Of String, String) = Nothing)
        Dim text As New Text.StringBuilder
        For Each p In {Tuple.Create(PortA, a), Tuple.Create(PortB, If(b, a))}
            text.AppendLine("[" & p.Item1 & "]")
            For Each kv In p.Item2
                text.AppendLine(kv.Key & "=" & kv.Value)
            Next
        Next
        Environment.SetEnvironmentVariable("CVSTAT_DATA", DataPath)
        File.WriteAllText(DataPath, text.ToString())
    End Sub

    ''' <summary>Shows the program's MainForm, the default instance, as the start does.</summary>
    Public Function Open() As MainForm
        Dim f As MainForm = RX1_Info.My.MyProject.Forms.MainForm
        f.Show()
        Pump(200)
        Return f
    End Function

    Public Sub Pump(ms As Integer)
        Dim watch = Stopwatch.StartNew()
        While watch.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    '''<summary>Calls a member that the program keeps private, as the system or the tray would.</summary>
    Public Function Invoke(target As Object, name As String, ParamArray args() As Object) As Object
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Return target.GetType().GetMethod(name, flags).Invoke(target, args)
    End Function

    Public Function Tab(f As MainForm, i As Integer) As StatForm
        Return CType(f.TabControl.TabPages(i).Controls(0), StatForm)
    End Function

    ''' <summary>Runs a CUPS command such as lpadmin and waits for it.</summary>
    Public Sub Cups(command As String, args As String)
        Process.Start(New ProcessStartInfo(command, args) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>The queues that InstalledPrinters lists, in its order, whose port is a simulated printer.</summary>
    Public Function SimQueues() As List(Of String)
        Dim names As New List(Of String)
        For Each name As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            If GetCvPort.GetPortName(name).StartsWith("usb://Sim/") Then names.Add(name)
        Next
        Return names
    End Function
End Module
