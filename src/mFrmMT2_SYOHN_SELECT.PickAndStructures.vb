Imports System.Data.OracleClient

Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    '選択データの出力設定
    Private Sub subOutData_Set()
        Dim intRow As Integer
        Dim intCnt As Integer
        Dim intRowCount As Integer = dgvBody.RowCount

        ' Both outputs are reset first, so a call that finds no checked row leaves mblnOutFlag
        ' False and a count of 0.
        mblnOutFlag = False
        mintOutSYOHN_Max = 0
        intCnt = 0

        Dim intSelRow As Integer

        ' In multi-select mode the SEL check decides which rows are copied. Otherwise only
        ' SelectedRows(0) is copied, so at least one row must be selected or the indexing raises
        ' an error.
        If mblnMultiSelect Then
            '複数チェックしたデータを取得
            For intRow = 0 To intRowCount - 1
                ' The array grows for every row, checked or not. An unchecked row leaves slot
                ' intCnt to be overwritten by the next checked row. With 3 rows where only row 1
                ' is checked, the array ends with 2 slots and only slot 0 is filled, so callers
                ' should read mintOutSYOHN_Max entries.
                ReDim Preserve mudtOutSYOHN(intCnt)
                With mudtOutSYOHN(intCnt)
                    If CBool(dgvBody.Rows(intRow).Cells("SEL").Value) Then
                        .lngCD = CLng(dgvBody.Rows(intRow).Cells("CD").Value)
                        .strSYOHNNM = CStr(dgvBody.Rows(intRow).Cells("SYOHNNM").Value)
                        .intBUMON = CInt(dgvBody.Rows(intRow).Cells("BUMON").Value)
                        .intMAKER = CInt(dgvBody.Rows(intRow).Cells("MAKER").Value)
                        .intCLASS = CInt(dgvBody.Rows(intRow).Cells("CLASSE").Value)
                        .intTAX = CInt(dgvBody.Rows(intRow).Cells("URITAX").Value)
                        .decDKIN = CDec(dgvBody.Rows(intRow).Cells("DKIN").Value)
                        .decUKIN = CDec(dgvBody.Rows(intRow).Cells("UKIN").Value)
                        .intMIX = CInt(dgvBody.Rows(intRow).Cells("MIX").Value)
                        .decTEIKA = CDec(dgvBody.Rows(intRow).Cells("TEIKA").Value)
                        .decDKINS = CDec(dgvBody.Rows(intRow).Cells("DKINS").Value)
                        .decUKINS = CDec(dgvBody.Rows(intRow).Cells("UKINS").Value)
                        .decDKINZ = CDec(dgvBody.Rows(intRow).Cells("DKINZ").Value)
                        .decUKINZ = CDec(dgvBody.Rows(intRow).Cells("UKINZ").Value)
                        ' Every record gets the same store code and name from the header. The
                        ' store box must hold a number, or CInt raises an error.
                        .intTENPO = CInt(txt店舗.Text.Trim)
                        .strTenpo = lbl店舗名.Text
                        ' HINBAN comes from mDBTableOut because the grid's table has repeated
                        ' HINBAN values blanked. The bound row's index in mDBTable finds the same
                        ' row in the copy, which keeps the same row order.
                        .strHINBAN = CStr(mDBTableOut.Rows(mDBTable.Rows.IndexOf(CType(dgvBody.Rows(intRow).DataBoundItem, DataRowView).Row))("HINBAN"))
                        .intCOLOR = CInt(dgvBody.Rows(intRow).Cells("COLORNO").Value)
                        .intSIZE = CInt(dgvBody.Rows(intRow).Cells("SIZENO").Value)

                        mblnOutFlag = True
                        mintOutSYOHN_Max = mintOutSYOHN_Max + 1
                        intCnt = intCnt + 1
                    End If
                End With
            Next
        Else
            '単一選択したデータを取得
            ReDim mudtOutSYOHN(0)
            ' mblnOutFlag is not set in this branch. The double-click handler sets it itself
            ' before closing.
            With mudtOutSYOHN(0)
                .lngCD = CLng(dgvBody.SelectedRows(0).Cells("CD").Value)
                .strSYOHNNM = CStr(dgvBody.SelectedRows(0).Cells("SYOHNNM").Value)
                .intBUMON = CInt(dgvBody.SelectedRows(0).Cells("BUMON").Value)
                .intMAKER = CInt(dgvBody.SelectedRows(0).Cells("MAKER").Value)
                .intCLASS = CInt(dgvBody.SelectedRows(0).Cells("CLASSE").Value)
                .intTAX = CInt(dgvBody.SelectedRows(0).Cells("URITAX").Value)
                .decDKIN = CDec(dgvBody.SelectedRows(0).Cells("DKIN").Value)
                .decUKIN = CDec(dgvBody.SelectedRows(0).Cells("UKIN").Value)
                .intMIX = CInt(dgvBody.SelectedRows(0).Cells("MIX").Value)
                .decTEIKA = CDec(dgvBody.SelectedRows(0).Cells("TEIKA").Value)
                .decDKINS = CDec(dgvBody.SelectedRows(0).Cells("DKINS").Value)
                .decUKINS = CDec(dgvBody.SelectedRows(0).Cells("UKINS").Value)
                .decDKINZ = CDec(dgvBody.SelectedRows(0).Cells("DKINZ").Value)
                .decUKINZ = CDec(dgvBody.SelectedRows(0).Cells("UKINZ").Value)
                .intTENPO = CInt(txt店舗.Text.Trim)
                .strTenpo = lbl店舗名.Text
                intSelRow = mDBTable.Rows.IndexOf(CType(dgvBody.SelectedRows(0).DataBoundItem, DataRowView).Row)
                .strHINBAN = CStr(mDBTableOut.Rows(intSelRow)("HINBAN"))
                .intCOLOR = CInt(dgvBody.SelectedRows(0).Cells("COLORNO").Value)
                .intSIZE = CInt(dgvBody.SelectedRows(0).Cells("SIZENO").Value)
            End With
        End If
    End Sub

    '店舗名取得
    Private Sub subTENPO_NM_Get()
        Dim blnRet As Boolean
        Dim intTENPO As Integer

        ' With an empty box, focus goes back to it and the name label keeps its old text.
        If txt店舗.Text = "" Then
            txt店舗.Focus()
        Else
            ' Only the first four characters are converted, so "123456" looks up store 1234.
            intTENPO = CInt(Mid(txt店舗.Text, 1, 4))
            ' The shared gobjTENPO lookup reads its key from element 0, filled here before
            ' fnc店舗_get is called, and the name is read back from that same element.
            ReDim gobjTENPO.mudtTENPO(0)
            With gobjTENPO.mudtTENPO(0)
                .mintKAISYA = gintIni会社
                .mintCD = intTENPO
                blnRet = gobjTENPO.fnc店舗_get()
                If blnRet Then
                    lbl店舗名.Text = .mstrNM
                Else
                    lbl店舗名.Text = Nothing
                End If
            End With
        End If
    End Sub

    '検索件数取得
    Private Function GetSearchCount(ByVal strWhere As String) As Integer
        Dim cmd As OracleCommand
        Dim dr As OracleDataReader
        Dim intCount As Integer
        ' strWhere must begin with a space, as the search's WHERE clause does, because it is
        ' appended directly after the table alias.
        Dim strSQL As String = "select COUNT(CD) from SYOHN A" & strWhere

        intCount = 0
        cmd = New OracleCommand

        Try
            With cmd
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
            End With
            dr = cmd.ExecuteReader()
            If dr.Read() Then intCount = CInt(dr(0))
            dr.Close()
        Catch ex As Exception
            gobjCommDB.psbログ出力ERR(mstrPGMID, strSQL, Nothing)
            ' Any exception is logged with the SQL text and returned as -1, which the search
            ' reports as an extraction failure. A query that reads no row returns 0.
            intCount = -1
        End Try

        Return intCount
    End Function

    'マスタ参照
    Private Sub SubEnd_Key_Down(ByVal intTag As Integer)
        Dim intCD As Integer
        ' intMaster is fixed at 5, so the block always runs. Tag 21 is the From box and 22 the To
        ' box. Any other tag leaves intCD at 0.
        Dim intMaster As Integer = 5

        If intMaster = 5 Then
            Select Case intTag
                Case 21
                    ' A blank box is written as 0 so CInt has text, which also sends the call to
                    ' the unfiltered browse.
                    If txt部門F.Text = "" Then txt部門F.Text = "0"
                    intCD = CInt(txt部門F.Text)
                Case 22
                    If txt部門T.Text = "" Then txt部門T.Text = "0"
                    intCD = CInt(txt部門T.Text)
            End Select

            ' gFrmMs_Get is a shared dialog, so both paths set every input field to clear values
            ' left from an earlier use.
            With gFrmMs_Get
                .mobjCmn = gobjCommDB
                .mcnnMate = gobjCommDB.mcnnMate
                ' A code opens master 5 filtered to that one code. A code of 0 opens master 6
                ' unfiltered and feeds the pick back in. For example, a blank From box becomes 0
                ' and master 6 returns 3. The box shows 3, the recursive call opens master 5
                ' filtered on 3, and a pick of 305 there replaces the box text.
                If intCD > 0 Then
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "分類:"
                    .mlngInCond1_From = intCD
                    .mlngInCond1_To = intCD
                    ' Height is set only on this path, so the master 6 path keeps whatever height
                    ' the dialog last had.
                    .Height = 500
                    .mblnInCond2_Flag = False
                    .mstrInCond2_Name = ""
                    .mlngInCond2_From = 0
                    .mlngInCond2_To = 0
                    .mintInMaster = intMaster
                    .mintInKaisya = gintIni会社
                    .ShowDialog()
                    If .mblnOutFlag Then
                        Select Case intTag
                            Case 21
                                ' "###0" writes the code without leading zeros. Focus then moves
                                ' to the next tab stop, wrapping at the end.
                                txt部門F.Text = Format(.mlngOutCD, "###0")
                                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                            Case 22
                                txt部門T.Text = Format(.mlngOutCD, "###0")
                                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        End Select
                    End If
                Else
                    .mblnInCond1_Flag = False
                    .mstrInCond1_Name = ""
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 0
                    .mblnInCond2_Flag = False
                    .mstrInCond2_Name = ""
                    .mlngInCond2_From = 0
                    .mlngInCond2_To = 0
                    .mintInMaster = 6
                    .mintInKaisya = gintIni会社
                    .ShowDialog()
                    If .mblnOutFlag Then
                        Select Case intTag
                            Case 21
                                txt部門F.Text = Format(.mlngOutCD, "###0")
                                SubEnd_Key_Down(21)
                            Case 22
                                txt部門T.Text = Format(.mlngOutCD, "###0")
                                SubEnd_Key_Down(22)
                        End Select
                    End If
                End If
            End With
        End If
    End Sub

    '仕入先参照
    Private Sub txtSiire_CD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSiire_CD.KeyDown
        ' subHome_Key_Down(8) is called, then mintSiire_CD and mstrSiire_NM are copied into the
        ' box and label. What they show is whatever those fields hold after that call.
        If e.KeyCode = Keys.Home Then
            subHome_Key_Down(8)
            txtSiire_CD.Text = Format(mintSiire_CD, "")
            lblSiire_NM.Text = mstrSiire_NM
        End If
    End Sub

    ''' <summary>
    ''' Holds one picked product for the caller. intCLASS comes from column CLASSE and intTAX from
    ''' URITAX. decDKIN and decUKIN hold the grid values, which the search may already have replaced
    ''' with DKINS and UKINS for rows with tax code 9.
    ''' </summary>
    Public Structure OUTData
        Public intTENPO As Integer
        Public strTenpo As String
        Public lngCD As Long
        Public strSYOHNNM As String
        Public intBUMON As Integer
        Public intMAKER As Integer
        Public intCLASS As Integer
        Public intTAX As Integer
        Public decDKIN As Decimal
        Public decUKIN As Decimal
        Public intMIX As Integer
        Public decTEIKA As Decimal
        Public decDKINS As Decimal
        Public decUKINS As Decimal
        Public decDKINZ As Decimal
        Public decUKINZ As Decimal
        Public strHINBAN As String
        Public intCOLOR As Integer
        Public intSIZE As Integer
    End Structure

    Public Structure XmlData
        Public Xml名称 As String
        Public Xmlタイトル As String
        Public Xml店舗 As String
        Public Xml部門 As String
        Public Xmlメーカー As String
        Public Xmlクラス As String
        Public Xml登録日付 As String
        Public Xml棚番号 As String
        Public Xml商品名 As String
        Public Xml検索方法 As String
        Public Xml商品番号 As String
        Public Xml価格 As String
        Public Xmlレポート As String
        Public Xml仕入先 As String
    End Structure

    ''' <summary>
    ''' Holds per-item screen settings in gudt項目Data. The search uses mintFlag to enable the report
    ''' condition and mintToTxtFlag = 1 to choose a report range over a single value. It uses
    ''' mlngInitFrom and mlngInitTo as the price defaults that mean no price filter.
    ''' </summary>
    Public Structure 項目
        Public mstrName As String
        Public mintFlag As Integer
        Public mintKey As Integer
        Public mintPosX As Integer
        Public mintPosY As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mintOrder As Integer
        Public mintNoteFlag As Integer
        Public mstrNoteContents As String
        Public mintToTxtFlag As Integer
        Public mlngInitFrom As Long
        Public mlngInitTo As Long
        Public mintNnsMaxByte As Integer
        Public mintCopyFlag As Integer
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

End Class
