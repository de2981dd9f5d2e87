' Formats the selected disk, resets every setting control to its default, packs those defaults
' into a ParamAcc.Parameter and writes it back with ParamAcc.SetParameter. The event handlers keep
' the two display-item lists and the interval list consistent, and they check numeric text boxes
' when focus leaves them. The display-item handlers share SelectIndex1, SelectIndex2 and
' DispItemSwapping with the format button. The button packs SelectIndex1 and SelectIndex2, so the
' lists and those indexes must always change together. Factory-only fields are reset only when
' ActMode is FactoryMode, but they are packed in every mode.
Imports System.Text
Imports PELVENIA.Common

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a display string with an integer value.
    ''' </summary>
    Public Structure strVal
        Public str As String
        Public val As Integer
    End Structure

    ' ユーザーが選択した内容を保持する構造体
    ' ユーザーモードかファクトリモードを定義する
    Private Enum MODE_NAME
        ''' <summary>
        ''' Only FactoryMode is tested here; it decides whether the factory controls are reset on
        ''' format.
        ''' </summary>
        Unknown = 0
        UserMode = 1
        FactoryMode = 2
    End Enum


    ''' <summary>
    ''' The parameter is read back from the controls after they have been reset, so any control not
    ''' reset here would carry its old value to the disk. cbMode is set to 0 before cbIntvTime is
    ''' indexed. When that changes the mode, cbMode_SelectedIndexChanged removes the high-speed
    ''' entry first, and index 7 is then taken from the shortened list.
    ''' </summary>
    Private Sub btnFmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFmt.Click
        Dim i As Integer
        Dim len As Integer
        Dim SerialNoForm As Form_SerialInput
        Dim prmStruct As ParamAcc.Parameter
        Dim formatResult As Integer
        Dim bytebuff(9) As Byte
        Dim byArray(9) As Byte
        Dim result As Integer
        Dim currentDt As DateTime

        formatResult = DiskIo.DiskFormat(Handle, SelectedDisk)
        ' Only ErrNoDevice stops here; any other result from DiskFormat goes on to reset and write
        ' the parameters.
        If formatResult = DiskIo.ErrNoDevice Then
            MessageBox.Show(My.Resources.MsgNoDevice, My.Resources.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' 計測モード
        cbMode.SelectedIndex = 0

        ' 計測間隔
        cbIntvTime.SelectedIndex = 7
        ' SelectIndex1 and SelectIndex2 are positions in SelectCbArray, not in the combo boxes.
        ' The values 0 and 1 match the lists built below, where list 1 lacks entry 1 and list 2
        ' lacks entry 0, so each list offers every entry except the other list's choice.
        SelectIndex1 = 0
        SelectIndex2 = 1
        ' disp_ITEM1 = ｲﾝﾃ゛ｨｽﾌ゜ ITEM1
        DispItem1ComboBox.Items.Clear()
        DispItem1ComboBox.Items.Add(SelectCbArray(0).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(2).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(3).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(4).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(5).str)
        DispItem1ComboBox.SelectedIndex = 0


        ' disp_ITEM2 = ｲﾝﾃ゛ｨｽﾌ゜ ITEM2
        DispItem2ComboBox.Items.Clear()
        DispItem2ComboBox.Items.Add(SelectCbArray(1).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(2).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(3).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(4).str)
        DispItem2ComboBox.Items.Add(SelectCbArray(5).str)
        DispItem2ComboBox.SelectedIndex = 0

        TempUnitComboBox.SelectedIndex = 0

        cbRecordingMode.SelectedIndex = 0

        BuzzerComboBox.SelectedIndex = 0

        cbDecimalPoint.SelectedIndex = 0

        cbBaudrate.SelectedIndex = 2

        cbLenParity.SelectedIndex = 0
        TerminateComboBox.SelectedIndex = 0

        ' 消費電力制御
        PowerOffComboBox.SelectedIndex = 1

        cbDateOrder.SelectedIndex = 0
        rbtnTimeAuto.Checked = True
        rbtnTimeManual.Checked = False
        inputIdTextBox.Text = inputIdStr
        dtpickManual.Value = DateTime.Now
        cbLcdLuminance.SelectedIndex = 15
        rbtunLimit1_hi_on.Checked = False
        rbtunLimit1_hi_off.Checked = True
        ' Limit boxes get limitInitStr because they are parsed with Single.Parse below, and text
        ' that is not a number would throw there.
        LimitTextBox1Hi.Text = limitInitStr
        rbtunLimit1_lo_on.Checked = False
        rbtunLimit1_lo_off.Checked = True
        LimitTextBox1Lo.Text = limitInitStr
        rbtunLimit2_hi_on.Checked = False
        rbtunLimit2_hi_off.Checked = True
        LimitTextBox2Hi.Text = limitInitStr
        rbtunLimit2_lo_on.Checked = False
        rbtunLimit2_lo_off.Checked = True
        LimitTextBox2Lo.Text = limitInitStr
        ' In user mode the serial, maker, model, HPF, backlight, other and adjustment controls
        ' keep their current contents, and those contents are still packed into the parameter
        ' below.
        If ActMode = MODE_NAME.FactoryMode Then
            ' シリアルナンバー
            inputSerialNumberTextBox.Text = inputSerialStr
            'メーカー名
            inputMakerNameTextBox.Text = inputMakerStr
            'モデル
            inputModelNameTextBox.Text = inputModelStr
            'HPF wurde gelegt? 無
            VipHpfComboBox.SelectedIndex = 0
            ' バックライト時間
            DisplayTimeComboBox.SelectedIndex = 0
            ' その他
            OtherCompanyComboBox.SelectedIndex = 0

            ' Each of the four channels starts with the same a and b texts. The a values are
            ' stored as Single, and the b values are scaled by 10 into Short below.
            adjustValTextBox1a.Text = adjustAInitStr
            adjustValTextBox1b.Text = adjustBInitStr
            adjustValTextBox2a.Text = adjustAInitStr
            adjustValTextBox2b.Text = adjustBInitStr
            adjustValTextBox3a.Text = adjustAInitStr
            adjustValTextBox3b.Text = adjustBInitStr
            adjustValTextBox4a.Text = adjustAInitStr
            adjustValTextBox4b.Text = adjustBInitStr
        End If

        btnSetting.Enabled = False


        ' 画面に表示されている内容をDATファイルに出力 
        ' DISPLAY WAS ALREADY INITIALIZED
        ' byte		year			1〜99 （基準は 2000年）				
        ' byte		month			1〜12	
        ' byte		day				1〜31	月により最大31, 30, 28, 29			
        ' byte		hour			0〜23	
        ' byte		min				0〜59			
        ' byte		sec				0〜59			
        ' この構造体は変更少なりとも行わない、この構造体は虎の子で
        ' 絶対動かさないで！！
        currentDt = DateTime.Now
        ' The manual time is used only when the automatic button is off, and it was just set on,
        ' so this path normally stores DateTime.Now.
        If rbtnTimeAuto.Checked = False Then
            currentDt = dtpickManual.Value
        End If
        ' The year is stored as an offset from 2000 and clamped to 0..99, so CByte never sees a
        ' value out of range: 2024 gives 24, 1999 gives 0 and 2100 gives 99.
        If currentDt.Year < 2000 Then
            prmStruct.year = 0
        ElseIf currentDt.Year > 2099 Then
            prmStruct.year = 99
        Else
            prmStruct.year = CByte(currentDt.Year - 2000)       ' 年
        End If
        ' Month, day, hour, minute and second are all within 0..31 or 0..59, so each fits in a
        ' byte.
        prmStruct.month = CByte(currentDt.Month)    ' 月
        prmStruct.day = CByte(currentDt.Day)        ' 日
        prmStruct.hour = CByte(currentDt.Hour)      ' 時間
        prmStruct.min = CByte(currentDt.Minute)     ' 分
        prmStruct.sec = CByte(currentDt.Second)     ' 秒

        ' 計測モード
        ' unsigned short	meas_mode
        prmStruct.measMode = CUShort(cbMode.SelectedIndex)

        ' unsigned short	interval
        prmStruct.interval = CUShort(intarvalVal(cbIntvTime.SelectedIndex).val)

        ' 表示項目
        ' unsigned short	disp_item_1
        prmStruct.dispItem1 = CUShort(SelectIndex1)
        ' unsigned short	disp_item_2
        prmStruct.dispItem2 = CUShort(SelectIndex2)

        ' 単位
        prmStruct.tempFormat = CUShort(TempUnitComboBox.SelectedIndex)


        ' 記録方法
        prmStruct.dataFull = CUShort(cbRecordingMode.SelectedIndex)


        ' ブザー出力
        prmStruct.buzzerOut = CUShort(BuzzerComboBox.SelectedIndex)


        ' 小数点表示
        ' unsigned short		decimal_point
        prmStruct.decimalPoint = CUShort(cbDecimalPoint.SelectedIndex)


        ' 通信設定
        prmStruct.baudRate = CUShort(cbBaudrate.SelectedIndex)
        ' Most list settings are stored as the raw SelectedIndex, which makes the item order of
        ' those combo boxes part of the stored data. Interval and power-save instead use the index
        ' to look up .val in intarvalVal and PowerOffVal.
        prmStruct.dataBit = CUShort(cbLenParity.SelectedIndex)
        prmStruct.terminator = CUShort(TerminateComboBox.SelectedIndex)

        ' 消費電力制御
        prmStruct.powerSave = CUShort(PowerOffVal(PowerOffComboBox.SelectedIndex).val)

        ' 表示フォマット
        ' unsigned short		date_format
        prmStruct.dateFormat = CUShort(cbDateOrder.SelectedIndex)


        ' CHAR
        bytebuff = System.Text.Encoding.ASCII.GetBytes(inputIdTextBox.Text)
        ' Copies at most 8 ASCII bytes of the ID and zero-fills the rest: "AB12" gives A, B, 1, 2
        ' and then four zeros. Indexes 8 and 9 are not written here, and at this point they are
        ' still 0. Encoding.ASCII turns characters outside ASCII into '?'.
        len = bytebuff.Length
        For i = 0 To 7
            If i < len Then
                byArray(i) = bytebuff(i)
            Else
                byArray(i) = 0
            End If
        Next
        ' The whole 10-byte buffer is passed, including its trailing zero bytes.
        Call ByteArrayToPrmStruct_10Byte(prmStruct.id, byArray)

        ' Luminance is stored as the index plus 25, so the default index 15 gives 40.
        prmStruct.LcdLuminance = CUShort(cbLcdLuminance.SelectedIndex + 25)

        ' リミットの入力値のチェック
        If rbtunLimit1_hi_on.Checked = False Then
            prmStruct.Limit1_Hi_val1 = 0
        Else
            prmStruct.Limit1_Hi_val1 = 1
        End If
        ' Each flag is 1 when its "on" button is checked and 0 otherwise. Each value is stored in
        ' tenths, so "12.3" becomes 123.
        prmStruct.Limit1_Hi_val2 = Integer.Parse(Single.Parse(LimitTextBox1Hi.Text) * 10)

        If rbtunLimit1_lo_on.Checked = False Then
            prmStruct.Limit1_Lo_val1 = 0
        Else
            prmStruct.Limit1_Lo_val1 = 1
        End If
        prmStruct.Limit1_Lo_val2 = Integer.Parse(Single.Parse(LimitTextBox1Lo.Text) * 10)

        If rbtunLimit2_hi_on.Checked = False Then
            prmStruct.Limit2_Hi_val1 = 0
        Else
            prmStruct.Limit2_Hi_val1 = 1
        End If
        prmStruct.Limit2_Hi_val2 = Integer.Parse(Single.Parse(LimitTextBox2Hi.Text) * 10)

        If rbtunLimit2_lo_on.Checked = False Then
            prmStruct.Limit2_Lo_val1 = 0
        Else
            prmStruct.Limit2_Lo_val1 = 1
        End If
        prmStruct.Limit2_Lo_val2 = Integer.Parse(Single.Parse(LimitTextBox2Lo.Text) * 10)

        ' シリアルナンバーの入力値のチェック
        '' ダイアログを表示する
        SerialNoForm = New Form_SerialInput
        ' The dialog is modal. The serial packed below comes from ParamAcc.old_serial_number after
        ' the dialog closes, not from what the text box held before.
        SerialNoForm.ShowDialog()
        SerialNoForm.Dispose()
        inputSerialNumberTextBox.Text = ParamAcc.old_serial_number
        bytebuff = System.Text.Encoding.ASCII.GetBytes(inputSerialNumberTextBox.Text)
        len = bytebuff.Length
        ' The serial uses 9 bytes (indexes 0..8), one more than the other text fields.
        For i = 0 To 8
            If i < len Then
                byArray(i) = bytebuff(i)
            Else
                byArray(i) = 0
            End If
        Next
        Call ByteArrayToPrmStruct_10Byte(prmStruct.serialNumber, byArray)

        ' Clears index 8, which the serial loop may have filled, because the maker and model loops
        ' only rewrite 0..7. Without this, serial "123456789" would leave '9' in the maker name's
        ' ninth byte.
        byArray(8) = 0
        bytebuff = System.Text.Encoding.ASCII.GetBytes(inputMakerNameTextBox.Text)
        len = bytebuff.Length
        For i = 0 To 7
            If i < len Then
                byArray(i) = bytebuff(i)
            Else
                byArray(i) = 0
            End If
        Next
        Call ByteArrayToPrmStruct_10Byte(prmStruct.makerName, byArray)

        ' The model reuses the buffer, whose index 8 was zeroed above.
        bytebuff = System.Text.Encoding.ASCII.GetBytes(inputModelNameTextBox.Text)
        len = bytebuff.Length
        For i = 0 To 7
            If i < len Then
                byArray(i) = bytebuff(i)
            Else
                byArray(i) = 0
            End If
        Next
        Call ByteArrayToPrmStruct_10Byte(prmStruct.modelName, byArray)


        ' 増幅回路の有無
        prmStruct.highPass = CUShort(VipHpfComboBox.SelectedIndex)

        ' バックライト表示有無
        prmStruct.dispOn = CUShort(dispOnVal(DisplayTimeComboBox.SelectedIndex).val)

        ' その他
        prmStruct.company = CUShort(OtherCompanyComboBox.SelectedIndex)

        ' 補正パラメータのフィールド
        prmStruct.adjustVal1a = Single.Parse(adjustValTextBox1a.Text)
        prmStruct.adjustVal2a = Single.Parse(adjustValTextBox2a.Text)
        prmStruct.adjustVal3a = Single.Parse(adjustValTextBox3a.Text)
        prmStruct.adjustVal4a = Single.Parse(adjustValTextBox4a.Text)
        ' The b values are stored in tenths and narrowed to Short: "-1.5" becomes -15. CShort
        ' throws OverflowException for results outside -32768..32767, that is, for inputs beyond
        ' about ±3276.7.
        prmStruct.adjustVal1b = CShort(Integer.Parse(Single.Parse(adjustValTextBox1b.Text) * 10))
        prmStruct.adjustVal2b = CShort(Integer.Parse(Single.Parse(adjustValTextBox2b.Text) * 10))
        prmStruct.adjustVal3b = CShort(Integer.Parse(Single.Parse(adjustValTextBox3b.Text) * 10))
        prmStruct.adjustVal4b = CShort(Integer.Parse(Single.Parse(adjustValTextBox4b.Text) * 10))

        ' These three fields have no control on this form and are copied unchanged from readParam.
        prmStruct.dataId = readParam.dataId
        prmStruct.dispForm = readParam.dispForm
        prmStruct.fileName = readParam.fileName

        ' 設定更新
        result = ParamAcc.SetParameter(SelectedDisk, prmStruct)
        ' A result of 0 counts as success; any other value shows the failure message.
        If (result = 0) Then
            MessageBox.Show(My.Resources.MsgComplete, My.Resources.Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            MessageBox.Show(My.Resources.MsgFailure, My.Resources.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' The color key makes every pixel that matches Logo's top-left pixel transparent, so the
    ''' background shows through wherever the image has that color.
    ''' </summary>
    Private Sub picbLogo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picbLogo.Paint
        ' ピクチャーボックスへ書き込み
        Using ia As New System.Drawing.Imaging.ImageAttributes()

            ia.SetColorKey(Logo.GetPixel(0, 0), Logo.GetPixel(0, 0))
            e.Graphics.DrawImage(Logo, New Rectangle(0, 0, Logo.Width, Logo.Height), 0, 0, Logo.Width, Logo.Height, GraphicsUnit.Pixel, ia)
        End Using
    End Sub

    ' True while one display list takes an item out of the other. Under Mono, removing an item
    ' that lies before the selected one raises SelectedIndexChanged, which would start a swap of
    ' its own; the handlers ignore that event.
    Private DispItemSwapping As Boolean

    ''' <summary>
    ''' Keeps each display list free of the other list's choice. When list 1 picks an entry that
    ''' list 2 offers, that entry leaves list 2 and list 1's previous choice is appended to list 2.
    ''' Example: with SelectIndex1 = 0, picking SelectCbArray(3) removes it from list 2, appends
    ''' SelectCbArray(0), and sets SelectIndex1 to 3. Appended items go to the end of the list, so
    ''' combo positions drift from SelectCbArray order, which is why the new index is found by text.
    ''' </summary>
    Private Sub DispItem1ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DispItem1ComboBox.SelectedIndexChanged
        Dim ptr, i As Integer
        Dim str As String

        If DispItemSwapping Then Exit Sub
        ptr = DispItem1ComboBox.SelectedIndex
        str = CStr(DispItem1ComboBox.Items.Item(ptr))
        If DispItem2ComboBox.Items.Contains(str) = True Then
            ' 不許可
            DispItemSwapping = True
            DispItem2ComboBox.Items.Remove(str)
            DispItemSwapping = False
            DispItem2ComboBox.Items.Add(SelectCbArray(SelectIndex1).str)
            ' Finds the chosen text in SelectCbArray to store its array position; if two entries
            ' share a text, the last match wins.
            For i = 0 To MaxSelectItem
                If str = SelectCbArray(i).str Then
                    SelectIndex1 = i
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the list 1 handler with the roles swapped, moving list 2's previous choice into list
    ''' 1 and updating SelectIndex2.
    ''' </summary>
    Private Sub DispItem2ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DispItem2ComboBox.SelectedIndexChanged
        Dim ptr, i As Integer
        Dim str As String

        If DispItemSwapping Then Exit Sub
        ptr = DispItem2ComboBox.SelectedIndex
        str = CStr(DispItem2ComboBox.Items.Item(ptr))
        If DispItem1ComboBox.Items.Contains(str) = True Then
            ' 不許可
            DispItemSwapping = True
            DispItem1ComboBox.Items.Remove(str)
            DispItemSwapping = False
            DispItem1ComboBox.Items.Add(SelectCbArray(SelectIndex2).str)
            For i = 0 To MaxSelectItem
                If str = SelectCbArray(i).str Then
                    SelectIndex2 = i
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Modes 0 and 1 hide the high-speed interval, and other modes append it back at the end of the
    ''' list. The selection is moved to index 0 before removal, so the entry being removed is never
    ''' the selected one.
    ''' </summary>
    Private Sub cbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMode.SelectedIndexChanged
        If (cbMode.SelectedIndex = 0) OrElse (cbMode.SelectedIndex = 1) Then
            If (cbIntvTime.SelectedIndex = HiSpeedIndex) Then
                cbIntvTime.SelectedIndex = 0
            End If
            If cbIntvTime.Items.Contains(intarvalVal(HiSpeedIndex).str) = True Then
                ' 不許可
                cbIntvTime.Items.Remove(intarvalVal(HiSpeedIndex).str)
            End If
        Else
            If cbIntvTime.Items.Contains(intarvalVal(HiSpeedIndex).str) = False Then
                cbIntvTime.Items.Add(intarvalVal(HiSpeedIndex).str)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each limit box is passed to checkMyTextBox on losing focus. These texts are later parsed and
    ''' scaled by 10 into the limit fields.
    ''' </summary>
    Private Sub LimitTextBox1Hi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitTextBox1Hi.Leave
        checkMyTextBox(LimitTextBox1Hi.Text)
    End Sub

    Private Sub LimitTextBox1Lo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitTextBox1Lo.Leave
        checkMyTextBox(LimitTextBox1Lo.Text)
    End Sub

    Private Sub LimitTextBox2Hi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitTextBox2Hi.Leave
        checkMyTextBox(LimitTextBox2Hi.Text)
    End Sub

    Private Sub LimitTextBox2Lo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitTextBox2Lo.Leave
        checkMyTextBox(LimitTextBox2Lo.Text)
    End Sub

    ''' <summary>
    ''' The b boxes use checkMyTextBoxb, and their texts are later scaled by 10 and narrowed to
    ''' Short.
    ''' </summary>
    Private Sub adjustValTextBox1b_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox1b.Leave
        checkMyTextBoxb(adjustValTextBox1b.Text)
    End Sub

    Private Sub adjustValTextBox2b_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox2b.Leave
        checkMyTextBoxb(adjustValTextBox2b.Text)
    End Sub

    Private Sub adjustValTextBox3b_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox3b.Leave
        checkMyTextBoxb(adjustValTextBox3b.Text)
    End Sub

    Private Sub adjustValTextBox4b_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox4b.Leave
        checkMyTextBoxb(adjustValTextBox4b.Text)
    End Sub

    ''' <summary>
    ''' The a boxes use checkMyTextBoxa, and their texts are stored as Single without scaling.
    ''' </summary>
    Private Sub adjustValTextBox1a_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox1a.Leave
        checkMyTextBoxa(adjustValTextBox1a.Text)
    End Sub

    Private Sub adjustValTextBox2a_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox2a.Leave
        checkMyTextBoxa(adjustValTextBox2a.Text)
    End Sub

    Private Sub adjustValTextBox3a_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox3a.Leave
        checkMyTextBoxa(adjustValTextBox3a.Text)
    End Sub

    Private Sub adjustValTextBox4a_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles adjustValTextBox4a.Leave
        checkMyTextBoxa(adjustValTextBox4a.Text)
    End Sub

    Private Sub FactorySettingParam_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FactorySettingParam.Enter
    End Sub

    Private Sub UserSettingParam_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserSettingParam.Enter
    End Sub

End Class
