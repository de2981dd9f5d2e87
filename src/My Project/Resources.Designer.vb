Option Strict On
Option Explicit On


Namespace My.Resources

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PELVENIA.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property AND_logo_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AND_logo_Blue", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property adjustVal1a() As String
            Get
                Return ResourceManager.GetString("adjustVal1a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal1b() As String
            Get
                Return ResourceManager.GetString("adjustVal1b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal2a() As String
            Get
                Return ResourceManager.GetString("adjustVal2a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal2b() As String
            Get
                Return ResourceManager.GetString("adjustVal2b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal3a() As String
            Get
                Return ResourceManager.GetString("adjustVal3a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal3b() As String
            Get
                Return ResourceManager.GetString("adjustVal3b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal4a() As String
            Get
                Return ResourceManager.GetString("adjustVal4a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property adjustVal4b() As String
            Get
                Return ResourceManager.GetString("adjustVal4b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Buzzer() As String
            Get
                Return ResourceManager.GetString("Buzzer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BuzzerOff() As String
            Get
                Return ResourceManager.GetString("BuzzerOff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BuzzerOn() As String
            Get
                Return ResourceManager.GetString("BuzzerOn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common10Min() As String
            Get
                Return ResourceManager.GetString("Common10Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common10Sec() As String
            Get
                Return ResourceManager.GetString("Common10Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common15Min() As String
            Get
                Return ResourceManager.GetString("Common15Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common15Sec() As String
            Get
                Return ResourceManager.GetString("Common15Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common1Min() As String
            Get
                Return ResourceManager.GetString("Common1Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common1Sec() As String
            Get
                Return ResourceManager.GetString("Common1Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common20Min() As String
            Get
                Return ResourceManager.GetString("Common20Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common20Sec() As String
            Get
                Return ResourceManager.GetString("Common20Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common2Min() As String
            Get
                Return ResourceManager.GetString("Common2Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common2Sec() As String
            Get
                Return ResourceManager.GetString("Common2Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common30Min() As String
            Get
                Return ResourceManager.GetString("Common30Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common30Sec() As String
            Get
                Return ResourceManager.GetString("Common30Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common5Min() As String
            Get
                Return ResourceManager.GetString("Common5Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common5Sec() As String
            Get
                Return ResourceManager.GetString("Common5Sec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Common60Min() As String
            Get
                Return ResourceManager.GetString("Common60Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommonCancel() As String
            Get
                Return ResourceManager.GetString("CommonCancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommonDrive() As String
            Get
                Return ResourceManager.GetString("CommonDrive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommonOK() As String
            Get
                Return ResourceManager.GetString("CommonOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommSettingBaudrate() As String
            Get
                Return ResourceManager.GetString("CommSettingBaudrate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommSettingLenParity() As String
            Get
                Return ResourceManager.GetString("CommSettingLenParity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommSettingLenParity7E() As String
            Get
                Return ResourceManager.GetString("CommSettingLenParity7E", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommSettingLenParity7O() As String
            Get
                Return ResourceManager.GetString("CommSettingLenParity7O", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommSettingLenParity8N() As String
            Get
                Return ResourceManager.GetString("CommSettingLenParity8N", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateAndTime() As String
            Get
                Return ResourceManager.GetString("DateAndTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateFormat() As String
            Get
                Return ResourceManager.GetString("DateFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateFormatDMY() As String
            Get
                Return ResourceManager.GetString("DateFormatDMY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateFormatMDY() As String
            Get
                Return ResourceManager.GetString("DateFormatMDY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateFormatYMD() As String
            Get
                Return ResourceManager.GetString("DateFormatYMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DecimalPoint() As String
            Get
                Return ResourceManager.GetString("DecimalPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DecimalPointComma() As String
            Get
                Return ResourceManager.GetString("DecimalPointComma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DecimalPointDot() As String
            Get
                Return ResourceManager.GetString("DecimalPointDot", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DispItem1() As String
            Get
                Return ResourceManager.GetString("DispItem1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DispItem2() As String
            Get
                Return ResourceManager.GetString("DispItem2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplayTime() As String
            Get
                Return ResourceManager.GetString("DisplayTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FactoryDefaultButtom() As String
            Get
                Return ResourceManager.GetString("FactoryDefaultButtom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FactorySettingParam() As String
            Get
                Return ResourceManager.GetString("FactorySettingParam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormatButton() As String
            Get
                Return ResourceManager.GetString("FormatButton", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Identifier() As String
            Get
                Return ResourceManager.GetString("Identifier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IntervalTime() As String
            Get
                Return ResourceManager.GetString("IntervalTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LCDLuminance() As String
            Get
                Return ResourceManager.GetString("LCDLuminance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Limit1_Hi() As String
            Get
                Return ResourceManager.GetString("Limit1_Hi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Limit1_Lo() As String
            Get
                Return ResourceManager.GetString("Limit1_Lo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Limit2_Hi() As String
            Get
                Return ResourceManager.GetString("Limit2_Hi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Limit2_Lo() As String
            Get
                Return ResourceManager.GetString("Limit2_Lo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MakerName() As String
            Get
                Return ResourceManager.GetString("MakerName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mode() As String
            Get
                Return ResourceManager.GetString("Mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModeDirect() As String
            Get
                Return ResourceManager.GetString("ModeDirect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModelName() As String
            Get
                Return ResourceManager.GetString("ModelName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModeNormal() As String
            Get
                Return ResourceManager.GetString("ModeNormal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModeVibration() As String
            Get
                Return ResourceManager.GetString("ModeVibration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgComplete() As String
            Get
                Return ResourceManager.GetString("MsgComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgFailure() As String
            Get
                Return ResourceManager.GetString("MsgFailure", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgNoDevice() As String
            Get
                Return ResourceManager.GetString("MsgNoDevice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherCompany() As String
            Get
                Return ResourceManager.GetString("OtherCompany", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherCompanyAccept() As String
            Get
                Return ResourceManager.GetString("OtherCompanyAccept", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherCompanyProtect() As String
            Get
                Return ResourceManager.GetString("OtherCompanyProtect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PowerOffLabel() As String
            Get
                Return ResourceManager.GetString("PowerOffLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PowerOffOff() As String
            Get
                Return ResourceManager.GetString("PowerOffOff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecordingMode() As String
            Get
                Return ResourceManager.GetString("RecordingMode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecordingModeEndless() As String
            Get
                Return ResourceManager.GetString("RecordingModeEndless", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecordingModeOnetime() As String
            Get
                Return ResourceManager.GetString("RecordingModeOnetime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemAcceleration() As String
            Get
                Return ResourceManager.GetString("SelectItemAcceleration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemAtmosphere() As String
            Get
                Return ResourceManager.GetString("SelectItemAtmosphere", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemHumidity() As String
            Get
                Return ResourceManager.GetString("SelectItemHumidity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemScale() As String
            Get
                Return ResourceManager.GetString("SelectItemScale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemTemperature1() As String
            Get
                Return ResourceManager.GetString("SelectItemTemperature1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectItemTemperature2() As String
            Get
                Return ResourceManager.GetString("SelectItemTemperature2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialNumber() As String
            Get
                Return ResourceManager.GetString("SerialNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingButtom() As String
            Get
                Return ResourceManager.GetString("SettingButtom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TempUnit() As String
            Get
                Return ResourceManager.GetString("TempUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TempUnitCelsius() As String
            Get
                Return ResourceManager.GetString("TempUnitCelsius", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TempUnitFahrenheit() As String
            Get
                Return ResourceManager.GetString("TempUnitFahrenheit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TermCR() As String
            Get
                Return ResourceManager.GetString("TermCR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TermCRLF() As String
            Get
                Return ResourceManager.GetString("TermCRLF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Terminate() As String
            Get
                Return ResourceManager.GetString("Terminate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeSettingAuto() As String
            Get
                Return ResourceManager.GetString("TimeSettingAuto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeSettingManual() As String
            Get
                Return ResourceManager.GetString("TimeSettingManual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Title() As String
            Get
                Return ResourceManager.GetString("Title", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserSettingParam() As String
            Get
                Return ResourceManager.GetString("UserSettingParam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vib_hpf() As String
            Get
                Return ResourceManager.GetString("vib_hpf", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VipHpf025HZ() As String
            Get
                Return ResourceManager.GetString("VipHpf025HZ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VipHpf05HZ() As String
            Get
                Return ResourceManager.GetString("VipHpf05HZ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VipHpf1HZ() As String
            Get
                Return ResourceManager.GetString("VipHpf1HZ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VipHpf2HZ() As String
            Get
                Return ResourceManager.GetString("VipHpf2HZ", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
