Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports frmMT2_SYOHN_SELECT

''' <summary>One test for each job of the dialog, through the dialog as a caller shows it.</summary>
<TestFixture>
Public Class JobTests
    Inherits DialogTest

    ''' <summary>
    ''' Company 1's master rows come from SetUp, and each test adds only the products and switches
    ''' it needs.
    ''' </summary>
    <Test>
    Public Sub OpensOnItsOwn_RowsListsAndKeyBar()
        ' Store 1 becomes Ｂ店 and store 2 becomes Ａ店, so name order is the reverse of code order.
        ' With switch 101 set to 1, the store drop-down should list Ａ店 before Ｂ店.
        subExec("UPDATE TENPO SET NM = CASE CD WHEN 1 THEN 'Ｂ店' ELSE 'Ａ店' END WHERE KAISYA = 1")
        subSwitch(101, 1)   ' stores by name
        ' Without objCommDB, fncOpen hands in no company, store or connection, so the dialog must
        ' open the database itself; gblnDBOpen and gcnnMate check that.
        fncOpen(blnMulti:=True)

        Assert.That(gblnDBOpen, [Is].True)
        Assert.That(gcnnMate.State, [Is].EqualTo(ConnectionState.Open))
        For Each ctl As Control In {frm.txt店舗, frm.txt部門T, frm.txtメーカーT, frm.txtクラスT, frm.txt登録日付T, frm.txt棚番号T,
                                    frm.txt商品名, frm.txt商品番号, frm.txt価格T, frm.txtレポートT, frm.txtSiire_CD, frm.gbx検索方法}
            Assert.That(ctl.Visible, ctl.Name)
        Next
        Assert.That(frm.txt部門F.Location, [Is].EqualTo(New Point(132, 26)))
        Assert.That(frm.txtSiire_CD.Location, [Is].EqualTo(New Point(548, 4)))
        Assert.That(frm.txt店舗.Text, [Is].EqualTo("0"), "処理店舗 99999 opens the store row at 0")

        ' The drop-down items are DataRowViews of the bound table, so names are read by column.
        ' Ａ店, Ｂ店 is name order, codes 2 then 1.
        Assert.That(frm.cbo店舗.Items.Cast(Of DataRowView)().Select(Function(r) r("NM")), [Is].EqualTo({"Ａ店", "Ｂ店"}))
        ' No switch is set for departments, so they stay in code order 10, 20, 30.
        Assert.That(frm.cbo部門F.Items.Cast(Of DataRowView)().Select(Function(r) r("CD")), [Is].EqualTo({10, 20, 30}))
        Assert.That(frm.cboメーカーT.Items.Count, [Is].EqualTo(2))
        Assert.That(frm.cboクラスF.Items.Count, [Is].EqualTo(2))
        Assert.That(CType(fncCtl("cbo仕入"), ComboBox).Items.Count, [Is].EqualTo(2))

        With frm.CntFP
            Assert.That({.mcntFPstrB_NAME(1), .mcntFPstrB_NAME(3), .mcntFPstrB_NAME(7), .mcntFPstrB_NAME(8), .mcntFPstrB_NAME(11), .mcntFPstrB_NAME(12)},
                        [Is].EqualTo({"戻る", "中止", "全対象", "全対外", "検索", "選択"}))
            ' F12 stays off until a search lists rows; SearchByConditions_ListsRowsWithNames sees
            ' it turn on.
            Assert.That({.mcntFPintF_FUNC(1), .mcntFPintF_FUNC(3), .mcntFPintF_FUNC(7), .mcntFPintF_FUNC(8), .mcntFPintF_FUNC(11), .mcntFPintF_FUNC(12)},
                        [Is].EqualTo({True, True, True, True, True, False}), "F12 waits for rows")
        End With
        ' mlstMsg holds every message box the timer answered, so an empty list means opening
        ' showed none.
        Assert.That(mlstMsg, [Is].Empty)
    End Sub

    <Test>
    Public Sub OpensWithCallersConnection_AndLeavesItOpen()
        ' The caller's own object, with its connection already open, as a calling program would
        ' hold it.
        Dim objCommDB As clsCommDB.mclsCommDB = fncCallerCommDB()
        fncOpen(objCommDB:=objCommDB)

        ' Given a connection, the dialog is expected not to open one of its own.
        Assert.That(gblnDBOpen, [Is].False)
        Assert.That(frm.txt部門T.Visible And frm.txtSiire_CD.Visible)
        Assert.That(frm.cbo部門F.Items.Count, [Is].EqualTo(3))
        subKey(Keys.F1)

        Assert.That(frm.IsDisposed)
        ' Closing the dialog with F1 must not close a connection it was lent. The test closes it
        ' itself, since TearDown closes only gcnnMate.
        Assert.That(objCommDB.mcnnMate.State, [Is].EqualTo(ConnectionState.Open))
        objCommDB.mcnnMate.Close()
    End Sub

    <Test>
    Public Sub SearchByConditions_ListsRowsWithNames()
        ' Two products of maker 100 differ only in size number (1 and 2), and the third is maker
        ' 200, so the range 100 to 100 must keep exactly the first two.
        subSyohn(4900000000011, "シャツ白S", intMAKER:=100, intCOLONO:=1, intSIZENO:=1)
        subSyohn(4900000000028, "シャツ白M", intMAKER:=100, intCOLONO:=1, intSIZENO:=2)
        subSyohn(4900000000035, "ブラウス", intMAKER:=200, strHINBAN:="B-100")
        fncOpen()
        frm.txtメーカーF.Text = "100"
        frm.txtメーカーT.Text = "100"

        Assert.That(fncSearch(), [Is].EqualTo({4900000000011, 4900000000028}))
        Dim row As DataGridViewRow = frm.dgvBody.Rows(0)
        ' The names are joined from the masters set up in SetUp: maker 100 is アルファ, SNAME main 8
        ' sub 1 is 白, and main 6 subs 1 and 2 are S and M.
        Assert.That({row.Cells("MAKERNM").Value, row.Cells("COLORNM").Value, row.Cells("SIZENM").Value, frm.dgvBody.Rows(1).Cells("SIZENM").Value},
                    [Is].EqualTo({"アルファ", "白", "S", "M"}))
        ' The count in the message follows the rows listed, here 2.
        Assert.That(frm.CntFP.mcntFPstrMsg, [Is].EqualTo(" 2件のデータを抽出しました"))
        Assert.That(frm.CntFP.mcntFPintF_FUNC(12), [Is].True)
    End Sub

    <Test>
    Public Sub PickOne_ReturnsTheRowAndCloses()
        ' The UKIN values 2500 and 2600 tell the two shirts apart in the picked record.
        subSyohn(4900000000011, "シャツ白S", decUKIN:=2500)
        subSyohn(4900000000028, "シャツ白M", intSIZENO:=2, decUKIN:=2600)
        subSyohn(4900000000035, "ブラウス", strHINBAN:="B-100")
        fncOpen()
        fncSearch()
        ' Descending by name gives ブラウス, シャツ白S, シャツ白M, so row 2 is code 4900000000028. The pick
        ' must follow the shown order, not the order of insertion.
        frm.dgvBody.Sort(frm.dgvBody.Columns("SYOHNNM"), ComponentModel.ListSortDirection.Descending)   ' as a click on its header
        frm.dgvBody.CurrentCell = frm.dgvBody.Rows(2).Cells("CD")
        subKey(Keys.F12)

        Assert.That(frm.mblnOutFlag, [Is].True)
        Assert.That(frm.IsDisposed)
        With frm.mudtOutSYOHN(0)
            Assert.That({ .lngCD, .intBUMON, .intMAKER, .intTENPO}, [Is].EqualTo({4900000000028, 10, 100, 0}))
            Assert.That({ .strSYOHNNM, .strHINBAN}, [Is].EqualTo({"シャツ白M", "A-100"}), "品番 in full, though blanked in the list")
            ' 2600 is the UKIN given; 2200 is the default TEIKA and UKINS; 1100 is the DKINS that
            ' subSyohn fixes; DKINZ 1000 matches DKIN; UKINZ 2600 repeats UKIN.
            Assert.That({ .decUKIN, .decTEIKA, .decDKINS, .decUKINS, .decDKINZ, .decUKINZ}, [Is].EqualTo({2600, 2200, 1100, 2200, 1000, 2600}))
        End With
    End Sub

    <Test>
    Public Sub PickSeveral_ReturnsTheTickedRows()
        subSyohn(4900000000011, "シャツ白S")
        subSyohn(4900000000028, "シャツ白M", intSIZENO:=2)
        subSyohn(4900000000035, "ブラウス", intMAKER:=200, strHINBAN:="B-100")
        fncOpen(blnMulti:=True)
        fncSearch()
        ' After this sort, row 0 is ブラウス, the only product of maker 200.
        frm.dgvBody.Sort(frm.dgvBody.Columns("SYOHNNM"), ComponentModel.ListSortDirection.Descending)
        subKey(Keys.F7)
        subKey(Keys.F8)
        Assert.That(frm.dgvBody.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CBool(r.Cells("SEL").Value)), [Is].False, "F8 clears all")
        subKey(Keys.F7)
        ' Unticking row 0 leaves the two shirts. They come back in code order, 011 then 028, so
        ' mintOutSYOHN_Max is 2.
        frm.dgvBody.Rows(0).Cells("SEL").Value = False   ' as a click on its tick leaves it
        subKey(Keys.F12)

        Assert.That(frm.mblnOutFlag, [Is].True)
        Assert.That(frm.mintOutSYOHN_Max, [Is].EqualTo(2))
        Assert.That(frm.mudtOutSYOHN.Take(2).Select(Function(o) o.lngCD & " " & o.strHINBAN), [Is].EqualTo({"4900000000011 A-100", "4900000000028 A-100"}))
    End Sub

    <Test>
    Public Sub F3HidesTheList_F1LeavesWithNothing()
        subSyohn(4900000000011, "シャツ白S")
        fncOpen()
        fncSearch()
        ' F3 hides the list without closing the dialog.
        subKey(Keys.F3)
        Assert.That(frm.dgvBody.Visible, [Is].False)
        subKey(Keys.F1)

        Assert.That(frm.mblnOutFlag, [Is].False)
        Assert.That(frm.IsDisposed)
        ' This dialog opened its own connection, so F1 is expected to close it.
        Assert.That(gcnnMate.State, [Is].EqualTo(ConnectionState.Closed), "its own connection is closed")
    End Sub

    <Test>
    Public Sub CodeTypedAndLeft_ShowsItsName()
        fncOpen()
        ' subType focuses the box, sets the text and moves on, so the name is looked up on leaving
        ' the box, as it is for a user.
        subType(frm.txt店舗, "1", frm.txt部門F)
        Assert.That(frm.lbl店舗名.Text, [Is].EqualTo("本店"))
        subType(frm.txt店舗, "9", frm.txt部門F)
        ' Store 9 does not exist, so the name label shows the code with a not-registered note.
        Assert.That(frm.lbl店舗名.Text, [Is].EqualTo("9 は未登録です。"))
        subType(frm.txt部門F, "10", frm.txtメーカーF)
        Assert.That({frm.lbl部門名F.Text, frm.txt部門T.Text}, [Is].EqualTo({"紳士服", "10"}), "From copied to To")
        subType(frm.txtSiire_CD, "1002", frm.txtクラスF)
        Assert.That(fncCtl("lblSiire_NM").Text, [Is].EqualTo("大阪物産"))
        ' An empty code box keeps the focus rather than passing it on.
        subType(frm.txtメーカーF, "", frm.txtクラスF)
        Assert.That(frm.txtメーカーF.Focused, "an empty code box keeps the focus")
    End Sub

    <Test>
    Public Sub DropDownFillsCodeAndName()
        fncOpen()
        ' SelectionChangeCommitted is raised only for a user's choice, not when SelectedIndex is
        ' set in code, so it is called directly by reflection.
        Dim miCommitted As MethodInfo = GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim rctBumonF As Rectangle = frm.cbo部門F.Bounds
        frm.cbo部門F.SelectedIndex = 1
        miCommitted.Invoke(frm.cbo部門F, {EventArgs.Empty})
        ' No supplier switch is set here, so index 0 is code 1001, 東京商事.
        CType(fncCtl("cbo仕入"), ComboBox).SelectedIndex = 0
        miCommitted.Invoke(CType(fncCtl("cbo仕入"), ComboBox), {EventArgs.Empty})

        Assert.That({frm.txt部門F.Text, frm.lbl部門名F.Text}, [Is].EqualTo({"20", "婦人服"}))
        Assert.That(frm.cbo部門F.Bounds, [Is].EqualTo(rctBumonF), "chosen with the list closed, the combo stays")
        Assert.That({frm.txtSiire_CD.Text, fncCtl("lblSiire_NM").Text}, [Is].EqualTo({"1001", "東京商事"}))
    End Sub

    <Test>
    Public Sub HomeAndEnd_OpenTheLookupAndWriteBackThePick()
        ' With suppliers sorted by name, the lookup lists 1002 before 1001, as the last assertion
        ' expects.
        subSwitch(105, 1)   ' suppliers by name
        fncOpen()
        ' The timer takes one queued code each time the lookup shows. It presses Enter on that
        ' code's row, or Escape when the row is absent.
        mquePick.Enqueue(2)
        frm.txt店舗.Focus()
        subKey(Keys.Home, frm.txt店舗)
        Assert.That({frm.txt店舗.Text, frm.lbl店舗名.Text}, [Is].EqualTo({"2", "駅前店"}))

        mquePick.Enqueue(200)
        frm.txtメーカーT.Focus()
        subKey(Keys.Home, frm.txtメーカーT)
        Assert.That({frm.txtメーカーT.Text, frm.lblメーカー名T.Text}, [Is].EqualTo({"200", "ベータ"}))

        mquePick.Enqueue(1002)
        frm.txtSiire_CD.Focus()
        subKey(Keys.Home, frm.txtSiire_CD)
        Assert.That({frm.txtSiire_CD.Text, fncCtl("lblSiire_NM").Text}, [Is].EqualTo({"1002", "大阪物産"}))

        ' End walks 分類 → the departments of the 分類 picked.
        mquePick.Enqueue(1)
        ' The second lookup lists only departments of 分類 1, which are 10 and 20; department 30
        ' belongs to 分類 2.
        mquePick.Enqueue(20)
        frm.txt部門F.Focus()
        subKey(Keys.End, frm.txt部門F)
        Assert.That({frm.txt部門F.Text, frm.lbl部門名F.Text, frm.txt部門T.Text}, [Is].EqualTo({"20", "婦人服", "20"}), "To gets the department, not the 分類")

        ' mlstListed gets one array per lookup shown: stores, makers, suppliers by name, 分類, then
        ' the departments of 分類 1.
        Assert.That(mlstListed, [Is].EqualTo({New Long() {1, 2}, New Long() {100, 200}, New Long() {1002, 1001}, New Long() {1, 2}, New Long() {10, 20}}))
    End Sub

    <Test>
    Public Sub FocusOnAConditionShowsItsHelpLine()
        fncOpen()
        frm.txt部門T.Focus()
        Assert.That(frm.lblMemo1.Text, [Is].EqualTo("部門コードの範囲を入力してください。（Home:部門一覧　End:分類から選択）"))
        frm.txt商品名.Focus()
        Assert.That(frm.lblMemo1.Text, [Is].EqualTo("商品名を入力してください。（前方一致か部分一致かを選べます）"))
    End Sub

    <Test>
    Public Sub DefinitionThatDoesNotParse_ShowsMessageAndCloses()
        Dim objCommDB As clsCommDB.mclsCommDB = fncCallerCommDB()
        ' A temp folder whose INI file holds truncated XML, so the screen definition cannot be
        ' parsed.
        objCommDB.mstrPATH = Path.Combine(Path.GetTempPath(), "MT2_SYOHN_SELECT_bad")
        Directory.CreateDirectory(Path.Combine(objCommDB.mstrPATH, "INI"))
        File.WriteAllText(Path.Combine(objCommDB.mstrPATH, "INI", "MT2_SYOHN_SELECT.xml"), "<XmlData><Xml店舗>")
        ' Shown modally, the dialog blocks here until the timer answers its message box.
        fncOpen(objCommDB:=objCommDB, blnModal:=True)

        Assert.That(mlstMsg, [Is].EqualTo({"画面定義ファイルを読み込めません。画面を終了します。"}))
        Assert.That(frm.Visible, [Is].False)
        objCommDB.mcnnMate.Close()
    End Sub

    <Test>
    Public Sub StoreLock_HidesTheStoreRowAndSearchesStore0()
        subSyohn(4900000000011, "全店の品", intTENPO:=0)
        subSyohn(4900000000028, "本店の品", intTENPO:=1)
        Dim objCommDB As clsCommDB.mclsCommDB = fncCallerCommDB()
        ' With store lock 1 and caller store 1, the store row is hidden, and only the store 0
        ' product is expected from the search.
        fncOpen(objCommDB:=objCommDB, intTenpo:=1, intTenpoLock:=1)

        Assert.That(frm.txt店舗.Visible Or frm.cbo店舗.Visible, [Is].False)
        Assert.That(fncSearch(), [Is].EqualTo({4900000000011}))
        objCommDB.mcnnMate.Close()
    End Sub

End Class
