Option Strict On
Option Explicit On
Imports System ' データ変換に必要
Imports System.IO ' FileOpen LOFに必要
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB arrays are declared by upper bound, so (1000) gives 1001 slots, indexes 0 through 1000;
    ''' likewise (19) gives 20 and (9) gives 10 in the three arrays below.
    ''' </summary>
    Private AR8600ReadRawData(1000) As String
    Private AR8600ReadTitleRawData(19) As String
    Private AR8600SearchRawData(19) As String
    Private AR8600ReadSplitRawData(9) As String
    ''' <summary>
    ''' State flags here are Strings compared as text, such as "OFF" and "NO", not Booleans. Without
    ''' Option Compare the comparison is Binary, so "On" never equals "ON".
    ''' </summary>
    Private Recieved As String = "NO"
    ''' <summary>
    ''' Integer counter kept next to the text flag Recieved; both start at their "nothing yet"
    ''' values, "NO" and zero.
    ''' </summary>
    Private RecievedNo As Integer = 0
    Private Adjtext As String = ""
    Private ScanLevel As Integer = 0
    Private SrialCheckSw As String = "OFF"  '1:0.1 秒毎 0:エラー表示(SRW,SRG)
    Private SrialCheck As Integer = 0
    Private Speed As Integer = 0
    Private OptionPrioStarted As Integer = 0
    Private Scan As String = "OFF"
    Private SentAtt As Integer = 0
    Private SentAuto As Integer = 0
    Private SentMd As Integer = 0
    ''' <summary>
    ''' Decimal rather than Double, so a position built by repeated addition holds the exact decimal
    ''' value.
    ''' </summary>
    Private X_position As Decimal = 0
    Private BarHeight As Decimal = 0
    Private PrioNow As String = "OFF"
    Private LcdBritnessChange As String = "OFF"
    Private DelayChange As String = "OFF"
    Private PauseChange As String = "OFF"
    Private ScanDelay As Integer = 0
    Private Delay As String = "Run"
    Private Pause As String = "Stop"
    Private LevelChange As String = "OFF"
    Private Port As String = "Close"
    ''' <summary>
    ''' An upper bound of 1 gives exactly two InitialData elements, indexes 0 and 1.
    ''' </summary>
    Private Initial(1) As InitialData   '初期設定データ(Read,Write)用
    ''' <summary>
    ''' Twenty BandData slots, indexes 0 to 19, the same count as the other (19) arrays in this
    ''' class such as BankName and AR8600No.
    ''' </summary>
    Private DataBand(19) As BandData    '分割データ(Read,Write)用
    ''' <summary>
    ''' Fixed 1001 slots; ARDataBank.Length reports 1001 whether or not the slots hold data, so
    ''' Length alone cannot tell how many entries are in use.
    ''' </summary>
    Private ARDataBank(1000) As BankData    'ノーマルデータ(Read,Write)用
    ''' <summary>
    ''' Declared as a separate Integer starting at zero, so a count of filled entries cannot come
    ''' from the array itself.
    ''' </summary>
    Private Data_Size As Integer = 0    'ARDataBank()配列サイズ用
    Private Band_Size As Integer = 0    'DataBand()配列サイズ用
    Private Subtitle_Size As Integer = 0
    Private DataNo As Integer = 0
    Private BandDataNo As Integer = 0
    ''' <summary>
    ''' Decimal keeps frequencies as exact decimal digits, so adding a step such as 0.0125 over and
    ''' over does not drift the way Double does.
    ''' </summary>
    Private LowFQ As Decimal = 0    '分割されているバンドサーチデータ用(SRG)
    Private MidFQ As Decimal = 0
    Private HighFQ As Decimal = 0
    Private Beginning As Decimal = 0
    Private BandStep As Decimal = 0
    ''' <summary>
    ''' Starts at zero like the other counters; its existing note gives it two jobs, so a change
    ''' made for one use also affects the other.
    ''' </summary>
    Private Ch As Integer = 0    'Band Table連番用(Band Data表示用) 'バンクメモリーの品番にも使用
    Private AR8600No(19) As String
    Private ARWriteTitleData(19) As String
    Private ARWriteSearchData(19) As String
    Private BankName(19) As String 'バンク名
    Private BandOpen As String = "OFF"
    ''' <summary>
    ''' Unlike the surrounding "ON"/"OFF" String flags, this is a real Boolean and is tested with
    ''' True and False rather than text comparison.
    ''' </summary>
    Private Failure As Boolean = False 'Writeデータで使用(新旧データ区別用)
    Private Bank_Size As Integer = 0 'ListBankの個数用
    Private Bank_FQ_Max As Decimal = 0  'バンク毎の最大周波数
    Private Bank_FQ_Min As Decimal = 0  'バンク毎の最小周波数
    Private Bank_FQ_Mid As Decimal = 0  'バンク毎の中間周波数
    Private PrioPosition As Integer = 0
    Private PrioBegin As String = "OFF"
    Private PortOpenAORBankChange As String = "OFF"
    Private AdjValueChange As String = "OFF"
    Private ModeChange As String = "OFF"
    Private AttChange As String = "OFF"
    Private AdjChange As String = "OFF"
    Private NoiseLimitChange As String = "OFF"
    Private AfcChange As String = "OFF"
    Private StepChange As String = "OFF"
    Private ShiftON As String = "OFF"
    Private ShiftBase As String = ""
    Private ShiftFrequency As Decimal = 0
    Private ShiftUpFrequency As Decimal = 0
    Private ShiftDownFrequency As Decimal = 0
    Private TuneDecimal As Decimal = 0
    Private FrequencyChange As String = "OFF"
    Private BandMode As String = "OFF"
    Private ScanSw As String = "OFF"
    Private ScanOff As String = "OFF"
    Private HardScan As String = "OFF"
    Private BankHardScanSw As String = "OFF"
    Private BandHardScanSw As String = "OFF"
    Private BankHardScanSwOFF As String = "OFF"
    Private BandHardScanSwOFF As String = "OFF"  'Stopはキーボードから指示2012.7.22
    Private Scandata_Size As Integer = 0
    Private Prio As String = "OFF"
    Private PrioListening As String = "OFF"

    Private TempFunction As String = ""
    Private TempMode As String = ""
    Private TempAtt As String = ""
    Private TempAdj As String = ""
    Private TempFrequency As String = ""
    Private TempStep As String = ""
    Private TempDialStep As String = ""
    Private TempDialStepAdj As String = ""
    Private TempBandNo As String = ""
    Private TempBandName As String = ""
    Private TempBandLowFQ As String = ""
    Private TempBandHighFQ As String = ""
    Private TempBankNo As String = ""
    Private TempBankTitle As String = ""
    Private TempMemoryTitle As String = ""
    Private TempBankName As String = ""
    Private TempBankMemoryNo As String = ""     'バンクメモリーの品番連番用
    Private TempBankMemoryName As String = ""   'バンクメモリーのデータネーム
    ''' <summary>
    ''' Integer copy kept next to the String temp fields, so it can take part in arithmetic without
    ''' conversion.
    ''' </summary>
    Private TempCh As Integer = 0               'バンクメモリーの継続サーチ用
    Private TempBeginning As Decimal = 0
    Private PrioDialEnd As String = "OFF"
    Private Kakikomi As String = "OK"
    Private Temp_Size As Integer = 0
    Private LogFrequency As String = ""
    Private LastLogFrequency As String = ""
    Private LogMinute As String = ""
    Private LastLogMinute As String = ""
    Private Kiroku As String = "OK"
    Private SelectMemory As String = "OFF"
    Private BankSelectRowNonScan As Integer = 0 'SelectMemoryの行取得用
    ''' <summary>
    ''' An upper bound of 0 gives a single ListBankData element; holding more than one entry would
    ''' need ReDim.
    ''' </summary>
    Private PrioData(0) As ListBankData
    Private SelectTempMemory As String = "OFF"
    Private SelectTempWriteData As String = ""
    Private ChWrite8600 As String = "OFF"
    Private ChWriteData As String = ""
    Private AR8600ReadTitle As String = "OFF"
    Private ARTitleNo As Integer = 0
    Private AR8600ReadSplit As String = "OFF"
    Private ARSplitNo As Integer = 0
    ''' <summary>
    ''' Ten slots, matching AR8600ReadSplitRawData(9), AR8600ReadSplitRawData and AR8600SplitData,
    ''' so index ranges line up across the three.
    ''' </summary>
    Private BankSplitStok(9) As String
    Private AR8600ReadData As String = "OFF"
    Private ARReadNo As Integer = 0
    Private AR8600ReadDataEnd As String = "OFF"
    Private Delete8600 As String = "OFF"
    Private DelAllData(19) As String
    Private Split8600 As String = "OFF"
    Private SplitData(19) As String
    Private Write8600 As String = "OFF"
    Private WriteTitle8600 As String = "OFF"
    Private AR8600ReadSearchData As String = "OFF"
    Private ARReadSearchNo As Integer = 0
    Private AR8600ReadSearchDataEnd As String = "OFF"
    Private WriteSearch8600 As String = "OFF"
    Private Flashing As String = "OFF"

    '分割バンク用変数
    Private AR8600SplitData(9) As Integer               'SRS,SRU,SRDサーチ情報用　 ?ND,?Dn,?Upでサーチ条件設定で使用 (SRG)にも使用
    ''' <summary>
    ''' 1001 slots, the same bound as AR8600ReadRawData and ARDataBank, so one index can address all
    ''' three.
    ''' </summary>
    Private ARWriteData(1000) As String      'Read時にAR8600サーチ情報を指定配列に分ける際に使 (SRW)で同じく使用


    '印刷関係
    Private PageSettingBank As New System.Drawing.Printing.PageSettings  'BANK・SUBTITLEページ設定用インスタンス
    ''' <summary>
    ''' Each New creates its own PageSettings instance, so margins or orientation chosen for one
    ''' kind of printout do not carry over to the others.
    ''' </summary>
    Private PageSettingBand As New System.Drawing.Printing.PageSettings  'BAND情報ページ設定用インスタンス
    Private PageSettingLog As New System.Drawing.Printing.PageSettings   'プリントページ設定用インスタンスを生成する

    ''' <summary>
    ''' InitializeComponent creates and lays out the form's controls; any code that touches those
    ''' controls must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even if disposing the contained components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched; components stays Nothing if no component was ever registered,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same disposing flag on so the base Form releases its own window handle
            ' and resources in the matching mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
