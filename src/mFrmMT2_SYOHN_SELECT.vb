' A product selection form fills its from/to range combo boxes for store, department, maker, class
' and supplier from lookup DataTables, and copies each combo choice into the matching code text
' box and name label. subコンボボックスデータ設定 drives the setup: for each item whose gudt項目Data flag is
' C_有効, it loads the lookup table once, re-sorts it by name when the display-sort flag is 1, then
' calls that item's combo setup routine. While a list is open, the combo handlers widen the combo
' leftward over its code box. They restore the saved bounds when the list closes or a choice is
' committed, then move focus past the code box. Text boxes share focus handlers that show the
' item's memo text, found through their Tag.
Imports System.Windows.Forms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class combo bounds saved at DropDown and put back at close or commit. The From and To class
    ''' combos share this one pair, so each restore must follow the DropDown of the same combo.
    ''' </summary>
    Dim intSaveClassLeft As Integer
    Dim intSaveClassWidth As Integer
    ''' <summary>
    ''' The maker combos use this pair in the same way as the class pair above: From and To share
    ''' it.
    ''' </summary>
    Dim intSaveMakerLeft As Integer
    Dim intSaveMakerWidth As Integer
    Dim intSaveSiireLeft As Integer
    Dim intSaveSiireWidth As Integer
    Dim intSaveTenpoLeft As Integer
    Dim intSaveTenpoWidth As Integer

    Const C_Left_FrTx As Integer = 120
    Const C_Left_FrCm As Integer = 212
    Const C_Left_FrNm As Integer = 232
    Const C_Left_Kara As Integer = 406
    Const C_Left_ToTx As Integer = 428
    Const C_Left_ToCm As Integer = 520
    Const C_Left_ToNm As Integer = 540
    Const C_Left_Made As Integer = 713

    Dim intStartLine As Integer
    Dim intEndLine As Integer
    Dim intSaveBumonLeft As Integer
    Dim intSaveBumonWidth As Integer

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnl価格 As System.Windows.Forms.Panel
    Friend WithEvents txt価格T As NnsTextBox.NnsTextBox
    Friend WithEvents txt価格F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売単価から As System.Windows.Forms.Label
    Friend WithEvents txtレポートT As NnsTextBox.NnsTextBox
    Friend WithEvents txtレポートF As NnsTextBox.NnsTextBox
    Friend WithEvents lblレポートから As System.Windows.Forms.Label
    Friend WithEvents lblレポート As System.Windows.Forms.Label
    Friend WithEvents lblDummy As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbn対象外 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn対象 As System.Windows.Forms.RadioButton
    Friend WithEvents txtSiire_CD As NnsTextBox.NnsTextBox
    Friend WithEvents MAKERNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SyohnNm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLORNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZENM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bumon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Classe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAKER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dkin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TEIKA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents URITAX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLORNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZENO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKINZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKINZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEL As System.Windows.Forms.DataGridViewCheckBoxColumn

    '---- Input Parameter ----

    Public mintInKaisya As Integer          '会社コードをもらう

    Public mintInTENPO As Integer           '画面の初期位置（開始位置）
    Public mblnMultiSelect As Boolean      'マルチセレクトモード ON/OFF
    '---- Input & Ret Parameter ----
    Public mintSyohnTenpoLock As Integer    '0 Or 1  / DBLock　する or しない

    '---- Ret Parameter ----

    Dim mTxtBox As NnsTextBox.NnsTextBox

    Public mblnOutFlag As Boolean           'Form Out ON/OFF

    Public mudtOutSYOHN() As OUTData          'Form Out データ
    Public mintOutSYOHN_Max As Integer      'Form Out データ数

    Private mstrSQL As String
    Private mstrSQL_Main As String
    Private mstrSQL_Where As String
    Private mstrSQL_Order As String

    Private mintBumon_From As Integer
    Private mintBumon_To As Integer
    Private mintMaker_From As Integer
    Private mintMaker_To As Integer
    Private mintClass_From As Integer
    Private mintClass_To As Integer
    Private mintDate_From As Integer
    Private mintDate_To As Integer
    Private mintTana_From As Integer
    Private mintTana_To As Integer
    Private mintReport_From As Integer
    Private mintReport_To As Integer


    'Fキー　true=有効 ･false=無効

    Private mintSysDate As Integer

    Private mstrBumon As String
    Private mstrMaker As String
    Private mstrClass As String

    Private mstrBumonNm As String
    Private mstrMakerNm As String
    Private mstrClassNm As String

    'Key
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F全選択 As Integer = 5
    Const F全解除 As Integer = 6
    Const F全対外 As Integer = 8
    Const F全対象 As Integer = 7
    Const F検索 As Integer = 11

    Private Const mstrPGMID As String = "FrmMT2_SYOHN_SELECT"

    Const C_タイトル As Integer = 0

    ''' <summary>
    ''' Indexes into gudt項目Data. The same numbers serve as text box Tags for the memo lookup; C_価格 =
    ''' 9 sits between C_商品番号 = 8 and C_仕入先 = 11.
    ''' </summary>
    Const C_店舗 As Integer = 1
    Const C_部門 As Integer = 2
    Const C_メーカー As Integer = 3
    Const C_クラス As Integer = 4
    Const C_登録日付 As Integer = 5
    Const C_棚番号 As Integer = 6
    Const C_商品名 As Integer = 7
    Const C_商品番号 As Integer = 8
    Const C_仕入先 As Integer = 11

    Const C_価格 As Integer = 9

    Const C_検索方法 As Integer = 1

    ''' <summary>
    ''' Compared with gudt項目Data(...).mintFlag. Only items flagged C_有効 get their lookup table
    ''' loaded and their combos bound in subコンボボックスデータ設定.
    ''' </summary>
    Public Const C_有効 As Integer = 1

    Public Const C_無効 As Integer = 0


    Dim mstrXml画面定義_File As String

    Sub subGetTenpoNM()

        'TENPO PrimaryKey
        Dim dcTENPO_Key(0) As DataColumn

        ' An empty column set marks the table as not yet loaded. Once the key and name columns
        ' exist, later calls skip the query and reuse the rows already held. Columns are added
        ' before the fetch, so a fetch that brings no rows still leaves the table counted as
        ' loaded.
        If gdtbTenpo.Columns.Count = 0 Then

            ' CD is made the single-column primary key, so codes are unique within the table.
            dcTENPO_Key(0) = gdtbTenpo.Columns.Add("CD", GetType(Integer))
            gdtbTenpo.PrimaryKey = dcTENPO_Key

            gdtbTenpo.Columns.Add("NM", GetType(String))

            With gobjTENPO
                ' The company code is set on the lookup object before the fetch, which fills the
                ' table passed to it.
                .mintKAISYA = gintIni会社

                Call .fncSQL_DataTable_Index_Get(gdtbTenpo)

            End With

        End If

    End Sub


    Private Sub subTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selecting all text on entry lets a typed value replace the old one in a single pass.
        CType(sender, TextBox).SelectAll()

        ' Tag must hold an integer that indexes gudt項目Data, matching the C_ item constants
        ' (C_店舗 = 1 through C_仕入先 = 11).
        Dim intTag As Integer = CInt(CType(sender, TextBox).Tag)

        Call subメモ設定(intTag)

    End Sub

    Private Sub subTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.lblMemo1.Text = ""
        ' Stores in the shared mconCONTROL whichever control the form reports as active at the
        ' moment this box is left.
        mconCONTROL = Me.ActiveControl
    End Sub

    Private Sub subメモ設定(ByVal intTag As Integer)
        ' Shows the first memo line of the item entry the Tag points at; subTextBox_Leave clears
        ' it again.
        Me.lblMemo1.Text = gudt項目Data(intTag).mstrMemo1
    End Sub

    Private Sub subGetBumonNM()

        'BUMON PrimaryKey
        Dim dcBUMON_Key(0) As DataColumn

        ' Same load-once pattern as subGetTenpoNM, for the department table.
        If gdtbBumon.Columns.Count = 0 Then

            dcBUMON_Key(0) = gdtbBumon.Columns.Add("CD", GetType(Integer))
            gdtbBumon.PrimaryKey = dcBUMON_Key

            gdtbBumon.Columns.Add("NM", GetType(String))

            With gobjBUMON
                .mintKaisya = gintIni会社

                Call .fncSQL_DataTable_Index_Get(gdtbBumon)

            End With

        End If

    End Sub

    Private Sub subGetMakerNM()

        'MAKER PrimaryKey
        Dim dcMaker_Key(0) As DataColumn

        ' Same load-once pattern as subGetTenpoNM, for the maker table.
        If gdtbMaker.Columns.Count = 0 Then

            dcMaker_Key(0) = gdtbMaker.Columns.Add("CD", GetType(Integer))
            gdtbMaker.PrimaryKey = dcMaker_Key

            gdtbMaker.Columns.Add("NM", GetType(String))

            With gobjMAKER
                .mintKaisya = gintIni会社

                Call .fncSQL_DataTable_Index_Get(gdtbMaker)

            End With

        End If

    End Sub

    Private Sub subGetClassNM()

        'CLASS PrimaryKey
        Dim dcClass_Key(0) As DataColumn

        ' Same load-once pattern as subGetTenpoNM, for the class table.
        If gdtbClass.Columns.Count = 0 Then

            dcClass_Key(0) = gdtbClass.Columns.Add("CD", GetType(Integer))
            gdtbClass.PrimaryKey = dcClass_Key

            gdtbClass.Columns.Add("NM", GetType(String))

            With gobjCLASS
                .mintKaisya = gintIni会社

                Call .fncSQL_DataTable_Index_Get(gdtbClass)

            End With

        End If

    End Sub

    Private Sub subGetsiireNM()

        'SIIRE PrimaryKey
        Dim dcSiire_Key(0) As DataColumn

        ' Same load-once pattern as subGetTenpoNM, for the supplier table.
        If gdtbSiire.Columns.Count = 0 Then

            dcSiire_Key(0) = gdtbSiire.Columns.Add("CD", GetType(Integer))
            gdtbSiire.PrimaryKey = dcSiire_Key

            gdtbSiire.Columns.Add("NM", GetType(String))

            With gobjSIIRE
                .mintKAISYA = gintIni会社

                Call .fncSQL_DataTable_Index_Get(gdtbSiire)

            End With

        End If

    End Sub

    Private Sub subCboクラスFT_Set()
        ' Both ends of the class range show gdtbClass by its NM column. The selection handlers
        ' then map SelectedIndex straight back to a row of gdtbClass.
        With Me.cboクラスF
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With

        With Me.cboクラスT
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With
    End Sub

    Private Sub cboクラスF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDown
        Dim cboSender As ComboBox = Me.cboクラスF

        ' The original bounds are saved so DropDownClosed and SelectionChangeCommitted can put the
        ' combo back exactly.
        intSaveClassLeft = cboSender.Left
        intSaveClassWidth = cboSender.Width

        ' Widen the combo leftward over the code text box while keeping its right edge fixed,
        ' so long class names fit.
        cboSender.SetBounds(Me.txtクラスF.Left, cboSender.Top, (intSaveClassLeft - Me.txtクラスF.Left) + cboSender.Size.Width, cboSender.Height)
        ' At most ten entries are visible before the list scrolls.
        cboSender.MaxDropDownItems = 10
    End Sub

    Private Sub cboクラスF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDownClosed
        Dim cboSender As ComboBox = Me.cboクラスF

        ' Puts back the bounds saved at DropDown. Without this, the widened combo would keep
        ' covering the code text box.
        cboSender.SetBounds(intSaveClassLeft, cboSender.Top, intSaveClassWidth, cboSender.Height)
        ' Repaints at once at the restored size.
        cboSender.Refresh()

        ' Moves focus forward in tab order from the code text box, counting tab stops only,
        ' including nested controls and wrapping at the end.
        Me.SelectNextControl(Me.txtクラスF, True, True, True, True)
    End Sub

    Private Sub cboクラスF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.SelectionChangeCommitted
        ' SelectedIndex is used directly as a row index into gdtbClass. This relies on the combo
        ' listing the table's rows in stored order, which SubCboBox_Sort keeps by rebuilding the
        ' table in name order rather than sorting a view.
        Dim drSelRow As DataRow = gdtbClass.Rows.Item(cboクラスF.SelectedIndex)
        Dim cboSender As ComboBox = Me.cboクラスF

        ' With the list open, restore the bounds saved at its DropDown before writing the code,
        ' so the text box is visible again. DropDownClosed restores the same values afterwards,
        ' which is harmless. A choice made with the list closed leaves the combo where it is.
        If cboSender.DroppedDown Then cboSender.SetBounds(intSaveClassLeft, cboSender.Top, intSaveClassWidth, cboSender.Height)
        cboSender.Refresh()

        ' The format "####0" writes the code with no separators and at least one digit. For
        ' example, CD 1234 gives "1234" and CD 0 gives "0".
        Me.txtクラスF.Text = Format(CLng(drSelRow.Item("CD")), "####0")
        Me.lblクラス名F.Text = drSelRow.Item("NM").ToString

        Me.SelectNextControl(Me.txtクラスF, True, True, True, True)
    End Sub

    Private Sub cboクラスT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDown
        Dim cboSender As ComboBox = Me.cboクラスT

        intSaveClassLeft = cboSender.Left
        intSaveClassWidth = cboSender.Width

        ' Same widening as the From combo, measured against txtクラスT. For example, with
        ' txtクラスT.Left = 120, combo Left = 200 and Width = 150, the combo becomes Left 120, Width
        ' (200 - 120) + 150 = 230, so its right edge stays at 350.
        cboSender.SetBounds(Me.txtクラスT.Left, cboSender.Top, (intSaveClassLeft - Me.txtクラスT.Left) + cboSender.Size.Width, cboSender.Height)
        cboSender.MaxDropDownItems = 10
    End Sub

    Private Sub cboクラスT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDownClosed
        Dim cboSender As ComboBox = Me.cboクラスT

        cboSender.SetBounds(intSaveClassLeft, cboSender.Top, intSaveClassWidth, cboSender.Height)
        cboSender.Refresh()

        Me.SelectNextControl(Me.txtクラスT, True, True, True, True)
    End Sub

    Private Sub cboクラスT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.SelectionChangeCommitted
        Dim drSelRow As DataRow = gdtbClass.Rows.Item(cboクラスT.SelectedIndex)
        Dim cboSender As ComboBox = Me.cboクラスT

        ' As with the From combo, bounds are restored only while the list is still open.
        If cboSender.DroppedDown Then cboSender.SetBounds(intSaveClassLeft, cboSender.Top, intSaveClassWidth, cboSender.Height)
        cboSender.Refresh()

        ' Same "####0" rendering as the From side, with the code converted by CInt here instead of
        ' CLng.
        Me.txtクラスT.Text = Format(CInt(drSelRow.Item("CD")), "####0")
        Me.lblクラス名T.Text = drSelRow.Item("NM").ToString

        Me.SelectNextControl(Me.txtクラスT, True, True, True, True)
    End Sub
    ''' <summary>
    ''' For each item the order is load, then optional sort, then bind. Binding after the sort means
    ''' the combo and its row-index lookups both see the rebuilt table.
    ''' </summary>
    Public Sub subコンボボックスデータ設定()

        If gudt項目Data(C_店舗).mintFlag = C_有効 Then
            Call subGetTenpoNM()
            ' A display-sort setting of 1 switches the list to name order. Any other value keeps
            ' the order the fetch produced.
            If gintDispSort_03 = 1 Then
                Call SubCboBox_Sort(gdtbTenpo)
            End If
            Call subCbo店舗_Set()
        End If

        If gudt項目Data(C_部門).mintFlag = C_有効 Then
            Call subGetBumonNM()
            If gintDispSort_05 = 1 Then
                Call SubCboBox_Sort(gdtbBumon)
            End If
            Call subCbo部門FT_Set()
        End If

        If gudt項目Data(C_メーカー).mintFlag = C_有効 Then
            Call subGetMakerNM()
            If gintDispSort_09 = 1 Then
                Call SubCboBox_Sort(gdtbMaker)
            End If
            Call subCboメーカーFT_Set()
        End If

        If gudt項目Data(C_クラス).mintFlag = C_有効 Then
            Call subGetClassNM()
            If gintDispSort_23 = 1 Then
                Call SubCboBox_Sort(gdtbClass)
            End If
            Call subCboクラスFT_Set()
        End If

        If gudt項目Data(C_仕入先).mintFlag = C_有効 Then
            Call subGetsiireNM()
            If gintDispSort_08 = 1 Then
                Call SubCboBox_Sort(gdtbSiire)
            End If
            Call subCbo仕入FT_Set()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the table in ascending NM order. Rows are copied through a sorted view into a clone
    ''' with the same schema, the original is emptied, and the ByRef parameter makes the caller's
    ''' variable point at the new table. For example, rows with names B, A end up as A at index 0
    ''' and B at index 1.
    ''' </summary>
    Private Sub SubCboBox_Sort(ByRef dtbtable As DataTable)

        Dim strOrder As String = " NM "
        Dim dtvView As DataView = dtbtable.DefaultView
        ' Clone copies the columns and primary key but no rows. The new table therefore still
        ' passes the loaders' Columns.Count check and is not fetched again.
        Dim dtbMain As DataTable = dtbtable.Clone

        dtvView.Sort = strOrder

        For Each drow As DataRowView In dtvView
            ' ImportRow copies each row's values, so clearing the original afterwards leaves the
            ' copies intact.
            dtbMain.ImportRow(drow.Row)
        Next

        dtbtable.Clear()

        ' Because dtbtable is ByRef, this assignment replaces the caller's variable, for example
        ' gdtbMaker, with the sorted table.
        dtbtable = dtbMain

    End Sub

    Private Sub subCboメーカーFT_Set()
        ' Both maker combos show gdtbMaker by name. Their selection handlers index gdtbMaker.Rows
        ' by SelectedIndex, just as the class combos do.
        With Me.cboメーカーF
            .DataSource = gdtbMaker
            .DisplayMember = "NM"
        End With

        With Me.cboメーカーT
            .DataSource = gdtbMaker
            .DisplayMember = "NM"
        End With
    End Sub

    Private Sub cboメーカーF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.DropDown
        Dim cboSender As ComboBox = Me.cboメーカーF

        intSaveMakerLeft = cboSender.Left
        intSaveMakerWidth = cboSender.Width

        ' The combo is widened leftward to the code box's left edge and keeps its right edge, so
        ' long maker names fit while the list is open.
        cboSender.SetBounds(Me.txtメーカーF.Left, cboSender.Top, (intSaveMakerLeft - Me.txtメーカーF.Left) + cboSender.Size.Width, cboSender.Height)
        cboSender.MaxDropDownItems = 10
    End Sub

    Private Sub cboメーカーF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.DropDownClosed
        Dim cboSender As ComboBox = Me.cboメーカーF

        cboSender.SetBounds(intSaveMakerLeft, cboSender.Top, intSaveMakerWidth, cboSender.Height)
        cboSender.Refresh()

        Me.SelectNextControl(Me.txtメーカーF, True, True, True, True)
    End Sub

    Private Sub cboメーカーF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.SelectionChangeCommitted
        ' The committed index is taken as a row of gdtbMaker, so the combo order must match the
        ' table's row order.
        Dim drSelRow As DataRow = gdtbMaker.Rows.Item(cboメーカーF.SelectedIndex)
        Dim cboSender As ComboBox = Me.cboメーカーF

        ' Bounds are restored only if the list is still open. DropDownClosed restores the same
        ' saved values again afterwards.
        If cboSender.DroppedDown Then cboSender.SetBounds(intSaveMakerLeft, cboSender.Top, intSaveMakerWidth, cboSender.Height)
        cboSender.Refresh()

        ' The chosen maker code goes into the From code box as digits only, for example 57 becomes
        ' "57". The name goes to the label next to it.
        Me.txtメーカーF.Text = Format(CLng(drSelRow.Item("CD")), "####0")
        Me.lblメーカー名F.Text = drSelRow.Item("NM").ToString

        Me.SelectNextControl(Me.txtメーカーF, True, True, True, True)
    End Sub

    Private Sub cboメーカーT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.DropDown
        Dim cboSender As ComboBox = Me.cboメーカーT

        intSaveMakerLeft = cboSender.Left
        intSaveMakerWidth = cboSender.Width

        ' The To combo widens over txtメーカーT. It reuses the maker save fields, which still hold the
        ' From combo's bounds only until this overwrites them.
        cboSender.SetBounds(Me.txtメーカーT.Left, cboSender.Top, (intSaveMakerLeft - Me.txtメーカーT.Left) + cboSender.Width, cboSender.Height)
        cboSender.MaxDropDownItems = 10
    End Sub

    Private Sub cboメーカーT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.DropDownClosed
        Dim cboSender As ComboBox = Me.cboメーカーT

        ' Restores the To combo from the shared maker fields set by its own DropDown.
        cboSender.SetBounds(intSaveMakerLeft, cboSender.Top, intSaveMakerWidth, cboSender.Height)
        cboSender.Refresh()

        ' Focus moves to the next tab stop after the To code box, wrapping at the end of the tab
        ' order.
        Me.SelectNextControl(Me.txtメーカーT, True, True, True, True)
    End Sub

End Class
