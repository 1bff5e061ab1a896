' Polls one printer through CyStat.PrgEnv and shows its status text, explanation, icon, counters,
' media, firmware, serial number and CWD data in this form. Setting PrinterName derives PortName,
' while PortNumber sets PortNum, the port that every query uses, so it must be set before polling
' starts. Setting Enable reloads the captions, refreshes the display once and then starts Timer1,
' whose Tick event repeats the refresh. While pJob reports that a job is being sent, both paths
' only show a sending state. Each refresh runs GetInformation1, which calls GetInformation2 for
' firmware, serial and CWD data only while lblFirmwareVer reads "---". Fonts are chosen once at
' load from the UI culture's LCID.
Imports System.IO        'ファイル操作関連関数宣言で必要

Public Class StatForm
    ''' <summary>
    ''' Pairs a status text with a numeric detail; setString overwrites both fields in one call.
    ''' </summary>
    Private Structure StatInfo
        Public status As String
        Public detail As Integer

        Public Sub setString(ByVal newStatus As String, ByVal newDetail As Integer)
            status = newStatus
            detail = newDetail
        End Sub
    End Structure

    ''' <summary>
    ''' Backing field for PrinterName; it is also passed to pJob.CheckPrnJob on every refresh to
    ''' decide whether the printer queries are skipped.
    ''' </summary>
    Private sPrinterName As String
    Public Property PrinterName() As String
        Get          'プロシージャは、値を読み取るのに使用します。
            Return sPrinterName
        End Get
        Set(ByVal value As String)    'プロシージャは値を設定するのに使用します。
            sPrinterName = value
            ' Setting the name also recomputes PortName through GetCvPort, so the two stay in
            ' step; PortNum is not touched here and must be set through PortNumber.
            PortName = GetCvPort.GetPortName(sPrinterName)
        End Set
    End Property

    Private PortName As String  '印刷するポート名です。
    ''' <summary>
    ''' Port number handed to every CyStat.PrgEnv and CwdInfo call in this form; it keeps its
    ''' default of 0 until PortNumber is set.
    ''' </summary>
    Private PortNum As Integer  '印刷するポート番号です。
    Public Property PortNumber() As Integer
        Get          'プロシージャは、値を読み取るのに使用します。
            Return PortNum
        End Get
        Set(ByVal value As Integer)    'プロシージャは値を設定するのに使用します。
            PortNum = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes Timer1.Interval directly, so a change applies to the running timer.
    ''' </summary>
    Public Property Timer() As Integer      'タイマープロパティ
        Get
            Return Timer1.Interval
        End Get
        Set(ByVal value As Integer)
            Timer1.Interval = value
        End Set
    End Property

    ''' <summary>
    ''' The getter reports whether polling is running; the setter also relabels the form and may
    ''' refresh at once.
    ''' </summary>
    Public Property Enable() As Boolean   'イネーブルプロパティ
        Get
            Return Timer1.Enabled
        End Get
        Set(ByVal value As Boolean)
            'ラベルテキスト設定
            GroupBox3.Text = My.Resources.labMediaInformation
            ' Captions are reloaded from My.Resources on every set, whether the value is True or
            ' False.
            GroupBox4.Text = My.Resources.labStatus
            GroupBox5.Text = My.Resources.labLifeCounter
            GroupBox6.Text = My.Resources.labFirmVer
            GroupBox7.Text = My.Resources.labSerialNum
            GroupBox8.Text = My.Resources.labCwd

            ' Label7/Label8 and Label9/Label10 get the same version and checksum captions;
            ' GetInformation2 may hide one pair depending on the resolution it reads.
            Label7.Text = My.Resources.labCwdVer
            Label8.Text = My.Resources.labCwdChecksum
            Label9.Text = My.Resources.labCwdVer
            Label10.Text = My.Resources.labCwdChecksum

            Label11.Text = My.Resources.txtCwdInfo_300
            Label12.Text = My.Resources.txtCwdInfo_600
            lblSheets.Text = My.Resources.labSheets

            GroupBox1.Text = My.Resources.txt300dpi
            GroupBox2.Text = My.Resources.txt600dpi

            ' Both note labels start hidden; only GetInformation2 shows one of them, and only when
            ' it reads a single resolution.
            Label11.Visible = False
            Label12.Visible = False

            If (value = True) Then
                ' While a job is being sent the printer is not queried; the form shows a fixed
                ' sending text, the printing icon and gray status text instead.
                If (pJob.CheckPrnJob(PrinterName) = True) Then 'ジョブ送信中？
                    txtStatus.Text = My.Resources.txtStatSendData
                    DispStatusIcon("PrtStsPrinting_ico.bmp")    '印刷中ステータスアイコンを表示する
                    txtStatus.ForeColor = Color.Gray
                Else
                    txtStatus.ForeColor = Color.Black
                    ' Resetting the firmware label to "---" makes GetInformation1 call
                    ' GetInformation2, so each enable reloads firmware, serial and CWD data once.
                    lblFirmwareVer.Text = "---"
                    GetInformation1()
                End If
            End If
            ' The timer starts only after the immediate refresh above, so the first display does
            ' not wait a full interval.
            Timer1.Enabled = value
        End Set
    End Property

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Same job check as in Enable, but the firmware label is not reset here, so
        ' GetInformation2 runs again only while lblFirmwareVer still reads "---", after a failed
        ' read or after ClearInformation.
        If (pJob.CheckPrnJob(PrinterName) = True) Then 'ジョブ送信中？
            txtStatus.Text = My.Resources.txtStatSendData
            DispStatusIcon("PrtStsPrinting_ico.bmp")    '印刷中ステータスアイコンを表示する
            txtStatus.ForeColor = Color.Gray
        Else
            txtStatus.ForeColor = Color.Black
            GetInformation1()
        End If
    End Sub

    ''' <summary>
    ''' 情報を取得する（1サイクル目）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetInformation1()
        Dim intState As Integer
        Dim Media_ID As Integer
        Dim intOffset As Integer
        Dim strTmp As String
        ' Fixed buffer of 255 null characters passed to GetMedia; the media number is later read
        ' from it by character position.
        strTmp = New String(vbNullChar, 255)
        ' Status text and explanation are fetched first; pGetStatusExplain also sets the icon, so
        ' an offline printer gets its icon before the early exit.
        txtStatus.Text = pGetStatus()
        lblStatusExplain.Text = pGetStatusExplain()

        ' The comparison is on the displayed resource text, so it depends on pGetStatus returning
        ' exactly those strings; in either state every other field is blanked and no further
        ' queries are made.
        If txtStatus.Text = My.Resources.txtStatOffLine Or txtStatus.Text = My.Resources.txtStatFlashProg Then
            ClearInformation()
            Exit Sub
        End If

        'トータルカウントを取得
        intState = CyStat.PrgEnv.GetCounterL(PortNum)
        ' A negative return means the read failed and is shown as "---"; Str puts a leading space
        ' before non-negative numbers.
        If intState >= 0 Then
            lblLifeCounter.Text = Str(intState)
        Else
            lblLifeCounter.Text = "---"
        End If

        'メディア番号を取得
        intState = CyStat.PrgEnv.GetMedia(PortNum, strTmp)
        If intState >= 0 Then
            ' Takes three characters starting at index 2; if they read "310", Val gives 310 and
            ' GetMediaName returns the 6x8 text. If GetMedia fails, Media_ID keeps its initial 0,
            ' which is outside the counter range below.
            Media_ID = Val(strTmp.Substring(2, 3))
            lblMedia.Text = GetMediaName(Media_ID)
        Else
            lblMedia.Text = "---"
        End If

        '印刷可能なメディアタイプの場合のみメディアカウンタを表示
        If (Media_ID >= 200 And Media_ID <= 510) Then
            'メディアカウンタのオフセットを取得
            intOffset = CyStat.PrgEnv.GetMediaCountOffset(PortNum)
            If intOffset <= -1 Then          'オフセットが-1のケース。（ROM書き込みをしていないPrinterの場合に発生）
                ' Fallback offset of 50 for any value of -1 or lower, so from here on the offset
                ' is never negative.
                intOffset = 50
            End If

            'メディアカウンタを取得
            intState = CyStat.PrgEnv.GetMediaCounter(PortNum)
            If intState >= 0 Then
                ' Raw counts include the offset, so it is subtracted and the result clamped at 0:
                ' a raw 120 with offset 50 shows 70, a raw 30 shows 0.
                If intState >= intOffset Then
                    intState = (intState - intOffset)
                Else
                    intState = 0
                End If
                lblMediaCounter.Text = Str(intState)
            Else
                lblMediaCounter.Text = "---"
            End If
            'メディア初期枚数を取得
            intState = CyStat.PrgEnv.GetInitialMediaCount(PortNum)
            ' Unlike the counter, an initial count below the offset shows "---" instead of 0;
            ' because the offset is not negative, a failed read with a negative return also lands
            ' here.
            If intState >= intOffset Then
                intState = (intState - intOffset)
                lblMediaInitialCounter.Text = Str(intState)
            Else
                lblMediaInitialCounter.Text = "---"
            End If
            'プログレスバー位置調整
            If Trim(lblMediaCounter.Text) = "0" Or Trim(lblMediaInitialCounter.Text) = "0" Then
                ProgressBar1.Value = 0
            ElseIf lblMediaCounter.Text <> "---" And lblMediaInitialCounter.Text <> "---" Then
                ' Remaining count as a percentage of the initial count: 70 of 700 gives 10. Val
                ' ignores the leading space that Str added.
                ProgressBar1.Value = Val(lblMediaCounter.Text) / Val(lblMediaInitialCounter.Text) * 100
            Else
                ProgressBar1.Value = 0
            End If
        Else
            ' Media IDs outside 200 to 510, including 0 and failed reads, show no counters; IDs
            ' inside the range that GetMediaName does not list, such as 250, still get counters.
            lblMediaCounter.Text = "---"
            lblMediaInitialCounter.Text = "---"
            ProgressBar1.Value = 0
        End If

        ' "---" in the firmware label serves as the flag for the one-time read of firmware, serial
        ' and CWD data.
        If lblFirmwareVer.Text = "---" Then
            'データー読み込み時に一度だけファームバージョンを取得する
            GetInformation2()
        End If
    End Sub

    ''' <summary>
    ''' 情報を取得する（2サイクル目）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetInformation2()
        Dim strTmp As String
        Dim strCWDVer As String
        Dim strCWDCheckSum As String
        Dim intState As Integer
        Dim intResolution As Integer
        ' One buffer of 255 null characters serves every query below; each non-negative return is
        ' used as the count of leading characters to keep.
        strTmp = New String(vbNullChar, 255)

        'ファームウェアバージョンを取得
        intState = CyStat.PrgEnv.GetFirmwVersion(PortNum, strTmp)
        If intState >= 0 Then
            ' A return of 8, for example, keeps the first 8 characters and then trims spaces.
            lblFirmwareVer.Text = strTmp.Substring(0, intState).Trim
        Else
            lblFirmwareVer.Text = "---"
        End If

        'シリアルナンバーを取得
        intState = CyStat.PrgEnv.CvGetSerialNo(PortNum, strTmp)
        If intState >= 0 Then
            lblSerialNo.Text = strTmp.Substring(0, intState).Trim
        Else
            lblSerialNo.Text = "---"
        End If

        ' When this check is False, only the CWD data for the resolution now set is read through
        ' CyStat.PrgEnv; otherwise CwdInfo supplies both the 300 and 600 entries.
        If CwdInfo.CwdInfoCom_RomVerCheck(PortNum) = False Then
            '解像度を取得
            intResolution = CyStat.PrgEnv.CvGetResolutionV(PortNum)

            '色制御データバージョンを取得
            intState = CyStat.PrgEnv.CvGetColorDataVersion(PortNum, strTmp)
            If intState >= 0 Then
                strCWDVer = strTmp.Substring(0, intState).Trim
            Else
                strCWDVer = "---"
            End If

            '色制御データチェックサムを取得
            intState = CyStat.PrgEnv.CvGetColorDataChecksum(PortNum, strTmp)
            If intState >= 0 Then
                strCWDCheckSum = strTmp.Substring(0, intState).Trim
            Else
                strCWDCheckSum = "---"
            End If

            '現在の設定されている解像度により表示を切り替える
            ResetCwdDisp()
            ' At 300 the 600 column's values and captions are hidden and Label12 (txtCwdInfo_600
            ' text) is shown in their place; the 600 branch mirrors this with Label11.
            If (intResolution = 300) Then
                lblCWDVer300.Text = strCWDVer
                lblCWDchksum300.Text = strCWDCheckSum
                Label9.Visible = False
                Label10.Visible = False
                Label12.Visible = True
                lblCWDVer600.Visible = False
                lblCWDchksum600.Visible = False
            ElseIf (intResolution = 600) Then
                lblCWDVer600.Text = strCWDVer
                lblCWDchksum600.Text = strCWDCheckSum
                Label7.Visible = False
                Label8.Visible = False
                Label11.Visible = True
                lblCWDVer300.Visible = False
                lblCWDchksum300.Visible = False
            Else
                ' An unexpected resolution leaves both columns visible with "Error" in all four
                ' fields.
                lblCWDVer600.Text = "Error"
                lblCWDchksum600.Text = "Error"
                lblCWDVer300.Text = "Error"
                lblCWDchksum300.Text = "Error"
            End If
        Else
            ' Both resolutions are shown side by side, so every CWD label stays visible after the
            ' reset.
            ResetCwdDisp()
            lblCWDVer300.Text = CwdInfo.GetCwdVersion(PortNum, 300)
            lblCWDchksum300.Text = CwdInfo.GetCwdCheckSum(PortNum, 300)
            lblCWDVer600.Text = CwdInfo.GetCwdVersion(PortNum, 600)
            lblCWDchksum600.Text = CwdInfo.GetCwdCheckSum(PortNum, 600)
        End If

        'CWDバージョン表示が２行になる場合のラベルとテキストの設定を行う
        If lblCWDVer300.Text.Length >= 24 Then
            lblCWDVer300.Top = 12
            lblCWDVer300.Height = 32
            lblCWDVer300.Text = Mid(lblCWDVer300.Text, 1, 24) & vbCrLf & Mid(lblCWDVer300.Text, 25)
            lblCWDVer300.TextAlign = ContentAlignment.TopLeft
        Else
            lblCWDVer300.Top = 20
            lblCWDVer300.Height = 16
            lblCWDVer300.TextAlign = ContentAlignment.MiddleCenter
        End If
        ' Same two-line layout rule, applied to the 600 column.
        If lblCWDVer600.Text.Length >= 24 Then
            lblCWDVer600.Top = 12
            lblCWDVer600.Height = 32
            lblCWDVer600.Text = Mid(lblCWDVer600.Text, 1, 24) & vbCrLf & Mid(lblCWDVer600.Text, 25)
            lblCWDVer600.TextAlign = ContentAlignment.TopLeft
        Else
            lblCWDVer600.Top = 20
            lblCWDVer600.Height = 16
            lblCWDVer600.TextAlign = ContentAlignment.MiddleCenter
        End If

    End Sub

    ''' <summary>
    ''' 情報クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearInformation()
        ' Blanks everything that GetInformation1 and GetInformation2 display; because
        ' lblFirmwareVer returns to "---", the one-time data is fetched again once the printer
        ' leaves the offline or flash-programming state.
        lblMedia.Text = "---"
        lblMediaCounter.Text = "---"
        lblMediaInitialCounter.Text = "---"
        ProgressBar1.Value = 0
        ' Shows the offline icon for flash programming too, replacing the idle icon that
        ' pGetStatusExplain set just before.
        DispStatusIcon("PrtStsOffline_ico.bmp")
        lblLifeCounter.Text = "---"
        lblSerialNo.Text = "---"
        lblFirmwareVer.Text = "---"
        lblCWDVer300.Text = "---"
        lblCWDchksum300.Text = "---"
        lblCWDVer600.Text = "---"
        lblCWDchksum600.Text = "---"
        ' Leaves every CWD value and caption visible, with Label11 and Label12 hidden.
        ResetCwdDisp()
    End Sub

    ''' <summary>
    ''' CWD情報ラベル表示をリセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetCwdDisp()
        'Label表示のリセット
        Label7.Visible = True
        ' Default layout: both the 300 and 600 columns visible with their captions and both note
        ' labels hidden; GetInformation2 hides parts of it afterwards.
        Label8.Visible = True
        Label11.Visible = False
        lblCWDVer300.Visible = True
        lblCWDchksum300.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        Label12.Visible = False
        lblCWDVer600.Visible = True
        lblCWDchksum600.Visible = True
    End Sub

    ''' <summary>
    ''' メディア名称を取得する
    ''' </summary>
    ''' <param name="m">メディア番号</param>
    ''' <returns>メディアサイズ文字列</returns>
    ''' <remarks></remarks>
    Private Function GetMediaName(ByVal m As Integer) As String
        Dim strTmp As String
        ' Only exact IDs match; 0 gives the no-media text and any other unlisted ID gives the
        ' unknown text.
        Select Case m
            Case 200
                strTmp = My.Resources.txtMediaSize_5x35
            Case 210
                strTmp = My.Resources.txtMediaSize_5x7
            Case 301
                strTmp = My.Resources.txtMediaSize_6x4
            Case 310
                strTmp = My.Resources.txtMediaSize_6x8
            Case 400
                strTmp = My.Resources.txtMediaSize_6x9
            Case 500
                strTmp = My.Resources.txtMediaSize_8x10
            Case 510
                strTmp = My.Resources.txtMediaSize_8x12
            Case 0
                strTmp = My.Resources.txtMediaSize_None
            Case Else
                strTmp = My.Resources.txtMediaSize_Unknown
        End Select
        Return strTmp
    End Function

    ''' <summary>
    ''' プリンターステータスを返す
    ''' </summary>
    ''' <returns>ステータス文字列</returns>
    ''' <remarks></remarks>
    Private Function pGetStatus() As String
        Dim GetStat As Integer
        Dim Cvt As String
        ' Bit groups are tested in a fixed order (0x10000, 0x20000, 0x40000, 0x80000, 0x100000),
        ' and the first group found decides the text.
        GetStat = CyStat.PrgEnv.CvGetStatus(PortNum)
        ' &H80000000 is an Integer literal with only the sign bit set; it is tested first so that
        ' it reads as offline instead of passing every bit test and ending in the unknown text.
        If GetStat = &H80000000 Then         'オフライン
            Cvt = My.Resources.txtStatOffLine
            Return Cvt
        End If

        '印字可能？
        If (GetStat And &H10000) Then
            '印字可能
            Select Case GetStat
                ' Cases match whole values, so a code with the 0x10000 bit and several low bits,
                ' such as &H10009, reaches Case Else.
                Case &H10001
                    Cvt = My.Resources.txtStatIdle
                Case &H10002
                    Cvt = My.Resources.txtStatPrinting
                Case &H10008
                    Cvt = My.Resources.txtStatPaperEnd
                Case &H10010
                    Cvt = My.Resources.txtStatRibonEnd
                Case &H10020
                    Cvt = My.Resources.txtStatHeadCooling
                Case &H10040
                    Cvt = My.Resources.txtStatMotCooling
                Case Else
                    ' Str gives the decimal code with a leading space, for example " 65545" for
                    ' &H10009.
                    Cvt = My.Resources.txtStatUnknown + Str(GetStat)
            End Select
            Return Cvt
        End If

        '印字不可能？
        If (GetStat And &H20000) Then
            '印字不可能
            Select Case GetStat
                Case &H20001
                    Cvt = My.Resources.txtStatDoorOpen
                Case &H20002
                    Cvt = My.Resources.txtStatPaperJam
                Case &H20004
                    Cvt = My.Resources.txtStatRibbonErr
                Case &H20008
                    Cvt = My.Resources.txtStatDefinitionErr
                Case &H20010
                    Cvt = My.Resources.txtStatDataErr
                Case &H20020
                    Cvt = My.Resources.txtStatScrapBox
                Case Else
                    Cvt = My.Resources.txtStatUnknown + Str(GetStat)
            End Select
            Return Cvt
        End If

        ' Hardware codes get individual texts, while the 0x80000 and 0x100000 groups get one text
        ' each, whatever their low bits are.
        If (GetStat And &H40000) Then
            'ハードウェアエラー
            Select Case GetStat
                Case &H40001
                    Cvt = My.Resources.txtStatHardErr01
                Case &H40002
                    Cvt = My.Resources.txtStatHardErr02
                Case &H40004
                    Cvt = My.Resources.txtStatHardErr03
                Case &H40008
                    Cvt = My.Resources.txtStatHardErr04
                Case &H40010
                    Cvt = My.Resources.txtStatHardErr05
                Case &H40020
                    Cvt = My.Resources.txtStatHardErr06
                Case &H40040
                    Cvt = My.Resources.txtStatHardErr07
                Case &H40080
                    Cvt = My.Resources.txtStatHardErr08
                Case &H40100
                    Cvt = My.Resources.txtStatHardErr09
                Case &H40200
                    Cvt = My.Resources.txtStatHardErr10
                Case Else
                    Cvt = My.Resources.txtStatUnknown + Str(GetStat)
            End Select
        ElseIf (GetStat And &H80000) Then
            Cvt = My.Resources.txtStatSystemErr
        ElseIf (GetStat And &H100000) Then
            Cvt = My.Resources.txtStatFlashProg
        Else
            Cvt = My.Resources.txtStatUnknown + Str(GetStat)
        End If
        Return Cvt
    End Function

    ''' <summary>
    ''' プリンターステータス説明を返す
    ''' </summary>
    ''' <returns>ステータス説明文字列</returns>
    ''' <remarks></remarks>
    Private Function pGetStatusExplain() As String
        Dim GetStat As Integer
        Dim Cvt As String
        Dim strTmp As String
        strTmp = ""

        ' Reads the status again, apart from pGetStatus, and maps the same bit groups to an
        ' explanation and an icon file name; every path ends in DispStatusIcon.
        GetStat = CyStat.PrgEnv.CvGetStatus(PortNum)
        If GetStat = &H80000000 Then         'オフライン
            Cvt = My.Resources.txtStatusInf_OffLine
            DispStatusIcon("PrtStsOffline_ico.bmp")
            Return Cvt
        End If

        '印字可能？
        If (GetStat And &H10000) Then
            '印字可能
            Select Case GetStat
                Case &H10001
                    ' Idle and printing need no explanation, so the text is empty and only the
                    ' icon changes.
                    Cvt = ""
                    strTmp = "PrtStsIdle_ico.bmp"
                Case &H10002
                    Cvt = ""
                    strTmp = "PrtStsPrinting_ico.bmp"
                Case &H10008
                    Cvt = My.Resources.txtStatusInf_MediaEnd
                    strTmp = "PrtStsPaperEnd_ico.bmp"
                Case &H10010
                    ' Ribbon end reuses the media-end explanation but has its own icon.
                    Cvt = My.Resources.txtStatusInf_MediaEnd
                    strTmp = "PrtStsRibbonEnd_ico.bmp"
                Case &H10020
                    Cvt = My.Resources.txtStatusInf_CoolDown
                    strTmp = "PrtStsCooling_ico.bmp"
                Case &H10040
                    Cvt = My.Resources.txtStatusInf_CoolDown
                    strTmp = "PrtStsCooling_ico.bmp"
                Case Else
                    Cvt = My.Resources.txtStatusInf_SystemError
                    strTmp = "PrtStsSystemErr01_ico.bmp"
            End Select
            DispStatusIcon(strTmp)
            Return Cvt
        End If

        '印字不可能？
        If (GetStat And &H20000) Then
            '印字不可能
            Select Case GetStat
                Case &H20001
                    Cvt = My.Resources.txtStatusInf_DoorOpen
                    strTmp = "PrtStsCoverOpen_ico.bmp"
                Case &H20002
                    Cvt = My.Resources.txtStatusInf_PaperJam
                    strTmp = "PrtStsPaperJam_ico.bmp"
                Case &H20004
                    Cvt = My.Resources.txtStatusInf_RibbonError
                    strTmp = "PrtStsRibbonErr_ico.bmp"
                Case &H20008
                    Cvt = My.Resources.txtStatusInf_PaperSizeError
                    strTmp = "PrtStsPaperErr_ico.bmp"
                Case &H20010
                    ' Codes &H20010 and &H20020 show no explanation and reuse the cover-open icon.
                    Cvt = ""
                    strTmp = "PrtStsCoverOpen_ico.bmp"
                Case &H20020
                    Cvt = ""
                    strTmp = "PrtStsCoverOpen_ico.bmp"
                Case Else
                    Cvt = My.Resources.txtStatusInf_SystemError
                    strTmp = "PrtStsSystemErr01_ico.bmp"
            End Select
            DispStatusIcon(strTmp)
            Return Cvt
        End If

        ' All hardware and system error codes share one explanation and one icon, without the
        ' per-code detail that pGetStatus gives.
        If (GetStat And &H40000) Then
            'ハードウェアエラー
            Cvt = My.Resources.txtStatusInf_SystemError
            strTmp = "PrtStsSystemErr01_ico.bmp"
        ElseIf (GetStat And &H80000) Then
            Cvt = My.Resources.txtStatusInf_SystemError
            strTmp = "PrtStsSystemErr01_ico.bmp"
        ElseIf (GetStat And &H100000) Then
            ' Flash programming and codes with none of the tested bits show the idle icon and no
            ' explanation.
            Cvt = ""
            strTmp = "PrtStsIdle_ico.bmp"
        Else
            Cvt = ""
            strTmp = "PrtStsIdle_ico.bmp"
        End If
        DispStatusIcon(strTmp)
        Return Cvt
    End Function

    ''' <summary>
    ''' プリンターステータスアイコン表示を行う
    ''' </summary>
    ''' <param name="state">ステータス</param>
    ''' <remarks></remarks>
    Private Sub DispStatusIcon(ByVal state As String)
        ' t is this form's type; its namespace, a dot and the file name form the manifest resource
        ' name that is looked up.
        Dim t As Type = Me.GetType()
        Dim myAsm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        'リソースファイルから読み込む
        Dim sr As Stream = myAsm.GetManifestResourceStream(t.Namespace + "." + state)
        ' If no embedded resource has that name, the stream is Nothing and the current icon stays
        ' as it is.
        If Not sr Is Nothing Then
            ' The old bitmap is disposed before it is replaced, so each poll does not leave an
            ' undisposed image behind.
            PictureBox1.Image.Dispose()                                 '古いイメージを解放
            PictureBox1.Image = New System.Drawing.Bitmap(sr)
        End If
    End Sub

    Private Sub StatForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fonts are applied once at load; the captions are set later by the Enable setter.
        FontSetting()
    End Sub

    ''' <summary>
    ''' OS のUI言語に対応したLCIDを返す
    ''' </summary>
    ''' <returns>LCID</returns>
    ''' <remarks></remarks>
    Private Function GetLCID() As Integer
        ' LCID of the current UI culture, for example 1041 for Japanese (Japan).
        Return System.Globalization.CultureInfo.CurrentUICulture.LCID
    End Function

    ''' <summary>
    ''' コントロールのフォント設定を行う
    ''' </summary>
    ''' <param name="font_name">フォント名</param>
    ''' <returns>成功:True 失敗:False</returns>
    ''' <remarks></remarks>
    Private Function SetControlFont(ByVal font_name As String) As Boolean
        ' The font is checked before any control is changed, so a False return leaves every font
        ' as it was.
        If MainForm.CheckExistFont(font_name) = False Then
            Return False
        End If
        ' Every listed control gets 9-point text except lblMedia, which gets 18 point.
        GroupBox1.Font = New Font(font_name, 9.0!)
        GroupBox2.Font = New Font(font_name, 9.0!)
        GroupBox3.Font = New Font(font_name, 9.0!)
        GroupBox4.Font = New Font(font_name, 9.0!)
        GroupBox5.Font = New Font(font_name, 9.0!)
        GroupBox6.Font = New Font(font_name, 9.0!)
        GroupBox7.Font = New Font(font_name, 9.0!)
        GroupBox8.Font = New Font(font_name, 9.0!)
        Label7.Font = New Font(font_name, 9.0!)
        Label8.Font = New Font(font_name, 9.0!)
        Label9.Font = New Font(font_name, 9.0!)
        Label10.Font = New Font(font_name, 9.0!)
        Label11.Font = New Font(font_name, 9.0!)
        Label12.Font = New Font(font_name, 9.0!)
        Label13.Font = New Font(font_name, 9.0!)
        Label14.Font = New Font(font_name, 9.0!)
        Label15.Font = New Font(font_name, 9.0!)
        Label16.Font = New Font(font_name, 9.0!)
        lblMedia.Font = New Font(font_name, 18.0!)
        lblSheets.Font = New Font(font_name, 9.0!)
        lblMediaCounter.Font = New Font(font_name, 9.0!)
        lblMediaInitialCounter.Font = New Font(font_name, 9.0!)
        txtStatus.Font = New Font(font_name, 9.0!)
        lblStatusExplain.Font = New Font(font_name, 9.0!)
        lblLifeCounter.Font = New Font(font_name, 9.0!)
        lblFirmwareVer.Font = New Font(font_name, 9.0!)
        lblSerialNo.Font = New Font(font_name, 9.0!)
        lblCWDVer300.Font = New Font(font_name, 9.0!)
        lblCWDchksum300.Font = New Font(font_name, 9.0!)
        lblCWDVer600.Font = New Font(font_name, 9.0!)
        lblCWDchksum600.Font = New Font(font_name, 9.0!)
        Return True
    End Function

    ''' <summary>
    ''' フォント設定を行う(OS のUI言語により、フォントを分ける)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FontSetting()
        ' Picks a font by UI language and OS major version; only the Japanese branch tries
        ' fallbacks, while the others ignore SetControlFont's result, so a missing font leaves the
        ' designer fonts in place.
        Select Case GetLCID()
            '------------------------------------------------------------
            '日本語環境
            '------------------------------------------------------------
            Case 1041
                ' OS Version - Windows Vista or later
                If CyStat.OS_Version >= 6 Then
                    ' Tries each font in turn until one exists, ending with Arial.
                    If SetControlFont("Meiryo UI") = False Then
                        If SetControlFont("Yu Gothic UI") = False Then
                            If SetControlFont("MS UI Gothic") = False Then
                                SetControlFont("Arial")
                            End If
                        End If
                    End If
                Else
                    SetControlFont("MS UI Gothic")
                End If

                '------------------------------------------------------------
                '韓国語環境
                '------------------------------------------------------------
            Case 1042
                ' OS Version - Windows Vista or later
                If CyStat.OS_Version >= 6 Then
                    SetControlFont("Malgun Gothic")
                Else
                    SetControlFont("Gulim")
                End If

                '------------------------------------------------------------
                '簡体中
                '------------------------------------------------------------
            Case 2052
                ' OS Version - Windows Vista or later
                If CyStat.OS_Version >= 6 Then
                    SetControlFont("Microsoft YaHei")
                Else
                    SetControlFont("SimSun")
                End If

                '------------------------------------------------------------
                '繁体中文
                '------------------------------------------------------------
            Case 3076
                ' OS Version - Windows Vista or later
                If CyStat.OS_Version >= 6 Then
                    ' LCID 3076, Chinese (Hong Kong SAR), uses the same fonts as 1028 below.
                    SetControlFont("Microsoft JhengHei")
                Else
                    SetControlFont("PMingLiU")
                End If

                '------------------------------------------------------------
                'その他
                '------------------------------------------------------------
            Case Else
                '繁体中文に相当するLCID
                If (GetLCID() = 1028) Then
                    ' LCID 1028, Chinese (Taiwan), is handled inside Case Else instead of as its
                    ' own case, with the same fonts as 3076.
                    If CyStat.OS_Version >= 6 Then
                        ' OS Version - Windows Vista or later
                        SetControlFont("Microsoft JhengHei")
                    Else
                        SetControlFont("PMingLiU")
                    End If
                Else
                    ' Every other language gets Segoe UI on OS version 6 or later and Arial
                    ' otherwise.
                    If CyStat.OS_Version >= 6 Then
                        ' OS Version - Windows Vista or later
                        SetControlFont("Segoe UI")
                    Else
                        SetControlFont("Arial")
                    End If
                End If
        End Select
    End Sub
End Class
