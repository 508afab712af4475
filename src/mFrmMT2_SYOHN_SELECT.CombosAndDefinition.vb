' Handles the maker, supplier and store combo boxes on a search-condition form and loads the
' form's screen layout from an XML definition. Each combo is bound to a shared DataTable. Choosing
' an entry copies that row's CD into the matching code text box and its NM into the name label,
' then moves focus onward. While a list is open, the supplier and store combos are widened
' leftwards, and their original bounds are held in shared fields until the list closes or an entry
' is committed. The layout file is deserialized, and each comma-separated item string is parsed
' into gudt項目Data or gudtラジオボタン項目Data before the screen items are set.
Imports System.IO
Imports System.Xml.Serialization
Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    'コントロール種類定数
    Private Const F選択 As Integer = 12
    Private Const C_レポート As Integer = 10

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to the supplier combo's
    ''' DropDown, DropDownClosed and SelectionChangeCommitted events.
    ''' </summary>
    Private WithEvents cbo仕入 As System.Windows.Forms.ComboBox
    Private WithEvents lblSiire_NM As System.Windows.Forms.Label
    Private WithEvents lblSiire As System.Windows.Forms.Label

#Region "メーカー"

    ''' <summary>メーカーコンボリスト選択後処理</summary>
    Private Sub cboメーカーT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.SelectionChangeCommitted

        Dim objDr As DataRow

        'メーカーコード表示
        objDr = gdtbMaker.Rows(cboメーカーT.SelectedIndex)
        With cboメーカーT
            ' If the list is still open when an entry is committed, the saved left and width are
            ' put back so the combo returns to its normal bounds before focus leaves it.
            If .DroppedDown Then Call .SetBounds(intSaveMakerLeft, .Top, intSaveMakerWidth, .Height)
            Call .Refresh()
        End With
        'TEXTにコードをセット
        txtメーカーT.Text = Format(CInt(objDr("CD")), "####0")
        lblメーカー名T.Text = objDr("NM").ToString()

        'メーカーから次項目（仕入FROM)へ
        Call Me.SelectNextControl(txtメーカーT, True, True, True, True)

    End Sub

#End Region

#Region "仕入先"

    ''' <summary>仕入FTコンボボックス項目設定処理</summary>
    Private Sub subCbo仕入FT_Set()

        With cbo仕入
            ' Only NM is shown in the list. CD is read back from gdtbSiire by index when an entry
            ' is committed, so this binding sets the row order that the index lookup relies on.
            .DataSource = gdtbSiire
            .DisplayMember = "NM"
        End With

    End Sub

    ''' <summary>仕入コンボリストドロップダウン処理</summary>
    Private Sub cbo仕入_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入.DropDown

        With cbo仕入

            ' Left and width are saved before widening so that the close and commit handlers can
            ' restore the combo exactly.
            intSaveSiireLeft = .Left
            intSaveSiireWidth = .Width
            .SetBounds(txtSiire_CD.Left, .Top, intSaveSiireLeft - lblSiire.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    ''' <summary>仕入コンボリストドロップダウンクローズ処理</summary>
    Private Sub cbo仕入_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入.DropDownClosed

        With cbo仕入

            .SetBounds(intSaveSiireLeft, .Top, intSaveSiireWidth, .Height)
            .Refresh()

        End With

        '仕入コンボが表示されなくなり、TOのテキストボックスを表示・入力できるようにする
        Call Me.SelectNextControl(txtSiire_CD, True, True, True, True)

    End Sub

    ''' <summary>仕入コンボリスト選択後処理(仕入FT)</summary>
    Private Sub cbo仕入_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入.SelectionChangeCommitted

        Dim objDr As DataRow

        '仕入先コード表示
        objDr = gdtbSiire.Rows(cbo仕入.SelectedIndex)
        With cbo仕入
            If .DroppedDown Then Call .SetBounds(intSaveSiireLeft, .Top, intSaveSiireWidth, .Height)
            Call .Refresh()
        End With

        'TEXTにコードをセット
        txtSiire_CD.Text = Format(CLng(objDr("CD")), "####0")
        lblSiire_NM.Text = objDr("NM").ToString()

        '仕入FROM→仕入TOへ
        Call Me.SelectNextControl(txtSiire_CD, True, True, True, True)

    End Sub

    ''' <summary>仕入先FROM LostFocus処理</summary>
    Private Sub txtSiire_CD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_CD.LostFocus

        Dim lngChkValue As Integer

        ' In VB, comparing a String with Nothing is also true for an empty string, so a blank box
        ' sends focus straight back and skips the lookup.
        If txtSiire_CD.Text = Nothing Then
            '仕入先が未入力の場合
            txtSiire_CD.Focus()
        Else
            ' Non-blank text must be numeric, because CInt raises an exception otherwise.
            lngChkValue = CInt(txtSiire_CD.Text)

            ' A code of 0 clears the name label without querying the supplier master.
            If lngChkValue = 0 Then

                lblSiire_NM.Text = ""

            Else
                'マスターの存在チェック
                ReDim gobjSIIRE.mudtSIIRE(0)

                With gobjSIIRE.mudtSIIRE(0)
                    .mintKAISYA = gintIni会社
                    .mintCD = lngChkValue

                    ' When the lookup succeeds, the name is read from mstrNM of the same element;
                    ' otherwise the label is cleared.
                    Dim blnFind As Boolean = gobjSIIRE.fnc仕入先_get()

                    If blnFind Then
                        lblSiire_NM.Text = .mstrNM
                    Else
                        lblSiire_NM.Text = Nothing
                    End If
                End With

            End If

        End If

    End Sub


