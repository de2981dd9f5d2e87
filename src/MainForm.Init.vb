' Builds the initial state of the settings form. Captions come from the resource strings, and
' tables pair each display string with a numeric value. Those tables fill the combo boxes, each
' with a default selection, and the text boxes get initial text, length limits and allowed
' character sets. The constructor only creates the controls, so InitControlValue must run after it
' and before the form is used. SetType then changes the layout for the user mode and records the
' active mode.
Imports myTextBox.Validate
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " define only in MainForm.vb "


    ''' <summary>
    ''' Starts as Unknown and is only updated when SetType runs.
    ''' </summary>
    Private ActMode As MODE_NAME = MODE_NAME.Unknown
    Private SelectedDisk As String = String.Empty

#Region " define variable "

    ''' <summary>
    ''' VB array bounds are upper indexes, so each table holds its Max constant plus one entries.
    ''' Each entry pairs the text shown in a combo box with the number it stands for.
    ''' </summary>
    Dim SelectCbArray(MaxSelectItem) As strVal
    Dim intarvalVal(MaxIntervalItem) As strVal
    Dim PowerOffVal(MaxPowerOffItem) As strVal
    Dim dispOnVal(MaxDispOnItem) As strVal

    ''' <summary>
    ''' New Char(65) gives 66 slots, filled by 26 lowercase letters, 26 uppercase letters, 10
    ''' digits, underscore, ampersand, hyphen and space. It is the allowed set for the ID, serial
    ''' number, maker and model text boxes.
    ''' </summary>
    Private permissionCharactor As Char() = New Char(65) {"a"c, "b"c, "c"c, "d"c, "e"c, "f"c, "g"c, "h"c, "i"c, _
                "j"c, "k"c, "l"c, "m"c, "n"c, "o"c, "p"c, _
                "q"c, "r"c, "s"c, "t"c, "u"c, "v"c, "w"c, "x"c, "y"c, _
                "z"c, "A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, _
                "I"c, "J"c, "K"c, "L"c, "M"c, "N"c, "O"c, "P"c, "Q"c, _
                "R"c, "S"c, "T"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c, _
                "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "_"c, "&"c, "-"c, " "c}

    ''' <summary>
    ''' New Char(11) gives 12 slots: the ten digits, the decimal point and the minus sign. It is the
    ''' allowed set for the limit and adjustment text boxes, which hold signed decimal text.
    ''' </summary>
    Private flotCharactor As Char() = New Char(11) {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, _
                    "."c, "-"c}

#End Region

    ''' <summary>
    ''' Only creates the designer controls; all captions, list items and defaults are applied later
    ''' by InitControlValue.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Items.Add appends to the lists, so a second call would add every combo entry again. It is
    ''' meant to run once per form instance.
    ''' </summary>
    Public Sub InitControlValue()
        'Version
        Me.Text = My.Resources.Title + " Ver." + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + _
                  My.Application.Info.Version.Build.ToString + My.Application.Info.Description

        'Main FORM
        lblTitle.Text = My.Resources.Title
        ' Button and label captions come from the resources, so the displayed language follows the
        ' resource set in use.
        btnSetting.Text = My.Resources.SettingButtom
        btnFactDef.Text = My.Resources.FactoryDefaultButtom
        btnFmt.Text = My.Resources.FormatButton

        'User Setting Parameters
        UserSettingParam.Text = My.Resources.UserSettingParam
        lblMode.Text = My.Resources.Mode
        lblIntvTime.Text = My.Resources.IntervalTime
        lblDispItem1.Text = My.Resources.DispItem1
        lblDispItem2.Text = My.Resources.DispItem2
        lblTempUnit.Text = My.Resources.TempUnit
        lblRecordingMode.Text = My.Resources.RecordingMode
        lblBuzzer.Text = My.Resources.Buzzer
        lblDecimalPoint.Text = My.Resources.DecimalPoint
        lblBaudrate.Text = My.Resources.CommSettingBaudrate
        lblLenParity.Text = My.Resources.CommSettingLenParity
        lblTerminate.Text = My.Resources.Terminate
        PowerOffLavel.Text = My.Resources.PowerOffLabel
        lblDateOrder.Text = My.Resources.DateFormat
        lblDateTime.Text = My.Resources.DateAndTime
        lblIdNumber.Text = My.Resources.Identifier
        lbLcdLuminance.Text = My.Resources.LCDLuminance
        lbLimit1Hi.Text = My.Resources.Limit1_Hi
        lbLimit1Lo.Text = My.Resources.Limit1_Lo
        lbLimit2Hi.Text = My.Resources.Limit2_Hi
        lbLimit2Lo.Text = My.Resources.Limit2_Lo

        'Record Interval Time
        intarvalVal(0).str = My.Resources.Common1Sec
        intarvalVal(0).val = 1
        intarvalVal(1).str = My.Resources.Common2Sec
        intarvalVal(1).val = 2
        intarvalVal(2).str = My.Resources.Common5Sec
        intarvalVal(2).val = 5
        intarvalVal(3).str = My.Resources.Common10Sec
        intarvalVal(3).val = 10
        intarvalVal(4).str = My.Resources.Common15Sec
        intarvalVal(4).val = 15
        intarvalVal(5).str = My.Resources.Common20Sec
        intarvalVal(5).val = 20
        intarvalVal(6).str = My.Resources.Common30Sec
        intarvalVal(6).val = 30
        intarvalVal(7).str = My.Resources.Common1Min
        intarvalVal(7).val = 60
        intarvalVal(8).str = My.Resources.Common2Min
        intarvalVal(8).val = 120
        intarvalVal(9).str = My.Resources.Common5Min
        intarvalVal(9).val = 300
        intarvalVal(10).str = My.Resources.Common10Min
        intarvalVal(10).val = 600
        intarvalVal(11).str = My.Resources.Common15Min
        intarvalVal(11).val = 900
        intarvalVal(12).str = My.Resources.Common20Min
        intarvalVal(12).val = 1200
        intarvalVal(13).str = My.Resources.Common30Min
        intarvalVal(13).val = 1800
        intarvalVal(14).str = My.Resources.Common60Min
        intarvalVal(14).val = 3600
        ' The high-speed entry is the only one with value 0, which keeps it apart from every timed
        ' interval.
        intarvalVal(HiSpeedIndex).str = "HI-SPEED"
        intarvalVal(HiSpeedIndex).val = 0

        ' Entries are added in table order, so combo indexes 0 to 14 equal the table indexes. The
        ' sixteenth item, at combo index 15, is the HiSpeedIndex entry.
        cbIntvTime.Items.Add(intarvalVal(0).str)
        cbIntvTime.Items.Add(intarvalVal(1).str)
        cbIntvTime.Items.Add(intarvalVal(2).str)
        cbIntvTime.Items.Add(intarvalVal(3).str)
        cbIntvTime.Items.Add(intarvalVal(4).str)
        cbIntvTime.Items.Add(intarvalVal(5).str)
        cbIntvTime.Items.Add(intarvalVal(6).str)
        cbIntvTime.Items.Add(intarvalVal(7).str)
        cbIntvTime.Items.Add(intarvalVal(8).str)
        cbIntvTime.Items.Add(intarvalVal(9).str)
        cbIntvTime.Items.Add(intarvalVal(10).str)
        cbIntvTime.Items.Add(intarvalVal(11).str)
        cbIntvTime.Items.Add(intarvalVal(12).str)
        cbIntvTime.Items.Add(intarvalVal(13).str)
        cbIntvTime.Items.Add(intarvalVal(14).str)
        cbIntvTime.Items.Add(intarvalVal(HiSpeedIndex).str)

        ' Index 7 is the one-minute entry, value 60.
        cbIntvTime.SelectedIndex = 7

        'Mode
        cbMode.Items.Add(My.Resources.ModeNormal)
        cbMode.Items.Add(My.Resources.ModeDirect)
        cbMode.Items.Add(My.Resources.ModeVibration)
        cbMode.SelectedIndex = 0


        'Displayitem value
        SelectCbArray(0).str = My.Resources.SelectItemTemperature1
        ' Each val here equals its own array index, from 0 to 5.
        SelectCbArray(0).val = 0
        SelectCbArray(1).str = My.Resources.SelectItemHumidity
        SelectCbArray(1).val = 1
        SelectCbArray(2).str = My.Resources.SelectItemAtmosphere
        SelectCbArray(2).val = 2
        SelectCbArray(3).str = My.Resources.SelectItemTemperature2
        SelectCbArray(3).val = 3
        SelectCbArray(4).str = My.Resources.SelectItemAcceleration
        SelectCbArray(4).val = 4
        SelectCbArray(5).str = My.Resources.SelectItemScale
        SelectCbArray(5).val = 5

        'Displayitem
        SelectIndex1 = 0
        SelectIndex2 = 1

        ' Entry 1 is left out of the first list, so combo index n maps to table index 0 for n = 0
        ' and to n + 1 otherwise. For example, combo index 1 is SelectCbArray(2).
        DispItem1ComboBox.Items.Add(SelectCbArray(0).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(2).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(3).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(4).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(5).str)
        DispItem1ComboBox.SelectedIndex = 0

        ' Entry 0 is left out of the second list, so combo index n maps to SelectCbArray(n + 1).
        ' For example, the default index 0 is SelectCbArray(1).
        DispItem2ComboBox.Items.Add(SelectCbArray(1).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(2).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(3).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(4).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(5).str)
        DispItem2ComboBox.SelectedIndex = 0

        'Temperature Unit
        TempUnitComboBox.Items.Add(My.Resources.TempUnitCelsius)
        TempUnitComboBox.Items.Add(My.Resources.TempUnitFahrenheit)
        TempUnitComboBox.SelectedIndex = 0

        'Recording Mode
        cbRecordingMode.Items.Add(My.Resources.RecordingModeOnetime)
        cbRecordingMode.Items.Add(My.Resources.RecordingModeEndless)
        cbRecordingMode.SelectedIndex = 0

        'Buzzer
        BuzzerComboBox.Items.Add(My.Resources.BuzzerOn)
        BuzzerComboBox.Items.Add(My.Resources.BuzzerOff)
        BuzzerComboBox.SelectedIndex = 0

        'Decimal point
        cbDecimalPoint.Items.Add(My.Resources.DecimalPointDot)
        cbDecimalPoint.Items.Add(My.Resources.DecimalPointComma)
        cbDecimalPoint.SelectedIndex = 0

        'Baudrate
        cbBaudrate.Items.Add("600")
        cbBaudrate.Items.Add("1200")
        cbBaudrate.Items.Add("2400")
        cbBaudrate.Items.Add("4800")
        cbBaudrate.Items.Add("9600")
        cbBaudrate.Items.Add("19200")
        ' Index 2 selects "2400".
        cbBaudrate.SelectedIndex = 2

        'LenParity
        cbLenParity.Items.Add(My.Resources.CommSettingLenParity7E)
        cbLenParity.Items.Add(My.Resources.CommSettingLenParity7O)
        cbLenParity.Items.Add(My.Resources.CommSettingLenParity8N)
        ' The default is the first of the three length and parity choices.
        cbLenParity.SelectedIndex = 0

        'Terminate 
        TerminateComboBox.Items.Add(My.Resources.TermCRLF)
        TerminateComboBox.Items.Add(My.Resources.TermCR)
        TerminateComboBox.SelectedIndex = 0

        'Power Off
        PowerOffVal(0).str = My.Resources.Common30Sec
        ' Values are in seconds. The last entry holds 0 and is labelled with the off resource.
        PowerOffVal(0).val = 30
        PowerOffVal(1).str = My.Resources.Common1Min
        PowerOffVal(1).val = 60
        PowerOffVal(2).str = My.Resources.Common2Min
        PowerOffVal(2).val = 120
        PowerOffVal(3).str = My.Resources.Common5Min
        PowerOffVal(3).val = 300
        PowerOffVal(4).str = My.Resources.Common10Min
        PowerOffVal(4).val = 600
        PowerOffVal(5).str = My.Resources.PowerOffOff
        PowerOffVal(5).val = 0

        ' Items are added in table order, so the combo index equals the PowerOffVal index.
        PowerOffComboBox.Items.Add(PowerOffVal(0).str)
        PowerOffComboBox.Items.Add(PowerOffVal(1).str)
        PowerOffComboBox.Items.Add(PowerOffVal(2).str)
        PowerOffComboBox.Items.Add(PowerOffVal(3).str)
        PowerOffComboBox.Items.Add(PowerOffVal(4).str)
        PowerOffComboBox.Items.Add(PowerOffVal(5).str)
        ' Index 1 is the one-minute entry, value 60.
        PowerOffComboBox.SelectedIndex = 1


        'Date Order
        cbDateOrder.Items.Add(My.Resources.DateFormatYMD)
        cbDateOrder.Items.Add(My.Resources.DateFormatMDY)
        cbDateOrder.Items.Add(My.Resources.DateFormatDMY)
        cbDateOrder.SelectedIndex = 0


        'Date and Time
        rbtnTimeAuto.Text = My.Resources.TimeSettingAuto
        rbtnTimeManual.Text = My.Resources.TimeSettingManual
        ' Both radio buttons are set explicitly so that automatic time setting is the starting
        ' choice.
        rbtnTimeAuto.Checked = True
        rbtnTimeManual.Checked = False

        'ID
        inputIdTextBox.Text = inputIdStr
        ' The ID text is limited by myStringLength_8moji and takes only characters from the
        ' permission set.
        inputIdTextBox.MaxLength = myStringLength_8moji
        inputIdTextBox.PermitChars = permissionCharactor

        'LCD Luminance
        For i As Integer = 25 To 50
            cbLcdLuminance.Items.Add(i.ToString)
        Next
        ' Index 15 selects "40".
        cbLcdLuminance.SelectedIndex = 15

        'Limit or 1
        'HIGH
        rbtunLimit1_hi_on.Checked = False
        ' All four limits start switched off, and each text box starts with limitInitStr.
        rbtunLimit1_hi_off.Checked = True
        LimitTextBox1Hi.Text = limitInitStr
        ' Seven characters leave room for a sign, a decimal point and five digits, e.g. "-1234.5".
        LimitTextBox1Hi.MaxLength = 7
        LimitTextBox1Hi.PermitChars = flotCharactor
        'LOW
        rbtunLimit1_lo_on.Checked = False
        rbtunLimit1_lo_off.Checked = True
        LimitTextBox1Lo.Text = limitInitStr
        LimitTextBox1Lo.MaxLength = 7
        LimitTextBox1Lo.PermitChars = flotCharactor

        'Limit or 2
        'HIGH
        rbtunLimit2_hi_on.Checked = False
        rbtunLimit2_hi_off.Checked = True
        LimitTextBox2Hi.Text = limitInitStr
        LimitTextBox2Hi.MaxLength = 7
        LimitTextBox2Hi.PermitChars = flotCharactor
        'LOW
        rbtunLimit2_lo_on.Checked = False
        rbtunLimit2_lo_off.Checked = True
        LimitTextBox2Lo.Text = limitInitStr
        LimitTextBox2Lo.MaxLength = 7
        LimitTextBox2Lo.PermitChars = flotCharactor

        'Serial Number
        FactorySettingParam.Text = My.Resources.FactorySettingParam
        lblSerialNumber.Text = My.Resources.SerialNumber

        'Maker Name
        lblMakerName.Text = My.Resources.MakerName

        'Model Name
        lblModelName.Text = My.Resources.ModelName

        'vib_hpf
        lblVibHpf.Text = My.Resources.vib_hpf

        'Display Time
        lblDisplayTime.Text = My.Resources.DisplayTime

        'Other Company
        lblOtherCompany.Text = My.Resources.OtherCompany

        'adjustment values
        lbadjustbal1a.Text = My.Resources.adjustVal1a
        lbadjustbal1b.Text = My.Resources.adjustVal1b
        lbadjustbal2a.Text = My.Resources.adjustVal2a
        lbadjustbal2b.Text = My.Resources.adjustVal2b
        lbadjustbal3a.Text = My.Resources.adjustVal3a
        lbadjustbal3b.Text = My.Resources.adjustVal3b
        lbadjustbal4a.Text = My.Resources.adjustVal4a
        lbadjustbal4b.Text = My.Resources.adjustVal4b

        'User Setting Parameters - Serial Number
        inputSerialNumberTextBox.Text = inputSerialStr
        ' The serial number allows 9 characters, while the maker and model names below allow 8.
        ' All three use the letter, digit and symbol set.
        inputSerialNumberTextBox.MaxLength = 9
        inputSerialNumberTextBox.PermitChars = permissionCharactor

        ' The serial number held in Common.ParamAcc is loaded from the saved application setting
        ' SN_memo, not from the text box.
        Common.ParamAcc.serial_number = My.Settings.SN_memo


        'User Setting Parameters - Maker Name
        inputMakerNameTextBox.Text = inputMakerStr
        inputMakerNameTextBox.MaxLength = 8
        inputMakerNameTextBox.PermitChars = permissionCharactor

        'User Setting Parameters - Model Name
        inputModelNameTextBox.Text = inputModelStr
        inputModelNameTextBox.MaxLength = 8
        inputModelNameTextBox.PermitChars = permissionCharactor

        'vib_hpf
        VipHpfComboBox.Items.Add(My.Resources.VipHpf025HZ)
        VipHpfComboBox.Items.Add(My.Resources.VipHpf05HZ)
        VipHpfComboBox.Items.Add(My.Resources.VipHpf1HZ)
        VipHpfComboBox.Items.Add(My.Resources.VipHpf2HZ)
        ' Index 3 is the last of the four filter choices.
        VipHpfComboBox.SelectedIndex = 3

        'Display Time
        dispOnVal(0).str = My.Resources.Common1Sec
        ' Values are in seconds, from 1 to 10, and the combo index equals the dispOnVal index.
        dispOnVal(0).val = 1
        dispOnVal(1).str = My.Resources.Common2Sec
        dispOnVal(1).val = 2
        dispOnVal(2).str = My.Resources.Common5Sec
        dispOnVal(2).val = 5
        dispOnVal(3).str = My.Resources.Common10Sec
        dispOnVal(3).val = 10
        DisplayTimeComboBox.Items.Add(dispOnVal(0).str)
        DisplayTimeComboBox.Items.Add(dispOnVal(1).str)
        DisplayTimeComboBox.Items.Add(dispOnVal(2).str)
        DisplayTimeComboBox.Items.Add(dispOnVal(3).str)
        DisplayTimeComboBox.SelectedIndex = 0

        'OtherCompany
        OtherCompanyComboBox.Items.Add(My.Resources.OtherCompanyAccept)
        OtherCompanyComboBox.Items.Add(My.Resources.OtherCompanyProtect)
        OtherCompanyComboBox.SelectedIndex = 0

        'adjustment values
        adjustValTextBox1a.Text = adjustAInitStr
        ' The "a" boxes allow 5 characters and the "b" boxes allow 6. Both take decimal text with
        ' a sign, and each starts from its own initial string.
        adjustValTextBox1a.MaxLength = 5
        adjustValTextBox1a.PermitChars = flotCharactor

        adjustValTextBox1b.Text = adjustBInitStr
        adjustValTextBox1b.MaxLength = 6
        adjustValTextBox1b.PermitChars = flotCharactor

        adjustValTextBox2a.Text = adjustAInitStr
        adjustValTextBox2a.MaxLength = 5
        adjustValTextBox2a.PermitChars = flotCharactor

        adjustValTextBox2b.Text = adjustBInitStr
        adjustValTextBox2b.MaxLength = 6
        adjustValTextBox2b.PermitChars = flotCharactor

        adjustValTextBox3a.Text = adjustAInitStr
        adjustValTextBox3a.MaxLength = 5
        adjustValTextBox3a.PermitChars = flotCharactor

        adjustValTextBox3b.Text = adjustBInitStr
        adjustValTextBox3b.MaxLength = 6
        adjustValTextBox3b.PermitChars = flotCharactor

        adjustValTextBox4a.Text = adjustAInitStr
        adjustValTextBox4a.MaxLength = 5
        adjustValTextBox4a.PermitChars = flotCharactor

        adjustValTextBox4b.Text = adjustBInitStr
        adjustValTextBox4b.MaxLength = 6
        adjustValTextBox4b.PermitChars = flotCharactor
    End Sub

    ''' <summary>
    ''' Only UserMode changes the layout. Any other mode leaves the controls as they are and is just
    ''' stored in ActMode.
    ''' </summary>
    Private Sub SetType(ByVal Mode As MODE_NAME)
        If (Mode = MODE_NAME.UserMode) Then
            ' In user mode the factory settings group and the format button are hidden.
            FactorySettingParam.Visible = False
            btnFmt.Visible = False
            ' This must run before btnFactDef moves. It reads btnFactDef's current X, so
            ' btnSetting takes that slot, 10 pixels below the user settings group.
            btnSetting.SetBounds(btnFactDef.Location.X,
                                 UserSettingParam.Location.Y + UserSettingParam.Size.Height + 10,
                                 btnSetting.Size.Width,
                                 btnSetting.Size.Height)
            ' btnFactDef then moves into the slot the hidden format button held, on the same row.
            btnFactDef.SetBounds(btnFmt.Location.X,
                                 UserSettingParam.Location.Y + UserSettingParam.Size.Height + 10,
                                 btnFactDef.Size.Width,
                                 btnFactDef.Size.Height)
            ' The form shrinks by the height of the hidden factory group plus 14 pixels, which
            ' removes the space it left.
            Dim s As New System.Drawing.Size(Me.Size.Width, Me.Size.Height - FactorySettingParam.Size.Height - 14)
            ' Setting the maximum and minimum to the same size fixes the window size, so the user
            ' cannot drag the hidden area back into view.
            Me.MaximumSize = s
            Me.MinimumSize = s
            Me.Size = s
        End If
        ' The mode is recorded whether or not the layout changed.
        Me.ActMode = Mode
    End Sub


#End Region
End Class
