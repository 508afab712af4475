' Binds the department "from" and "to" combo boxes to the shared department table. While a list is
' open, it widens leftward over its code box, and the saved bounds are restored when it closes or
' a choice is committed. A committed row is copied into the code box and the name label. The form
' also exports its data table to CSV: the shared DB object picks the file, then a header line, a
' column-title line and one quoted line per row are written, with progress and status messages.
' Both combos share one pair of saved bounds fields, and each DropDown overwrites them.
Imports clsCommDB   'cls_で始まるクラスを使用
Imports clsSYOHN    'cls_で始まるクラスを使用
Imports clsTENPO    'cls_で始まるクラスを使用
Imports clsBUMON    'cls_で始まるクラスを使用
Imports clsMAKER    'cls_で始まるクラスを使用
Imports clsCLASS    'cls_で始まるクラスを使用
Imports clsSNAME    'cls_で始まるクラスを使用
Imports clsSIIRE    'cls_で始まるクラスを使用
Imports frmMASTER_GET

Partial Public Class mFrmMT2_SYOHN_SELECT			'フォームを定義
  Inherits System.Windows.Forms.Form

  'Windows フォーム デザイナーで必要です。

  '定数設定

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Releases designer components only on an explicit dispose, then lets the base form finish.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

#Region "部門コンボボックス"

  ' ''' <summary>
  ' ''' 部門コンボボックスに、部門名をセットする。
  ' ''' </summary>
  ' ''' <remarks></remarks>
  Private Sub subCbo部門FT_Set()
    '部門コンボボックスにデータを設定
    With cbo部門F
      ' Both combos bind to the same gdtbBumon table, so a combo's SelectedIndex is also a row
      ' position in that table, which the commit handlers rely on.
      .DataSource = gdtbBumon 'データソースを設定
      .DisplayMember = "NM"   'テーブルの項目名称を部門コンボボックスへ出力
    End With
    With cbo部門T
      .DataSource = gdtbBumon 'データソースを設定
      .DisplayMember = "NM"   'テーブルの項目名称を部門コンボボックスへ出力
    End With
  End Sub
#End Region