#End Region

#Region "店舗"

    ''' <summary>店舗コンボボックス項目設定処理</summary>
    Private Sub subCbo店舗_Set()

        With cbo店舗
            ' Same pattern as the supplier combo: NM is shown, and CD is read back from gdtbTenpo
            ' by SelectedIndex on commit.
            .DataSource = gdtbTenpo
            .DisplayMember = "NM"
        End With

    End Sub

    ''' <summary>店舗コンボリストドロップダウン処理</summary>
    Private Sub cbo店舗_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗.DropDown

        With cbo店舗

            intSaveTenpoLeft = .Left
            intSaveTenpoWidth = .Width
            ' The left edge moves to the code box and the width grows by the same amount, so the
            ' right edge stays put.
            .SetBounds(txt店舗.Left, .Top, intSaveTenpoLeft - txt店舗.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    ''' <summary>店舗コンボリストドロップダウンクローズ処理</summary>
    Private Sub cbo店舗_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗.DropDownClosed

        With cbo店舗

            ' Restores the bounds saved in cbo店舗_DropDown.
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)
            .Refresh()

        End With

        '店舗コンボが表示されなくなり、店舗ブランク・テキストボックスを表示・入力できるようにする
        Call Me.SelectNextControl(txt店舗, True, True, True, True)

    End Sub

    ''' <summary>店舗コンボリスト選択後処理</summary>
    Private Sub cbo店舗_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗.SelectionChangeCommitted

        Dim objDr As DataRow

        '店舗コードブランク表示
        objDr = gdtbTenpo.Rows(cbo店舗.SelectedIndex)
        With cbo店舗
            If .DroppedDown Then Call .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)
            Call .Refresh()
        End With
        'TEXTにコードをセット
        txt店舗.Text = Format(CLng(objDr("CD")), "####0")
        lbl店舗名.Text = objDr("NM").ToString()
        '店舗ブランクから処理区分へ
        Call Me.SelectNextControl(txt店舗, True, True, True, True)

    End Sub

