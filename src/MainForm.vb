' Declares the designer-side part of the main form. It releases the form's component container
' when the form is disposed. It also declares the custom input text boxes, the fixed item counts
' and the default display strings, and fields for a parameter object, maintenance mode, a logo
' bitmap and two selection indices.
Imports System.Runtime.InteropServices
Imports PELVENIA.Common
Imports PELVENIA.Common.ParamAcc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form's own Dispose always runs, even if disposing the
        ' container throws.
        Try
            ' disposing is False when called during finalization, so managed components are
            ' released only on an explicit Dispose; components stays Nothing when no
            ' container-owned components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these boxes' events through Handles clauses; the adjust boxes
    ''' come in a and b pairs numbered 1 to 4.
    ''' </summary>
    Friend WithEvents LimitTextBox2Lo As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox1a As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox1b As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox2a As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox2b As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox3a As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox3b As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox4a As myTextBox.myTextBox
    Friend WithEvents adjustValTextBox4b As myTextBox.myTextBox

    'パラメータの定数の定義
    '１項目の選択数
    Private Const MaxSelectItem As Integer = 5
    '間隔時間の設定数
    Private Const MaxIntervalItem As Integer = 15
    '高速の添字
    Private Const HiSpeedIndex As Integer = 15
    '電源のオフ設定
    Private Const MaxPowerOffItem As Integer = 5
    '表示ON設定
    Private Const MaxDispOnItem As Integer = 3
    '表示OFF設定
    Private Const MaxDispOffItem As Integer = 6

    'フォーマットに関する定数の定義
    'El　Id NumberとLcd Luminanceの文字数
    Private Const myStringLength_8moji As Integer = 8
    'AcSensor Hpf Frequency　Other Companyの文字数
    Private Const myStringLength_9moji As Integer = 9

    'EL Id Numberテキストボックスの初期表示
    Private Const inputIdStr As String = "00000000"
    'Limit一段目二段目の初期表示
    Private Const limitInitStr As String = "0000.0"
    'Adjust[a, b]の初期表示 a, b共通
    Private Const adjustAInitStr As String = "1.000"
    Private Const adjustBInitStr As String = "000.0"
    'シリアルナンバー初期表示
    Private Const inputSerialStr As String = "         "
    'メーカーネーム初期表示
    Private Const inputMakerStr As String = "   NORDA"
    'モデルネーム
    Private Const inputModelStr As String = "AD-1687"

    'パラメータセクションに書込み
    Private readParam As PELVENIA.Common.ParamAcc.Parameter
    'メンテナンスモード
    Private MaintenanceMode As Integer

    'このアプリケーションの設定値
    Private Logo As System.Drawing.Bitmap

    '項目の設定値（画面寄りのデフォルト設定値）
    Private SelectIndex1 As Integer
    ''' <summary>
    ''' Like SelectIndex1, this Integer field starts at 0 until code assigns it.
    ''' </summary>
    Private SelectIndex2 As Integer
    '間隔時間の設定値（画面寄りのデフォルト設定値）
    '文字入力の許可文字種。　この中に定義されていない文字は入力許可されない。
    '文字入力の許可文字種。　フロート記号。
End Class
