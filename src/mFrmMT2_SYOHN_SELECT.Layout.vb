Option Strict Off
Option Explicit On

Imports System.Data.OracleClient

Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '処 理 名:  画面項目セット処理
    '
    '関 数 名:  Sub sub画面項目セット処理()
    '
    '処理説明:  ラジオボタン,テキストボックス、ラベルを画面項目データに従い配
    '           置する
    '
    '返 値:    なし
    '
    '機能説明:
    '
    '備 考:
    '
    '******************************************************************************
    Private Sub sub画面項目セット処理()

        '固有処理→ここから↓
        gHeaderTitle = RTrim(gudt項目Data(C_タイトル).mstrMemo1)
        '固有処理→ここまで↑

        '初期化
        intStartLine = 780
        ' Start begins high and end at zero, so the first shown item sets both. If no item is
        ' shown, start stays 780 and end stays 0, and the height correction below still yields
        ' 780.
        intEndLine = 0

        'From,Toラベル,テキストの配置
        Dim lngIndex As Integer
        ' Under Option Strict Off, "/" divides as Double and the bound is rounded to Integer with
        ' banker's rounding. A count of 22 gives 11 passes, which covers every Case below. A count
        ' of 21 gives 10.5, which rounds to 10, so the supplier item is never reached. Only the
        ' first half of gudt項目Data is read.
        For lngIndex = 1 To mintMax_項目 / 2
            ' Each pass matches the loop index against the item constants, and every Case then
            ' reads gudt項目Data at that same index, so each constant also serves as its item's slot
            ' in the array. An index that matches no constant does nothing, and a constant above
            ' the loop bound is never reached, whatever its configuration says.
            Select Case lngIndex
                ' The store row is a single code box with a combo and a name label. It has no To
                ' side, so there is no mintToTxtFlag check and no second TabIndex.
                Case C_店舗
                    '店舗
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl店舗.Left = gudt項目Data(lngIndex).mintPosX
                        ' Every column of an item is offset from the same mintPosX, and all of
                        ' them share mintPosY, so one configured point moves the whole row.
                        txt店舗.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        ' The combo and the name label sit at fixed offsets from the same mintPosX
                        ' as the text box. Changing C_Left_FrCm or C_Left_FrNm moves these parts
                        ' in every row that uses those constants, not only in the store row.
                        cbo店舗.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrCm
                        lbl店舗名.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrNm
                        lbl店舗.Top = gudt項目Data(lngIndex).mintPosY
                        txt店舗.Top = gudt項目Data(lngIndex).mintPosY
                        cbo店舗.Top = gudt項目Data(lngIndex).mintPosY
                        lbl店舗名.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            ' mTxtBox is overwritten by every later item that matches. The item
                            ' latest in loop order that meets its condition decides where the
                            ' cursor goes.
                            mTxtBox = txt店舗
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            ' An item with index 3 becomes the cursor target only when the initial
                            ' store is neither 0 nor 99999.
                            If gintIni店舗 <> 0 And gintIni店舗 <> 99999 Then
                                mTxtBox = txt店舗
                            End If
                        End If


                        'タブインデックス
                        txt店舗.TabIndex = gudt項目Data(lngIndex).mintIndex
                        ' Option Strict Off lets this assignment convert implicitly to Boolean.
                        ' For a numeric mintTabStop, zero takes the box out of the tab order and
                        ' any other value keeps it in. The same holds for every TabStop line
                        ' below.
                        txt店舗.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl店舗.Text = gudt項目Data(lngIndex).mstrName.Trim()
                        ' The store label text above is trimmed, unlike the range rows, which show
                        ' mstrName as configured. All four store controls are then shown whenever
                        ' the item is enabled, since the store row has no optional part.
                        lbl店舗.Visible = True
                        txt店舗.Visible = True
                        cbo店舗.Visible = True
                        lbl店舗名.Visible = True

                        'ラベル及びテキストの使用可否を初期化
                        If mintInTENPO = 99999 Then
                            ' Only the 99999 case enables the store controls and shows 0. For any
                            ' other mintInTENPO the Enabled state stays as it already was, and the
                            ' box shows that code instead. This test reads mintInTENPO, while the
                            ' cursor rule above reads gintIni店舗, so the two can lead to different
                            ' outcomes.
                            lbl店舗.Enabled = True
                            txt店舗.Enabled = True
                            cbo店舗.Enabled = True
                            lbl店舗名.Enabled = True
                            ' CStr(0) gives the text "0", so the box shows a zero code rather than
                            ' staying blank.
                            txt店舗.Text = CStr(0)
                        Else
                            'Lost関数にてスプレッド情報表示
                            txt店舗.Text = CStr(mintInTENPO)
                            ' The text is set before the handler is called, so the handler runs
                            ' against the initial store code rather than an empty box.
                            txtTenpo_LostFocus(txt店舗, Nothing)
                        End If

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt店舗.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        ' MaxLength, the standard TextBox limit counted in characters, takes the
                        ' same number as NnsMaxByte.
                        txt店舗.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt店舗.Tag = C_店舗
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt店舗.Top Then intStartLine = txt店舗.Top
                        ' The span is measured on the text box alone. The label, combo and name
                        ' label share its Top, so they change nothing unless one of them is
                        ' taller. Example: Top 40 and Height 20 set the end line to 60 when no
                        ' earlier item reached further down.
                        If intEndLine < txt店舗.Top + txt店舗.Height Then intEndLine = txt店舗.Top + txt店舗.Height
                    End If

                ' The department row is a From and To range. Each side has a code box, a combo and
                ' a name label, and the から label sits between them.
                Case C_部門
                    '部門
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl部門.Left = gudt項目Data(lngIndex).mintPosX
                        ' Both halves of the row hang off one mintPosX. The From parts use the
                        ' C_Left_Fr constants, while the から label and the To parts use C_Left_Kara
                        ' and the C_Left_To constants, so the whole row moves as one.
                        txt部門F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        cbo部門F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrCm
                        lbl部門名F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrNm
                        lbl部門から.Left = gudt項目Data(lngIndex).mintPosX + C_Left_Kara
                        txt部門T.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToTx
                        cbo部門T.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToCm
                        lbl部門名T.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToNm
                        lbl部門.Top = gudt項目Data(lngIndex).mintPosY
                        txt部門F.Top = gudt項目Data(lngIndex).mintPosY
                        cbo部門F.Top = gudt項目Data(lngIndex).mintPosY
                        lbl部門名F.Top = gudt項目Data(lngIndex).mintPosY
                        lbl部門から.Top = gudt項目Data(lngIndex).mintPosY
                        txt部門T.Top = gudt項目Data(lngIndex).mintPosY
                        cbo部門T.Top = gudt項目Data(lngIndex).mintPosY
                        lbl部門名T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            ' Index 1 marks the item that takes the first cursor. The target is
                            ' always the From box of the range, never its To box.
                            mTxtBox = txt部門F
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            ' This is the store row's test with the operands swapped. VB's And
                            ' evaluates both sides, so their order makes no difference.
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txt部門F
                            End If
                        End If

                        'タブインデックス
                        txt部門F.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txt部門F.TabStop = gudt項目Data(lngIndex).mintTabStop
                        ' The To box takes the From index plus one. Configured mintIndex values
                        ' for range items must leave that next number free, or two boxes share a
                        ' TabIndex. Index 5 gives From 5 and To 6.
                        txt部門T.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        ' The To box copies the From box's TabStop, so both halves of the range
                        ' join or leave the tab order together.
                        txt部門T.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl部門.Text = gudt項目Data(lngIndex).mstrName
                        ' The From side is shown and enabled whenever the item is on. Whether the
                        ' To side is shown depends on mintToTxtFlag below.
                        lbl部門.Visible = True
                        txt部門F.Visible = True
                        cbo部門F.Visible = True
                        lbl部門名F.Visible = True
                        lbl部門.Enabled = True
                        txt部門F.Enabled = True
                        cbo部門F.Enabled = True
                        lbl部門名F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            ' Any mintToTxtFlag other than 1 leaves the To controls in whatever
                            ' Visible and Enabled state they already had. Their Text, TabIndex,
                            ' MaxLength and Tag are still set further down either way.
                            lbl部門から.Visible = True
                            txt部門T.Visible = True
                            cbo部門T.Visible = True
                            lbl部門名T.Visible = True
                            lbl部門から.Enabled = True
                            txt部門T.Enabled = True
                            cbo部門T.Enabled = True
                            lbl部門名T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txt部門F.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        ' The text box and the combo box get the same initial value, so both show
                        ' the configured From value from the start.
                        cbo部門F.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        ' The To values are filled even when the To side stays hidden.
                        txt部門T.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)
                        cbo部門T.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        ' Only the department item records the initial values in NnsDefault. The
                        ' other range items set Text alone.
                        txt部門F.NnsDefault = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        txt部門T.NnsDefault = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt部門F.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        ' The combos take the same limit as the text boxes, so typing into a combo
                        ' is held to the configured length as well.
                        txt部門T.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt部門F.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt部門T.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cbo部門F.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cbo部門T.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt部門F.Tag = C_部門
                        ' The Tag holds the item's Case number, so both boxes of a range carry the
                        ' same value.
                        txt部門T.Tag = C_部門
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt部門F.Top Then intStartLine = txt部門F.Top
                        ' Only the From box is measured. Every control in the row shares its Top,
                        ' so the To box would change the span only if it were taller.
                        If intEndLine < txt部門F.Top + txt部門F.Height Then intEndLine = txt部門F.Top + txt部門F.Height
                    End If

                ' The maker row repeats the department layout, but its cursor rule differs and it
                ' sets no NnsDefault values.
                Case C_メーカー
                    'メーカー
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lblメーカー.Left = gudt項目Data(lngIndex).mintPosX
                        txtメーカーF.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        cboメーカーF.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrCm
                        lblメーカー名F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrNm
                        lblメーカーから.Left = gudt項目Data(lngIndex).mintPosX + C_Left_Kara
                        txtメーカーT.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToTx
                        cboメーカーT.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToCm
                        lblメーカー名T.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToNm
                        lblメーカー.Top = gudt項目Data(lngIndex).mintPosY
                        txtメーカーF.Top = gudt項目Data(lngIndex).mintPosY
                        cboメーカーF.Top = gudt項目Data(lngIndex).mintPosY
                        lblメーカー名F.Top = gudt項目Data(lngIndex).mintPosY
                        lblメーカーから.Top = gudt項目Data(lngIndex).mintPosY
                        txtメーカーT.Top = gudt項目Data(lngIndex).mintPosY
                        cboメーカーT.Top = gudt項目Data(lngIndex).mintPosY
                        lblメーカー名T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gintIni店舗 = 99999 Or gintIni店舗 = 0 Then
                            ' The maker item uses the opposite rule from the other items. It takes
                            ' the cursor only when the initial store is 0 or 99999, and only for
                            ' index 1. Index 3 is never considered here.
                            If gudt項目Data(lngIndex).mintIndex = 1 Then mTxtBox = txtメーカーF
                        End If

                        'タブインデックス
                        txtメーカーF.TabIndex = gudt項目Data(lngIndex).mintIndex
                        ' As with the department, the To box's TabIndex is the From index plus
                        ' one, so the configured index must leave the next number free.
                        txtメーカーF.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txtメーカーT.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txtメーカーT.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lblメーカー.Text = gudt項目Data(lngIndex).mstrName
                        lblメーカー.Visible = True
                        txtメーカーF.Visible = True
                        cboメーカーF.Visible = True
                        lblメーカー名F.Visible = True
                        lblメーカー.Enabled = True
                        txtメーカーF.Enabled = True
                        cboメーカーF.Enabled = True
                        lblメーカー名F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            lblメーカーから.Visible = True
                            txtメーカーT.Visible = True
                            cboメーカーT.Visible = True
                            lblメーカー名T.Visible = True
                            lblメーカーから.Enabled = True
                            txtメーカーT.Enabled = True
                            cboメーカーT.Enabled = True
                            lblメーカー名T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txtメーカーF.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        cboメーカーF.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        txtメーカーT.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)
                        cboメーカーT.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txtメーカーF.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtメーカーT.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtメーカーF.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtメーカーT.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cboメーカーF.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cboメーカーT.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txtメーカーF.Tag = C_メーカー
                        ' Both boxes carry C_メーカー in Tag, so code that reads Tag cannot tell the
                        ' From box from the To box by it.
                        txtメーカーT.Tag = C_メーカー
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txtメーカーF.Top Then intStartLine = txtメーカーF.Top
                        If intEndLine < txtメーカーF.Top + txtメーカーF.Height Then intEndLine = txtメーカーF.Top + txtメーカーF.Height
                    End If

                ' The class row repeats the department layout and uses the common cursor rule:
                ' index 1 always takes the cursor, and index 3 takes it only when the initial
                ' store is neither 0 nor 99999.
                Case C_クラス
                    'クラス
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lblクラス.Left = gudt項目Data(lngIndex).mintPosX
                        txtクラスF.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        cboクラスF.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrCm
                        lblクラス名F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrNm
                        lblクラスから.Left = gudt項目Data(lngIndex).mintPosX + C_Left_Kara
                        txtクラスT.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToTx
                        cboクラスT.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToCm
                        lblクラス名T.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToNm
                        lblクラス.Top = gudt項目Data(lngIndex).mintPosY
                        txtクラスF.Top = gudt項目Data(lngIndex).mintPosY
                        cboクラスF.Top = gudt項目Data(lngIndex).mintPosY
                        lblクラス名F.Top = gudt項目Data(lngIndex).mintPosY
                        lblクラスから.Top = gudt項目Data(lngIndex).mintPosY
                        txtクラスT.Top = gudt項目Data(lngIndex).mintPosY
                        cboクラスT.Top = gudt項目Data(lngIndex).mintPosY
                        lblクラス名T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txtクラスF
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txtクラスF
                            End If
                        End If

                        'タブインデックス
                        txtクラスF.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txtクラスF.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txtクラスT.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txtクラスT.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lblクラス.Text = gudt項目Data(lngIndex).mstrName
                        lblクラス.Visible = True
                        txtクラスF.Visible = True
                        cboクラスF.Visible = True
                        lblクラス名F.Visible = True
                        lblクラス.Enabled = True
                        txtクラスF.Enabled = True
                        cboクラスF.Enabled = True
                        lblクラス名F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            ' The To controls are listed in a different order from the other rows,
                            ' but the same four are shown and enabled.
                            lblクラスから.Visible = True
                            lblクラス名T.Visible = True
                            txtクラスT.Visible = True
                            cboクラスT.Visible = True
                            lblクラスから.Enabled = True
                            txtクラスT.Enabled = True
                            cboクラスT.Enabled = True
                            lblクラス名T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txtクラスF.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        cboクラスF.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        txtクラスT.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)
                        cboクラスT.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txtクラスF.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtクラスT.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtクラスF.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cboクラスF.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtクラスT.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        cboクラスT.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txtクラスF.Tag = C_クラス
                        txtクラスT.Tag = C_クラス
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txtクラスF.Top Then intStartLine = txtクラスF.Top
                        If intEndLine < txtクラスF.Top + txtクラスF.Height Then intEndLine = txtクラスF.Top + txtクラスF.Height
                    End If


                ' The registration date row is a From and To pair of plain text boxes. It has no
                ' combos and no name labels.
                Case C_登録日付
                    '登録日付
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl登録日付.Left = gudt項目Data(lngIndex).mintPosX
                        txt登録日付F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        ' Here the "から" label and the To box are chained from the actual widths,
                        ' not from offset constants.
                        lbl登録日付から.Left = txt登録日付F.Left + txt登録日付F.Width
                        ' Example: a From box at Left 100 with Width 80 puts the から label at 180.
                        ' If that label is 24 wide, the To box starts at 204. Resizing either
                        ' control in the designer shifts everything to its right.
                        txt登録日付T.Left = lbl登録日付から.Left + lbl登録日付から.Width
                        lbl登録日付.Top = gudt項目Data(lngIndex).mintPosY
                        txt登録日付F.Top = gudt項目Data(lngIndex).mintPosY
                        lbl登録日付から.Top = gudt項目Data(lngIndex).mintPosY
                        txt登録日付T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txt登録日付F
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txt登録日付F
                            End If
                        End If

                        'タブインデックス
                        txt登録日付F.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txt登録日付F.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txt登録日付T.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txt登録日付T.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl登録日付.Text = gudt項目Data(lngIndex).mstrName
                        lbl登録日付.Visible = True
                        txt登録日付F.Visible = True
                        lbl登録日付.Enabled = True
                        txt登録日付F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            lbl登録日付から.Visible = True
                            txt登録日付T.Visible = True
                            lbl登録日付から.Enabled = True
                            txt登録日付T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txt登録日付F.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        ' The initial values pass through CStr from numeric fields, so a range
                        ' configured as 0 shows "0" in both boxes rather than leaving them blank.
                        txt登録日付T.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt登録日付F.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt登録日付T.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt登録日付F.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt登録日付T.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt登録日付F.Tag = C_登録日付
                        txt登録日付T.Tag = C_登録日付
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt登録日付F.Top Then intStartLine = txt登録日付F.Top
                        If intEndLine < txt登録日付F.Top + txt登録日付F.Height Then intEndLine = txt登録日付F.Top + txt登録日付F.Height
                    End If


                ' The shelf number row uses the same width-chained From and To layout as the
                ' registration date.
                Case C_棚番号
                    '棚番号
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl棚番号.Left = gudt項目Data(lngIndex).mintPosX
                        txt棚番号F.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        lbl棚番号から.Left = txt棚番号F.Left + txt棚番号F.Width
                        txt棚番号T.Left = lbl棚番号から.Left + lbl棚番号から.Width
                        lbl棚番号.Top = gudt項目Data(lngIndex).mintPosY
                        txt棚番号F.Top = gudt項目Data(lngIndex).mintPosY
                        lbl棚番号から.Top = gudt項目Data(lngIndex).mintPosY
                        txt棚番号T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txt棚番号F
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txt棚番号F
                            End If
                        End If

                        'タブインデックス
                        txt棚番号F.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txt棚番号F.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txt棚番号T.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txt棚番号T.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl棚番号.Text = gudt項目Data(lngIndex).mstrName
                        lbl棚番号.Visible = True
                        txt棚番号F.Visible = True
                        lbl棚番号.Enabled = True
                        txt棚番号F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            lbl棚番号から.Visible = True
                            txt棚番号T.Visible = True
                            lbl棚番号から.Enabled = True
                            txt棚番号T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txt棚番号F.Text = Nothing
                        ' Unlike the other ranges, the shelf boxes ignore the configured initial
                        ' values and start empty. A TextBox given Nothing shows an empty string.
                        txt棚番号T.Text = Nothing

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt棚番号F.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt棚番号T.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt棚番号F.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt棚番号T.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt棚番号F.Tag = C_棚番号
                        txt棚番号T.Tag = C_棚番号
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt棚番号F.Top Then intStartLine = txt棚番号F.Top
                        If intEndLine < txt棚番号F.Top + txt棚番号F.Height Then intEndLine = txt棚番号F.Top + txt棚番号F.Height
                    End If

                ' The product name is one free-text box, with no To side and no range.
                Case C_商品名
                    '商品名
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl商品名.Left = gudt項目Data(lngIndex).mintPosX
                        txt商品名.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        lbl商品名.Top = gudt項目Data(lngIndex).mintPosY
                        txt商品名.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txt商品名
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txt商品名
                            End If
                        End If

                        'タブインデックス
                        txt商品名.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txt商品名.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl商品名.Text = gudt項目Data(lngIndex).mstrName
                        lbl商品名.Visible = True
                        txt商品名.Visible = True
                        lbl商品名.Enabled = True
                        txt商品名.Enabled = True
                        'ラベル及びテキストの使用可否を初期化
                        txt商品名.Text = Nothing
                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt商品名.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt商品名.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt商品名.Tag = C_商品名
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt商品名.Top Then intStartLine = txt商品名.Top
                        If intEndLine < txt商品名.Top + txt商品名.Height Then intEndLine = txt商品名.Top + txt商品名.Height
                    End If

                ' The product number row pairs one text box with a memo label that shows the
                ' configured note text next to it.
                Case C_商品番号
                    '商品番号
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lbl商品番号.Left = gudt項目Data(lngIndex).mintPosX
                        txt商品番号.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        ' The product number has no cursor-setting block, so it never becomes
                        ' mTxtBox.
                        lbl商品番号Memo.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrNm

                        lbl商品番号.Top = gudt項目Data(lngIndex).mintPosY
                        txt商品番号.Top = gudt項目Data(lngIndex).mintPosY
                        lbl商品番号Memo.Top = gudt項目Data(lngIndex).mintPosY

                        'タブインデックス
                        txt商品番号.TabIndex = gudt項目Data(lngIndex).mintIndex
                        ' Its TabIndex and TabStop still come from the configuration, even though
                        ' this box is never chosen for the first cursor.
                        txt商品番号.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示
                        lbl商品番号.Text = gudt項目Data(lngIndex).mstrName
                        lbl商品番号.Visible = True
                        txt商品番号.Visible = True
                        lbl商品番号Memo.Visible = True
                        lbl商品番号.Enabled = True
                        txt商品番号.Enabled = True
                        lbl商品番号Memo.Enabled = True

                        'ラベル及びテキストの使用可否を初期化
                        txt商品番号.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        ' The note is trimmed before display, so padding in the configured text
                        ' does not show in the memo label.
                        lbl商品番号Memo.Text = gudt項目Data(lngIndex).mstrNoteContents.Trim()
                        'MaxByteセット(桁数分）
                        txt商品番号.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt商品番号.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt商品番号.Tag = C_商品番号
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt商品番号.Top Then intStartLine = txt商品番号.Top
                        If intEndLine < txt商品番号.Top + txt商品番号.Height Then intEndLine = txt商品番号.Top + txt商品番号.Height
                    End If

                ' The price row has a panel in place of a caption label, and its offsets come from
                ' control widths rather than from the C_Left constants.
                Case C_価格
                    '価格
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        pnl価格.Left = gudt項目Data(lngIndex).mintPosX
                        ' The price row has no text label. The From box starts right after pnl価格,
                        ' so the panel's width sets the gap. The panel's own content supplies the
                        ' caption shown as 売単価.
                        txt価格F.Left = gudt項目Data(lngIndex).mintPosX + pnl価格.Width
                        ' From the From box on, the から label and the To box follow by actual
                        ' widths, as in the date row.
                        lbl売単価から.Left = txt価格F.Left + txt価格F.Width
                        txt価格T.Left = lbl売単価から.Left + lbl売単価から.Width
                        pnl価格.Top = gudt項目Data(lngIndex).mintPosY
                        txt価格F.Top = gudt項目Data(lngIndex).mintPosY
                        lbl売単価から.Top = gudt項目Data(lngIndex).mintPosY
                        txt価格T.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txt価格F
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txt価格F
                            End If
                        End If

                        'タブインデックス
                        txt価格F.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txt価格F.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txt価格T.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txt価格T.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'ラベル及びテキストの表示(価格は「売単価」と表示)
                        pnl価格.Visible = True
                        ' No caption text is set for this row. The panel is shown and enabled as a
                        ' whole.
                        txt価格F.Visible = True
                        pnl価格.Enabled = True
                        txt価格F.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            lbl売単価から.Visible = True
                            txt価格T.Visible = True
                            lbl売単価から.Enabled = True
                            txt価格T.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txt価格F.Text = gudt項目Data(lngIndex).mlngInitFrom.ToString("#,###,##0")
                        ' The format groups thousands and always keeps one digit. Under a culture
                        ' with comma grouping, 1234567 shows as 1,234,567 and 0 shows as 0. The
                        ' boxes therefore start with separators in them, and the configured length
                        ' has to leave room for those.
                        txt価格T.Text = gudt項目Data(lngIndex).mlngInitTo.ToString("#,###,##0")

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txt価格F.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt価格T.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        ' MaxLength takes the same value as NnsMaxByte. A limit smaller than the
                        ' formatted initial value still lets that text be assigned, but blocks
                        ' typing it back in.
                        txt価格F.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txt価格T.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txt価格F.Tag = C_価格
                        txt価格T.Tag = C_価格
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txt価格F.Top Then intStartLine = txt価格F.Top
                        If intEndLine < txt価格F.Top + txt価格F.Height Then intEndLine = txt価格F.Top + txt価格F.Height
                    End If

                ' The report row uses the date row's width-chained From and To layout, and like
                ' the coded rows it takes its initial values from mlngInitFrom and mlngInitTo.
                Case C_レポート
                    'レポート名
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        'ラベル及びテキストの表示位置を変更
                        lblレポート.Left = gudt項目Data(lngIndex).mintPosX
                        txtレポートF.Left = gudt項目Data(lngIndex).mintPosX + C_Left_FrTx
                        lblレポートから.Left = txtレポートF.Left + txtレポートF.Width
                        txtレポートT.Left = lblレポートから.Left + lblレポートから.Width
                        lblレポート.Top = gudt項目Data(lngIndex).mintPosY
                        txtレポートF.Top = gudt項目Data(lngIndex).mintPosY
                        lblレポートから.Top = gudt項目Data(lngIndex).mintPosY
                        txtレポートT.Top = gudt項目Data(lngIndex).mintPosY

                        'ｶｰｿﾙセット用
                        If gudt項目Data(lngIndex).mintIndex = 1 Then
                            mTxtBox = txtレポートF
                        ElseIf gudt項目Data(lngIndex).mintIndex = 3 Then
                            If gintIni店舗 <> 99999 And gintIni店舗 <> 0 Then
                                mTxtBox = txtレポートF
                            End If
                        End If

                        'タブインデックス
                        txtレポートF.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txtレポートF.TabStop = gudt項目Data(lngIndex).mintTabStop
                        txtレポートT.TabIndex = gudt項目Data(lngIndex).mintIndex + 1
                        txtレポートT.TabStop = gudt項目Data(lngIndex).mintTabStop


                        'ラベル及びテキストの表示
                        lblレポート.Text = gudt項目Data(lngIndex).mstrName
                        lblレポート.Visible = True
                        txtレポートF.Visible = True
                        lblレポート.Enabled = True
                        txtレポートF.Enabled = True
                        'From～Toテキスト設定がある場合
                        If gudt項目Data(lngIndex).mintToTxtFlag = 1 Then
                            lblレポートから.Visible = True
                            txtレポートT.Visible = True
                            lblレポートから.Enabled = True
                            txtレポートT.Enabled = True
                        End If

                        'ラベル及びテキストの使用可否を初期化
                        txtレポートF.Text = CStr(gudt項目Data(lngIndex).mlngInitFrom)
                        txtレポートT.Text = CStr(gudt項目Data(lngIndex).mlngInitTo)

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txtレポートF.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtレポートT.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtレポートF.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtレポートT.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txtレポートF.Tag = C_レポート
                        txtレポートT.Tag = C_レポート
                        'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                        If intStartLine > txtレポートF.Top Then intStartLine = txtレポートF.Top
                        If intEndLine < txtレポートF.Top + txtレポートF.Height Then intEndLine = txtレポートF.Top + txtレポートF.Height
                    End If

                ' The supplier row is placed with the To side offsets, each moved 424 pixels to
                ' the left. Its controls therefore line up with a range row's To parts, shifted by
                ' that amount.
                Case C_仕入先

                    ' Position, tab settings and length come from the configuration. The caption,
                    ' code and name come from the public fields mstrSiire, mintSiire_CD and
                    ' mstrSiire_NM.
                    If gudt項目Data(lngIndex).mintFlag = C_有効 Then
                        '仕入先
                        'ラベル及びテキストの表示位置を変更
                        lblSiire.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToTx - 424
                        cbo仕入.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToCm - 424
                        txtSiire_CD.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToNm - 424
                        ' The name label is placed 48 pixels to the right of the code box's
                        ' offset, from the same base point.
                        lblSiire_NM.Left = gudt項目Data(lngIndex).mintPosX + C_Left_ToNm - 424 + 48

                        ' The supplier row is not counted in the start and end lines, so it does
                        ' not change pnlHead's height.
                        lblSiire.Top = gudt項目Data(lngIndex).mintPosY
                        cbo仕入.Top = gudt項目Data(lngIndex).mintPosY
                        txtSiire_CD.Top = gudt項目Data(lngIndex).mintPosY
                        lblSiire_NM.Top = gudt項目Data(lngIndex).mintPosY

                        'ラベル及びテキストの使用可否を初期化
                        lblSiire.Text = mstrSiire
                        ' The "#0" format always prints at least one digit: a code of 0 shows as
                        ' 0, and 123 shows as 123.
                        txtSiire_CD.Text = Format(mintSiire_CD, "#0")
                        lblSiire_NM.Text = mstrSiire_NM
                        ' Only Visible is set here, so Enabled keeps whatever state the controls
                        ' already had. The supplier row has no cursor block, so it never becomes
                        ' mTxtBox.
                        lblSiire.Visible = True
                        txtSiire_CD.Visible = True
                        lblSiire_NM.Visible = True
                        cbo仕入.Visible = True

                        'タブインデックス
                        txtSiire_CD.TabIndex = gudt項目Data(lngIndex).mintIndex
                        txtSiire_CD.TabStop = gudt項目Data(lngIndex).mintTabStop

                        'MaxByteセット(桁数+ｶﾝﾏ分）
                        txtSiire_CD.NnsMaxByte = gudt項目Data(lngIndex).mintNnsMaxByte
                        txtSiire_CD.MaxLength = gudt項目Data(lngIndex).mintNnsMaxByte
                        'タグセット
                        txtSiire_CD.Tag = C_仕入先
                    Else
                        ' A hidden supplier item forces mintSiire_Type to 0. When the item is
                        ' shown, the value is left as it was.
                        mintSiire_Type = 0
                    End If
            End Select
        Next

        '検索方法
        For lngIndex = 1 To 2
            ' Only entry 1 of gudtラジオボタン項目Data is read, even though the loop runs twice.
            If lngIndex = C_検索方法 Then
                ' The search method group is shown only when its entry is enabled. Otherwise the
                ' group keeps its existing state and does not count toward the header span.
                If gudtラジオボタン項目Data(lngIndex).mintFlag = C_有効 Then
                    'ラジオボタン項目が存在した場合は表示させる
                    gbx検索方法.Enabled = True
                    gbx検索方法.Visible = True
                    ' The group caption, and each button caption below, come from the configured
                    ' names.
                    gbx検索方法.Text = gudtラジオボタン項目Data(lngIndex).mstrGbxNm '検索方法
                    ' Prefix match is checked whenever the group is shown, even if mintRbnFlag1
                    ' leaves that button hidden.
                    rbn前方一致.Checked = True

                    '前方一致項目
                    If gudtラジオボタン項目Data(lngIndex).mintRbnFlag1 = 1 Then
                        ' A button flag other than 1 leaves that button's Visible and Enabled
                        ' state unchanged.
                        rbn前方一致.Text = gudtラジオボタン項目Data(lngIndex).mstrRbnNm1
                        rbn前方一致.Enabled = True
                        rbn前方一致.Visible = True
                    End If

                    '部分一致項目
                    If gudtラジオボタン項目Data(lngIndex).mintRbnFlag2 = 1 Then
                        ' Partial match is set up the same way as prefix match, but it is never
                        ' checked here.
                        rbn部分一致.Text = gudtラジオボタン項目Data(lngIndex).mstrRbnNm2
                        rbn部分一致.Enabled = True
                        rbn部分一致.Visible = True
                    End If

                    'グループボックス内の項目位置を調整
                    gbx検索方法.SetBounds(gudtラジオボタン項目Data(lngIndex).mintLocationX - 35, gudtラジオボタン項目Data(lngIndex).mintLocationY, gudtラジオボタン項目Data(lngIndex).mintSizeWidth - 20, gudtラジオボタン項目Data(lngIndex).mintSizeHeight)

                    'ラベル及びテキストのTop位置判定（開始・終了の位置を確保）
                    If intStartLine > gbx検索方法.Top Then
                        intStartLine = gbx検索方法.Top
                    End If

                    ' The group box's bounds, set from the configured location and size, extend
                    ' the header span the same way a text row does.
                    If intEndLine < gbx検索方法.Top + gbx検索方法.Height Then
                        ' Example: a group at Top 30 with Height 60 raises the end line to 90 if
                        ' no row reached further down.
                        intEndLine = gbx検索方法.Top + gbx検索方法.Height
                    End If

                End If
            End If
        Next

        ' The start line is added back as a bottom margin equal to the top margin.
        intEndLine = intEndLine + intStartLine '項目領域全体の高さに補正

        'ヘッダの高さに合わせてスプレッドを配置
        pnlHead.Height = intEndLine + 2
        ' Example: items spanning Top 40 to a bottom of 100 give an end line of 140 and a header
        ' height of 142. With pnlHead at Top 0, the grid Top is 147, and if lblMemo1 sits at 600
        ' the grid is 448 high.
        dgvBody.Top = pnlHead.Top + pnlHead.Height + 5
        ' The grid fills the space between the header and lblMemo1, with 5 pixels of gap on each
        ' side. This assumes lblMemo1 sits below the header.
        dgvBody.Height = lblMemo1.Top - dgvBody.Top - 5 'スプレッドの高さ調整

    End Sub

End Class
