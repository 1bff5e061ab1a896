Imports System.Globalization
Imports Microsoft.Win32
Imports RX1_Info
Imports Res = RX1_Info.My.Resources

''' <summary>The tray menu's Language Setting, clicked as a user clicks it.</summary>
Public Class LanguageTests
    Implements IDisposable

    ''' <summary>
    ''' The language choice lives in the "string" value under this HKCU key. The key is deleted
    ''' before and after each test, and the False argument means no error if it is absent.
    ''' </summary>
    Private Const KeyPath As String = "Software\RX1-Information\LANG"
    ''' <summary>
    ''' Captured before any click, so Dispose and the Default test can compare against the culture
    ''' the process started with.
    ''' </summary>
    Private ReadOnly Starting As CultureInfo = CultureInfo.CurrentUICulture
    Private Form As MainForm

    Public Sub New()
        Sim.WriteData(Sim.Printer())
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        Threading.Thread.CurrentThread.CurrentUICulture = Starting
    End Sub

    ''' <summary>
    ''' Maps each culture code to its menu item. "" stands for Default, and the other nine entries
    ''' are the selectable languages.
    ''' </summary>
    Private Function Items() As Dictionary(Of String, ToolStripMenuItem)
        Return New Dictionary(Of String, ToolStripMenuItem) From {
            {"", Form.DefaultToolStripMenuItem}, {"zh-CN", Form.ChineseSimplifiedToolStripMenuItem},
            {"zh-TW", Form.ChineseTraditionalToolStripMenuItem}, {"en-US", Form.EnglishToolStripMenuItem},
            {"fr-FR", Form.FrenchToolStripMenuItem}, {"de-DE", Form.GermanToolStripMenuItem},
            {"ja-JP", Form.JapaneseToolStripMenuItem}, {"ko-KR", Form.KoreanToolStripMenuItem},
            {"ru-RU", Form.RussianToolStripMenuItem}, {"es-ES", Form.SpanishToolStripMenuItem}}
    End Function

    ''' <summary>
    ''' Returns Nothing when the key is absent, which is how the test tells "nothing stored" apart
    ''' from "" stored by Default.
    ''' </summary>
    Private Function Stored() As Object
        Using key = Registry.CurrentUser.OpenSubKey(KeyPath)
            Return If(key Is Nothing, Nothing, key.GetValue("string"))
        End Using
    End Function

    ''' <summary>The window, its menu, the open tab and its status show the culture's texts, and only its item is checked.</summary>
    Private Sub AssertShows(code As String, culture As CultureInfo)
        ' Expected texts come from the same resources in the given culture, so resource fallback
        ' applies to both sides alike.
        Dim text = Function(name As String) Res.ResourceManager.GetString(name, culture)
        Assert.Equal(text("labRefresh"), Form.Button2.Text)
        Assert.Equal(text("labTopMost"), Form.chkTopMost.Text)
        Assert.Equal(text("labTransparent"), Form.chkTransparent.Text)
        ' The menu item text is localised only when OS_Version is 6 or higher; otherwise it stays
        ' the fixed English text.
        Assert.Equal(If(CyStat.OS_Version >= 6, text("labToolBarLangSetting"), "Language Setting"), Form.LanguageSettingToolStripMenuItem.Text)
        Dim tab = Sim.Tab(Form, 0)
        Assert.Equal(text("labStatus"), tab.GroupBox4.Text)
        Assert.Equal(text("labSerialNum"), tab.GroupBox7.Text)
        Assert.Equal(text("txtStatIdle"), tab.txtStatus.Text)
        For Each item In Items()
            ' Only the item for code is checked. With "", only Default matches.
            Assert.Equal(item.Key = code, item.Value.Checked)
        Next
    End Sub

    <Fact>
    Public Sub ChoosingALanguageShowsItsTextsAndStoresItsCode()
        Form = Sim.Open()
        For Each item In Items()
            If item.Key = "" Then Continue For
            item.Value.PerformClick()
            AssertShows(item.Key, New CultureInfo(item.Key))
            ' For every language except en-US, the status label must differ from the invariant
            ' resource text, which shows a translation was actually applied.
            If item.Key <> "en-US" Then Assert.NotEqual(Res.ResourceManager.GetString("labStatus", CultureInfo.InvariantCulture), Sim.Tab(Form, 0).GroupBox4.Text)
            Assert.Equal(item.Key, Stored())
        Next
    End Sub

    <Fact>
    Public Sub DefaultRestoresTheStartingCultureAndStoresAnEmptyCode()
        Form = Sim.Open()
        Form.GermanToolStripMenuItem.PerformClick()
        ' Always on top recreates the window, which under Mono loads the form again.
        Form.chkTopMost.Checked = False
        ' Default must bring back the starting culture even after the window was recreated by
        ' unchecking always-on-top.
        Form.DefaultToolStripMenuItem.PerformClick()
        AssertShows("", Starting)
        Assert.Equal("", Stored())
    End Sub

    <Fact>
    Public Sub AStartAfterAChoiceShowsThatLanguage()
        Form = Sim.Open()
        Form.JapaneseToolStripMenuItem.PerformClick()
        Form.Dispose()
        ' The thread culture is reset, so Japanese in the new window can only come from the stored
        ' registry value.
        Threading.Thread.CurrentThread.CurrentUICulture = Starting

        Form = Sim.Open()
        AssertShows("ja-JP", New CultureInfo("ja-JP"))
    End Sub

    <Fact>
    Public Sub AStoredCodeThatIsNoneOfTheNineStartsInDefault()
        ' it-IT is none of the menu's codes, so the window must start in Default with Default
        ' checked.
        Registry.CurrentUser.CreateSubKey(KeyPath).SetValue("string", "it-IT")
        Form = Sim.Open()
        AssertShows("", Starting)
    End Sub
End Class
