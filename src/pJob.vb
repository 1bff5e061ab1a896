''' <summary>
''' スプーラーにあるプリンタのジョブを調べる
''' </summary>
Module pJob
    ''' <summary>
    ''' Level 1 asks for the spooler's JOB_INFO_1 records. Only the size needed for them is used
    ''' here.
    ''' </summary>
    Private Declare Function EnumJobs Lib "winspool.drv" Alias "EnumJobsA" _
    (ByVal hPrinter As IntPtr, ByVal FirstJob As Integer, ByVal NoJobs As Integer, ByVal Level As Integer,
     ByVal pJob As IntPtr, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer, ByRef pcReturned As Integer) As Boolean

    ''' <summary>
    ''' スプーラーがそのプリンタのジョブを持っている間 True
    ''' </summary>
    Public Function CheckPrnJob(ByVal PrinterName As String) As Boolean
        Dim hPrinter As IntPtr
        Dim cbNeeded As Integer
        Dim cReturned As Integer

        ' A printer that cannot be opened reports False, the same as an empty queue.
        If Not GetCvPort.OpenPrinter(PrinterName, hPrinter, IntPtr.Zero) Then Return False
        ' バッファなしで呼ぶと、ジョブがあれば必要なバイト数が返る
        EnumJobs(hPrinter, 0, 255, 1, IntPtr.Zero, 0, cbNeeded, cReturned)
        GetCvPort.ClosePrinter(hPrinter)
        ' A positive size means at least one job is queued. For example, one waiting job gives
        ' cbNeeded > 0 and so True.
        Return cbNeeded > 0
    End Function
End Module
