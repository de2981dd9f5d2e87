' Loads the device parameter block from a chosen disk into the form, resets the form to factory
' defaults, and writes the form back as a new parameter block. Load clears SelectedDisk and sets
' up the controls. Shown then asks for a disk, reads the block into readParam and passes it to
' SetControlValue. The Setting button builds a fresh Parameter from the controls, copies a few
' internal fields from readParam, and writes it to SelectedDisk. The checkMyTextBox helpers turn
' free text into the fixed decimal formats that SetControlValue produces and that the Setting
' handler parses back. The byte helpers move fixed-length text between structures and arrays.
Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Private Definitions "


#End Region

#Region " Private Values "

    ' 選択されているディスク名

    ' この起動時（Design後）に作成する展開オブジェクト

#End Region

#Region " Controls "

#End Region

#Region " Private Method "

    ''' <summary>
    ''' Controls change only when CheckParameter accepts the block; otherwise every control keeps
    ''' its current value. Interval, power-off and display-on are stored as values, so each one is
    ''' matched against its value table, and a value with no match leaves that control's selection
    ''' unchanged.
    ''' </summary>
    Private Sub SetControlValue(ByRef Prm As Common.ParamAcc.Parameter)

        ' Declaring ba(8) gives nine elements, 0 to 8, which is exactly what
        ' PrmStructToByteArray_10Byte fills. The same array is reused for ID, serial, maker and
        ' model, and each copy overwrites all nine positions.
        Dim ba(8) As Byte
        Dim i As Integer

        ' チェックサムok
        If Common.ParamAcc.CheckParameter(Prm) Then

            'Mode
            cbMode.SelectedIndex = Prm.measMode

            'Interval time   20101209addd[MB-01-001-06]
            For i = 0 To MaxIntervalItem
                ' The loop position i is the combo index, so intarvalVal must list its entries in
                ' the same order as the cbIntvTime items.
                If Prm.interval = intarvalVal(i).val Then
                    cbIntvTime.SelectedIndex = i
                    Exit For
                End If
            Next

            'Display item
            For i = 0 To MaxSelectItem
                If Prm.dispItem1 = SelectCbArray(i).val Then
                    ' Each display-item list holds only part of SelectCbArray, so the position is
                    ' found by text rather than by i. List 1 lacks the entry that list 2 shows, so
                    ' list 2 first moves to its next entry, which gives that entry back to list 1.
                    If DispItem1ComboBox.Items.Contains(SelectCbArray(i).str) = False Then
                        ' Mod wraps the step around the list, for example with 5 items and index 4
                        ' the new index is (4 + 1) Mod 5 = 0.
                        DispItem2ComboBox.SelectedIndex = (DispItem2ComboBox.SelectedIndex + 1) Mod DispItem2ComboBox.Items.Count
                    End If
                    ' If the text is still not in the list, IndexOf returns -1 and setting
                    ' SelectedIndex to -1 clears the selection.
                    DispItem1ComboBox.SelectedIndex = DispItem1ComboBox.Items.IndexOf(SelectCbArray(i).str)
                    Exit For
                End If
            Next

            ' List 2 is matched after list 1 has been set, so the lookup works on list 2's items
            ' as they stand after that selection.
            For i = 0 To MaxSelectItem
                If Prm.dispItem2 = SelectCbArray(i).val Then
                    DispItem2ComboBox.SelectedIndex = DispItem2ComboBox.Items.IndexOf(SelectCbArray(i).str)
                    Exit For
                End If
            Next

            'Temp.unit
            TempUnitComboBox.SelectedIndex = Prm.tempFormat

            'Data full
            cbRecordingMode.SelectedIndex = Prm.dataFull

            'Buzzer
            BuzzerComboBox.SelectedIndex = Prm.buzzerOut

            'Decimal point
            cbDecimalPoint.SelectedIndex = Prm.decimalPoint

            'Baudrate
            cbBaudrate.SelectedIndex = Prm.baudRate

            'Data bit & parity
            cbLenParity.SelectedIndex = Prm.dataBit

            'Terminator
            TerminateComboBox.SelectedIndex = Prm.terminator

            'Power OFF delay time
            For i = 0 To MaxPowerOffItem
                If Prm.powerSave = PowerOffVal(i).val Then
                    PowerOffComboBox.SelectedIndex = i
                    Exit For
                End If
            Next

            'Date Order
            cbDateOrder.SelectedIndex = Prm.dateFormat

            'NO
            PrmStructToByteArray_10Byte(ba, Prm.id)
            ' The nine bytes are decoded with code page 932, and trailing zero bytes become NUL
            ' characters in the text rather than being trimmed.
            inputIdTextBox.Text = Encoding.GetEncoding(932).GetString(ba)

            ' LCD 20110125delb[MB-02-01-14]
            cbLcdLuminance.SelectedIndex = Prm.LcdLuminance - 25

            'Manual Set  20101112add[MB-01-001-03]
            Dim dt As New DateTime
            Try
                ' The year is stored as an offset from 2000, so 11 gives 2011. Field values that
                ' form no real date, such as month 0 or 31 in a 30-day month, make the constructor
                ' throw, and the current time is used instead.
                dt = New DateTime(Prm.year + 2000, Prm.month, Prm.day, Prm.hour, Prm.min, Prm.sec)
            Catch ex As Exception
                ' 例外発生
                dt = DateTime.Now
            End Try
            ' Because of the fallback above, the picker always receives a valid date.
            dtpickManual.Value = dt

            'Limit value1 Hi  20101209add[MB-01-001-05]
            If Prm.Limit1_Hi_val1 = 1 Then
                ' A stored 1 means on, and any other value means off. Both radio buttons are set
                ' explicitly, so the pair never shows a stale state.
                rbtunLimit1_hi_on.Checked = True
                rbtunLimit1_hi_off.Checked = False
            Else
                rbtunLimit1_hi_on.Checked = False
                rbtunLimit1_hi_off.Checked = True
            End If

            'Limit value1 Lo  20101209add[MB-01-001-05]
            If Prm.Limit1_Lo_val1 = 1 Then
                rbtunLimit1_lo_on.Checked = True
                rbtunLimit1_lo_off.Checked = False
            Else
                rbtunLimit1_lo_on.Checked = False
                rbtunLimit1_lo_off.Checked = True
            End If

            ' 20110224add[MB-02-01-12]
            Dim fval As Single
            ' Limits are stored as whole tenths. The number is converted to text and parsed back,
            ' so 255 becomes 25.5 and is then shown with the limitInitStr format.
            fval = Single.Parse(Prm.Limit1_Hi_val2) / 10
            LimitTextBox1Hi.Text = fval.ToString(limitInitStr)

            ' 20110224add[MB-02-01-12]
            fval = Single.Parse(Prm.Limit1_Lo_val2) / 10
            LimitTextBox1Lo.Text = fval.ToString(limitInitStr)

            'Limit value2 Hi  20101209add[MB-01-001-05]
            If Prm.Limit2_Hi_val1 = 1 Then
                ' The second limit pair follows the same on/off rule as the first pair.
                rbtunLimit2_hi_on.Checked = True
                rbtunLimit2_hi_off.Checked = False
            Else
                rbtunLimit2_hi_on.Checked = False
                rbtunLimit2_hi_off.Checked = True
            End If

            'Limit value2 Lo  20101209add[MB-01-001-05]
            If Prm.Limit2_Lo_val1 = 1 Then
                rbtunLimit2_lo_on.Checked = True
                rbtunLimit2_lo_off.Checked = False
            Else
                rbtunLimit2_lo_on.Checked = False
                rbtunLimit2_lo_off.Checked = True
            End If

            ' 20110224add[MB-02-01-12]
            fval = Single.Parse(Prm.Limit2_Hi_val2) / 10
            LimitTextBox2Hi.Text = fval.ToString(limitInitStr)

            ' 20110224add[MB-02-01-12]
            fval = Single.Parse(Prm.Limit2_Lo_val2) / 10
            LimitTextBox2Lo.Text = fval.ToString(limitInitStr)

            'Serial Number
            PrmStructToByteArray_10Byte(ba, Prm.serialNumber)
            ' The serial number keeps all nine bytes, which matches the nine bytes that the
            ' Setting handler writes for it.
            inputSerialNumberTextBox.Text = Encoding.GetEncoding(932).GetString(ba)

            'Maker Name
            PrmStructToByteArray_10Byte(ba, Prm.makerName)
            ' The ninth byte is zeroed, so at most eight characters are shown, matching the eight
            ' bytes that the Setting handler writes for the maker name.
            ba(8) = 0
            inputMakerNameTextBox.Text = Encoding.GetEncoding(932).GetString(ba)

            'Model Name
            PrmStructToByteArray_10Byte(ba, Prm.modelName)
            ' The model name is cut to eight characters in the same way as the maker name.
            ba(8) = 0
            inputModelNameTextBox.Text = Encoding.GetEncoding(932).GetString(ba)

            ' VIP ＨPF  20101209add[MB-01-001-09]
            VipHpfComboBox.SelectedIndex = Prm.highPass

            ' Display ON Time  20101209add[MB-01-001-11]
            For i = 0 To MaxDispOnItem
                ' The display-on time is matched by value, like the interval, so dispOnVal must
                ' follow the order of the DisplayTimeComboBox items.
                If Prm.dispOn = dispOnVal(i).val Then
                    DisplayTimeComboBox.SelectedIndex = i
                    Exit For
                End If
            Next

            ' Other Company Data(XML =Maker, OFF=own)  20101209add[MB-01-001-12]
            OtherCompanyComboBox.SelectedIndex = Prm.company

            ' Adjust a1　小数点以下3
            adjustValTextBox1a.Text = Prm.adjustVal1a.ToString("0.000")
            ' Adjust a2　小数点以下3
            adjustValTextBox2a.Text = Prm.adjustVal2a.ToString("0.000")
            ' Adjust a3　小数点以下3
            adjustValTextBox3a.Text = Prm.adjustVal3a.ToString("0.000")
            ' Adjust a4　小数点以下3
            adjustValTextBox4a.Text = Prm.adjustVal4a.ToString("0.000")

            ' Adjust b1　小数点以下1 20101125addd
            fval = Single.Parse(Prm.adjustVal1b) / 10
            ' The b adjustments are also stored in tenths, for example -125 is shown as -12.5
            ' using the adjustBInitStr format.
            adjustValTextBox1b.Text = fval.ToString(adjustBInitStr)

            ' Adjust b2　小数点以下1 20101125addd
            fval = Single.Parse(Prm.adjustVal2b) / 10
            adjustValTextBox2b.Text = fval.ToString(adjustBInitStr)

            ' Adjust b3　小数点以下1 20101125addd
            fval = Single.Parse(Prm.adjustVal3b) / 10
            adjustValTextBox3b.Text = fval.ToString(adjustBInitStr)

            ' Adjust b4　小数点以下1 20101125addd
            fval = Single.Parse(Prm.adjustVal4b) / 10
            adjustValTextBox4b.Text = fval.ToString(adjustBInitStr)

        End If

    End Sub

    ''' <summary>
    ''' Only data000 to data007 are copied, eight bytes, so ba needs at least eight elements and
    ''' data008 is ignored.
    ''' </summary>
    Private Sub PrmStructToByteArray_9Byte(ByRef ba() As Byte, ByVal val As Common.ParamAcc._9BYTE)
        ba(0) = val.data000
        ba(1) = val.data001
        ba(2) = val.data002
        ba(3) = val.data003
        ba(4) = val.data004
        ba(5) = val.data005
        ba(6) = val.data006
        ba(7) = val.data007
    End Sub

    ''' <summary>
    ''' Eight bytes are copied and data008 is forced to zero, so the structure ends with a zero byte
    ''' whatever the array holds.
    ''' </summary>
    Private Sub ByteArrayToPrmStruct_9Byte(ByRef val As Common.ParamAcc._9BYTE, ByVal ba() As Byte)
        val.data000 = ba(0)
        val.data001 = ba(1)
        val.data002 = ba(2)
        val.data003 = ba(3)
        val.data004 = ba(4)
        val.data005 = ba(5)
        val.data006 = ba(6)
        val.data007 = ba(7)
        val.data008 = 0
    End Sub

    ''' <summary>
    ''' Nine fields, data000 to data008, are copied, so ba needs at least nine elements; data009 is
    ''' never read.
    ''' </summary>
    Private Sub PrmStructToByteArray_10Byte(ByRef ba() As Byte, ByVal val As Common.ParamAcc._10BYTE)
        ba(0) = val.data000
        ba(1) = val.data001
        ba(2) = val.data002
        ba(3) = val.data003
        ba(4) = val.data004
        ba(5) = val.data005
        ba(6) = val.data006
        ba(7) = val.data007
        ba(8) = val.data008
    End Sub

    ''' <summary>
    ''' ba(0) to ba(8) are copied, so a shorter array raises an index error. data009 is forced to
    ''' zero, so the structure always ends with a zero byte.
    ''' </summary>
    Private Sub ByteArrayToPrmStruct_10Byte(ByRef val As Common.ParamAcc._10BYTE, ByVal ba() As Byte)
        val.data000 = ba(0)
        val.data001 = ba(1)
        val.data002 = ba(2)
        val.data003 = ba(3)
        val.data004 = ba(4)
        val.data005 = ba(5)
        val.data006 = ba(6)
        val.data007 = ba(7)
        val.data008 = ba(8)
        val.data009 = 0
    End Sub

    ''' <summary>
    ''' SelectedDisk is left unchanged if no drive is listed, the list call fails or the dialog is
    ''' cancelled. The caller treats an empty value as "no disk".
    ''' </summary>
    Private Sub SelectDisk()

        Dim drlist As System.Collections.ArrayList
        Dim drive As String

        Dim ds As New DiskSelectDlg

        ' 1 または 2 本体のドライブ名一覧を求める
        Try
            drlist = Common.DiskIo.MakeDiskList() ' Diskが無ければ例外が発生する
        Catch
            ' When the list call fails, an empty list is used, so the count check below skips the
            ' dialog and SelectedDisk stays as it was.
            drlist = New System.Collections.ArrayList
        End Try

        ' 3 ダイアログのドライブセレクトコンボボックスの中身作成
        For Each drive In drlist
            ds.cmbDrive.Items.Add(drive)
        Next

        ' 20101021 add
        If ds.cmbDrive.Items.Count <> 0 Then
            ' Preselecting the first drive means that pressing OK without touching the combo still
            ' returns a drive.
            ds.cmbDrive.SelectedIndex = 0

            ds.lblDrive.Text = My.Resources.CommonDrive
            ds.btnOK.Text = My.Resources.CommonOK
            ds.btnCansel.Text = My.Resources.CommonCancel

            Dim res As DialogResult = ds.ShowDialog(Me)
            If res = DialogResult.OK Then
                ' SelectedItem is an Object holding the drive string added above, and it is
                ' converted implicitly on assignment.
                SelectedDisk = ds.cmbDrive.SelectedItem
            End If
        End If

        ' Dispose runs on every path, including when the dialog was never shown.
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Truncates the text to one decimal place rather than rounding, and clamps it to -9999.9
    ''' through 9999.9. For example "12.34" becomes "12.340", is cut to "12.3", and 123 tenths is in
    ''' range, so it is formatted with limitInitStr; "20000" gives 200000 tenths and becomes
    ''' "9999.9". Non-numeric text is replaced by limitInitStr.
    ''' </summary>
    Public Sub checkMyTextBox(ByRef myStr As String)

        ' 0=空 未入力 または 数字でない文字
        ' 1文字以上 数字のみ　ならば、 変換する
        If IsNumeric(myStr) Then
            ' 小数点'99.' 小数点以下1桁の数字'99.9'にし、それと同じ意味の文字列を返す

            ' まず小数点以下1桁にする
            Dim iDot As Integer = myStr.IndexOf(".")
            ' A dot at position 0, as in ".55", or no dot at all (-1) skips the truncation, and
            ' the value is then only reformatted.
            If 0 < iDot Then ' 1文字目が小数点でない
                ' 小数点以下１桁にする
                ' 1 9.   -> 9.0
                ' 2 9.1  -> 9.1
                ' 3 9.12 -> 9.1 小数点以下1桁なので、1桁処理する。
                myStr = myStr + "0"
                ' Appending "0" first ensures that "9." still has a digit after the dot. The
                ' substring keeps everything up to and including one digit after the dot.
                myStr = myStr.Substring(0, iDot + 1 + 1)
            End If

            ' 変換する
            Dim fCnv As Single = Single.Parse(myStr)
            ' 既定値＋-9999.0、s- 9999.9の文字列に変える
            Dim iBoarder As Integer = CInt(fCnv * 10)
            ' Comparing whole tenths avoids float edge cases at the limits: 9999.9 times 10 gives
            ' 99999 and is kept.
            If iBoarder < -99999 Then
                myStr = "-9999.9"
            ElseIf 99999 < iBoarder Then
                myStr = "9999.9"
            Else
                ' limitInitStr serves as the format here and as the fallback text below. The
                ' Setting handler parses these boxes with Single.Parse, so limitInitStr must also
                ' read as a number.
                myStr = fCnv.ToString(limitInitStr)
            End If

        Else
            ' 数字で無い場合にも数字を入れる
            myStr = limitInitStr

        End If

    End Sub

    ''' <summary>
    ''' Works like checkMyTextBox but keeps three decimals and clamps to 0.500 through 2.000. For
    ''' example "1.23456" is padded and cut to "1.234", which is 1234 thousandths and in range; "3"
    ''' is 3000 thousandths and becomes "2.000". Non-numeric text becomes adjustAInitStr.
    ''' </summary>
    Public Sub checkMyTextBoxa(ByRef myStr As String)

        ' 0=空 未入力 または 数字でない文字
        ' 1文字以上 数字のみ　ならば、 変換する
        If IsNumeric(myStr) Then
            ' 小数点'99.' 小数点以下3桁の数字'9.999'にし、それと同じ意味の文字列を返す
            ' 計算を楽にする為'9.999'の一種類にする

            ' まず小数点以下3桁にする
            Dim iDot As Integer = myStr.IndexOf(".")
            If 0 < iDot Then ' 1文字目が小数点でない
                myStr = myStr + "000"
                ' iDot + 3 + 1 keeps the dot plus three digits, and the "000" padding guarantees
                ' that those digits exist.
                myStr = myStr.Substring(0, iDot + 3 + 1)
            End If

            ' 変換する
            Dim fCnv As Single = Single.Parse(myStr)
            Dim iBoarder As Integer = CInt(fCnv * 1000)
            ' 0.500-2.000
            If iBoarder < 500 Then
                ' Anything below 500 thousandths is raised to the lower bound, for example "0.1"
                ' gives 100 and becomes "0.500".
                myStr = "0.500"
            ElseIf 2000 < iBoarder Then
                myStr = "2.000"
            Else
                myStr = fCnv.ToString("0.000")
            End If

        Else
            ' 数字で無い場合にも数字を入れる
            myStr = adjustAInitStr

        End If

    End Sub

    ''' <summary>
    ''' Works like checkMyTextBox with one decimal, but clamps to -999.9 through 999.9 and uses
    ''' adjustBInitStr as both the format and the fallback. That range in tenths, up to 9999, fits
    ''' the CShort conversion that the Setting handler applies.
    ''' </summary>
    Public Sub checkMyTextBoxb(ByRef myStr As String)

        '20101125update[MB-01-001-08]

        ' 0=空 未入力 または 数字でない文字
        ' 1文字以上 数字のみ　ならば、 変換する
        If IsNumeric(myStr) Then
            ' 小数点'99.' 小数点以下1桁の数字'99.9'にし、それと同じ意味の文字列を返す
            '
            ' まず小数点以下1桁にする
            Dim iDot As Integer = myStr.IndexOf(".")
            If 0 < iDot Then ' 1文字目が小数点でない
                ' 小数点以下１桁にする
                ' 1 9.   -> 9.0
                ' 2 9.1  -> 9.1
                ' 3 9.12 -> 9.1 小数点以下1桁なので、1桁処理する。
                myStr = myStr + "0"
                myStr = myStr.Substring(0, iDot + 1 + 1)
            End If

            ' 変換する
            Dim fCnv As Single = Single.Parse(myStr)
            ' 既定値＋-999.0、- 999.9の文字列に変える
            Dim iBoarder As Integer = CInt(fCnv * 10)
            ' For example "-1000" gives -10000 tenths, which is below -9999, so the text becomes
            ' "-999.9".
            If iBoarder < -9999 Then
                myStr = "-999.9"
            ElseIf 9999 < iBoarder Then
                myStr = "999.9"
            Else
                myStr = fCnv.ToString(adjustBInitStr)
            End If

        Else
            ' 数字で無い場合にも数字を入れる
            myStr = adjustBInitStr

        End If


    End Sub

