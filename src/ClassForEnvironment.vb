''' <summary>
''' プリンタのステータスライブラリ呼び出しの共通型。32ビット版と64ビット版の下位クラスが
''' それぞれのネイティブライブラリを呼ぶ。文字列を返す呼び出しは呼び出し元の255文字の
''' バッファを埋めて文字数を返し、失敗時は負の値を返す。
''' </summary>
Public MustInherit Class ClassForEnvironment
    ''' <summary>
    ''' Only this member takes a port name. Every other member addresses the printer by an integer
    ''' PortNum.
    ''' </summary>
    Public MustOverride Function CvInitialize(ByVal PortName As String) As Integer
    Public MustOverride Function CvGetStatus(ByVal PortNum As Integer) As Integer
    Public MustOverride Function GetCounterL(ByVal PortNum As Integer) As Integer
    ''' <summary>
    ''' The caller pre-sizes Buffer and keeps only as many leading characters as the return value
    ''' counts. For example, GetCwdVersion allocates 255 NUL characters and reads back Substring(0,
    ''' n).
    ''' </summary>
    Public MustOverride Function GetMedia(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
    Public MustOverride Function GetMediaCountOffset(ByVal PortNum As Integer) As Integer
    Public MustOverride Function GetMediaCounter(ByVal PortNum As Integer) As Integer
    Public MustOverride Function GetInitialMediaCount(ByVal PortNum As Integer) As Integer
    Public MustOverride Function GetFirmwVersion(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
    Public MustOverride Function CvGetSerialNo(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
    Public MustOverride Function CvGetResolutionV(ByVal PortNum As Integer) As Integer
    Public MustOverride Function CvGetColorDataVersion(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
    Public MustOverride Function CvGetColorDataChecksum(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
    ''' <summary>300dpiと600dpiの両方の色制御データを返せるROMなら1、そうでなければ0</summary>
    Public MustOverride Function CvGetColorDataRomCheck(ByVal PortNum As Integer) As Integer
    ''' <summary>
    ''' The Dpi variants get the resolution as a plain number. CwdInfo passes the caller's value on
    ''' unchanged and reads per-resolution colour data only through these two.
    ''' </summary>
    Public MustOverride Function CvGetColorDataVersionDpi(ByVal PortNum As Integer, ByVal Dpi As Integer, ByRef Buffer As String) As Integer
    Public MustOverride Function CvGetColorDataChecksumDpi(ByVal PortNum As Integer, ByVal Dpi As Integer, ByRef Buffer As String) As Integer
End Class
