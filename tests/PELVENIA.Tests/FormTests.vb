Imports System.Reflection
Imports PELVENIA.Common

''' <summary>
''' Drives MainForm and its dialogs in-process against zero-filled disk images from
''' ParamAccTests.NewImage, and reads the results back through ParamAcc. The tests share
''' SerialToType, My.Settings and temp files, so they depend on the assembly-wide switch in
''' ParamAccTests.vb that runs tests one at a time.
''' </summary>
Public Class FormTests

    ' What the user types into the serial number dialog that Format opens.
    Private Shared SerialToType As String

    ' Plays the user at the program's modal windows while the timer runs: Cancel in the drive
    ' dialog, SerialToType in the serial number dialog, and OK in every message box.
    Private Shared Function AnswerDialogs() As Timer
        ' Tick is raised from a window message, so it fires only while a message loop runs. That
        ' loop is either a modal dialog's own loop or Application.DoEvents, which is how the
        ' answerer reaches dialogs that the code under test opens synchronously.
        Dim answerer As New Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf AnswerOpenDialogs
        answerer.Start()
        Return answerer
    End Function

    Private Shared Sub AnswerOpenDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' ToArray takes a snapshot first because closing a form removes it from OpenForms, and
        ' changing a collection while For Each walks it throws.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' The main window is opened with Show, not ShowDialog, so it is skipped here and stays
            ' open for the test.
            If Not open.Modal Then Continue For
            If TypeOf open Is DiskSelectDlg Then
                DirectCast(open, DiskSelectDlg).btnCansel.PerformClick()
            ElseIf TypeOf open Is Form_SerialInput Then
                ' If the dialog refuses the text it stays open, and the next tick types and clicks
                ' again.
                DirectCast(open, Form_SerialInput).TextBox_SNInput.Text = SerialToType
                DirectCast(open, Form_SerialInput).Button1.PerformClick()
            Else
                ' Closing the form ends its ShowDialog, so control returns to the code that opened
                ' it.
                open.Close()
            End If
        Next
    End Sub

    Private Shared Sub SetPrivate(ByVal form As MainForm, ByVal name As String, ByVal value As Object)
        ' GetField gives Nothing for an unknown field name, so a wrong name surfaces here as a
        ' NullReferenceException.
        GetType(MainForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, value)
    End Sub

    ' Shows the main window as the program does and lets Load and Shown run. A disk given here
    ' stands for the one picked in the drive dialog, which is answered with Cancel.
    Private Shared Function ShowMainForm(Optional ByVal disk As String = Nothing) As MainForm
        Dim form As New MainForm
        Dim answerer As Timer = AnswerDialogs()
        ' Ties the answerer's lifetime to the window, so its ticks stop once each test's Using
        ' block disposes the form.
        AddHandler form.Disposed, Sub() answerer.Dispose()
        ' The field is written while Load is raised, after the form has been built and before Show
        ' returns.
        If disk IsNot Nothing Then AddHandler form.Load, Sub() SetPrivate(form, "SelectedDisk", disk)
        form.Show()
        ' Pumps pending messages so that Shown, which arrives through the message queue, and any
        ' answerer ticks run before the caller asserts.
        Application.DoEvents()
        Return form
    End Function

    ' A logger image whose user settings all differ from the window's defaults.
    Private Shared Function LoggerImage() As String
        Dim path As String = ParamAccTests.NewImage()
        Dim prm As New ParamAcc.Parameter
        prm.measMode = 2
        ' With measMode 2, this zero interval is what the window shows as HI-SPEED (see
        ' ReadShowsTheLoggerBlock).
        prm.interval = 0
        ' These values come back as the Scale and Temperature2 display items.
        prm.dispItem1 = 5
        prm.dispItem2 = 3
        prm.tempFormat = 1
        prm.id.data000 = Asc("I")
        prm.id.data001 = Asc("D")
        prm.Limit1_Lo_val1 = 1
        ' Limits are held in tenths with a separate on flag: val1 = 1 turns the lower limit on,
        ' and -1234 is shown as "-0123.4".
        prm.Limit1_Lo_val2 = -1234
        ' Month and day get 1, as in the in-range block used by
        ' CheckParameterRepairsOutOfRangeFields.
        prm.month = 1
        prm.day = 1
        prm.LcdLuminance = 30
        ' The window has no control for dispForm or fileName; SettingWritesTheWindowToTheLogger
        ' checks that they survive a write.
        prm.dispForm = 7
        prm.fileName.data000 = Asc("F")
        ' SetParameter returns 0 on success, as every assertion on it expects.
        Assert.Equal(0, ParamAcc.SetParameter(path, prm))
        Return path
    End Function

    Private Shared Function TextOf(ByVal field As ParamAcc._10BYTE) As String
        ' Nine bytes are read, data000 through data008, so a nine-character serial such as
        ' "A00000041" compares whole.
        Dim bytes As Byte() = {field.data000, field.data001, field.data002, field.data003, field.data004, field.data005, field.data006, field.data007, field.data008}
        ' Trailing NULs are trimmed but leading spaces are kept, so "NEW" followed by six zero
        ' bytes gives "NEW".
        Return Text.Encoding.ASCII.GetString(bytes).TrimEnd(ChrW(0))
    End Function

    <Fact>
    Public Sub StartOpensInUserModeWithoutDrive()
        Using form As MainForm = ShowMainForm()
            Assert.StartsWith(Global.PELVENIA.My.Resources.Title & " Ver.", form.Text)
            ' With no drive picked the title ends in " : None"; with a drive it ends in the path
            ' (see ReadShowsTheLoggerBlock).
            Assert.EndsWith(" : None", form.Text)
            Assert.False(form.btnSetting.Enabled)
            Assert.False(form.FactorySettingParam.Visible)
            Assert.False(form.btnFmt.Visible)
            ' With Format hidden, Factory Default sits where Format would be.
            Assert.Equal(form.btnFmt.Left, form.btnFactDef.Left)
            Assert.Equal(Global.PELVENIA.My.Resources.ModeNormal, form.cbMode.Text)
            ' HI-SPEED is taken out in normal mode, leaving 15 intervals.
            Assert.Equal(15, form.cbIntvTime.Items.Count)
            ' Index 0 of the luminance list is 25 (see SettingWritesTheWindowToTheLogger), and 40
            ' is the default.
            Assert.Equal(26, form.cbLcdLuminance.Items.Count)
            Assert.Equal("40", form.cbLcdLuminance.Text)
            Assert.Equal(6, form.PowerOffComboBox.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FactoryDefaultResetsTheUserSettings()
        Using form As MainForm = ShowMainForm()
            ' Each control is moved off its default before the reset.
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
            ' The interval default is index 7 of the 15 normal-mode items.
            Assert.Equal(7, form.cbIntvTime.SelectedIndex)
            Assert.Equal(0, form.TempUnitComboBox.SelectedIndex)
            Assert.Equal("00000000", form.inputIdTextBox.Text)
            Assert.True(form.rbtunLimit1_hi_off.Checked)
            ' A limit switched off goes back to "0000.0", the same layout that checkMyTextBox
            ' produces.
            Assert.Equal("0000.0", form.LimitTextBox1Hi.Text)
            Assert.Equal("40", form.cbLcdLuminance.Text)
            ' In user mode the factory settings keep their values.
            Assert.Equal("1.500", form.adjustValTextBox1a.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SerialInputStaysOpenOnTextWithoutNumber()
        ' The dialog is opened with Show, so it is not modal and the answerer leaves it alone; the
        ' timer only serves modal windows that the dialog itself opens.
        Using answerer As Timer = AnswerDialogs()
            Dim dlg As New Form_SerialInput
            dlg.Show()
            dlg.TextBox_SNInput.Text = "A12X4567"
            dlg.Button1.PerformClick()

            ' ParamAcc.serial_number takes the typed text even though the dialog refuses it and
            ' stays open.
            Assert.Equal("A12X4567", ParamAcc.serial_number)
            Assert.False(dlg.IsDisposed)
            dlg.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ReadShowsTheLoggerBlock()
        Dim path As String = LoggerImage()
        Using form As MainForm = ShowMainForm(path)
            Assert.EndsWith(" : " & path, form.Text)
            Assert.True(form.btnSetting.Enabled)
            Assert.Equal(2, form.cbMode.SelectedIndex)
            Assert.Equal("HI-SPEED", form.cbIntvTime.Text)
            Assert.Equal(Global.PELVENIA.My.Resources.SelectItemScale, form.DispItem1ComboBox.Text)
            Assert.Equal(Global.PELVENIA.My.Resources.SelectItemTemperature2, form.DispItem2ComboBox.Text)
            Assert.Equal(1, form.TempUnitComboBox.SelectedIndex)
            ' The ID box shows the whole byte field, so the unused bytes arrive as NULs and are
            ' trimmed before comparing.
            Assert.Equal("ID", form.inputIdTextBox.Text.TrimEnd(ChrW(0)))
            Assert.True(form.rbtunLimit1_lo_on.Checked)
            ' The stored -1234 in tenths is -123.4, shown with four integer digits as "-0123.4".
            Assert.Equal("-0123.4", form.LimitTextBox1Lo.Text)
            Assert.Equal("30", form.cbLcdLuminance.Text)
        End Using

        ' A block without the identifier is not shown, and Setting stays off.
        IO.File.WriteAllBytes(path, New Byte(1535) {})
        ' An all-zero image makes GetParameter fail with -10 (see ParamAccTests), so the window
        ' keeps its defaults.
        Using form As MainForm = ShowMainForm(path)
            Assert.False(form.btnSetting.Enabled)
            Assert.Equal(0, form.cbMode.SelectedIndex)
        End Using
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub SettingWritesTheWindowToTheLogger()
        Dim path As String = LoggerImage()
        Using form As MainForm = ShowMainForm(path)
            form.cbMode.SelectedIndex = 1
            ' Index 9 is written as an interval of 300, and luminance index 0 is written as 25.
            form.cbIntvTime.SelectedIndex = 9
            ' Atmosphere is written as dispItem1 2, while dispItem2 keeps the 3 that was read.
            form.DispItem1ComboBox.SelectedItem = Global.PELVENIA.My.Resources.SelectItemAtmosphere
            form.TempUnitComboBox.SelectedIndex = 0
            form.inputIdTextBox.Text = "NEW"
            form.rbtunLimit2_hi_on.Checked = True
            ' "0045.6" is stored as 456 tenths, with the on flag Limit2_Hi_val1 set to 1.
            form.LimitTextBox2Hi.Text = "0045.6"
            form.cbLcdLuminance.SelectedIndex = 0
            ' The Using block ends right after Setting, so the window is closed before the file is
            ' read back.
            form.btnSetting.PerformClick()
        End Using

        Dim got As New ParamAcc.Parameter
        Assert.Equal(0, ParamAcc.GetParameter(path, got))
        Assert.Equal(CUShort(1), got.measMode)
        Assert.Equal(CUShort(300), got.interval)
        Assert.Equal(CUShort(2), got.dispItem1)
        Assert.Equal(CUShort(3), got.dispItem2)
        Assert.Equal(CUShort(0), got.tempFormat)
        Assert.Equal("NEW", TextOf(got.id))
        ' The lower limit set in LoggerImage was not touched in the window and is written back
        ' unchanged.
        Assert.Equal(CUShort(1), got.Limit1_Lo_val1)
        Assert.Equal(-1234, got.Limit1_Lo_val2)
        Assert.Equal(CUShort(1), got.Limit2_Hi_val1)
        Assert.Equal(456, got.Limit2_Hi_val2)
        Assert.Equal(CUShort(25), got.LcdLuminance)
        ' What the window cannot edit is written back as it was read.
        Assert.Equal(CByte(Asc("A")), got.dataId.data000)
        Assert.Equal(CUShort(7), got.dispForm)
        Assert.Equal(CByte(Asc("F")), got.fileName.data000)

        ' Swapped default items, as the window writes them after a swap: read and written back.
        got.dispItem1 = 1
        got.dispItem2 = 0
        Assert.Equal(0, ParamAcc.SetParameter(path, got))
        Using form As MainForm = ShowMainForm(path)
            Assert.Equal(Global.PELVENIA.My.Resources.SelectItemHumidity, form.DispItem1ComboBox.Text)
            Assert.Equal(Global.PELVENIA.My.Resources.SelectItemTemperature1, form.DispItem2ComboBox.Text)
            ' Each box leaves out the item chosen in the other, as DisplayItemsStayDifferent also
            ' checks.
            Assert.False(form.DispItem1ComboBox.Items.Contains(form.DispItem2ComboBox.Text))
            Assert.False(form.DispItem2ComboBox.Items.Contains(form.DispItem1ComboBox.Text))
            ' Writing again has to keep the swapped pair rather than restore the default order.
            form.btnSetting.PerformClick()
        End Using
        Assert.Equal(0, ParamAcc.GetParameter(path, got))
        Assert.Equal(CUShort(1), got.dispItem1)
        Assert.Equal(CUShort(0), got.dispItem2)
        IO.File.Delete(path)
    End Sub

    ' Presses Format in factory mode with the given drive picked.
    Private Shared Sub Format(ByVal disk As String)
        Using form As MainForm = ShowMainForm(disk)
            ' ActMode 2 is the factory mode that offers Format; it is set after Show, so Load ran
            ' in user mode.
            SetPrivate(form, "ActMode", 2)
            ' The private handler is called through reflection, with the button as sender, because
            ' the button stays hidden (see StartOpensInUserModeWithoutDrive).
            GetType(MainForm).GetMethod("btnFmt_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form.btnFmt, EventArgs.Empty})
        End Using
    End Sub

    Private Shared Sub Run(ByVal command As String, ByVal arguments As String)
        ' UseShellExecute False starts the program directly, and a non-zero exit code fails the
        ' test.
        Using p As Process = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub FormatWritesTheDefaultsAndTheTypedSerial()
        Dim path As String = LoggerImage()
        SerialToType = "A00000041"
        Dim got As New ParamAcc.Parameter

        ' A drive the system does not list is no device: Format stops after its message.
        Format(path)
        Assert.Equal(0, ParamAcc.GetParameter(path, got))
        Assert.Equal(CUShort(2), got.measMode)
        ' The serial field is still empty, so nothing was written to the image.
        Assert.Equal("", TextOf(got.serialNumber))

        ' The image bound onto a mount point under /media/ (this needs root) is a listed drive.
        Dim drive As String = "/media/PELVENIA-TEST"
        ' mount --bind needs an existing target, so an empty file is created to receive the image.
        IO.Directory.CreateDirectory("/media")
        IO.File.WriteAllBytes(drive, {})
        Run("mount", "--bind " & path & " " & drive)
        ' Finally unmounts and removes the target even when Format throws, so no stale mount is
        ' left behind.
        Try
            Format(drive)
        Finally
            Run("umount", drive)
            IO.File.Delete(drive)
        End Try

        ' The image file itself is read, since the bind mount made the drive path show the same
        ' data.
        Assert.Equal(0, ParamAcc.GetParameter(path, got))
        Assert.Equal(CUShort(0), got.measMode)
        Assert.Equal(CUShort(60), got.interval)
        Assert.Equal(CUShort(0), got.dispItem1)
        Assert.Equal(CUShort(1), got.dispItem2)
        Assert.Equal(CUShort(0), got.tempFormat)
        Assert.Equal(CUShort(2), got.baudRate)
        Assert.Equal(CUShort(60), got.powerSave)
        Assert.Equal("00000000", TextOf(got.id))
        Assert.Equal(CUShort(40), got.LcdLuminance)
        Assert.Equal(CUShort(0), got.Limit1_Lo_val1)
        Assert.Equal(0, got.Limit1_Lo_val2)
        Assert.Equal("A00000041", TextOf(got.serialNumber))
        Assert.Equal("   NORDA", TextOf(got.makerName))
        Assert.Equal("AD-1687", TextOf(got.modelName))
        Assert.Equal(CUShort(1), got.dispOn)
        Assert.Equal(1.0F, got.adjustVal3a)
        ' After the format, My.Settings.SN_memo holds "A0000042".
        Assert.Equal("A0000042", Global.PELVENIA.My.Settings.SN_memo)
        IO.File.Delete(path)
    End Sub

    ''' <summary>
    ''' ByRef lets each check method rewrite the text in place, and AssertNormalised compares what
    ''' it leaves.
    ''' </summary>
    Private Delegate Sub Normalise(ByRef text As String)

    Private Shared Sub AssertNormalised(ByVal check As Normalise, ByVal text As String, ByVal expected As String)
        check(text)
        Assert.Equal(expected, text)
    End Sub

    <Fact>
    Public Sub TextBoxValuesAreNormalisedOnLeave()
        ' The form is never shown; the check methods work on a constructed MainForm alone.
        Using form As New MainForm
            ' Limits: one decimal, truncated, within -9999.9 .. 9999.9.
            AssertNormalised(AddressOf form.checkMyTextBox, "9.12", "0009.1")
            ' Out-of-range values clamp to the nearest bound, and text that is not a number
            ' becomes zero.
            AssertNormalised(AddressOf form.checkMyTextBox, "12345", "9999.9")
            AssertNormalised(AddressOf form.checkMyTextBox, "-12345", "-9999.9")
            AssertNormalised(AddressOf form.checkMyTextBox, "abc", "0000.0")
            ' Adjust a: three decimals, truncated, within 0.500 .. 2.000.
            AssertNormalised(AddressOf form.checkMyTextBoxa, "1.23456", "1.234")
            AssertNormalised(AddressOf form.checkMyTextBoxa, "3", "2.000")
            AssertNormalised(AddressOf form.checkMyTextBoxa, "0.1", "0.500")
            ' For adjust a, unparsable text becomes 1.000, not the lower bound 0.500.
            AssertNormalised(AddressOf form.checkMyTextBoxa, "x", "1.000")
            ' Adjust b: one decimal, truncated, within -999.9 .. 999.9.
            AssertNormalised(AddressOf form.checkMyTextBoxb, "5.55", "005.5")
            AssertNormalised(AddressOf form.checkMyTextBoxb, "1234", "999.9")
            AssertNormalised(AddressOf form.checkMyTextBoxb, "-1234", "-999.9")
            ' Empty text counts as not a number and becomes zero.
            AssertNormalised(AddressOf form.checkMyTextBoxb, "", "000.0")
        End Using
    End Sub

    <Fact>
    Public Sub DisplayItemsStayDifferent()
        Using form As MainForm = ShowMainForm()
            Dim temperature1 As String = Global.PELVENIA.My.Resources.SelectItemTemperature1
            Dim humidity As String = Global.PELVENIA.My.Resources.SelectItemHumidity
            Dim scale As String = Global.PELVENIA.My.Resources.SelectItemScale

            ' Picking Scale in the first box removes it from the second box, while Temperature1 is
            ' still offered there.
            form.DispItem1ComboBox.SelectedItem = scale
            Assert.False(form.DispItem2ComboBox.Items.Contains(scale))
            Assert.True(form.DispItem2ComboBox.Items.Contains(temperature1))

            form.DispItem2ComboBox.SelectedItem = temperature1
            ' The second box's choice is in turn removed from the first box, which keeps its own
            ' selection.
            Assert.False(form.DispItem1ComboBox.Items.Contains(temperature1))
            Assert.True(form.DispItem1ComboBox.Items.Contains(humidity))
            Assert.Equal(scale, form.DispItem1ComboBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HiSpeedOnlyInVibrationMode()
        Using form As MainForm = ShowMainForm()
            ' Mode 2 adds HI-SPEED as the sixteenth item, at index 15.
            form.cbMode.SelectedIndex = 2
            Assert.Equal(16, form.cbIntvTime.Items.Count)
            form.cbIntvTime.SelectedIndex = 15
            Assert.Equal("HI-SPEED", form.cbIntvTime.Text)

            ' Leaving mode 2 removes HI-SPEED, and the selection that pointed at it falls back to
            ' index 0.
            form.cbMode.SelectedIndex = 1
            Assert.Equal(15, form.cbIntvTime.Items.Count)
            Assert.Equal(0, form.cbIntvTime.SelectedIndex)
        End Using
    End Sub

End Class
