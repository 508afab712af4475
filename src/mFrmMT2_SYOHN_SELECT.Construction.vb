Option Strict On
Option Explicit On

Imports clsSYOHN
Imports clsBUMON
Imports clsCLASS
Imports clsSIIRE
Imports clsCommDB

Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    Public WithEvents rbn定価 As System.Windows.Forms.RadioButton
    Public WithEvents rbn売単価 As System.Windows.Forms.RadioButton

    Public mblnTaxMode As Boolean = False

    Public mintSiire_Type As Integer = 0
    Public mstrSiire As String = "仕入先*:"
    Public mintSiire_CD As Integer = 0
    Public mstrSiire_NM As String = ""

    Private mconCONTROL As New Control
    Public mbln初期表示 As Boolean = False
    Private cntTextBox(12) As TextBox
    Private mDBTable As New DataTable
    Private mDBTableOut As New DataTable
    Private Fkey(24) As Boolean
    Private mstr画面定義_File As String = "\INI\MT2_SYOHN_SELECT.xml"
    Private Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Public mXml画面定義 As New XmlData

    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
    Private mintMax_項目 As Integer = 24
    ''' <summary>
    ''' Field initializers run in declaration order, so mintMax_項目 must stay declared above this
    ''' line. Changing mintMax_項目 later does not resize the array.
    ''' </summary>
    Public gudt項目Data(mintMax_項目) As 項目
    ''' <summary>
    ''' Write-only. It fills the shared gobjCommDB and gcnnMate, so it must be set before the dialog
    ''' touches the database. Passing Nothing throws at Value.mcnnMate.
    ''' </summary>
    Public WriteOnly Property CommDB() As clsCommDB.mclsCommDB
        Set(ByVal Value As clsCommDB.mclsCommDB)
            gobjCommDB = Value
            gcnnMate = Value.mcnnMate
        End Set
    End Property


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' This runs after the field initializers, so multi-select starts on; callers turn it off
        ' after New.
        mblnMultiSelect = True
        mbln初期表示 = False
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Closes the connection only when this dialog opened it (gblnDBOpen); one handed in through
    ''' CommDB stays open for the caller.
    ''' </summary>
    Private Sub mfrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' psb共通終了 runs before Close so it still has an open connection.
        If gblnDBOpen Then
            ''クローズ文生成
            gobjCommDB.psb共通終了()

            '閉じる処理
            gobjCommDB.mcnnMate.Close()
        End If
    End Sub

End Class
