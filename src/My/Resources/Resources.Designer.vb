Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RX1_Info.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property labCwd() As String
            Get
                Return ResourceManager.GetString("labCwd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labCwdChecksum() As String
            Get
                Return ResourceManager.GetString("labCwdChecksum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labCwdVer() As String
            Get
                Return ResourceManager.GetString("labCwdVer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labFirmVer() As String
            Get
                Return ResourceManager.GetString("labFirmVer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labLifeCounter() As String
            Get
                Return ResourceManager.GetString("labLifeCounter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labMediaCounter() As String
            Get
                Return ResourceManager.GetString("labMediaCounter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labMediaInformation() As String
            Get
                Return ResourceManager.GetString("labMediaInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labMediaName() As String
            Get
                Return ResourceManager.GetString("labMediaName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labRefresh() As String
            Get
                Return ResourceManager.GetString("labRefresh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labSerialNum() As String
            Get
                Return ResourceManager.GetString("labSerialNum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labSheets() As String
            Get
                Return ResourceManager.GetString("labSheets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labStatus() As String
            Get
                Return ResourceManager.GetString("labStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarExit() As String
            Get
                Return ResourceManager.GetString("labToolBarExit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang00() As String
            Get
                Return ResourceManager.GetString("labToolBarLang00", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang01() As String
            Get
                Return ResourceManager.GetString("labToolBarLang01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang02() As String
            Get
                Return ResourceManager.GetString("labToolBarLang02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang03() As String
            Get
                Return ResourceManager.GetString("labToolBarLang03", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang04() As String
            Get
                Return ResourceManager.GetString("labToolBarLang04", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang05() As String
            Get
                Return ResourceManager.GetString("labToolBarLang05", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang06() As String
            Get
                Return ResourceManager.GetString("labToolBarLang06", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang07() As String
            Get
                Return ResourceManager.GetString("labToolBarLang07", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang08() As String
            Get
                Return ResourceManager.GetString("labToolBarLang08", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLang09() As String
            Get
                Return ResourceManager.GetString("labToolBarLang09", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarLangSetting() As String
            Get
                Return ResourceManager.GetString("labToolBarLangSetting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labToolBarRefresh() As String
            Get
                Return ResourceManager.GetString("labToolBarRefresh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labTopMost() As String
            Get
                Return ResourceManager.GetString("labTopMost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labTransparent() As String
            Get
                Return ResourceManager.GetString("labTransparent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsCooling_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsCooling_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsCoverOpen_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsCoverOpen_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsIdle_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsIdle_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsOffline_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsOffline_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsPaperEnd_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsPaperEnd_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsPaperErr_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsPaperErr_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsPaperJam_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsPaperJam_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsPrinting_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsPrinting_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsRibbonEnd_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsRibbonEnd_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsRibbonErr_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsRibbonErr_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrtStsSystemErr01_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrtStsSystemErr01_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property txt300dpi() As String
            Get
                Return ResourceManager.GetString("txt300dpi", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txt600dpi() As String
            Get
                Return ResourceManager.GetString("txt600dpi", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtCwdInfo_300() As String
            Get
                Return ResourceManager.GetString("txtCwdInfo_300", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtCwdInfo_600() As String
            Get
                Return ResourceManager.GetString("txtCwdInfo_600", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_5x35() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_5x35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_5x7() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_5x7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_6x4() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_6x4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_6x8() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_6x8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_6x9() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_6x9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_8x10() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_8x10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_8x12() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_8x12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_None() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_None", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtMediaSize_Unknown() As String
            Get
                Return ResourceManager.GetString("txtMediaSize_Unknown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatDataErr() As String
            Get
                Return ResourceManager.GetString("txtStatDataErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatDefinitionErr() As String
            Get
                Return ResourceManager.GetString("txtStatDefinitionErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatDoorOpen() As String
            Get
                Return ResourceManager.GetString("txtStatDoorOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatFlashProg() As String
            Get
                Return ResourceManager.GetString("txtStatFlashProg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr01() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr02() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr03() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr03", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr04() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr04", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr05() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr05", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr06() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr06", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr07() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr07", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr08() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr08", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr09() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr09", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHardErr10() As String
            Get
                Return ResourceManager.GetString("txtStatHardErr10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatHeadCooling() As String
            Get
                Return ResourceManager.GetString("txtStatHeadCooling", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatIdle() As String
            Get
                Return ResourceManager.GetString("txtStatIdle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatMotCooling() As String
            Get
                Return ResourceManager.GetString("txtStatMotCooling", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatOffLine() As String
            Get
                Return ResourceManager.GetString("txtStatOffLine", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatPaperEnd() As String
            Get
                Return ResourceManager.GetString("txtStatPaperEnd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatPaperJam() As String
            Get
                Return ResourceManager.GetString("txtStatPaperJam", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatPrinting() As String
            Get
                Return ResourceManager.GetString("txtStatPrinting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatRibbonErr() As String
            Get
                Return ResourceManager.GetString("txtStatRibbonErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatRibonEnd() As String
            Get
                Return ResourceManager.GetString("txtStatRibonEnd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatScrapBox() As String
            Get
                Return ResourceManager.GetString("txtStatScrapBox", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatSendData() As String
            Get
                Return ResourceManager.GetString("txtStatSendData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatSystemErr() As String
            Get
                Return ResourceManager.GetString("txtStatSystemErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatUnknown() As String
            Get
                Return ResourceManager.GetString("txtStatUnknown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_CoolDown() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_CoolDown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_DoorOpen() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_DoorOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_DustBoxLost() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_DustBoxLost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_MediaEnd() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_MediaEnd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_OffLine() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_OffLine", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_PaperJam() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_PaperJam", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_PaperSizeError() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_PaperSizeError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_RibbonError() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_RibbonError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtStatusInf_SystemError() As String
            Get
                Return ResourceManager.GetString("txtStatusInf_SystemError", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
