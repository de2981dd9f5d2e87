''' <summary>
''' Dialog for entering a serial number: on load it shows the shared serial, and on click it stores
''' the typed value as the old serial, then saves the next serial (first character plus the trailing
''' number plus one) to the shared parameters and the SN_memo setting before closing.
''' </summary>
Public Class Form_SerialInput
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Common.ParamAcc.serial_number = Me.TextBox_SNInput.Text
        Common.ParamAcc.old_serial_number = Me.TextBox_SNInput.Text
        ' Last seven characters are the number; e.g. "A0001234" becomes "A0001235", written back
        ' with seven digits.
        Dim strTargetNumber As String = Strings.Right(Common.ParamAcc.serial_number, 7)
        Dim intTargetNumber As Integer
        Try
            intTargetNumber = Integer.Parse(strTargetNumber)
        Catch
            MessageBox.Show("入力した数値を確認してください", "エラー")
            Exit Sub
        End Try
        intTargetNumber = intTargetNumber + 1
        ' 9999999 becomes 10000000, which keeps all eight digits.
        strTargetNumber = intTargetNumber.ToString("0000000")
        ' Any characters between the first and the last seven are dropped, so "AB0000001" becomes
        ' "A0000002".
        Dim first_str As String = Strings.Left(Common.ParamAcc.serial_number, 1)
        Common.ParamAcc.serial_number = first_str & strTargetNumber
        My.Settings.SN_memo = Common.ParamAcc.serial_number
        Me.Close()

    End Sub

    Private Sub Form_SerialInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextBox_SNInput.Text = Common.ParamAcc.serial_number
    End Sub

End Class
