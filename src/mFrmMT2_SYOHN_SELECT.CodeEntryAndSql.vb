' Handles the selection-condition part of the product-selection form: it opens a shared
' master-lookup dialog, looks up names when code boxes lose focus, copies range starts into range
' ends, and builds the SELECT list for the product query. subHome_Key_Down sets up gFrmMs_Get from
' a master number, shows it modally and puts the returned code and name into textboxes or into the
' form's mstrBumon/mstrMaker/mstrClass/mintSiire_CD fields. Each LostFocus lookup works the same
' way. It shrinks the one global master object's array to a single element, fills in the company
' and code, calls that object's get function and reads the name back from element 0. The range
' handlers share gudt項目Data, whose copy flag and initial end value decide when a start is copied
' into its end. subMainSQL_Set leaves its result in mstrSQL_Main and empties mstrSQL and
' mstrSQL_Where.
Imports System.Data.OracleClient
Imports clsCommDB
Imports frmMASTER_GET
Imports cntFkeyPanel86
Imports NnsTextBox

Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    '条件イン
    '条件アウト



    '
    Private Sub subHome_Key_Down(ByVal intMaster As Integer)
        '-----------------------------------------------
        '条件設定画面を起動＆内容を取得
        '-----------------------------------------------

        '取得情報をクリア
        mstrBumon = Nothing
        ' Together with mstrBumon above, all six code and name fields are emptied before the
        ' dialog opens, so they stay Nothing if the user cancels or if the master is 3 or 8, which
        ' write elsewhere.
        mstrMaker = Nothing
        mstrClass = Nothing
        mstrBumonNm = Nothing
        mstrMakerNm = Nothing
        mstrClassNm = Nothing

        '項目クリア

        With gFrmMs_Get
            ' gFrmMs_Get is one shared dialog instance, so both condition blocks are reset on
            ' every call; otherwise settings from an earlier lookup would carry into this one.
            .mblnInCond1_Flag = False               '抽出条件１
            .mstrInCond1_Name = Nothing
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False               '抽出条件２
            .mstrInCond2_Name = Nothing
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            ' mintInMaster chooses which master the dialog lists and also which Case below
            ' receives its result; mintInKaisya passes the company from the ini setting.
            .mintInMaster = intMaster
            .mintInKaisya = gintIni会社
            'マスタータイトル・枠設定
            Select Case .mintInMaster
                ' Only master 5 switches on condition 1, with a range of 0 to 9999; every other
                ' master opens with both conditions off.
                Case 5
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = Nothing
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999

            End Select

            ' Height becomes 500 with one condition and 525 with two; with no condition Height is
            ' not set here, so the dialog keeps whatever height it already had.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If

            ' ShowDialog blocks until the dialog closes; the results are then read from its
            ' mblnOutFlag, mlngOutCD and mstrOutNM fields.
            .ShowDialog()

            ' mblnOutFlag True means OK was pressed; on any other close nothing is copied and
            ' focus stays where it was.
            If .mblnOutFlag = True Then
                '子画面で[OK]が押された時

                Select Case .mintInMaster
                    Case 3                      '店舗マスター
                        ' The store result goes straight into the visible textbox and label;
                        ' "####0" drops leading zeros, so 12 shows as "12" and 0 as "0".
                        Me.txt店舗.Text = Format(.mlngOutCD, "####0")
                        Me.lbl店舗名.Text = gFrmMs_Get.mstrOutNM
                        '次のコントロールにフォーカスを移す
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Case 5                      '部門マスター
                        ' Department, maker and class results go only into form fields, not into
                        ' textboxes; "###0" turns 305 into "305".
                        mstrBumon = Format(.mlngOutCD, "###0")
                        mstrBumonNm = gFrmMs_Get.mstrOutNM
                        '次のコントロールにフォーカスを移す
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case 9                      'メーカー
                        ' The maker pattern allows nine digits, matching the nine characters that
                        ' the maker LostFocus handlers read.
                        mstrMaker = Format(.mlngOutCD, "########0")
                        mstrMakerNm = gFrmMs_Get.mstrOutNM
                        '次のコントロールにフォーカスを移す
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case 23                     'クラス
                        ' Class uses the same four-digit pattern as department.
                        mstrClass = Format(.mlngOutCD, "###0")
                        mstrClassNm = gFrmMs_Get.mstrOutNM
                        '次のコントロールにフォーカスを移す
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Case 8
                        ' The supplier code is narrowed into an Integer field with CType, and its
                        ' name is kept as text.
                        mintSiire_CD = CType(.mlngOutCD, Integer)
                        mstrSiire_NM = gFrmMs_Get.mstrOutNM
                        '次のコントロールにフォーカスを移す
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                End Select

            End If

        End With
    End Sub

