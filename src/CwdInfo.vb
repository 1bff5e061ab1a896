''' <summary>
''' 色制御データ (CWD) の解像度別の情報。PrgEnv を通してプリンタに問い合わせる。
''' </summary>
Module CwdInfo
    ''' <summary>
    ''' 300dpiと600dpiの両方の色制御データを返せるプリンタなら True
    ''' </summary>
    Public Function CwdInfoCom_RomVerCheck(ByVal PortNum As Integer) As Boolean
        ' Only a positive result counts as True. Both 0 and negative error codes select the
        ' single-resolution case.
        Return CyStat.PrgEnv.CvGetColorDataRomCheck(PortNum) > 0
    End Function

    ''' <summary>
    ''' 指定解像度の色制御データバージョン。読めなければ "---"
    ''' </summary>
    Public Function GetCwdVersion(ByVal PortNum As Integer, ByVal Dpi As Integer) As String
        ' 255 NUL characters give the DLL its whole buffer, since no length is passed.
        Dim strTmp As String = New String(vbNullChar, 255)
        Dim intState As Integer = CyStat.PrgEnv.CvGetColorDataVersionDpi(PortNum, Dpi, strTmp)
        ' Any negative count ends in "---". A count of 0 yields an empty string.
        If intState < 0 Then Return "---"
        ' Substring cuts off the unused NUL padding, and Trim then strips spaces. For example, "
        ' A300 " becomes "A300".
        Return strTmp.Substring(0, intState).Trim
    End Function

    ''' <summary>
    ''' 指定解像度の色制御データチェックサム。読めなければ "---"
    ''' </summary>
    Public Function GetCwdCheckSum(ByVal PortNum As Integer, ByVal Dpi As Integer) As String
        Dim strTmp As String = New String(vbNullChar, 255)
        Dim intState As Integer = CyStat.PrgEnv.CvGetColorDataChecksumDpi(PortNum, Dpi, strTmp)
        If intState < 0 Then Return "---"
        ' This is the same slice-and-trim as for the version, applied to the checksum text.
        Return strTmp.Substring(0, intState).Trim
    End Function
End Module
