' Builds a product search from the form's range fields, runs it, and shows the matches in dgvBody
' for the user to pick from. subSearch_Syori puts open bounds into blank fields, appends each
' condition to mstrSQL_Where and joins it to mstrSQL_Main in mstrSQL. It then gets a row count
' from GetSearchCount and calls fcGet_Exec unless the user stops on a large, empty or failed
' count. fcGet_Exec appends the join and sort to that same mstrSQL, so it must run after
' subSearch_Syori has built it. It loads and adjusts the rows and binds them. subChangeState sets
' the function-key flags for the two screen states, and the click handlers pass selections to
' subOutData_Set.
Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form
    '・機能：　商品マスターメンテナンス（商品一覧）
    '******************************************************************************
    '*　処理名　：　ビジネスロジック処理
    '*
    '*　機能　　：　ビジネスロジック処理を定義します
    '*
    '*　備考　　：
    '*
    '******************************************************************************

#Region " 定数宣言 "
#End Region

#Region " 変数宣言 "


#End Region

#Region " コントロール "
#End Region

    Private Sub subSearch_Syori()
        Dim intBUMON_F As Integer
        Dim intBUMON_T As Integer
        Dim intMAKER_F As Integer
        Dim intMAKER_T As Integer
        Dim intCLASS_F As Integer
        Dim intCLASS_T As Integer
        Dim intDATE_F As Integer
        Dim intDATE_T As Integer
        Dim strTANA_F As String
        Dim strTANA_T As String
        Dim intRecCnt As Integer

        Dim strWk_List As String

        Dim i変換_価格F As Long
        Dim i変換_価格T As Long

        Dim i価格F As Long
        Dim i価格T As Long
        Dim str価格項目 As String


        mstrSQL = Nothing

        '画面項目をチェック後それぞれの変数にセット===================================
        If Me.txt部門F.Text = vbNullString Then Me.txt部門F.Text = "0"
        ' Defaults are written back into the text boxes, so the widest bounds stay visible to the
        ' user after the search.
        If Me.txt部門T.Text = vbNullString Then Me.txt部門T.Text = "9999"
        If Me.txtメーカーF.Text = vbNullString Then Me.txtメーカーF.Text = "0"
        If Me.txtメーカーT.Text = vbNullString Then Me.txtメーカーT.Text = "999999999"
        If Me.txtクラスF.Text = vbNullString Then Me.txtクラスF.Text = "0"
        If Me.txtクラスT.Text = vbNullString Then Me.txtクラスT.Text = "9999"

        ' These defaults become 0 and 99999999 once the slashes are removed below, so SETDATE is
        ' compared as a plain eight-digit integer.
        If Me.txt登録日付F.Text = vbNullString Then Me.txt登録日付F.Text = "0000/00/00"
        If Me.txt登録日付T.Text = vbNullString Then Me.txt登録日付T.Text = "9999/99/99"
        ' The shelf-number fields filter A.HINBAN. A single space and the run of z letters act as
        ' low and high string bounds when a field is left blank.
        If Me.txt棚番号F.Text = vbNullString Then Me.txt棚番号F.Text = " "
        If Me.txt棚番号T.Text = vbNullString Then Me.txt棚番号T.Text = "zzzzzzzzzzzzzzz"
        ' A blank product number, report bound or supplier means no condition, as 0 and 9999 do.
        If Me.txt商品番号.Text = vbNullString Then Me.txt商品番号.Text = "0"
        If Me.txtレポートF.Text = vbNullString Then Me.txtレポートF.Text = "0"
        If Me.txtレポートT.Text = vbNullString Then Me.txtレポートT.Text = "9999"
        If Me.txtSiire_CD.Text = vbNullString Then Me.txtSiire_CD.Text = "0"

        ' Each later condition starts with AND, so the company filter from mintInKaisya is always
        ' the first term of the clause.
        mstrSQL_Where = " WHERE  A.KAISYA = " & mintInKaisya

        '部門
        intBUMON_F = Me.txt部門F.Text
        ' Assigning Text to an Integer uses implicit conversion, so non-numeric input raises an
        ' InvalidCastException here rather than producing a condition.
        intBUMON_T = Me.txt部門T.Text
        'メーカー
        intMAKER_F = Me.txtメーカーF.Text
        intMAKER_T = Me.txtメーカーT.Text
        'クラス
        intCLASS_F = Me.txtクラスF.Text
        intCLASS_T = Me.txtクラスT.Text
        '登録日
        intDATE_F = Replace(Me.txt登録日付F.Text, "/", "")
        intDATE_T = Replace(Me.txt登録日付T.Text, "/", "")
        ' 棚番号
        strTANA_F = Me.txt棚番号F.Text
        strTANA_T = Me.txt棚番号T.Text

        'WHERE句の設定=================================================================================
        mstrSQL_Where = mstrSQL_Where & "  AND  A.TENPO  = " & CInt(Val(Me.txt店舗.Text))

        ' Numeric bounds are concatenated without quotes. Only the string bounds on the next lines
        ' are quoted.
        mstrSQL_Where = mstrSQL_Where & "  AND  A.BUMON   BETWEEN " & intBUMON_F & " AND " & intBUMON_T
        mstrSQL_Where = mstrSQL_Where & "  AND  A.MAKER   BETWEEN " & intMAKER_F & " AND " & intMAKER_T
        mstrSQL_Where = mstrSQL_Where & "  AND  A.CLASS   BETWEEN " & intCLASS_F & " AND " & intCLASS_T
        mstrSQL_Where = mstrSQL_Where & "  AND  A.SETDATE BETWEEN " & intDATE_F & " AND " & intDATE_T
        ' Doubling single quotes keeps a quote typed into a shelf field inside the SQL string
        ' literal.
        mstrSQL_Where = mstrSQL_Where & "  AND  A.HINBAN BETWEEN '" & strTANA_F.Replace("'", "''") & "' AND '" & strTANA_T.Replace("'", "''") & "'"

        ' pnl価格.Visible（SW）を見る
        If Me.pnl価格.Visible Then
            ' A blank price bound takes its initial value. Commas are stripped first so that
            ' input like "1,200" converts to 1200.
            If Me.txt価格F.Text = vbNullString Then Me.txt価格F.Text = CStr(gudt項目Data(C_価格).mlngInitFrom)
            If Me.txt価格T.Text = vbNullString Then Me.txt価格T.Text = CStr(gudt項目Data(C_価格).mlngInitTo)
            ' The comma-free text is converted implicitly to Long.
            i変換_価格F = txt価格F.Text.Replace(",", "")
            i変換_価格T = txt価格T.Text.Replace(",", "")

            ' The initial bounds are kept separately so that a range left at its initial values
            ' adds no condition.
            i価格F = gudt項目Data(C_価格).mlngInitFrom
            i価格T = gudt項目Data(C_価格).mlngInitTo
            ' The rbn定価 radio button selects TEIKA; otherwise the condition uses UKINS.
            str価格項目 = IIf(rbn定価.Checked, "A.TEIKA", "A.UKINS").ToString
            ' Only the lower box visible gives an exact match. With both boxes visible, equal
            ' values give an exact match, and a range is added only when it differs from the
            ' initial one. For example, with initial bounds 0 and 99999 and "1,200" typed as the
            ' lower bound, the clause is BETWEEN 1200 AND 99999. When neither box is visible,
            ' nothing is added.
            If Me.txt価格F.Visible = True And Me.txt価格T.Visible = False Then
                mstrSQL_Where = mstrSQL_Where & "  AND " & str価格項目 & " = " & i変換_価格F.ToString
            ElseIf Me.txt価格F.Visible = True And Me.txt価格T.Visible = True Then
                If i変換_価格F = i変換_価格T Then
                    mstrSQL_Where = mstrSQL_Where & " AND " & str価格項目 & "= " & i変換_価格F.ToString
                ElseIf i変換_価格F <> i価格F Or i変換_価格T <> i価格T Then
                    mstrSQL_Where = mstrSQL_Where & " AND " & str価格項目 & " BETWEEN " & i変換_価格F.ToString & " AND " & i変換_価格T.ToString
                End If
            End If
        End If

        ' An empty name adds nothing. rbn前方一致 gives a prefix match; otherwise the name may appear
        ' anywhere in NM.
        If Me.txt商品名.Text <> vbNullString Then
            mstrSQL_Where = mstrSQL_Where & "  AND  A.NM LIKE "
            If Me.rbn前方一致.Checked = True Then
                mstrSQL_Where = mstrSQL_Where & "'" & Me.txt商品名.Text.Replace("'", "''") & "%'"
            Else
                mstrSQL_Where = mstrSQL_Where & "'%" & Me.txt商品名.Text.Replace("'", "''") & "%'"
            End If
        End If
        ' A product number of 0, or a hidden box, adds no condition. Any other value is matched
        ' anywhere within A.CD.
        If CLng(Me.txt商品番号.Text) = 0 Or Me.txt商品番号.Visible = False Then
        Else
            mstrSQL_Where = mstrSQL_Where & "  AND  A.CD LIKE '%" & Me.txt商品番号.Text & "%'"
        End If

        ' The report filter applies only when its item is flagged C_有効. mintToTxtFlag = 1 uses
        ' both boxes as a range, and 0 to 9999 counts as no condition. Otherwise only the lower
        ' box is used, and 0 means no condition.
        If gudt項目Data(C_レポート).mintFlag = C_有効 Then
            If gudt項目Data(C_レポート).mintToTxtFlag = 1 Then
                If CInt(Me.txtレポートF.Text) = 0 And CInt(Me.txtレポートT.Text) = 9999 Then
                Else
                    mstrSQL_Where = mstrSQL_Where & "  AND  A.REPOT BETWEEN " & CInt(Me.txtレポートF.Text) & " AND " & CInt(Me.txtレポートT.Text)
                End If
            Else
                If CInt(Me.txtレポートF.Text) = 0 Then
                Else
                    mstrSQL_Where = mstrSQL_Where & "  AND  A.REPOT = " & CInt(Me.txtレポートF.Text)
                End If
            End If
        End If

        ' With rbn対象外 checked, only rows whose DELDATE is 0 are listed.
        If Me.rbn対象外.Checked = True Then
            mstrSQL_Where = mstrSQL_Where & "  AND  A.DELDATE = 0 "
        End If
        '仕入先一覧コード
        mintSiire_CD = CInt(Me.txtSiire_CD.Text)
        If mintSiire_CD = 0 Then
        Else
            mstrSQL_Where = mstrSQL_Where & "  AND  A.SIIRE = " & mintSiire_CD
        End If

        'ＳＱＬ文の設定================================================================================
        mstrSQL = mstrSQL_Main & mstrSQL_Where

        'プログレスバーの設定===========================================================================
        With Me.CntFP
            ' The progress display is set to 10 here, 40 after the count and 0 at the end.
            .mcntFPstrMsg = " 対象データを抽出中・・・"
            Call .cntsubFP_Disp(5)
            .mcntFPintPbar(0) = 100
            .mcntFPintPbar(1) = 10
            Call .cntsubFP_Disp(6)
            .Refresh()
        End With

        Me.Cursor = Cursors.WaitCursor

        strWk_List = ""

        ' レコードカウント
        intRecCnt = GetSearchCount(mstrSQL_Where)

        ' Above 500 rows, answering Yes clears strWk_List and the search continues; No leaves it
        ' non-empty, and the load is skipped. A count of zero or a negative count also leaves a
        ' message in strWk_List, which blocks the load.
        If intRecCnt > 500 Then
            strWk_List = "該当のデータ数は " & intRecCnt.ToString & "件です。" & Chr(13) & Chr(10) & "件数が多い為、抽出に時間がかかる可能性があります。" _
                       & Chr(13) & Chr(10) & "　　　この抽出条件で継続しますか？ "

            If MessageBox.Show(strWk_List, "確認", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then
                strWk_List = ""
            End If
        ElseIf intRecCnt = 0 Then
            strWk_List = "該当のデータはありません。"
            MessageBox.Show(strWk_List, "確認", MessageBoxButtons.OK, _
                        MessageBoxIcon.Asterisk)
        ElseIf intRecCnt < 0 Then
            strWk_List = "データの抽出に失敗しました。"
            MessageBox.Show(strWk_List, "確認", MessageBoxButtons.OK, _
                        MessageBoxIcon.Asterisk)
        End If

        With Me.CntFP
            Me.CntFP.mcntFPintPbar(1) = 40
            Call Me.CntFP.cntsubFP_Disp(6)
            Me.CntFP.Refresh()
        End With

        ' The WHERE clause is already built, so a supplier code taken while mintSiire_Type is 1
        ' filters only this one search before being cleared. The supplier controls are shown again
        ' in every case.
        If mintSiire_Type = 1 Then
            mintSiire_Type = 0
            Me.txtSiire_CD.Text = "0"
            Me.lblSiire_NM.Text = ""
        End If
        Me.lblSiire.Visible = True
        Me.txtSiire_CD.Visible = True
        Me.lblSiire_NM.Visible = True

        'OKで検索を継続=================================================================================
        If strWk_List = "" AndAlso fcGet_Exec() Then
            Call subChangeState(1)
            Me.dgvBody.Select()
            Me.dgvBody.Rows(0).Cells(0).Selected = True
        Else
            intRecCnt = 0
        End If

        ' メッセージコントロールに該当件数表示
        With Me.CntFP
            ' The count shown comes from GetSearchCount, not from the rows actually loaded.
            If intRecCnt > 0 Then
                .mcntFPstrMsg = " " & intRecCnt.ToString & "件のデータを抽出しました"
            Else
                .mcntFPstrMsg = ""
            End If
            Call .cntsubFP_Disp(5)

            .mcntFPintPbar(1) = 0
            Call .cntsubFP_Disp(6)
            .Refresh()
        End With

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' mblnOutFlag is False on exit; it is set to True only by a double-click in single-select
        ' mode.
        Me.mblnOutFlag = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' 戻る処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subProc_Cancel()
    End Sub

    ''' <summary>
    ''' 全選択表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmd全選択_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subProc_全選択()
    End Sub

    ''' <summary>
    ''' 全解除処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmd全解除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subProc_全解除()
    End Sub

    ''' <summary>
    ''' 状態遷移処理
    ''' </summary>
    ''' <param name="mode">モード</param>
    ''' <remarks></remarks>
    Private Sub subChangeState(ByVal mode As Integer)
        '０：検索結果エリア非表示
        'それ以外：検索結果エリア表示

        If mode = 0 Then
            ' Both branches set the same Fkey values; only the visibility of the grid differs. F選択
            ' depends on whether the grid still holds rows.
            Me.dgvBody.Visible = False
            '開始
            Fkey(F終了) = True
            '戻る
            Fkey(F中止) = True

            Fkey(F全選択) = False
            Fkey(F全解除) = False

            If mblnMultiSelect Then
                '全選択
                Fkey(F全対象) = True
                '全解除
                Fkey(F全対外) = True
            Else
                '全選択
                Fkey(F全対象) = False
                '全解除
                Fkey(F全対外) = False
            End If
            '全対外
            Fkey(F検索) = True
            '選択
            If Me.dgvBody.RowCount > 0 Then Fkey(F選択) = True Else Fkey(F選択) = False

        Else
            Me.dgvBody.Visible = True
            '開始
            Fkey(F終了) = True
            '戻る
            Fkey(F中止) = True
            Fkey(F全選択) = False
            Fkey(F全解除) = False

            If mblnMultiSelect Then
                '全選択
                Fkey(F全対象) = True
                '全解除
                Fkey(F全対外) = True
            Else
                '全選択
                Fkey(F全対象) = False
                '全解除
                Fkey(F全対外) = False
            End If
            '対外選択
            Fkey(F検索) = True
            '選択ボタン
            If Me.dgvBody.RowCount > 0 Then Fkey(F選択) = True Else Fkey(F選択) = False
        End If

        ' Called after every flag is set, so it works from the new state.
        Call subFkey_Function()
    End Sub

    ''' <summary>
    ''' 戻る処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subProc_Cancel()
        ' The bound rows stay in the grid, so F選択 can remain enabled after a cancel.
        Me.dgvBody.Visible = False
        Call subChangeState(0)
        Exit Sub
    End Sub

    ''' <summary>
    ''' 全選択処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subProc_全選択()

        ' This highlights grid cells or rows and does not touch the SEL check column, which
        ' subProc_全対象 and subProc_全対外 handle.
        Me.dgvBody.SelectAll()

        Exit Sub
    End Sub

    ''' <summary>
    ''' 全解除処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subProc_全解除()
        Dim i As Integer

        ' Only the row highlight is removed; SEL check values are left as they are.
        For i = 0 To Me.dgvBody.RowCount - 1
            Me.dgvBody.Rows(i).Selected = False
        Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' 全対外処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subProc_全対外()
        Dim i As Integer

        For i = 0 To Me.dgvBody.RowCount - 1
            ' Clears the SEL check box in every row, including rows outside the view.
            Me.dgvBody.Rows(i).Cells("SEL").Value = False
        Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' 全対象処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subProc_全対象()
        Dim i As Integer

        ' Sets the SEL check box in every row.
        For i = 0 To Me.dgvBody.RowCount - 1
            Me.dgvBody.Rows(i).Cells("SEL").Value = True
        Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' 取得処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fcGet_Exec() As Boolean
        Dim row As DataRow
        Dim decRecord As Decimal = 0
        Dim intDgvData As Integer
        Dim strWk_List As String
        Dim strWk_List_PRE As String
        Dim blnWk_FLG As Boolean

        ' The function stays False unless the query succeeds and the grid is bound.
        fcGet_Exec = False

        Call Me.Refresh()

        ' The (+) marks Oracle outer joins, so products without a matching maker row in B are
        ' still returned. Sorting by MAKER then HINBAN places equal HINBAN values next to each
        ' other, which the blanking loop below depends on.
        mstrSQL = mstrSQL & " AND A.KAISYA = B.KAISYA(+) "
        mstrSQL = mstrSQL & " AND A.MAKER  = B.CD(+) "
        mstrSQL = mstrSQL & "ORDER BY A.MAKER ,A.HINBAN ,A.COLONO ,A.SIZENO ,A.CD "

        If gobjSYOHN.fncSQL_DataTable_EXEC(mstrSQL) Then
            Me.mDBTable = gobjSYOHN.mDBTable
            Me.dgvBody.Visible = False
            ' For example, a grid height of 300, a header of 25 and rows of 22 give 275 / 22 =
            ' 12.5. Assigning that to Integer rounds to even, giving 12, so 13 or more rows get
            ' the narrower widths.
            decRecord = Me.mDBTable.Rows.Count
            ' This is the number of rows that fit without scrolling. When there are more rows, the
            ' price columns narrow from 65 to 60.
            intDgvData = (Me.dgvBody.Height - Me.dgvBody.ColumnHeadersHeight) / Me.dgvBody.RowTemplate.Height

            If decRecord <= intDgvData Then
                Me.dgvBody.Columns("DKIN").Width = 65
                Me.dgvBody.Columns("UKIN").Width = 65
                Me.dgvBody.Columns("TEIKA").Width = 65
            Else
                Me.dgvBody.Columns("DKIN").Width = 60
                Me.dgvBody.Columns("UKIN").Width = 60
                Me.dgvBody.Columns("TEIKA").Width = 60
            End If

            ' In single-select mode the SEL check column is hidden.
            If Me.mblnMultiSelect = False Then
                Me.dgvBody.Columns("SEL").Visible = False
                Me.dgvBody.Columns("BUMON").Width = 60
                Me.dgvBody.Columns("CLASSE").Width = 60
                Me.dgvBody.Columns("URITAX").Width = 48
            End If

            For Each row In mDBTable.Rows
                '単価計算名称マスタから名称
                '売単価外税コードから単価データ振り分け
                If CInt(row.Item("URITAX")) = 9 Then
                    ReDim gobjBUMON.mudtBUMON(0)
                    gobjBUMON.mudtBUMON(0).mintKAISYA = gintIni会社
                    gobjBUMON.mudtBUMON(0).mintCD = CInt(row.Item("BUMON"))
                    If gobjBUMON.fnc部門_get Then
                        If (mblnTaxMode = True) AndAlso (gobjBUMON.mudtBUMON(0).mintSIRTAX = 1) Then
                            If gintDkin_Tax = 1 Then
                            Else
                                row.Item("DKIN") = row.Item("DKINS")
                            End If
                            row.Item("UKIN") = row.Item("UKINS")
                        End If

                        If (mblnTaxMode = False) AndAlso (gobjBUMON.mudtBUMON(0).mintURITAX = 1) Then
                            If gintDkin_Tax = 1 Then
                            Else
                                row.Item("DKIN") = row.Item("DKINS")
                            End If
                            row.Item("UKIN") = row.Item("UKINS")
                        End If
                    End If
                End If

                '色名称
                ReDim gobjSNAME.mudtSNAME(0)
                ' A one-element request with main code 8 fetches the color name, and 6 fetches the
                ' size name below. If the lookup fails, the name is blank.
                gobjSNAME.mudtSNAME(0).mintKAISYA = gintIni会社
                gobjSNAME.mudtSNAME(0).mintMAIN = 8
                gobjSNAME.mudtSNAME(0).mlngSUB = row.Item("COLORNO")
                If gobjSNAME.fncその他名_get Then
                    row.Item("COLORNM") = gobjSNAME.mudtSNAME(0).mstrNM
                Else
                    row.Item("COLORNM") = ""
                End If

                'サイズ名称
                ReDim gobjSNAME.mudtSNAME(0)
                gobjSNAME.mudtSNAME(0).mintKAISYA = gintIni会社
                gobjSNAME.mudtSNAME(0).mintMAIN = 6
                gobjSNAME.mudtSNAME(0).mlngSUB = row.Item("SIZENO")
                If gobjSNAME.fncその他名_get Then
                    row.Item("SIZENM") = gobjSNAME.mudtSNAME(0).mstrNM
                Else
                    row.Item("SIZENM") = ""
                End If
            Next

            ' The copy is taken before the blanking loop, so mDBTableOut keeps the full HINBAN and
            ' color names while the grid shows repeated ones blank.
            mDBTableOut = mDBTable.Copy

            strWk_List_PRE = ""
            strWk_List = ""
            blnWk_FLG = True
            ' Repeated values are blanked for display. For rows A/red, A/red, A/blue, B/red, the
            ' second row loses both HINBAN and color, and the third loses only HINBAN. The fourth
            ' starts a new HINBAN, so Continue For keeps its color and skips the color comparison.
            For Each row In mDBTable.Rows
                If blnWk_FLG = False Then
                    If strWk_List = CStr(row.Item("HINBAN")) Then
                        strWk_List = row.Item("HINBAN")
                        row.Item("HINBAN") = ""
                    Else
                        strWk_List = row.Item("HINBAN")
                        strWk_List_PRE = row.Item("COLORNM")
                        Continue For
                    End If
                    If strWk_List_PRE = CStr(row.Item("COLORNM")) Then
                        strWk_List_PRE = row.Item("COLORNM")
                        row.Item("COLORNM") = ""
                    Else
                        strWk_List_PRE = row.Item("COLORNM")

                    End If
                Else
                    strWk_List = row.Item("HINBAN")
                    strWk_List_PRE = row.Item("COLORNM")
                End If
                blnWk_FLG = False
            Next

            ' Binding happens after every edit. The DisplayIndex settings then reorder the CD,
            ' SYOHNNM and SEL columns on screen without changing their index in Columns.
            Me.dgvBody.DataSource = mDBTable
            dgvBody.Columns("CD").DisplayIndex = 2
            dgvBody.Columns("SYOHNNM").DisplayIndex = 4
            dgvBody.Columns("SEL").DisplayIndex = 11

            Me.dgvBody.Focus()

            fcGet_Exec = True
        End If
    End Function

    ''' <summary>
    ''' 選択行ダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvBody_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBody.CellDoubleClick
        ' Each double-click passes the selection on. In single-select mode it also closes the form
        ' with mblnOutFlag set to True.
        Call subOutData_Set()

        If Me.mblnMultiSelect = False Then
            Me.mblnOutFlag = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' 選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike a double-click, this passes the selection without closing the form.
        Call subOutData_Set()
    End Sub
    ''' <summary>
    ''' 対象選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvBody_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBody.CellContentClick
        ' ColumnIndex is the position in the Columns collection, not the DisplayIndex set after
        ' binding, so only clicks in the first column pass the selection on.
        If e.ColumnIndex = 0 Then
            Call subOutData_Set()
        End If
    End Sub

End Class
