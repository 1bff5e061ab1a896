''' <summary>
''' 32ビットプロセス用: ステータスライブラリの32ビット版 CvStat32.dll を呼ぶ
''' </summary>
Public Class ClassForEnvironment32
    Inherits ClassForEnvironment

    ''' <summary>
    ''' Ansi marshals the port name as a single-byte string. The Alias keeps the DLL's export name,
    ''' while the Native prefix stops this private declaration from clashing with the public
    ''' override of the same name.
    ''' </summary>
    Private Declare Ansi Function NativeCvInitialize Lib "CvStat32.dll" Alias "CvInitialize" (ByVal PortName As String) As Integer
    ''' <summary>
    ''' Entries that take and return only integers need no charset. P/Invoke resolves CvStat32.dll
    ''' on the first call, so a missing DLL or one of the wrong bitness only throws then.
    ''' </summary>
    Private Declare Function NativeCvGetStatus Lib "CvStat32.dll" Alias "CvGetStatus" (ByVal PortNum As Integer) As Integer
    Private Declare Function NativeGetCounterL Lib "CvStat32.dll" Alias "GetCounterL" (ByVal PortNum As Integer) As Integer
    ''' <summary>
    ''' No length parameter goes with Buffer. The length of the string the caller hands in is the
    ''' only room the DLL is given, so callers must pre-size it.
    ''' </summary>
    Private Declare Ansi Function NativeGetMedia Lib "CvStat32.dll" Alias "GetMedia" (ByVal PortNum As Integer, ByVal Buffer As String) As Integer
    Private Declare Function NativeGetMediaCountOffset Lib "CvStat32.dll" Alias "GetMediaCountOffset" (ByVal PortNum As Integer) As Integer
    Private Declare Function NativeGetMediaCounter Lib "CvStat32.dll" Alias "GetMediaCounter" (ByVal PortNum As Integer) As Integer
    Private Declare Function NativeGetInitialMediaCount Lib "CvStat32.dll" Alias "GetInitialMediaCount" (ByVal PortNum As Integer) As Integer
    Private Declare Ansi Function NativeGetFirmwVersion Lib "CvStat32.dll" Alias "GetFirmwVersion" (ByVal PortNum As Integer, ByVal Buffer As String) As Integer
    Private Declare Ansi Function NativeCvGetSerialNo Lib "CvStat32.dll" Alias "CvGetSerialNo" (ByVal PortNum As Integer, ByVal Buffer As String) As Integer
    ''' <summary>
    ''' Integer is 32 bits here and in the 64-bit class, so port numbers and results keep the same
    ''' range under both DLLs.
    ''' </summary>
    Private Declare Function NativeCvGetResolutionV Lib "CvStat32.dll" Alias "CvGetResolutionV" (ByVal PortNum As Integer) As Integer
    Private Declare Ansi Function NativeCvGetColorDataVersion Lib "CvStat32.dll" Alias "CvGetColorDataVersion" (ByVal PortNum As Integer, ByVal Buffer As String) As Integer
    Private Declare Ansi Function NativeCvGetColorDataChecksum Lib "CvStat32.dll" Alias "CvGetColorDataChecksum" (ByVal PortNum As Integer, ByVal Buffer As String) As Integer
    ''' <summary>
    ''' This is the one integer-only colour entry. It answers whether both resolutions can be asked
    ''' for, which the Dpi variants below then serve.
    ''' </summary>
    Private Declare Function NativeCvGetColorDataRomCheck Lib "CvStat32.dll" Alias "CvGetColorDataRomCheck" (ByVal PortNum As Integer) As Integer
    ''' <summary>
    ''' The Dpi variants take the resolution before the buffer. The argument order must match the
    ''' export exactly, since nothing checks it at compile time.
    ''' </summary>
    Private Declare Ansi Function NativeCvGetColorDataVersionDpi Lib "CvStat32.dll" Alias "CvGetColorDataVersionDpi" (ByVal PortNum As Integer, ByVal Dpi As Integer, ByVal Buffer As String) As Integer
    Private Declare Ansi Function NativeCvGetColorDataChecksumDpi Lib "CvStat32.dll" Alias "CvGetColorDataChecksumDpi" (ByVal PortNum As Integer, ByVal Dpi As Integer, ByVal Buffer As String) As Integer

    ''' <summary>
    ''' Every override forwards its arguments unchanged and returns the native result as is. No
    ''' checking or conversion happens in this class, so negative failure codes reach the caller
    ''' untouched.
    ''' </summary>
    Public Overrides Function CvInitialize(ByVal PortName As String) As Integer
        Return NativeCvInitialize(PortName)
    End Function
    Public Overrides Function CvGetStatus(ByVal PortNum As Integer) As Integer
        Return NativeCvGetStatus(PortNum)
    End Function
    Public Overrides Function GetCounterL(ByVal PortNum As Integer) As Integer
        Return NativeGetCounterL(PortNum)
    End Function
    ''' <summary>
    ''' The override's parameter is ByRef while the declaration takes it ByVal. The caller passes
    ''' its own pre-sized variable, which is what GetCwdVersion then slices.
    ''' </summary>
    Public Overrides Function GetMedia(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
        Return NativeGetMedia(PortNum, Buffer)
    End Function
    Public Overrides Function GetMediaCountOffset(ByVal PortNum As Integer) As Integer
        Return NativeGetMediaCountOffset(PortNum)
    End Function
    Public Overrides Function GetMediaCounter(ByVal PortNum As Integer) As Integer
        Return NativeGetMediaCounter(PortNum)
    End Function
    Public Overrides Function GetInitialMediaCount(ByVal PortNum As Integer) As Integer
        Return NativeGetInitialMediaCount(PortNum)
    End Function
    Public Overrides Function GetFirmwVersion(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
        Return NativeGetFirmwVersion(PortNum, Buffer)
    End Function
    Public Overrides Function CvGetSerialNo(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
        Return NativeCvGetSerialNo(PortNum, Buffer)
    End Function
    ''' <summary>
    ''' The returned number is passed on without interpretation; what it means is left to the
    ''' caller.
    ''' </summary>
    Public Overrides Function CvGetResolutionV(ByVal PortNum As Integer) As Integer
        Return NativeCvGetResolutionV(PortNum)
    End Function
    Public Overrides Function CvGetColorDataVersion(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
        Return NativeCvGetColorDataVersion(PortNum, Buffer)
    End Function
    Public Overrides Function CvGetColorDataChecksum(ByVal PortNum As Integer, ByRef Buffer As String) As Integer
        Return NativeCvGetColorDataChecksum(PortNum, Buffer)
    End Function
    ''' <summary>
    ''' The result is passed through as is. CwdInfo is where it becomes a Boolean, by testing it for
    ''' being greater than 0.
    ''' </summary>
    Public Overrides Function CvGetColorDataRomCheck(ByVal PortNum As Integer) As Integer
        Return NativeCvGetColorDataRomCheck(PortNum)
    End Function
    ''' <summary>
    ''' Dpi is not validated here. Whatever the DLL does with an unsupported resolution shows up
    ''' only in its return value.
    ''' </summary>
    Public Overrides Function CvGetColorDataVersionDpi(ByVal PortNum As Integer, ByVal Dpi As Integer, ByRef Buffer As String) As Integer
        Return NativeCvGetColorDataVersionDpi(PortNum, Dpi, Buffer)
    End Function
    ''' <summary>
    ''' This is the same pattern as the version call above. A negative return makes GetCwdCheckSum
    ''' show "---".
    ''' </summary>
    Public Overrides Function CvGetColorDataChecksumDpi(ByVal PortNum As Integer, ByVal Dpi As Integer, ByRef Buffer As String) As Integer
        Return NativeCvGetColorDataChecksumDpi(PortNum, Dpi, Buffer)
    End Function
End Class
