' Shows a small borderless window with one tab per installed printer whose port answers, and each
' tab holds a StatForm. On load it picks the 32-bit or 64-bit environment class, applies the UI
' language saved in the registry, chooses fonts for that language and hooks power events. After
' the window is shown, MakePages builds the tabs. Printers and SelectedTab are shared by all
' handlers: before hiding, rebuilding or exiting, each handler disables the selected page's
' StatForm, and re-showing enables it again. A language menu choice switches the UI culture,
' rebuilds the pages and saves the choice for the next start.
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.Globalization
Imports System.Runtime.InteropServices

Public Class MainForm

    ''' <summary>
    ''' One detected printer: its queue name, its port name, the port number returned by
    ''' PrgEnv.CvInitialize for that port, and the StatForm hosted on its tab.
    ''' </summary>
    Structure PrinterSet
        Dim PrinterName As String
        Dim PortName As String
        Dim PortNumber As Integer
        Dim UControl As Control
    End Structure

    Private Declare Function PostMessage Lib "user32.dll" Alias "PostMessageA" _
    (ByVal hwnd As Integer, ByVal wMsg As Integer, _
    ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Const WM_NCHITTEST As Integer = &H84
    ''' <summary>
    ''' WndProc turns a left press on the form's client area into a non-client press on the caption,
    ''' so the borderless form can be dragged.
    ''' </summary>
    Const WM_LBUTTONDOWN As Integer = &H201
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCLIENT As Integer = 1
    Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' Filled by MakePages in tab order, so tab i shows Printers(i). It is sized PrinterNum + 1, so
    ''' the last slot stays empty and only indexes below PrinterNum are valid.
    ''' </summary>
    Private Printers() As PrinterSet
    ''' <summary>
    ''' Index into Printers of the page whose StatForm is currently enabled.
    ''' </summary>
    Private SelectedTab As Integer
    ''' <summary>
    ''' The UI culture at first load, restored when Default is chosen from the language menu.
    ''' </summary>
    Private UICultureSetting As Globalization.CultureInfo
    ''' <summary>
    ''' Saved culture code from the registry if it is one of the nine supported ones, otherwise "",
    ''' which ToolStripChecked maps to the Default item.
    ''' </summary>
    Private CultureSetting As String = ""

    ''' <summary>
    ''' LoadRegistryKey must run first: SetDisplayFont reads the resulting UI culture,
    ''' SetControlText loads resources in it, and ToolStripChecked(True, 0) reads CultureSetting. In
    ''' that initialize mode the 0 sender is ignored.
    ''' </summary>
    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        '//// 実行環境に応じて下位クラスを生成 //////////////////////////////////////////////////////////////////////////////////////////////
        If CheckEnvironment() = 32 Then : PrgEnv = New ClassForEnvironment32
        Else : PrgEnv = New ClassForEnvironment64
        End If
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        ''//// レジストリからキーの取得 ///////////////////////////////////////////////////////////////////////////////////////////////////
        LoadRegistryKey()
        ''////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        '//// Setup Display Font through Language //////////////////////////////////////////////////////////////////////////////////////////
        SetDisplayFont()
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        ''//// システムイベント追加 ////////////////////////////////////////////////////////////////////////////////////////////////////////
        AddHandler SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
        ''////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        Me.TopMost = True
        ' With no border, WndProc supplies dragging and OnPaint draws the frame.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Call SetVersionCheckInfo()

        SetControlText()
        ToolStripChecked(True, 0)
    End Sub

    ''' <summary>
    ''' Resource strings come in the current UI culture, so this must run again after every culture
    ''' change. Menu captions are only replaced when OS_Version is 6 or more; otherwise they keep
    ''' their designer text.
    ''' </summary>
    Private Sub SetControlText()

        Button2.Text = My.Resources.labRefresh
        chkTransparent.Text = My.Resources.labTransparent
        chkTopMost.Text = My.Resources.labTopMost
        If OS_Version >= 6 Then
            LanguageSettingToolStripMenuItem.Text = My.Resources.labToolBarLangSetting
            RefreshToolStripMenuItem.Text = My.Resources.labToolBarRefresh
            ToolStripMenuItem1.Text = My.Resources.labToolBarExit
            DefaultToolStripMenuItem.Text = My.Resources.labToolBarLang00
            ChineseSimplifiedToolStripMenuItem.Text = My.Resources.labToolBarLang01
            ChineseTraditionalToolStripMenuItem.Text = My.Resources.labToolBarLang02
            EnglishToolStripMenuItem.Text = My.Resources.labToolBarLang03
            FrenchToolStripMenuItem.Text = My.Resources.labToolBarLang04
            GermanToolStripMenuItem.Text = My.Resources.labToolBarLang05
            JapaneseToolStripMenuItem.Text = My.Resources.labToolBarLang06
            KoreanToolStripMenuItem.Text = My.Resources.labToolBarLang07
            RussianToolStripMenuItem.Text = My.Resources.labToolBarLang08
            SpanishToolStripMenuItem.Text = My.Resources.labToolBarLang09
        End If

    End Sub

    ''' <summary>
    ''' DoEvents lets the window finish drawing before MakePages goes through every installed
    ''' printer.
    ''' </summary>
    Private Sub MainForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        Call MakePages()
    End Sub

    ''' <summary>
    ''' The LCID drives font choice; for example ja-JP gives 1041, which SetDisplayFont sends to the
    ''' Japanese font list.
    ''' </summary>
    Private Function GetLCID() As Integer
        Return System.Globalization.CultureInfo.CurrentUICulture.LCID
    End Function

    ''' <summary>
    ''' Only the nine listed codes are applied to the thread. A missing key, a missing value (read
    ''' as Nothing, which matches no code) or any other text leaves the culture unchanged and
    ''' CultureSetting set to "".
    ''' </summary>
    Private Sub LoadRegistryKey()
        Dim rkSubKey As RegistryKey

        ' The starting UI culture is kept so that choosing Default can restore it later. Under Mono
        ' this runs again when the window is recreated, and must not take a chosen culture then.
        If UICultureSetting Is Nothing Then UICultureSetting = CultureInfo.CurrentUICulture
        rkSubKey = Registry.CurrentUser.OpenSubKey("Software\RX1-Information\LANG", False)

        If rkSubKey Is Nothing Then
            CultureSetting = ""
        Else
            CultureSetting = DirectCast(rkSubKey.GetValue("string"), String)
            rkSubKey.Close()
            If (CultureSetting = "zh-CN" Or CultureSetting = "zh-TW" Or CultureSetting = "en-US" Or CultureSetting = "fr-FR" Or
                CultureSetting = "de-DE" Or CultureSetting = "ja-JP" Or CultureSetting = "ko-KR" Or CultureSetting = "ru-RU" Or
                CultureSetting = "es-ES") Then
                CurrentThread.CurrentUICulture = New CultureInfo(CultureSetting)
            Else
                CultureSetting = ""
            End If
        End If
    End Sub

    '現在のシステムに存在するフォントかチェックする
    Public Function CheckExistFont(ByVal font_name As String) As Boolean
        Dim bFound As Boolean = False
        Dim ci As CultureInfo = CurrentThread.CurrentUICulture
        CurrentThread.CurrentUICulture = New CultureInfo("en-US")

        ' get a collection of currently installed fonts
        Dim colFonts As System.Drawing.Text.InstalledFontCollection =
                                 New System.Drawing.Text.InstalledFontCollection()
        Dim ffs() As System.Drawing.FontFamily = colFonts.Families
        For Each ff As System.Drawing.FontFamily In ffs
            If ff.Name = font_name Then
                bFound = True
                Exit For
            End If
        Next
        colFonts.Dispose()

        CurrentThread.CurrentUICulture = ci
        Return bFound
    End Function

    ''' <summary>
    ''' Returns False without touching any control when the family is not installed, so callers can
    ''' try the next candidate. All three controls get a 9-point font.
    ''' </summary>
    Private Function SetControlFont(ByVal font_name As String) As Boolean
        If Not CheckExistFont(font_name) Then Return False

        chkTopMost.Font = New Font(font_name, 9)
        Button2.Font = New Font(font_name, 9)
        chkTransparent.Font = New Font(font_name, 9)
        Return True
    End Function

    ''' <summary>
    ''' Chooses fonts by UI language and OS_Version. Only the Japanese branch on OS_Version 6 or
    ''' more has a fallback chain (Meiryo UI, Yu Gothic UI, MS UI Gothic, then Arial). Every other
    ''' branch tries a single font; if it is absent, the controls keep their current fonts. LCIDs
    ''' 3076 and 1028 both get the traditional Chinese fonts.
    ''' </summary>
    Private Sub SetDisplayFont()
        Dim lcid As Integer = GetLCID()

        ' Setup Font
        If lcid = 1041 Then
            'Japanese
            If (OS_Version >= 6) Then
                If Not SetControlFont("Meiryo UI") Then
                    If Not SetControlFont("Yu Gothic UI") Then
                        If Not SetControlFont("MS UI Gothic") Then
                            Call SetControlFont("Arial")
                        End If
                    End If
                End If
            Else
                Call SetControlFont("MS UI Gothic")
            End If
        ElseIf lcid = 1042 Then
            'Korean
            If (OS_Version >= 6) Then
                Call SetControlFont("Malgun Gothic")
            Else
                Call SetControlFont("Gulim")
            End If
        ElseIf lcid = 2052 Then
            'Chinese-Simplified
            If (OS_Version >= 6) Then
                Call SetControlFont("Microsoft YaHei")
            Else
                Call SetControlFont("SimSun")
            End If
        ElseIf lcid = 3076 Then
            'Chinese-Traditional
            If (OS_Version >= 6) Then
                Call SetControlFont("Microsoft JhengHei")
            Else
                Call SetControlFont("PMingLiU")
            End If
        ElseIf lcid = 1028 Then
            'Chinese-Traditional
            If (OS_Version >= 6) Then
                Call SetControlFont("Microsoft JhengHei")
            Else
                Call SetControlFont("PMingLiU")
            End If
        Else
            'Other(Usualy English)
            If (OS_Version >= 6) Then
                Call SetControlFont("Segoe UI")
            Else
                Call SetControlFont("Arial")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all tabs from scratch. PrinterNum and SelectedTab are reset to 0, and the caller
    ''' must already have disabled the old selected StatForm, because the old pages are disposed
    ''' here.
    ''' </summary>
    Private Sub MakePages()
        Dim InfoPrinters() As PrinterSet
        ' Gives InfoPrinters one empty element, so it is not Nothing when no printer qualifies.
        ReDim Preserve InfoPrinters(0)
        SelectedTab = 0
        PrinterNum = 0
        ' The removed pages are disposed with their StatForms, so no window handles are left behind.
        Dim OldPages(TabControl.TabPages.Count - 1) As TabPage
        ' Copy the pages first, because Clear empties the collection and they could no longer be
        ' reached to dispose them.
        CType(TabControl.TabPages, ICollection).CopyTo(OldPages, 0)
        Me.TabControl.TabPages.Clear()
        For Each OldPage As TabPage In OldPages
            OldPage.Dispose()
        Next
        For Each PrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Dim Found As Boolean
            Dim PortName As String
            Dim PortNumber As Integer

            ' Printers whose port name comes back empty are skipped without touching the port.
            PortName = GetPortName(PrinterName)
            If PortName <> "" Then
                PortNumber = PrgEnv.CvInitialize(PortName)
                If pJob.CheckPrnJob(PrinterName) = True Then
                    Found = True
                Else
                    ' A printer counts as present if pJob reports a job for it, or else if
                    ' CvGetStatus returns anything other than Int32.MinValue.
                    Found = (PrgEnv.CvGetStatus(PortNumber) <> Int32.MinValue)
                End If
                If Found = True Then
                    ReDim Preserve InfoPrinters(PrinterNum)
                    InfoPrinters(PrinterNum).PrinterName = PrinterName
                    InfoPrinters(PrinterNum).PortName = PortName
                    InfoPrinters(PrinterNum).PortNumber = PortNumber
                    InfoPrinters(PrinterNum).UControl = New StatForm
                    PrinterNum += 1
                End If
            End If
        Next
        ' Allocates PrinterNum + 1 slots. With no printers this leaves a single empty entry, which
        ' is why every handler checks PrinterNum > 0 before using Printers.
        ReDim Printers(PrinterNum)

        Call SetControlText()
        If PrinterNum > 0 Then
            Dim i As Integer
            For i = 0 To PrinterNum - 1
                ' Reverses the discovery order: printers found as A, B, C become tabs C, B, A.
                Printers(i) = InfoPrinters(PrinterNum - i - 1)
            Next

            Me.TabControl.TabPages.Clear()
            For i = 0 To PrinterNum - 1
                TabControl.TabPages.Add(Printers(i).PrinterName)
                TabControl.TabPages.Item(i).Controls.Add(Printers(i).UControl)
            Next
            ' Each StatForm gets its printer name and port number only after it has been placed on
            ' its page.
            For i = 0 To PrinterNum - 1
                CType(Printers(i).UControl, StatForm).PrinterName = Printers(i).PrinterName
                CType(Printers(i).UControl, StatForm).PortNumber = Printers(i).PortNumber
            Next

            TabControl.SelectedIndex = 0
            ' SelectedTab is still 0 here, so the first page's StatForm is the one switched on.
            CType(Printers(SelectedTab).UControl, StatForm).Enable = True
        End If
    End Sub

    ''' <summary>
    ''' An index below zero means no page is selected, so nothing changes. Otherwise the page being
    ''' left is disabled before the new one is enabled, so only one StatForm is active at a time.
    ''' </summary>
    Private Sub TabControl_Selected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles TabControl.Selected
        If e.TabPageIndex < 0 Then Exit Sub
        CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        CType(Printers(e.TabPageIndex).UControl, StatForm).Enable = True
        SelectedTab = e.TabPageIndex
    End Sub

    Private Sub chkTransparent_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTransparent.CheckedChanged
        If chkTransparent.Checked Then
            Me.Opacity = 0.7
        Else
            Me.Opacity = 1
        End If
    End Sub

    ''' <summary>
    ''' Posting WM_NCLBUTTONDOWN with HTCAPTION makes Windows start a window move as if the caption
    ''' were dragged. The original button-down is not passed to the base class. Child controls
    ''' receive their own messages, so their clicks still work.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_LBUTTONDOWN
                PostMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a 1-pixel gray frame. Width and height are reduced by 1 because DrawRectangle with a
    ''' 1-pixel pen covers one pixel more than its size; for example, a 200-pixel-wide client gets
    ''' its frame on x = 0 to 199.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim borderPen As New Pen(Color.Gray, 1)
        borderPen.LineJoin = Drawing2D.LineJoin.Miter
        e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1))
        borderPen.Dispose()
    End Sub

    ''' <summary>
    ''' Stops the selected StatForm on Suspend and restarts it on Resume; other power modes are
    ''' ignored, as is everything when no printers are shown.
    ''' </summary>
    Private Sub SystemEvents_PowerModeChanged(sender As Object, e As PowerModeChangedEventArgs)
        Dim states As Boolean

        If PrinterNum <= 0 Then Exit Sub

        Select Case e.Mode
            Case PowerModes.Suspend
                states = False
            Case PowerModes.Resume
                states = True
            Case Else
                Exit Sub
        End Select
        CType(Printers(SelectedTab).UControl, StatForm).Enable = states
    End Sub

    ''' <summary>
    ''' Exit: stops the active StatForm, then hides the tray icon so it does not stay in the
    ''' notification area after the process ends.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        Me.NotifyIcon1.Visible = False
        Me.Dispose()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Refresh: stops the active StatForm before MakePages disposes it and scans again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        MakePages()
    End Sub

    ''' <summary>
    ''' Hides the window and stops the active StatForm; double-clicking the tray icon shows it again
    ''' and restarts it.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        Me.Visible = False
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = True
        End If
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        MakePages()
    End Sub

    ''' <summary>
    ''' Same exit steps as Button1_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        Me.NotifyIcon1.Visible = False
        Me.Dispose()
        Application.Exit()
    End Sub

    Private Sub chkTopMost_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTopMost.CheckedChanged
        ' ShowInTaskbar comes first: changing it recreates the window, and under Mono that runs
        ' MainForm_Load again, which sets TopMost.
        If chkTopMost.Checked Then
            Me.ShowInTaskbar = False
            Me.TopMost = True
        Else
            Me.ShowInTaskbar = True
            Me.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' An empty culture restores UICultureSetting. The culture is set first so that SetDisplayFont
    ''' and the SetControlText call inside MakePages both use it, and the new StatForm instances are
    ''' created under it.
    ''' </summary>
    Private Sub DispLangChange(ByVal culture As String)

        If culture <> "" Then
            CurrentThread.CurrentUICulture = New CultureInfo(culture)
        Else
            CurrentThread.CurrentUICulture = UICultureSetting
        End If
        SetDisplayFont()

        If PrinterNum > 0 Then
            CType(Printers(SelectedTab).UControl, StatForm).Enable = False
        End If
        Call MakePages()

        Dim rkSubKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\RX1-Information\LANG")
        ' Saving "" for Default means LoadRegistryKey finds no supported code at next start and
        ' keeps the system UI culture.
        rkSubKey.SetValue("string", culture)
        rkSubKey.Close()

    End Sub

    ''' <summary>
    ''' Each language item updates the check marks first, then switches the language through
    ''' DispLangChange.
    ''' </summary>
    Private Sub DefaultToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DefaultToolStripMenuItem.Click

        ToolStripChecked(False, sender)

        DispLangChange("")

    End Sub

    Private Sub ChineseSimplifiedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChineseSimplifiedToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("zh-CN")

    End Sub

    Private Sub ChineseTraditionalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChineseTraditionalToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("zh-TW")

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("en-US")

    End Sub

    Private Sub FrenchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FrenchToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("fr-FR")

    End Sub

    Private Sub GermanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GermanToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("de-DE")

    End Sub

    Private Sub JapaneseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JapaneseToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("ja-JP")

    End Sub

    Private Sub KoreanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KoreanToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("ko-KR")

    End Sub

    Private Sub RussianToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RussianToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("ru-RU")

    End Sub

    Private Sub SpanishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        ToolStripChecked(False, sender)

        DispLangChange("es-ES")

    End Sub

    ''' <summary>
    ''' In initialize mode, checks the item matching CultureSetting, or Default for "" and any other
    ''' value, without unchecking the rest. In click mode, checks only the item that is sender and
    ''' unchecks the other nine.
    ''' </summary>
    Private Sub ToolStripChecked(initialize As Boolean, sender As Object)
        Dim tsmis() As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() _
            {DefaultToolStripMenuItem, ChineseSimplifiedToolStripMenuItem, ChineseTraditionalToolStripMenuItem, EnglishToolStripMenuItem,
             FrenchToolStripMenuItem, GermanToolStripMenuItem, JapaneseToolStripMenuItem, KoreanToolStripMenuItem, RussianToolStripMenuItem,
             SpanishToolStripMenuItem}

        If initialize = True Then
            Select Case CultureSetting
                Case "zh-CN"
                    ChineseSimplifiedToolStripMenuItem.CheckState = CheckState.Checked
                Case "zh-TW"
                    ChineseTraditionalToolStripMenuItem.CheckState = CheckState.Checked
                Case "en-US"
                    EnglishToolStripMenuItem.CheckState = CheckState.Checked
                Case "fr-FR"
                    FrenchToolStripMenuItem.CheckState = CheckState.Checked
                Case "de-DE"
                    GermanToolStripMenuItem.CheckState = CheckState.Checked
                Case "ja-JP"
                    JapaneseToolStripMenuItem.CheckState = CheckState.Checked
                Case "ko-KR"
                    KoreanToolStripMenuItem.CheckState = CheckState.Checked
                Case "ru-RU"
                    RussianToolStripMenuItem.CheckState = CheckState.Checked
                Case "es-ES"
                    SpanishToolStripMenuItem.CheckState = CheckState.Checked
                Case Else
                    DefaultToolStripMenuItem.CheckState = CheckState.Checked
            End Select
        Else
            For Each tsmi As System.Windows.Forms.ToolStripMenuItem In tsmis
                If (Object.ReferenceEquals(tsmi, sender) = True) Then
                    tsmi.CheckState = CheckState.Checked
                Else
                    tsmi.CheckState = CheckState.Unchecked
                End If
            Next
        End If

    End Sub

End Class