#Region "部門コンボイベント"

  '部門コンボボックス
  Private Sub cbo部門F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門F.DropDown

    Dim objCbo As ComboBox = cbo部門F

    '左端の固定解除・サイズ変更
    intSaveBumonLeft = objCbo.Left
    ' Example: with a combo at Left 200 and Width 150 and a code box at Left 100, the new bounds
    ' are Left 100 and Width 250, so the right edge stays at 350.
    intSaveBumonWidth = objCbo.Width
    ' Widen the list leftward so it starts at the code box. It keeps its right edge and grows by
    ' the gap.
    objCbo.SetBounds(txt部門F.Left, objCbo.Top, _
     intSaveBumonLeft - txt部門F.Left + _
     objCbo.Size.Width, objCbo.Height)
    ' Show at most 10 items before the list scrolls.
    objCbo.MaxDropDownItems = 10

    objCbo = Nothing
  End Sub

  Private Sub cbo部門F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門F.DropDownClosed
    Dim objCbo As ComboBox = cbo部門F

    '部門コンボボックスの左端位置・サイズを、関連項目の左位置に戻し設定
    objCbo.SetBounds(intSaveBumonLeft, objCbo.Top, intSaveBumonWidth, objCbo.Height)
    '再表示(※これがないと、文字が欠ける)
    objCbo.Refresh()

    objCbo = Nothing

    ' Moves focus forward from the code box to the next tab-stop control, wrapping if needed, so
    ' the user leaves the combo after closing it.
    SelectNextControl(txt部門F, True, True, True, True)

  End Sub
  Private Sub cbo部門T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門T.DropDown

    Dim objCbo As ComboBox = cbo部門T

    '左端の固定解除・サイズ変更
    intSaveBumonLeft = objCbo.Left
    intSaveBumonWidth = objCbo.Width
    ' Same leftward widening as the "from" combo, measured against the "to" code box.
    objCbo.SetBounds(txt部門T.Left, objCbo.Top, _
     intSaveBumonLeft - txt部門T.Left + _
     objCbo.Size.Width, objCbo.Height)
    objCbo.MaxDropDownItems = 10

    objCbo = Nothing
  End Sub

  Private Sub cbo部門T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門T.DropDownClosed
    Dim objCbo As ComboBox = cbo部門T

    '部門コンボボックスの左端位置・サイズを、関連項目の左位置に戻し設定
    objCbo.SetBounds(intSaveBumonLeft, objCbo.Top, intSaveBumonWidth, objCbo.Height)
    '再表示(※これがないと、文字が欠ける)
    objCbo.Refresh()

    objCbo = Nothing

    SelectNextControl(txt部門T, True, True, True, True)
  End Sub

  '部門コンボボックスが選択されたかどうか
  Private Sub cbo部門F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門F.SelectionChangeCommitted
    Dim drCurrent As DataRow
    ' The row is fetched by position in gdtbBumon, so the combo's item order must match the
    ' table's row order.
    drCurrent = gdtbBumon.Rows(cbo部門F.SelectedIndex)
    '部門コンボボックスの左端位置・サイズを、関連項目の左位置に戻し設定
    With cbo部門F
      ' With the list open, put back the bounds saved at its DropDown: committing a choice must
      ' undo the widening, just as closing the list does. Closed, the combo stays where it is.
      If .DroppedDown Then .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
      '再表示(※これがないと、文字が欠ける)
      .Refresh()
    End With
    '選択された部門ＣＤを表示
    txt部門F.Text = Format(CType(drCurrent("CD"), Int64), "####0")
    '選択された部門名称を表示
    lbl部門名F.Text = drCurrent("NM").ToString()
    ' The code box gets CD formatted with "####0" (7 shows as "7", 12345 as "12345", with no
    ' leading zeros) and the label gets NM, after which focus moves on.
    SelectNextControl(txt部門F, True, True, True, True)
  End Sub
  '部門コンボボックスが選択されたかどうか
  Private Sub cbo部門T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbo部門T.SelectionChangeCommitted
    Dim drCurrent As DataRow
    drCurrent = gdtbBumon.Rows(cbo部門T.SelectedIndex)
    '部門コンボボックスの左端位置・サイズを、関連項目の左位置に戻し設定
    With cbo部門T
      If .DroppedDown Then .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
      '再表示(※これがないと、文字が欠ける)
      .Refresh()
    End With
    '選択された部門ＣＤを表示
    txt部門T.Text = Format(CType(drCurrent("CD"), Int32), "####0")
    '選択された部門名称を表示
    lbl部門名T.Text = drCurrent("NM").ToString()
    SelectNextControl(txt部門T, True, True, True, True)
  End Sub
#End Region