#Region "各イベント処理"

    '******************************************************************************
    '　機能：（イベント）テキストボックス(店舗)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtTenpo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗.LostFocus
        '--------------------------------------------------
        '店舗名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintTenpoCD As Integer  '店舗CD

        ' An empty box takes the focus back and skips the lookup, so the label keeps its previous
        ' text.
        If Me.txt店舗.Text = "" Then
            Me.txt店舗.Focus()
            Exit Sub
        End If

        ' Val reads only the leading numeric part and does not throw, so "12a" gives 12; the range
        ' handlers below use CInt instead.
        wintTenpoCD = Val(Me.txt店舗.Text)

        '店舗クラスにセット＆データを取得
        With gobjTENPO
            ' ReDim cuts the shared object's array down to one element; company and code in
            ' element 0 form the lookup key, and the get function reports through its return value
            ' whether a record was found.
            ReDim .mudtTENPO(0)
            .mudtTENPO(0).mintKAISYA = gintIni会社
            .mudtTENPO(0).mintCD = wintTenpoCD
            blnFind = gobjTENPO.fnc店舗_get()
            ' A missing store shows the formatted code followed by the message, for example 7
            ' gives "7 は未登録です。".
            If blnFind = True Then
                '店舗名の表示
                Me.lbl店舗名.Text = .mudtTENPO(0).mstrNM
            Else
                '店舗マスター未登録の旨表示
                Me.lbl店舗名.Text = Format(wintTenpoCD, "####0") & " は未登録です。"
            End If
        End With

    End Sub

    '******************************************************************************
    '　機能：（イベント）テキストボックス(部門開始)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtBumon_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門F.LostFocus
        '--------------------------------------------------
        '部門名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintBumon As Integer    '入力部門

        If Me.txt部門F.Text = "" Then
            Me.txt部門F.Focus()
            Exit Sub
        End If

        ' Mid keeps the first four characters, so "123456" becomes 1234; CInt throws on text that
        ' is not numeric, such as "12a".
        wintBumon = CInt(Mid(Me.txt部門F.Text, 1, 4))

        '部門クラスにセット＆データを取得
        With gobjBUMON
            ReDim .mudtBUMON(0)
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = wintBumon
            blnFind = gobjBUMON.fnc部門_get      '部門の入力チェック
            ' Unlike the store handler, a missing department only clears the label.
            If blnFind = True Then
                '部門名の表示
                Me.lbl部門名F.Text = .mudtBUMON(0).mstrNM
            Else
                '部門マスター未登録の旨表示
                Me.lbl部門名F.Text = Nothing '"マスター未登録"
            End If
        End With

        'TToに値をコピーする
        If Me.txt部門T.Visible = True Then
            ' Copy the start into the end only when the start is above 0, copying is on for row 2,
            ' and the end still holds its initial value. Not while a lookup is open: End holds the
            ' 分類 code in the start until a department is picked.
            If fncCheck_CLng(Me.txt部門F.Text) > 0 AndAlso Not gFrmMs_Get.Visible _
            AndAlso Me.gudt項目Data(C_部門).mintCopyFlag = 1 _
            AndAlso Me.gudt項目Data(C_部門).mlngInitTo = fncCheck_CLng(Me.txt部門T.Text) Then
                ' Example: a start of 12 with the end box still holding its initial value turns
                ' the end into 12; once the user has typed a different end, leaving the start no
                ' longer overwrites it.
                Me.txt部門T.Text = Me.txt部門F.Text
            End If
        End If


    End Sub

    '******************************************************************************
    '　機能：（イベント）テキストボックス(部門終了)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtBumon_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門T.LostFocus
        '--------------------------------------------------
        '部門名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintBumon As Integer    '入力部門

        If Me.txt部門T.Text = "" Then
            Me.txt部門T.Focus()
            Exit Sub
        End If

        ' The end box gets the same four-character lookup as the start, but nothing is copied back
        ' to the start.
        wintBumon = CInt(Mid(Me.txt部門T.Text, 1, 4))

        '部門クラスにセット＆データを取得
        With gobjBUMON
            ReDim .mudtBUMON(0)
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = wintBumon
            blnFind = gobjBUMON.fnc部門_get      '部門の入力チェック
            If blnFind = True Then
                '部門名の表示
                Me.lbl部門名T.Text = .mudtBUMON(0).mstrNM
            Else
                '部門マスター未登録の旨表示
                Me.lbl部門名T.Text = Nothing '"マスター未登録"
            End If

        End With
   
    End Sub

    '******************************************************************************
    '　機能：（イベント）テキストボックス(メーカー開始)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtMaker_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーF.LostFocus
        '--------------------------------------------------
        'メーカー名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintMaker As Integer    '入力メーカーマスター

        If Me.txtメーカーF.Text = "" Then
            Me.txtメーカーF.Focus()
            Exit Sub
        End If

        ' Nine characters are read, so "1234567890" becomes 123456789.
        wintMaker = CInt(Mid(Me.txtメーカーF.Text, 1, 9))

        '商品クラスにセット＆データを取得
        With gobjMAKER
            ReDim .mudtMAKER(0)
            .mudtMAKER(0).mintKAISYA = gintIni会社
            .mudtMAKER(0).mintCD = wintMaker

            ' Found or not, the result only changes the start label; the code in the box is kept
            ' either way.
            blnFind = gobjMAKER.fncメーカ_get

            If blnFind = True Then
                '商品クラス名の表示
                Me.lblメーカー名F.Text = .mudtMAKER(0).mstrNM
            Else
                '商品クラスマスター未登録の旨表示
                Me.lblメーカー名F.Text = Nothing '"マスター未登録"
            End If
        End With

        'TToに値をコピーする
        If Me.txtメーカーT.Visible = True Then
            ' The same copy rule as for the department start, without the check on whether the
            ' lookup dialog is visible.
            If fncCheck_CLng(Me.txtメーカーF.Text) > 0 _
            AndAlso Me.gudt項目Data(C_メーカー).mintCopyFlag = 1 _
            AndAlso Me.gudt項目Data(C_メーカー).mlngInitTo = fncCheck_CLng(Me.txtメーカーT.Text) Then
                Me.txtメーカーT.Text = Me.txtメーカーF.Text
            End If
        End If

    End Sub

    '******************************************************************************
    '　機能：（イベント）テキストボックス(メーカー終了)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtMaker_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーT.LostFocus
        '--------------------------------------------------
        'メーカー名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintMaker As Integer    '入力メーカーマスター

        If Me.txtメーカーT.Text = "" Then
            Me.txtメーカーT.Focus()
            Exit Sub
        End If

        ' Mirrors the start handler: a nine-character lookup that only updates the end label.
        wintMaker = CInt(Mid(Me.txtメーカーT.Text, 1, 9))

        With gobjMAKER
            ReDim .mudtMAKER(0)
            .mudtMAKER(0).mintKAISYA = gintIni会社
            .mudtMAKER(0).mintCD = wintMaker
            blnFind = gobjMAKER.fncメーカ_get
            If blnFind = True Then
                '商品クラス名の表示
                Me.lblメーカー名T.Text = .mudtMAKER(0).mstrNM
            Else
                '商品クラスマスター未登録の旨表示
                Me.lblメーカー名T.Text = Nothing '"マスター未登録"
            End If
        End With


    End Sub

    '******************************************************************************
    '　機能：（イベント）テキストボックス(クラス開始)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtClass_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスF.LostFocus
        '--------------------------------------------------
        'クラス名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintClass As Integer    '入力クラスマスター

        If Me.txtクラスF.Text = "" Then
            Me.txtクラスF.Focus()
            Exit Sub
        End If

        ' Class codes are read as four characters, like department codes.
        wintClass = CInt(Mid(Me.txtクラスF.Text, 1, 4))

        '商品クラスにセット＆データを取得
        With gobjCLASS
            ReDim .mudtCLASS(0)
            .mudtCLASS(0).mintKAISYA = gintIni会社
            .mudtCLASS(0).mintCD = wintClass
            blnFind = gobjCLASS.fncクラス_get      '商品クラスが入力されている場合
            If blnFind = True Then
                '商品クラス名の表示
                Me.lblクラス名F.Text = .mudtCLASS(0).mstrNM
            Else
                '商品クラスマスター未登録の旨表示
                Me.lblクラス名F.Text = Nothing '"マスター未登録"
            End If
        End With

        'TToに値をコピーする
        If Me.txtクラスT.Visible = True Then
            ' The class start copies into the end under the same three conditions as the maker.
            If fncCheck_CLng(Me.txtクラスF.Text) > 0 _
            AndAlso Me.gudt項目Data(C_クラス).mintCopyFlag = 1 _
            AndAlso Me.gudt項目Data(C_クラス).mlngInitTo = fncCheck_CLng(Me.txtクラスT.Text) Then
                Me.txtクラスT.Text = Me.txtクラスF.Text
            End If
        End If


    End Sub
    '******************************************************************************
    '　機能：（イベント）テキストボックス(クラス終了)からフォーカスが離れた時の処理
    '******************************************************************************
    Private Sub txtClass_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスT.LostFocus
        '--------------------------------------------------
        'クラス名の表示
        '--------------------------------------------------
        Dim blnFind As Boolean      '該当レコードあり時=True
        Dim wintClass As Integer    '入力クラスマスター

        If Me.txtクラスT.Text = "" Then
            Me.txtクラスT.Focus()
            Exit Sub
        End If

        wintClass = CInt(Mid(Me.txtクラスT.Text, 1, 4))

        '商品クラスにセット＆データを取得
        With gobjCLASS
            ReDim .mudtCLASS(0)
            .mudtCLASS(0).mintKAISYA = gintIni会社
            .mudtCLASS(0).mintCD = wintClass
            blnFind = gobjCLASS.fncクラス_get      '商品クラスが入力されている場合
            If blnFind = True Then
                '商品クラス名の表示
                Me.lblクラス名T.Text = .mudtCLASS(0).mstrNM
            Else
                '商品クラスマスター未登録の旨表示
                Me.lblクラス名T.Text = Nothing '"マスター未登録"
            End If
        End With

    End Sub

    ''' <summary>
    ''' Registration dates get no name lookup, only the start-to-end copy rule, which uses
    ''' fncCheck_CLng to compare the values as numbers.
    ''' </summary>
    Private Sub txt登録日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt登録日付F.LostFocus
        If Me.txt登録日付T.Visible = True Then
            If fncCheck_CLng(Me.txt登録日付F.Text) > 0 _
            AndAlso Me.gudt項目Data(C_登録日付).mintCopyFlag = 1 _
            AndAlso Me.gudt項目Data(C_登録日付).mlngInitTo = fncCheck_CLng(Me.txt登録日付T.Text) Then
                Me.txt登録日付T.Text = Me.txt登録日付F.Text
            End If
        End If
    End Sub

    Private Sub txt棚番号F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt棚番号F.LostFocus
        ' Shelf numbers copy whenever the copy flag is 1, with no check for visibility, a start
        ' above zero, or an untouched end, so any end typed earlier is replaced, even by an empty
        ' start.
        If Me.gudt項目Data(C_棚番号).mintCopyFlag = 1 Then
            Me.txt棚番号T.Text = Me.txt棚番号F.Text
        End If
    End Sub

    ''' <summary>
    ''' Prices use the same copy rule as the registration date.
    ''' </summary>
    Private Sub txt価格F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt価格F.LostFocus
        If Me.txt価格T.Visible = True Then
            If fncCheck_CLng(Me.txt価格F.Text) > 0 _
            AndAlso Me.gudt項目Data(C_価格).mintCopyFlag = 1 _
            AndAlso Me.gudt項目Data(C_価格).mlngInitTo = fncCheck_CLng(Me.txt価格T.Text) Then
                Me.txt価格T.Text = Me.txt価格F.Text
            End If
        End If
    End Sub

    
#End Region


    ''' <summary>
    ''' Builds only the column list and FROM clause of the product query; the pieces are kept in
    ''' separate fields so another condition string can be joined on later.
    ''' </summary>
    Private Sub subMainSQL_Set()
        '********************************************************************************
        '　処理概要? sqlファイルの作成
        '　【引数】　:無し
        '　【戻り値】無し
        '********************************************************************************
        mstrSQL = Nothing
        ' The lines below append to mstrSQL_Main, so clearing it first stops a second call from
        ' repeating the column list.
        mstrSQL_Main = Nothing
        mstrSQL_Where = Nothing

        mstrSQL_Main = mstrSQL_Main & " SELECT "
        ' NVL turns null numbers into 0 and null text into a single space, so the reader gets
        ' values instead of DBNull.
        mstrSQL_Main = mstrSQL_Main & "   NVL(A.CD      ,0  ) AS CD      "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.NM      ,' ') AS SYOHNNM "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.BUMON   ,0  ) AS BUMON   "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.MAKER   ,0  ) AS MAKER   "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.CLASS   ,0  ) AS CLASSE  "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(B.NM      ,' ') AS MAKERNM "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.HINBAN  ,' ') AS HINBAN  "
        ' COLORNM and SIZENM are constant strings of spaces, not read from either table; the real
        ' colour and size numbers come from A.COLONO and A.SIZENO below.
        mstrSQL_Main = mstrSQL_Main & "  ,'                    ' AS COLORNM "                                                                '自動的にSQLで取得
        mstrSQL_Main = mstrSQL_Main & "  ,'                    ' AS SIZENM "                                                                 '自動的にSQLで取得
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.COLONO  ,0  ) AS COLORNO "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.SIZENO  ,0  ) AS SIZENO "
        '850仕入単価・伝票単価・下代用の仕入価格
        If gintDkin_Tax = 1 Then
            '伝票単価=税込単価（A.DKIN * A.ZEIRTUJ）
            If mblnTaxMode = True Then
                ' When gintDkin_Tax is 1, DKIN and TEIKA are returned as stored, and mblnTaxMode
                ' only picks which tax flag, SIRTAX or URITAX, chooses UKIN.
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.DKIN ,0 ) AS DKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.TEIKA,  0) AS TEIKA "
                ' DECODE picks UKINS only when the flag is 1; a 0 or any other value gives UKIN,
                ' so SIRTAX=1 returns UKINS and SIRTAX=2 returns UKIN.
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.SIRTAX,0,A.UKIN,DECODE(A.SIRTAX,1,A.UKINS,A.UKIN)), 0) AS UKIN "
                ' In both modes the flag is returned under the alias URITAX, so callers always
                ' read the same column name whichever flag was used.
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.SIRTAX  ,0  ) AS URITAX  "
            Else
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.DKIN ,0 ) AS DKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.TEIKA,  0) AS TEIKA "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.URITAX,0,A.UKIN,DECODE(A.URITAX,1,A.UKINS,A.UKIN)), 0) AS UKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.URITAX  ,0  ) AS URITAX  "
            End If
            '伝票単価=本体価格（A.DKINS * A.ZEIRTUJ）
        Else
            If mblnTaxMode = True Then
                ' When gintDkin_Tax is not 1, DKIN is chosen by the same flag rule as UKIN: 1
                ' gives DKINS, and every other value gives DKIN.
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.SIRTAX,0,A.DKIN,DECODE(A.SIRTAX,1,A.DKINS,A.DKIN)), 0) AS DKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.TEIKA,  0) AS TEIKA "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.SIRTAX,0,A.UKIN,DECODE(A.SIRTAX,1,A.UKINS,A.UKIN)), 0) AS UKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.SIRTAX  ,0  ) AS URITAX  "
            Else
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.URITAX,0,A.DKIN,DECODE(A.URITAX,1,A.DKINS,A.DKIN)), 0) AS DKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.TEIKA,  0) AS TEIKA "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(DECODE(A.URITAX,0,A.UKIN,DECODE(A.URITAX,1,A.UKINS,A.UKIN)), 0) AS UKIN "
                mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.URITAX  ,0  ) AS URITAX  "
            End If
        End If
        ' DKINS, UKINS and the plain DKIN/UKIN (as DKINZ/UKINZ) are always returned unchanged, so
        ' callers have the raw prices next to the flag-chosen DKIN and UKIN in every branch.
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.DKINS,  0) AS DKINS "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.UKINS,  0) AS UKINS "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.DKIN,   0) AS DKINZ "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.UKIN,   0) AS UKINZ "
        mstrSQL_Main = mstrSQL_Main & "  ,NVL(A.MIX     ,0  ) AS MIX     "        'SELECT
        ' The string ends at the FROM list; nothing in this method relates SYOHN A to MAKER B, and
        ' mstrSQL_Where is left empty.
        mstrSQL_Main = mstrSQL_Main & "  FROM SYOHN A ,MAKER B"                   'FROM
    End Sub

End Class
