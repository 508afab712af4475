Imports System.Data.OracleClient

''' <summary>
''' The globals that the 商品選択 dialog reads and writes: the shared DB objects, the lookup
''' dialog, the master tables of the drop-down lists, and the startup and SNAME settings.
''' </summary>
Public Module modMT2_SYOHN_SELECT

    Public Structure ラジオボタン項目
        Public mintFlag As Integer
        Public mstrGbxNm As String
        Public mintRbnFlag1 As Integer
        Public mstrSumNm1 As String
        Public mstrRbnNm1 As String
        Public mintRbnFlag2 As Integer
        Public mstrSumNm2 As String
        Public mstrRbnNm2 As String
        Public mintRbnFlag3 As Integer
        Public mstrSumNm3 As String
        Public mstrRbnNm3 As String
        Public mintRbnFlag4 As Integer
        Public mstrSumNm4 As String
        Public mstrRbnNm4 As String
        Public mintLocationX As Integer
        Public mintLocationY As Integer
        Public mintSizeWidth As Integer
        Public mintSizeHeight As Integer
    End Structure

    '---- DB ----
    Public gobjCommDB As New clsCommDB.mclsCommDB
    ''' <summary>Closed until mfrm_Load opens the database or a caller hands its connection in.</summary>
    Public gcnnMate As New OracleConnection
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN
    Public gobjTENPO As New clsTENPO.mclsTENPO
    Public gobjBUMON As New clsBUMON.mclsBUMON
    Public gobjMAKER As New clsMAKER.mclsMAKER
    Public gobjCLASS As New clsCLASS.mclsCLASS
    Public gobjSIIRE As New clsSIIRE.mclsSIIRE
    Public gobjSNAME As New clsSNAME.mclsSNAME
    ''' <summary>The code lookup dialog, one instance shown again and again.</summary>
    Public gFrmMs_Get As New frmMASTER_GET.mFrmMASTER_GET
    Public gblnDBOpen As Boolean
    Public gbln強制終了 As Boolean

    '---- Drop-down lists (CD, NM), loaded on first use ----
    Public gdtbTenpo As New DataTable
    Public gdtbBumon As New DataTable
    Public gdtbMaker As New DataTable
    Public gdtbClass As New DataTable
    Public gdtbSiire As New DataTable

    Public gudtラジオボタン項目Data(1) As ラジオボタン項目

    Public gstrAPL_PATH As String
    Public gstrVER As String
    Public gHeaderTitle As String

    '---- Startup settings ----
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    '---- SNAME 999 switches ----
    Public gintIniNewSerch As Integer
    Public gintNewMode As Integer
    Public gintDkin_Tax As Integer
    Public gintDispSort_03 As Integer
    Public gintDispSort_07 As Integer
    Public gintDispSort_06 As Integer
    Public gintDispSort_05 As Integer
    Public gintDispSort_08 As Integer
    Public gintDispSort_09 As Integer
    Public gintDispSort_14 As Integer
    Public gintDispSort_22 As Integer
    Public gintDispSort_23 As Integer
    Public gintDispSort_1308 As Integer
    Public gintDispSort_1306 As Integer
    Public gintDispSort_1303 As Integer
    Public gintDispSort_10 As Integer
    Public gintDispSort_04 As Integer

    '---- Function-key colours ----
    Public gcolB変更 As Color = Color.LightSkyBlue
    Public gcolF印字 As Color = Color.Blue
    Public gcolF削除 As Color = Color.Red

    ''' <summary>Text to Long; text that is not a number counts as 0.</summary>
    Public Function fncCheck_CLng(ByVal strValue As String) As Long
        If IsNumeric(strValue) Then Return CLng(strValue)
        Return 0
    End Function

End Module