#Region "ＣＳＶ書出し"
  Private Sub subＣＳＶ書出処理()

    '--------------------------------------
    '
    '   ＣＳＶ書出し
    '
    '--------------------------------------

    Dim strCSV_FILE_NAME As String  'CSV 指定ファイル名

    ' Title, start path and default name are set on the shared object before pfcCSV_Write_Main
    ' runs. Its results are then read back from mstrCSV_Write_File_Name and mintCSV_Write_Status.
    gobjCommDB.mstrCSV_Write_Title = "商品マスターＣＳＶ書出し"
    ' A setting of 1 starts from the last path used in this session; any other value uses the
    ' configured path.
    If gintIniCSV_WRITE_Last = 1 Then
      '前回指定したパスにする
      gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
    Else
      '設定ファイルのパス指定にする
      gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
    End If

    'CSVデフォルトファイル名を取得
    gobjCommDB.mstrCSV_Write_Name = "商品MF(SYOHN).csv"
    gobjCommDB.pfcCSV_Write_Main()

    strCSV_FILE_NAME = gobjCommDB.mstrCSV_Write_File_Name
    ' Only status 0 goes on to write. Status 1 shows a cancel message, 2 shows a confirmation
    ' message, and any other value shows an error.
    Select Case gobjCommDB.mintCSV_Write_Status
      Case 0
        '//====================================
        '//  処理終了時の処理
        '//
        '//  ファイル正常処理
        '//====================================
        '// ステータス・バーへの表示
        gobjCommDB.FncGET_MSG(26, 0)
        CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
        CntFP.cntsubFP_Disp(5)

        ' AndAlso-style nesting: items are written only after the header and title succeed. The
        ' success message and remembered path follow only when every line is written.
        If fncCSV_Write_Head() Then
          If fncCSV_Write_Item() Then
            gobjCommDB.FncGET_MSG(27, 0)
            CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            CntFP.cntsubFP_Disp(5)
            gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path
          End If
        End If

      Case 1
        '// ステータス・バーへの表示
        gobjCommDB.FncGET_MSG(21, 0)
        MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "キャンセル")
      Case 2
        '// ステータス・バーへの表示
        gobjCommDB.FncGET_MSG(23, 0)
        MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "確認")
      Case Else
        '// ステータス・バーへの表示
        gobjCommDB.FncGET_MSG(20, 0)
        MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "エラー")
    End Select

  End Sub

  Private Function fncCSV_Write_Head() As Boolean
    Dim blnRetCode As Boolean

    Const C_CSV_HEADER = "商品マスター(SYOHN)" & vbCrLf

    ' The header is written with False as the second argument, and every later line with True.
    If gobjCommDB.pfcCSV_Write_Item(mstrPGMID, False, C_CSV_HEADER) Then
      'タイトル行書込処理
      blnRetCode = fncCSV_Write_Title()
      If blnRetCode = True Then
        fncCSV_Write_Head = True
      Else
        fncCSV_Write_Head = False
      End If
    Else
      '// ステータス・バーへの表示
      gobjCommDB.FncGET_MSG(20, 0)
      MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "エラー")

      fncCSV_Write_Head = False
    End If
  End Function

  Private Function fncCSV_Write_Title() As Boolean
    ' A fixed column list, written as one line with its leading space, whatever columns mDBTable
    ' holds.
    Const C_CSV_TITLE As String = _
      " CD,NM,KANA,GRUP,BKUBN1,BKUBN2,ZKUBN,MKUBN,GENKARITU,IKUBN,SYOKA,ISIIRE,KRRKI,KYKF,PBAISU,URITAX,SIRTAX,TAXNO,NBRITU,NBSDATE,NBEDATE,NKUBN1,NKUBN2,ZONE"
    If gobjCommDB.pfcCSV_Write_Item(mstrPGMID, True, C_CSV_TITLE) Then
      fncCSV_Write_Title = True
    Else

      '// ステータス・バーへの表示
      gobjCommDB.FncGET_MSG(20, 0)
      MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "エラー")
      fncCSV_Write_Title = False
    End If
  End Function

  Private Function fncCSV_Write_Item() As Boolean
    Dim inti As Integer

    Dim row As DataRow
    Dim intColumns As Integer

    Dim strCSVLine As String

    intColumns = mDBTable.Columns.Count

    Dim i As Integer = 0
    ' Progress maximum is the row count, and the current position is advanced and redrawn once per
    ' row.
    CntFP.mcntFPintPbar(0) = mDBTable.Rows.Count
    CntFP.mcntFPintPbar(1) = i
    ' Starts as True, so an empty table counts as success. The first failed line shows an error,
    ' sets False and stops the loop.
    fncCSV_Write_Item = True
    For Each row In mDBTable.Rows
      i += 1
      CntFP.mcntFPintPbar(1) = i
      CntFP.cntsubFP_Disp(6)

      'DBから１行読込む
      strCSVLine = ""
      ' Example: values 1 and ab"c become "1","ab""c", which keeps embedded quotes and commas
      ' inside one field.
      For inti = 0 To intColumns - 1
        ' Each value is quoted, its quotes doubled, and followed by a comma, so every line ends
        ' with a trailing comma.
        strCSVLine &= """" & row(inti).ToString.Replace("""", """""") & ""","
      Next inti
      ' An empty success branch simply continues with the next row.
      If gobjCommDB.pfcCSV_Write_Item(mstrPGMID, True, strCSVLine) Then
      Else
        '// メッセージをセット
        gobjCommDB.FncGET_MSG(20, 0)
        MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, MsgBoxStyle.OkOnly, "エラー")
        fncCSV_Write_Item = False
        Exit For
      End If

    Next
  End Function
#End Region

End Class
