Public Class FormTests

    ' Shows the main window as the program does and lets Load and Shown run.
    Private Shared Function ShowMainForm() As MainForm
        Dim form As New MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub StartOpensInUserModeWithoutDrive()
        Using form As MainForm = ShowMainForm()
            Assert.StartsWith(Global.PELVENIA.My.Resources.Title & " Ver.", form.Text)
            Assert.EndsWith(" : None", form.Text)
            Assert.False(form.btnSetting.Enabled)
            Assert.False(form.FactorySettingParam.Visible)
            Assert.False(form.btnFmt.Visible)
            Assert.Equal(form.btnFmt.Left, form.btnFactDef.Left)
            Assert.Equal(Global.PELVENIA.My.Resources.ModeNormal, form.cbMode.Text)
            ' HI-SPEED is taken out in normal mode, leaving 15 intervals.
            Assert.Equal(15, form.cbIntvTime.Items.Count)
            Assert.Equal(26, form.cbLcdLuminance.Items.Count)
            Assert.Equal("40", form.cbLcdLuminance.Text)
            Assert.Equal(6, form.PowerOffComboBox.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FactoryDefaultResetsTheUserSettings()
        Using form As MainForm = ShowMainForm()
            form.cbMode.SelectedIndex = 2
            form.cbIntvTime.SelectedIndex = 3
            form.TempUnitComboBox.SelectedIndex = 1
            form.inputIdTextBox.Text = "ABC"
            form.rbtunLimit1_hi_on.Checked = True
            form.LimitTextBox1Hi.Text = "0012.3"
            form.cbLcdLuminance.SelectedIndex = 0
            form.adjustValTextBox1a.Text = "1.500"

            form.btnFactDef.PerformClick()

            Assert.Equal(0, form.cbMode.SelectedIndex)
            Assert.Equal(7, form.cbIntvTime.SelectedIndex)
            Assert.Equal(0, form.TempUnitComboBox.SelectedIndex)
            Assert.Equal("00000000", form.inputIdTextBox.Text)
            Assert.True(form.rbtunLimit1_hi_off.Checked)
            Assert.Equal("0000.0", form.LimitTextBox1Hi.Text)
            Assert.Equal("40", form.cbLcdLuminance.Text)
            ' In user mode the factory settings keep their values.
            Assert.Equal("1.500", form.adjustValTextBox1a.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SerialInputKeepsTypedAndNextNumber()
        Dim dlg As New Form_SerialInput
        dlg.Show()
        dlg.TextBox_SNInput.Text = "A0001234"
        dlg.Button1.PerformClick()

        Assert.Equal("A0001234", Global.PELVENIA.Common.ParamAcc.old_serial_number)
        Assert.Equal("A1235", Global.PELVENIA.Common.ParamAcc.serial_number)
        Assert.Equal("A1235", Global.PELVENIA.My.Settings.SN_memo)
        Assert.True(dlg.IsDisposed)
    End Sub

    Private Delegate Sub Normalise(ByRef text As String)

    Private Shared Sub AssertNormalised(ByVal check As Normalise, ByVal text As String, ByVal expected As String)
        check(text)
        Assert.Equal(expected, text)
    End Sub

    <Fact>
    Public Sub TextBoxValuesAreNormalisedOnLeave()
        Using form As New MainForm
            ' Limits: one decimal, truncated, within -9999.9 .. 9999.9.
            AssertNormalised(AddressOf form.checkMyTextBox, "9.12", "0009.1")
            AssertNormalised(AddressOf form.checkMyTextBox, "12345", "9999.9")
            AssertNormalised(AddressOf form.checkMyTextBox, "-12345", "-9999.9")
            AssertNormalised(AddressOf form.checkMyTextBox, "abc", "0000.0")
            ' Adjust a: three decimals, truncated, within 0.500 .. 2.000.
            AssertNormalised(AddressOf form.checkMyTextBoxa, "1.23456", "1.234")
            AssertNormalised(AddressOf form.checkMyTextBoxa, "3", "2.000")
            AssertNormalised(AddressOf form.checkMyTextBoxa, "0.1", "0.500")
            AssertNormalised(AddressOf form.checkMyTextBoxa, "x", "1.000")
            ' Adjust b: one decimal, truncated, within -999.9 .. 999.9.
            AssertNormalised(AddressOf form.checkMyTextBoxb, "5.55", "005.5")
            AssertNormalised(AddressOf form.checkMyTextBoxb, "1234", "999.9")
            AssertNormalised(AddressOf form.checkMyTextBoxb, "-1234", "-999.9")
            AssertNormalised(AddressOf form.checkMyTextBoxb, "", "000.0")
        End Using
    End Sub

    <Fact>
    Public Sub DisplayItemsStayDifferent()
        Using form As MainForm = ShowMainForm()
            Dim temperature1 As String = Global.PELVENIA.My.Resources.SelectItemTemperature1
            Dim humidity As String = Global.PELVENIA.My.Resources.SelectItemHumidity
            Dim scale As String = Global.PELVENIA.My.Resources.SelectItemScale

            form.DispItem1ComboBox.SelectedItem = scale
            Assert.False(form.DispItem2ComboBox.Items.Contains(scale))
            Assert.True(form.DispItem2ComboBox.Items.Contains(temperature1))

            form.DispItem2ComboBox.SelectedItem = temperature1
            Assert.False(form.DispItem1ComboBox.Items.Contains(temperature1))
            Assert.True(form.DispItem1ComboBox.Items.Contains(humidity))
            Assert.Equal(scale, form.DispItem1ComboBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HiSpeedOnlyInVibrationMode()
        Using form As MainForm = ShowMainForm()
            form.cbMode.SelectedIndex = 2
            Assert.Equal(16, form.cbIntvTime.Items.Count)
            form.cbIntvTime.SelectedIndex = 15
            Assert.Equal("HI-SPEED", form.cbIntvTime.Text)

            form.cbMode.SelectedIndex = 1
            Assert.Equal(15, form.cbIntvTime.Items.Count)
            Assert.Equal(0, form.cbIntvTime.SelectedIndex)
        End Using
    End Sub

End Class