#End Region

#Region " Control Events "

    ''' <summary>
    ''' Resets the disk choice and the user mode, then puts the controls in their initial state
    ''' before the form is shown.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' SelectedDisk starts empty so that Shown can tell when the dialog was cancelled or no
        ' drive was found.
        SelectedDisk = String.Empty

        Logo = My.Resources.AND_logo_Blue


        SetType(MODE_NAME.UserMode)

        Call InitControlValue()

    End Sub

    ''' <summary>
    ''' The disk dialog opens only once the form is visible, so the form can be passed as its owner.
    ''' With no disk, or when the read returns non-zero, the Setting button stays disabled, so
    ''' nothing is written without a block in readParam.
    ''' </summary>
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Call SelectDisk()

        If SelectedDisk = String.Empty Then
            Me.Text &= " : None"
            btnSetting.Enabled = False
            Return
        End If

        Me.Text &= " : " & SelectedDisk

        ' Data Read
        Dim res As Integer = Common.ParamAcc.GetParameter(SelectedDisk, readParam)

        ' A checksum failure inside SetControlValue leaves the controls untouched but keeps the
        ' Setting button enabled.
        If res = 0 Then
            Call SetControlValue(readParam)
        Else
            btnSetting.Enabled = False ' 20101021 addd
        End If


    End Sub

    ''' <summary>
    ''' Restores default selections. Serial, maker, model, VIP HPF, display time, company and the
    ''' adjustments are reset only in FactoryMode; in other modes those controls keep their current
    ''' values.
    ''' </summary>
    Private Sub btnFactDef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFactDef.Click

        cbMode.SelectedIndex = 0
        cbIntvTime.SelectedIndex = 7 ' 20101209add[MB-01-001-06]
        ' The two indexes match the first item of each rebuilt list below, entry 0 for list 1 and
        ' entry 1 for list 2.
        SelectIndex1 = 0
        SelectIndex2 = 1

        ' Both lists are rebuilt so that entry 0 appears only in list 1 and entry 1 only in list
        ' 2, while entries 2 to 5 appear in both.
        DispItem1ComboBox.Items.Clear()
        DispItem1ComboBox.Items.Add(SelectCbArray(0).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(2).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(3).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(4).str)
        DispItem1ComboBox.Items.Add(SelectCbArray(5).str)
        DispItem1ComboBox.SelectedIndex = 0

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
        PowerOffComboBox.SelectedIndex = 1
        cbDateOrder.SelectedIndex = 0

        rbtnTimeAuto.Checked = True
        rbtnTimeManual.Checked = False

        inputIdTextBox.Text = inputIdStr

        ' CLOCK(Date Time Fact Default)
        dtpickManual.Value = DateTime.Now

        ' LCD 20110125delb[MB-02-01-14]
        cbLcdLuminance.SelectedIndex = 15

        rbtunLimit1_hi_on.Checked = False
        rbtunLimit1_hi_off.Checked = True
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

        If ActMode = MODE_NAME.FactoryMode Then

            inputSerialNumberTextBox.Text = inputSerialStr
            inputMakerNameTextBox.Text = inputMakerStr
            inputModelNameTextBox.Text = inputModelStr

            '1710  VIP HPF
            VipHpfComboBox.SelectedIndex = 0

            '20120121  Display Time
            DisplayTimeComboBox.SelectedIndex = 0

            '1710 Company
            OtherCompanyComboBox.SelectedIndex = 0

            adjustValTextBox1a.Text = adjustAInitStr
            adjustValTextBox1b.Text = adjustBInitStr

            adjustValTextBox2a.Text = adjustAInitStr
            adjustValTextBox2b.Text = adjustBInitStr

            adjustValTextBox3a.Text = adjustAInitStr
            adjustValTextBox3b.Text = adjustBInitStr

            adjustValTextBox4a.Text = adjustAInitStr
            adjustValTextBox4b.Text = adjustBInitStr

        End If

    End Sub

    ''' <summary>
    ''' Builds a new Parameter entirely from the controls and writes it to SelectedDisk. The button
    ''' is disabled for the duration of the write and enabled again after the result message.
    ''' </summary>
    Private Sub btnSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetting.Click

        Dim i As Integer
        Dim j As Integer
        Dim prm As New Common.ParamAcc.Parameter
        Dim retVal As Integer
        ' tba is replaced by each GetBytes result. tba2 is a fresh zero-filled array that is
        ' reused for every text field, and nine of its ten bytes are read by
        ' ByteArrayToPrmStruct_10Byte.
        Dim tba(9) As Byte
        Dim tba2(9) As Byte

        '連続クリックを防ぐため押されたボタン(OK)を無効に(ダイアログを閉じないように)する
        btnSetting.Enabled = False

        'Clock
        Dim oDatetime As DateTime = DateTime.Now
        If rbtnTimeAuto.Checked = False Then 'Line projectname
            oDatetime = dtpickManual.Value 'Line projectname 20101112addd[MB-01-001-03]
        End If

        ' The year is stored as an offset from 2000 and clamped to 0 to 99, so 2011 gives 11 and
        ' 1999 is saved as 0.
        If oDatetime.Year < 2000 Then
            prm.year = 0
        ElseIf oDatetime.Year > 2099 Then
            prm.year = 99
        Else
            prm.year = CByte(oDatetime.Year - 2000)
        End If
        prm.month = CByte(oDatetime.Month)
        prm.day = CByte(oDatetime.Day)
        prm.hour = CByte(oDatetime.Hour)
        prm.min = CByte(oDatetime.Minute)
        prm.sec = CByte(oDatetime.Second)

        'Mode
        prm.measMode = CUShort(cbMode.SelectedIndex)

        'Interval Time  20101209add[MB-01-001-06]
        prm.interval = intarvalVal(cbIntvTime.SelectedIndex).val

        'Display item1
        prm.dispItem1 = CUShort(SelectIndex1)

        'Display item2
        prm.dispItem2 = CUShort(SelectIndex2)

        'Temp.unit
        prm.tempFormat = CUShort(TempUnitComboBox.SelectedIndex)

        'Data full
        prm.dataFull = CUShort(cbRecordingMode.SelectedIndex)

        'Buzzer
        prm.buzzerOut = CUShort(BuzzerComboBox.SelectedIndex)

        'Decimal point
        prm.decimalPoint = CUShort(cbDecimalPoint.SelectedIndex)

        'Baudrate
        prm.baudRate = CUShort(cbBaudrate.SelectedIndex)

        'Data bit & parity
        prm.dataBit = CUShort(cbLenParity.SelectedIndex)

        'Terminator
        prm.terminator = CUShort(TerminateComboBox.SelectedIndex)

        'Power OFF delay time
        prm.powerSave = PowerOffVal(PowerOffComboBox.SelectedIndex).val

        'Date Order
        prm.dateFormat = CUShort(cbDateOrder.SelectedIndex)

        'NO
        tba = Encoding.ASCII.GetBytes(inputIdTextBox.Text)
        ' ASCII encoding replaces non-ASCII characters with '?', while SetControlValue reads these
        ' fields with code page 932.
        j = tba.Length
        ' The ID keeps eight bytes, and any remaining positions are zero-padded. tba2(8) is still
        ' zero from the new array.
        For i = 0 To 7
            If i < j Then 'Line projectname Length→j
                tba2(i) = tba(i)
            Else
                tba2(i) = 0
            End If
        Next
        ByteArrayToPrmStruct_10Byte(prm.id, tba2)

        ' LCD 20110125delb[MB-02-01-14]
        prm.LcdLuminance = CUShort(cbLcdLuminance.SelectedIndex + 25)

        'Limit value1 Hi
        '' 20110303add[MB-02-01-12]
        If rbtunLimit1_hi_on.Checked = False Then
            prm.Limit1_Hi_val1 = 0
        Else
            prm.Limit1_Hi_val1 = 1
        End If
        ' The limit is stored in whole tenths, the reverse of the /10 in SetControlValue, so 25.5
        ' becomes 255.
        prm.Limit1_Hi_val2 = Integer.Parse(Single.Parse(LimitTextBox1Hi.Text) * 10)

        'Limit value1 Lo
        '' 20110303add[MB-02-01-12]
        If rbtunLimit1_lo_on.Checked = False Then
            prm.Limit1_Lo_val1 = 0
        Else
            prm.Limit1_Lo_val1 = 1
        End If
        prm.Limit1_Lo_val2 = Integer.Parse(Single.Parse(LimitTextBox1Lo.Text) * 10)

        'Limit value2 Hi
        '' 20110303add[MB-02-01-12]
        If rbtunLimit2_hi_on.Checked = False Then
            prm.Limit2_Hi_val1 = 0
        Else
            prm.Limit2_Hi_val1 = 1
        End If
        prm.Limit2_Hi_val2 = Integer.Parse(Single.Parse(LimitTextBox2Hi.Text) * 10)

        'Limit value2 Lo
        '' 20110303add[MB-02-01-12]
        If rbtunLimit2_lo_on.Checked = False Then
            prm.Limit2_Lo_val1 = 0
        Else
            prm.Limit2_Lo_val1 = 1
        End If

        prm.Limit2_Lo_val2 = Integer.Parse(Single.Parse(LimitTextBox2Lo.Text) * 10)

        'Serial numbers
        tba = Encoding.ASCII.GetBytes(inputSerialNumberTextBox.Text)
        j = tba.Length
        ' The serial number copies nine bytes, one more than the ID, maker and model fields, so a
        ' ninth character is kept.
        For i = 0 To 8
            If i < j Then 'Line projectname Length→j
                tba2(i) = tba(i)
            Else
                tba2(i) = 0
            End If
        Next
        ByteArrayToPrmStruct_10Byte(prm.serialNumber, tba2)
        ' The ninth byte is cleared here because the serial loop filled it, so maker and model get
        ' a zero ninth byte.
        tba2(8) = 0

        'Maker Name
        tba = Encoding.ASCII.GetBytes(inputMakerNameTextBox.Text)
        j = tba.Length
        ' The maker name keeps eight bytes, matching the eight that SetControlValue displays.
        For i = 0 To 7
            If i < j Then 'Line projectname Length→j
                tba2(i) = tba(i)
            Else
                tba2(i) = 0
            End If
        Next
        ByteArrayToPrmStruct_10Byte(prm.makerName, tba2)

        'Model Name
        tba = Encoding.ASCII.GetBytes(inputModelNameTextBox.Text)
        j = tba.Length
        For i = 0 To 7
            If i < j Then 'Line projectname Length→j
                tba2(i) = tba(i)
            Else
                tba2(i) = 0
            End If
        Next
        ByteArrayToPrmStruct_10Byte(prm.modelName, tba2)

        ' VIP ＨPF  20101209add[MB-01-001-09]
        prm.highPass = CUShort(VipHpfComboBox.SelectedIndex)

        ' Display ON Time  20101209add[MB-01-001-11]
        prm.dispOn = dispOnVal(DisplayTimeComboBox.SelectedIndex).val

        ' Other Company Data(XML =Maker, OFF=own)  20101209add[MB-01-001-12]
        prm.company = CUShort(OtherCompanyComboBox.SelectedIndex)

        ' meas.val1a1～ 5
        ' Adjust a1　小数点以下3
        prm.adjustVal1a = Single.Parse(adjustValTextBox1a.Text)

        ' Adjust a2　小数点以下3
        prm.adjustVal2a = Single.Parse(adjustValTextBox2a.Text)

        ' Adjust a3　小数点以下3
        prm.adjustVal3a = Single.Parse(adjustValTextBox3a.Text)

        ' Adjust a4　小数点以下3
        prm.adjustVal4a = Single.Parse(adjustValTextBox4a.Text)

        ' Adjust b1　小数点以下1 20101125addd
        prm.adjustVal1b = CShort(Integer.Parse(Single.Parse(adjustValTextBox1b.Text) * 10))

        ' Adjust b2　小数点以下1 20101125addd
        prm.adjustVal2b = CShort(Integer.Parse(Single.Parse(adjustValTextBox2b.Text) * 10))

        ' Adjust b3　小数点以下1 20101125addd
        prm.adjustVal3b = CShort(Integer.Parse(Single.Parse(adjustValTextBox3b.Text) * 10))

        ' Adjust b4　小数点以下1 20101125addd
        prm.adjustVal4b = CShort(Integer.Parse(Single.Parse(adjustValTextBox4b.Text) * 10))

        ' 内部情報の転写
        prm.dataId = readParam.dataId
        ' Fields that no control shows are carried over from the last read so that the write keeps
        ' them unchanged.
        prm.dispForm = readParam.dispForm
        prm.fileName = readParam.fileName

        ' Data Write
        retVal = Common.ParamAcc.SetParameter(SelectedDisk, prm)

        ' A zero return is treated as success, and any other value shows the failure message.
        If retVal = 0 Then
            MessageBox.Show(My.Resources.MsgComplete, My.Resources.Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else
            ' The button is enabled again after either message.
            MessageBox.Show(My.Resources.MsgFailure, My.Resources.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        '連続クリックを防ぐため押されたボタン(OK)を有効にする
        btnSetting.Enabled = True

    End Sub

#End Region

End Class