#End Region

    ''' <summary>
    ''' Reads the layout file from the application path as Shift_JIS and deserializes it into
    ''' mXml画面定義. It then parses the item strings and applies them to the screen, in that order.
    ''' </summary>
    Private Sub subXml_画面定義_Read()
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
        ' The reader is created before Try, so a failure to open the file leaves this method
        ' rather than reaching the message-and-close path.
        Dim sr As StreamReader = New StreamReader(mstrXml画面定義_File, Shift_JIS)
        Try

            mXml画面定義 = CType(serializer.Deserialize(sr), XmlData)
            sr.Close()
            Call subXml_to_項目Data()
            Call sub画面項目セット処理()
        Catch ex As Exception

            ' Any failure while deserializing or parsing, including a short item string, shows
            ' message 90/90 when it can be fetched and then closes the form.
            With gobjCommDB
                If .FncGET_MSG(90, 90) Then MsgBox(.mstrMsg_1)
            End With

            sr.Close()

            Me.Close()
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Splits each item definition string from mXml画面定義 on commas and stores it in its slot; the
    ''' field at index 0 of each split is never read.
    ''' </summary>
    Private Sub subXml_to_項目Data()
        Dim strData() As String

        'gudt項目Data()の初期化 strDataの配列を参考にしている（intHomeのみ）---start---

        gudt項目Data(C_タイトル).mintHome = 14       '棚位置のHome値初期化

        '初期化---end---

        '各項目に定義をかけていく
        'タイトル
        strData = Split(mXml画面定義.Xmlタイトル, ",")
        ' The Home value of 14 set above survives only if the title string has no comma, because a
        ' full definition overwrites mintHome.
        Call sub各項目定義変換処理(strData, C_タイトル)
        '店
        strData = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(strData, C_店舗)
        '部門
        strData = Split(mXml画面定義.Xml部門, ",")
        Call sub各項目定義変換処理(strData, C_部門)
        'メーカー
        strData = Split(mXml画面定義.Xmlメーカー, ",")
        Call sub各項目定義変換処理(strData, C_メーカー)
        'クラス
        strData = Split(mXml画面定義.Xmlクラス, ",")
        Call sub各項目定義変換処理(strData, C_クラス)
        '登録日付
        strData = Split(mXml画面定義.Xml登録日付, ",")
        Call sub各項目定義変換処理(strData, C_登録日付)
        '棚番号
        strData = Split(mXml画面定義.Xml棚番号, ",")
        Call sub各項目定義変換処理(strData, C_棚番号)
        '商品名
        strData = Split(mXml画面定義.Xml商品名, ",")
        Call sub各項目定義変換処理(strData, C_商品名)

        '商品番号
        If mXml画面定義.Xml商品番号 = Nothing Then
        Else
            ' 商品番号, 価格 and レポート are parsed only when present in the XML. When they are absent,
            ' their slots keep whatever values they already hold.
            strData = Split(mXml画面定義.Xml商品番号, ",")
            Call sub各項目定義変換処理(strData, C_商品番号)
        End If

        '価格
        If mXml画面定義.Xml価格 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml価格, ",")
            Call sub各項目定義変換処理(strData, C_価格)
        End If

        '検索方法
        strData = Split(mXml画面定義.Xml検索方法, ",")
        ' The search-method entry uses the radio-button layout, not the item layout.
        Call subラジオボタン定義変換処理(strData, C_検索方法)

        'レポート
        If mXml画面定義.Xmlレポート = Nothing Then
        Else
            strData = Split(mXml画面定義.Xmlレポート, ",")
            Call sub各項目定義変換処理(strData, C_レポート)
        End If

        '仕入先
        If mXml画面定義.Xml仕入先 = Nothing Then
            ' Without a supplier definition, the supplier type is reset to 0. With one,
            ' mintSiire_Type is not changed here.
            mintSiire_Type = 0
        Else
            strData = Split(mXml画面定義.Xml仕入先, ",")
            Call sub各項目定義変換処理(strData, C_仕入先)
        End If

    End Sub

    ''' <summary>
    ''' Expects 19 fields: a flag and a group-box name, then four sets of flag, mstrSumNm and
    ''' mstrRbnNm, then X, Y, width and height. A string with no comma gives one element and sets
    ''' only mintFlag to 0. Any count from 2 to 18 raises an index error.
    ''' </summary>
    Private Sub subラジオボタン定義変換処理(ByVal strData() As String, ByVal i As Integer)
        If strData.Length > 1 Then
            gudtラジオボタン項目Data(i).mintFlag = CInt(strData(1))
            gudtラジオボタン項目Data(i).mstrGbxNm = strData(2)

            gudtラジオボタン項目Data(i).mintRbnFlag1 = CInt(strData(3))
            gudtラジオボタン項目Data(i).mstrSumNm1 = strData(4)
            gudtラジオボタン項目Data(i).mstrRbnNm1 = strData(5)

            gudtラジオボタン項目Data(i).mintRbnFlag2 = CInt(strData(6))
            gudtラジオボタン項目Data(i).mstrSumNm2 = strData(7)
            gudtラジオボタン項目Data(i).mstrRbnNm2 = strData(8)

            gudtラジオボタン項目Data(i).mintRbnFlag3 = CInt(strData(9))
            gudtラジオボタン項目Data(i).mstrSumNm3 = strData(10)
            gudtラジオボタン項目Data(i).mstrRbnNm3 = strData(11)

            gudtラジオボタン項目Data(i).mintRbnFlag4 = CInt(strData(12))
            gudtラジオボタン項目Data(i).mstrSumNm4 = strData(13)
            gudtラジオボタン項目Data(i).mstrRbnNm4 = strData(14)

            gudtラジオボタン項目Data(i).mintLocationX = CInt(strData(15))
            gudtラジオボタン項目Data(i).mintLocationY = CInt(strData(16))
            gudtラジオボタン項目Data(i).mintSizeWidth = CInt(strData(17))
            gudtラジオボタン項目Data(i).mintSizeHeight = CInt(strData(18))

        Else
            gudtラジオボタン項目Data(i).mintFlag = 0
        End If

    End Sub
    ''' <summary>
    ''' Maps fields 1 to 18 onto gudt項目Data(i) in a fixed order; for example, "X,店舗,1,..." sets
    ''' mstrName to 店舗 and mintFlag to 1. More than one field but fewer than 19 raises an index
    ''' error. A single field sets mintFlag to 0 and leaves the other members as they were.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal i As Integer)
        If strData.Length > 1 Then
            gudt項目Data(i).mstrName = strData(1)
            gudt項目Data(i).mintFlag = CInt(strData(2))
            gudt項目Data(i).mintKey = CInt(strData(3))
            gudt項目Data(i).mintPosX = CInt(strData(4))
            gudt項目Data(i).mintPosY = CInt(strData(5))
            gudt項目Data(i).mintIndex = CInt(strData(6))
            gudt項目Data(i).mintTabStop = CInt(strData(7))
            gudt項目Data(i).mintHome = CInt(strData(8))
            gudt項目Data(i).mintOrder = CInt(strData(9))
            gudt項目Data(i).mintNoteFlag = CInt(strData(10))
            gudt項目Data(i).mstrNoteContents = strData(11)
            gudt項目Data(i).mintToTxtFlag = CInt(strData(12))
            ' The initial From and To values are read as Long, unlike the Integer fields around
            ' them.
            gudt項目Data(i).mlngInitFrom = CLng(strData(13))
            gudt項目Data(i).mlngInitTo = CLng(strData(14))
            gudt項目Data(i).mintNnsMaxByte = CInt(strData(15))
            gudt項目Data(i).mintCopyFlag = CInt(strData(16))
            gudt項目Data(i).mstrMemo1 = strData(17)
            gudt項目Data(i).mstrMemo2 = strData(18)
        Else
            gudt項目Data(i).mintFlag = 0
        End If

    End Sub

End Class
