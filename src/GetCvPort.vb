Imports System.Runtime.InteropServices

''' <summary>
''' プリンタのポート名をスプーラー (winspool) から取得する
''' </summary>
Module GetCvPort
    ''' <summary>
    ''' OpenPrinter and ClosePrinter are Friend so that pJob can open and close spooler handles the
    ''' same way.
    ''' </summary>
    Friend Declare Ansi Function OpenPrinter Lib "winspool.drv" Alias "OpenPrinterA" _
    (<MarshalAs(UnmanagedType.LPStr)> ByVal pPrinterName As String, ByRef phPrinter As IntPtr, ByVal pDefault As IntPtr) As Boolean
    Friend Declare Function ClosePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean
    Private Declare Function GetPrinter Lib "winspool.drv" Alias "GetPrinterA" _
    (ByVal hPrinter As IntPtr, ByVal Level As Integer, ByVal pPrinter As IntPtr, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer) As Boolean

    ''' <summary>
    ''' PRINTER_INFO_5 の pPortName を返す。読めなければ ""
    ''' </summary>
    Public Function GetPortName(ByVal PrinterName As String) As String
        Dim hPrinter As IntPtr
        Dim cbNeeded As Integer
        Dim pInfo As IntPtr
        Dim PortName As String = ""

        If Not OpenPrinter(PrinterName, hPrinter, IntPtr.Zero) Then Return ""
        ' The first call passes no buffer and only fills cbNeeded with the required size. Its
        ' False result is expected and ignored.
        GetPrinter(hPrinter, 5, IntPtr.Zero, 0, cbNeeded)
        If cbNeeded > 0 Then
            ' The block is freed below whether or not the second call succeeds.
            pInfo = Marshal.AllocHGlobal(cbNeeded)
            ' pPortName is the second pointer field, so it is read at offset IntPtr.Size: 4 bytes
            ' in a 32-bit process and 8 in a 64-bit one.
            If GetPrinter(hPrinter, 5, pInfo, cbNeeded, cbNeeded) Then
                ' PRINTER_INFO_5: pPrinterName, pPortName, ...
                PortName = Marshal.PtrToStringAnsi(Marshal.ReadIntPtr(pInfo, IntPtr.Size))
            End If
            Marshal.FreeHGlobal(pInfo)
        End If
        ClosePrinter(hPrinter)
        ' PtrToStringAnsi returns Nothing for a null pointer. This line makes the caller always
        ' get a String, "" in that case.
        If PortName Is Nothing Then PortName = ""
        Return PortName
    End Function
End Module
