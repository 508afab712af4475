' Sets up and drives a product-selection dialog with a search grid. Load reuses the shared Oracle
' connection if it is open, or runs the common start routine and opens one itself. It then hands
' that connection and the common DB object to the shared lookup objects, copies the startup
' settings into globals and reads several numeric options from the other-name table. Shown builds
' the filter fields, the function-key bar and the grid, and may run the first search at once.
' Function keys route through CntFP to one handler that searches, cancels, toggles targets, or
' writes the output and closes. Home on a filter box runs a lookup and copies its code and name
' into that box.
Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    Private Sub mfrm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        gstrVER = "Ver " & Me.ProductVersion

        ' The branch taken here decides who owns the connection: gblnDBOpen becomes True only when
        ' this form opens it. The F終了 handler closes the connection only in that case, so a
        ' connection passed in from a caller is left open.
        If gcnnMate.State = ConnectionState.Closed Then
            'Oracleに接続していない場合
            '共通処理の初期処理、初期設定の取得、ログオンマスター、システム日付の取得
            gstrAPL_PATH = System.Windows.Forms.Application.StartupPath
            gobjCommDB.mstrPATH = gstrAPL_PATH

            '共通処理開始
            If gobjCommDB.pfc共通開始(Nothing) = False Then
                ' This failure exits before gbln強制終了 is set; only the database-open failure below
                ' raises that flag.
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                Call Me.Close()
                Exit Sub
            End If

            ' DB OPEN
            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                gbln強制終了 = True
                Call Me.Close()
                Exit Sub
            Else
                ' The connection opened by the common object is also stored in the global, so the
                ' next form to load finds it open and takes the Else branch.
                gcnnMate = gobjCommDB.mcnnMate
                gblnDBOpen = True
            End If
        Else
            ' When the connection was already open, the path comes from the common object rather
            ' than from StartupPath.
            gstrAPL_PATH = gobjCommDB.mstrPATH
            gblnDBOpen = False
        End If

        'DB接続先指定
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
        ' Every lookup object and gFrmMs_Get must get the connection before any fncその他名_get or
        ' search call further down, or those queries have nothing to run on.
        gobjTENPO.mcnnMate = gobjCommDB.mcnnMate
        gobjBUMON.mcnnMate = gobjCommDB.mcnnMate
        gobjMAKER.mcnnMate = gobjCommDB.mcnnMate
        gobjCLASS.mcnnMate = gobjCommDB.mcnnMate
        gobjSIIRE.mcnnMate = gobjCommDB.mcnnMate
        gobjSNAME.mcnnMate = gobjCommDB.mcnnMate
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate

        'ログファイルパス指定
        gobjSYOHN.mobjcommDB = gobjCommDB
        gobjTENPO.mobjcommDB = gobjCommDB
        gobjBUMON.mobjcommDB = gobjCommDB
        gobjMAKER.mobjcommDB = gobjCommDB
        gobjCLASS.mobjcommDB = gobjCommDB
        gobjSIIRE.mobjcommDB = gobjCommDB
        gobjSNAME.mobjcommDB = gobjCommDB

        gobjSYOHN.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        gobjTENPO.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        gobjBUMON.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        gobjMAKER.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        gobjCLASS.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        gobjSIIRE.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjSYOHN.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        gobjTENPO.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        gobjBUMON.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        gobjMAKER.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        gobjCLASS.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        gobjSIIRE.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        ' The system date and time are read only after the connection is shared, and are kept as
        ' the start stamp for this run.
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        ' 起動時の初期設定の内容を入れる
        With gobjCommDB
            ' Each numeric setting is converted with CType, so a stored value that cannot be
            ' converted raises an exception here and Load stops.
            gintIni会社 = CType(.Xml初期設定.Xml会社, Integer)
            gintIni店舗 = CType(.Xml初期設定.Xml店舗, Integer)
            gstrIni名称 = .Xml初期設定.Xml名称
            gintIni端末 = CType(.Xml初期設定.Xml端末, Integer)
            gstrIni端末名称 = .Xml初期設定.Xml端末名称
            glngIni担当者 = CType(.Xml初期設定.Xml担当者, Long)
            gintInt複数起動 = CType(.Xml初期設定.Xml複数起動, Integer)
            gstrIniオラクル = .Xml初期設定.Xmlオラクル
            gstrIniCSV_READ_PATH = .Xml初期設定.XmlCSV_READ_PATH
            gstrIniCSV_READ_PATHLast = .Xml初期設定.XmlCSV_READ_PATHLast
            gintIniCSV_READ_Last = CType(.Xml初期設定.XmlCSV_READ_Last, Integer)
            gstrIniCSV_WRITE_PATH = .Xml初期設定.XmlCSV_WRITE_PATH
            gstrIniCSV_WRITE_PATHLast = .Xml初期設定.XmlCSV_WRITE_PATHLast
            gintIniCSV_WRITE_Last = CType(.Xml初期設定.XmlCSV_WRITE_Last, Integer)
            gstrIniEXCEL_PATH = .Xml初期設定.XmlEXCEL_PATH
            gstrIniPDF_PATH = .Xml初期設定.XmlPDF_PATH
            gstrIniLOG_PATH = .Xml初期設定.XmlLOG_PATH
            gstrIniLOG = .Xml初期設定.XmlLOG
            gintIni端末Level = CType(.Xml初期設定.Xml端末Level, Integer)
            gintIni担当Level = CType(.Xml初期設定.Xml担当Level, Integer)
            gintIniメンテMode = CType(.Xml初期設定.XmlメンテMode, Integer)
            gblnIni実行chk = CType(.Xml初期設定.Xml実行チェック, Boolean)
            gintIniSuperPassWord = CType(.Xml初期設定.XmlSuperPassWord, Integer)
            gintIniPrintNo = CType(.Xml初期設定.XmlPrintNo, Integer)
            gintIni検索 = CType(.Xml初期設定.Xml検索, Integer)
            gintIni処理店舗 = CType(.Xml初期設定.Xml処理店舗, Integer)
        End With

        ' The store and company filters are taken from the startup settings only when this form
        ' opened the connection itself; otherwise mintInTENPO and mintInKaisya keep whatever they
        ' held before Load.
        If gblnDBOpen = True Then
            mintInTENPO = gintIni処理店舗
            mintInKaisya = gintIni会社
        End If

        ' Form and grid setup runs after the settings are copied, because the screen definition
        ' read in it may depend on them.
        Call mfrm_load_sub()

        ' Every option read from the other-name table is reset to 0 first, so an entry that is not
        ' found leaves 0 rather than a value from an earlier open.
        gintIniNewSerch = 0
        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 26

            ' A lookup is keyed by company, main code 999 and a sub code; on success the decimal
            ' VALUE1 is stored into an Integer global.
            If .fncその他名_get() = True Then
                gintIniNewSerch = .mudtSNAME(0).mdecVALUE1
            End If
        End With

        gintDispSort_03 = 0
        gintDispSort_07 = 0
        gintDispSort_06 = 0
        gintDispSort_05 = 0
        gintDispSort_08 = 0
        gintDispSort_09 = 0
        gintDispSort_14 = 0
        gintDispSort_22 = 0
        gintDispSort_23 = 0
        gintDispSort_1308 = 0
        gintDispSort_1306 = 0
        gintDispSort_1303 = 0
        gintDispSort_10 = 0
        gintDispSort_04 = 0

        ' Sub codes 101 to 114 are read one after another with the same company and main code,
        ' only the sub code changing. They feed the sort variables in the order written, not in
        ' the order of their suffixes, for example 102 goes to _07 and 114 to _04.
        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 101

            If .fncその他名_get() = True Then
                gintDispSort_03 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 102

            If .fncその他名_get() = True Then
                gintDispSort_07 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 103

            If .fncその他名_get() = True Then
                gintDispSort_06 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 104

            If .fncその他名_get() = True Then
                gintDispSort_05 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 105

            If .fncその他名_get() = True Then
                gintDispSort_08 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 106

            If .fncその他名_get() = True Then
                gintDispSort_09 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 107

            If .fncその他名_get() = True Then
                gintDispSort_14 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 108

            If .fncその他名_get() = True Then
                gintDispSort_22 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 109

            If .fncその他名_get() = True Then
                gintDispSort_23 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 110

            If .fncその他名_get() = True Then
                gintDispSort_1308 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 111

            If .fncその他名_get() = True Then
                gintDispSort_1306 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 112

            If .fncその他名_get() = True Then
                gintDispSort_1303 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 113

            If .fncその他名_get() = True Then
                gintDispSort_10 = .mudtSNAME(0).mdecVALUE1
            End If
            .mudtSNAME(0).mlngSUB = 114

            If .fncその他名_get() = True Then
                gintDispSort_04 = .mudtSNAME(0).mdecVALUE1
            End If
        End With

        'Add 2010.01.29 FOR START
        With gFrmMs_Get
            If (CInt(Replace(gFrmMs_Get.ProductVersion, ".", "")) >= 2000) Then
                .intDispSort_03 = gintDispSort_03
                .intDispSort_07 = gintDispSort_07
                .intDispSort_06 = gintDispSort_06
                .intDispSort_05 = gintDispSort_05
                .intDispSort_08 = gintDispSort_08
                .intDispSort_09 = gintDispSort_09
                .intDispSort_14 = gintDispSort_14
                .intDispSort_22 = gintDispSort_22
                .intDispSort_23 = gintDispSort_23
                .intDispSort_1308 = gintDispSort_1308
                .intDispSort_1306 = gintDispSort_1306
                .intDispSort_1303 = gintDispSort_1303
                .intDispSort_10 = gintDispSort_10
                .intDispSort_04 = gintDispSort_04
            End If
        End With
        'Add 2010.01.29 FOR E N D

        'Modify 2010.00.00 FOR START
        gintNewMode = 0

        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            ' Sub code 75 sets gintNewMode, which Shown checks to start in partial-match mode.
            .mudtSNAME(0).mlngSUB = 75

            If .fncその他名_get() = True Then
                gintNewMode = .mudtSNAME(0).mdecVALUE1
            End If
        End With
        'Modify 2010.00.00 FOR E N D

        gintDkin_Tax = 0

        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            ' Sub code 175 fills gintDkin_Tax the same way, with 0 when the entry is missing.
            .mudtSNAME(0).mlngSUB = 175

            If .fncその他名_get() = True Then
                gintDkin_Tax = .mudtSNAME(0).mdecVALUE1
            End If
        End With

    End Sub                                                    '終わり（Form Load）

    ''' <summary>
    ''' Sets the form and grid appearance, then loads the screen definition.
    ''' </summary>
    Private Sub mfrm_load_sub()

        With Me
            ' KeyPreview lets the form's KeyDown see function keys first, whatever control has
            ' focus; without it mfrm_KeyDown would miss them.
            .KeyPreview = True
            .StartPosition = FormStartPosition.CenterParent
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = FormBorderStyle.Fixed3D

        End With

        'グリッドの基本設定
        With dgvBody
            .AllowUserToResizeRows = False        '行サイズ変更の禁止
            .RowHeadersWidth = 30               'ヘッダー幅設定
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect  '行選択（セル選択禁止）
            '交互に背景色を変える
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        End With

        '科目及び画面固定情報の設定
        Call subXml_画面定義_Read()

    End Sub                                                    '終わり（Form Load_Sub）

    ''' <summary>
    ''' Runs after Load, so it can rely on gintNewMode, gintIniNewSerch and the connection being
    ''' set.
    ''' </summary>
    Private Sub mfrm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim i As Integer
        Me.Text = "商品選択処理" & "(" & gstrVER & ")"

        ' With the store lock on, the store controls are hidden and the store box is forced to
        ' "0", so the search cannot be limited by a store the user picked.
        If mintSyohnTenpoLock = 1 Then
            lbl店舗.Visible = False
            lbl店舗名.Visible = False
            txt店舗.Visible = False     '商品変更時NO
            cbo店舗.Visible = False     '商品変更時NO
            txt店舗.Text = "0"
        End If

        'カーソルキーで項目をクリアする変数に設定
        cntTextBox(1) = txt店舗
        cntTextBox(2) = txt部門F
        cntTextBox(3) = txt部門T
        cntTextBox(4) = txtメーカーF
        cntTextBox(5) = txtメーカーT
        cntTextBox(6) = txtクラスF
        cntTextBox(7) = txtクラスT
        cntTextBox(8) = txt登録日付F
        cntTextBox(9) = txt登録日付T
        cntTextBox(10) = txt棚番号F
        cntTextBox(11) = txt棚番号T
        cntTextBox(12) = txt商品名


        'テキストのイベント追加
        For i = 1 To 12
            ' The loop runs over slots 1 through 12, so every slot in that range must be filled
            ' above, or AddHandler meets Nothing.
            AddHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
        Next

        'ファンクション初期化
        CntFP.mcntFP_Init()

        'ファンクション設定
        CntFP.mcntFPintF_FUNC(0) = True
        ' F終了, F中止, F検索 and F選択 are always set here; F全対象 and F全対外 are added only for
        ' multi-select.
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F" & F終了
        CntFP.mcntFPstrB_NAME(F終了) = "戻る"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F" & F中止
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        If mblnMultiSelect = True Then
            CntFP.mcntFPintF_FUNC(F全対象) = True
            CntFP.mcntFPstrL_NAME(F全対象) = "F" & F全対象
            CntFP.mcntFPstrB_NAME(F全対象) = "全対象"
            CntFP.mcntFPcolBColor(F全対象) = gcolB変更
            CntFP.mcntFPcolFColor(F全対象) = gcolF印字

            CntFP.mcntFPintF_FUNC(F全対外) = True
            CntFP.mcntFPstrL_NAME(F全対外) = "F" & F全対外
            CntFP.mcntFPstrB_NAME(F全対外) = "全対外"
            CntFP.mcntFPcolBColor(F全対外) = gcolB変更
            CntFP.mcntFPcolFColor(F全対外) = gcolF削除
        End If

        CntFP.mcntFPintF_FUNC(F検索) = True
        CntFP.mcntFPstrL_NAME(F検索) = "F" & F検索
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black

        ' 選択 is labelled but starts disabled, so it cannot be pressed before a search.
        CntFP.mcntFPintF_FUNC(F選択) = False
        CntFP.mcntFPstrL_NAME(F選択) = "F" & F選択
        CntFP.mcntFPstrB_NAME(F選択) = "選択"
        CntFP.mcntFPcolBColor(F選択) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F選択) = Color.DarkGreen


        'エラー時用にコピーしておく
        For i = 1 To 24
            ' The snapshot covers slots 1 to 24 only, not slot 0. It is taken before
            ' subChangeState(0) runs, so it holds the flags as written above, and subFkey_Function
            ' restores exactly these.
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next

        Call subChangeState(0)

        'ファンクション表示
        CntFP.cntsubFP_Disp(1)

        dgvBody.Visible = True

        ' Grid multi-selection follows the same flag that added the all-target keys.
        dgvBody.MultiSelect = mblnMultiSelect

        Call subコンボボックスデータ設定()

        'ラジオのチェック設定
        rbn対象.Checked = True

        ' This runs after rbn対象 is checked, so in mode 1 the 対象外 and 部分一致 choices override that
        ' default and focus starts on the product-name box.
        If gintNewMode = 1 Then
            '部分一致検索を追加
            rbn対象外.Checked = True
            rbn部分一致.Checked = True
            txt商品名.Focus()
        End If

        ' The base SQL must be built before the automatic search below, which uses it.
        Call subMainSQL_Set()
        ' 初期条件自動検索：起動時の初期設定で、「新規」が「初期検索あり」の時だけ表示される
        If gintIniNewSerch = 1 Then
            ' Both the startup option read in Load and the form's own mbln初期表示 flag must be True
            ' for the automatic search.
            If mbln初期表示 = True Then
                Call subSearch_Syori()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the flags saved in Shown and redraws the function bar, undoing any enabling or
    ''' disabling done since.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim i As Integer

        For i = 1 To 24
            CntFP.mcntFPintF_FUNC(i) = Fkey(i)
        Next

        'ファンクション表示
        CntFP.cntsubFP_Disp(1)
    End Sub

    ''' <summary>
    ''' Keys.F1 is 112 and Keys.F24 is 135, so subtracting 111 gives the key number: F1 becomes 1,
    ''' F12 becomes 12, F24 becomes 24.
    ''' </summary>
    Private Sub mfrm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ファンクションキー
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            Call CntFP.cntFkey_Down_Chk(CInt(e.KeyCode) - 111)
        End If
    End Sub

    ''' <summary>
    ''' Receives the key number raised by CntFP once the key is accepted, and picks the action by
    ''' comparing it with the function-key constants.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down
        'ファンクション
        Select Case e
            Case F終了
                ' The connection is closed only when this form opened it in Load; a shared
                ' connection from a caller stays open.
                If gblnDBOpen Then
                    gobjCommDB.mcnnMate.Close()
                End If
                ' mblnOutFlag False on 戻る and True on 選択 tells whoever reads it after Close
                ' whether output data was written.
                mblnOutFlag = False
                Close()
            Case F中止
                subProc_Cancel()
            Case F全選択
                subProc_全選択()
            Case F全解除
                subProc_全解除()
            Case F全対外
                subProc_全対外()
            Case F全対象
                subProc_全対象()
            Case F検索
                subSearch_Syori()
            Case F選択
                ' The output is set before the flag and before Close, so it is complete by the
                ' time the form closes.
                subOutData_Set()
                mblnOutFlag = True
                Close()
        End Select
        e = 0
    End Sub

    Private Sub txtTenpo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt店舗.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            ' The store box only runs the lookup on Home; unlike the other boxes it copies no code
            ' or name back.
            Call subHome_Key_Down(3)
        End If
    End Sub

    Private Sub txtBumon_From_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt部門F.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            ' From and To boxes for the same item pass the same code to subHome_Key_Down, then
            ' copy whatever mstrBumon and mstrBumonNm hold afterwards into the box and its name
            ' label.
            Call subHome_Key_Down(5)
            txt部門F.Text = mstrBumon
            lbl部門名F.Text = mstrBumonNm
        ElseIf e.KeyCode = Keys.End Then    'endキーで次の項目に移動
            ' Only the department boxes handle End, with 21 for From and 22 for To.
            SubEnd_Key_Down(21)
        End If
    End Sub

    Private Sub txtBumon_To_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt部門T.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            Call subHome_Key_Down(5)
            txt部門T.Text = mstrBumon
            lbl部門名T.Text = mstrBumonNm
        ElseIf e.KeyCode = Keys.End Then    'endキーで次の項目に移動
            SubEnd_Key_Down(22)
        End If
    End Sub

    Private Sub txtMaker_From_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtメーカーF.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            ' Maker boxes use lookup code 9 and copy mstrMaker and mstrMakerNm.
            Call subHome_Key_Down(9)
            txtメーカーF.Text = mstrMaker
            lblメーカー名F.Text = mstrMakerNm
        End If
    End Sub

    Private Sub txtMaker_To_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtメーカーT.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            Call subHome_Key_Down(9)
            txtメーカーT.Text = mstrMaker
            lblメーカー名T.Text = mstrMakerNm
        End If
    End Sub

    Private Sub txtClass_From_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtクラスF.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            ' Class boxes use lookup code 23 and copy mstrClass and mstrClassNm into the box and
            ' its label.
            Call subHome_Key_Down(23)
            txtクラスF.Text = mstrClass
            lblクラス名F.Text = mstrClassNm
        End If
    End Sub

    Private Sub txtClass_To_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtクラスT.KeyDown
        'End・HomeキーDown処理
        If e.KeyCode = Keys.Home Then
            Call subHome_Key_Down(23)
            txtクラスT.Text = mstrClass
            lblクラス名T.Text = mstrClassNm
        End If
    End Sub
End Class
