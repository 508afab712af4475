Imports NUnit.Framework
Imports frmMT2_SYOHN_SELECT

''' <summary>The rules that the search and the list rest on, related cases grouped.</summary>
<TestFixture>
Public Class SearchRuleTests
    Inherits DialogTest

    ''' <summary>
    ''' Three codes in ascending order, so a sorted search result can be compared directly with
    ''' arrays such as {P2, P3}.
    ''' </summary>
    Private Const P1 As Long = 4900000000011
    Private Const P2 As Long = 4900000000028
    Private Const P3 As Long = 4900000000035

    ''' <summary>Searches with the boxes set as given (box, text, …), then puts back what they held.</summary>
    Private Function fncSearchWith(ByVal ParamArray objBoxText() As Object) As Long()
        ' strHeld is indexed like the argument array, so each box's old text sits at that box's
        ' even index and the odd slots stay Nothing.
        Dim strHeld(objBoxText.Length - 1) As String
        ' Arguments are read as (control, text) pairs; with an odd count the last control is
        ' skipped because the loop stops at Length - 2, and any non-Control at an even index
        ' throws InvalidCastException.
        For i As Integer = 0 To objBoxText.Length - 2 Step 2
            strHeld(i) = CType(objBoxText(i), Control).Text
            CType(objBoxText(i), Control).Text = CStr(objBoxText(i + 1))
        Next
        ' One search runs with every pair set, so the pairs act together, as a From/To range
        ' needs.
        Dim lngRows() As Long = fncSearch()
        ' Only texts are restored, so radio buttons a test checks directly stay checked for later
        ' calls, as the price and name tests rely on.
        For i As Integer = 0 To objBoxText.Length - 2 Step 2
            CType(objBoxText(i), Control).Text = strHeld(i)
        Next
        ' Sorting frees the result from the list order, which lets the tests use EqualTo.
        Array.Sort(lngRows)
        Return lngRows
    End Function

    <Test>
    Public Sub RangeConditions_LimitTheRows_AndBlankBoundsAreOpen()
        subSyohn(P1, "品1", intBUMON:=10, intMAKER:=100, intCLASS:=1, strHINBAN:="A-100", intSETDATE:=20240401, intREPOT:=1, intSIIRE:=1001)
        subSyohn(P2, "品2", intBUMON:=20, intMAKER:=200, intCLASS:=2, strHINBAN:="B-100", intSETDATE:=20240601, intREPOT:=2, intSIIRE:=1002)
        subSyohn(P3, "品3", intBUMON:=30, intMAKER:=200, intCLASS:=2, strHINBAN:="C-100", intSETDATE:=20240801, intREPOT:=3, intSIIRE:=1002)
        fncOpen()
        Dim all() As Long = {P1, P2, P3}
        Dim txtSiire As Control = fncCtl("txtSiire_CD")

        ' Bounds are inclusive: 20 ～ 30 keeps P2 (20) and P3 (30).
        Assert.That(fncSearchWith(frm.txt部門F, "20", frm.txt部門T, "30"), [Is].EqualTo({P2, P3}))
        ' Blank bounds restrict nothing, so all three rows come back.
        Assert.That(fncSearchWith(frm.txt部門F, "", frm.txt部門T, ""), [Is].EqualTo(all))
        ' A lone From is open upward: 200 keeps both rows with maker 200.
        Assert.That(fncSearchWith(frm.txtメーカーF, "200"), [Is].EqualTo({P2, P3}))
        Assert.That(fncSearchWith(frm.txtクラスT, "1"), [Is].EqualTo({P1}))
        ' Slashed dates compare with the stored eight-digit values: 20240501 ～ 20240731 holds only
        ' 20240601.
        Assert.That(fncSearchWith(frm.txt登録日付F, "2024/05/01", frm.txt登録日付T, "2024/07/31"), [Is].EqualTo({P2}))
        Assert.That(fncSearchWith(frm.txt登録日付F, "", frm.txt登録日付T, "20240601"), [Is].EqualTo({P1, P2}))
        ' The txt棚番号 boxes filter the strHINBAN values above as text: "B" sorts below "B-100" and
        ' "C-100".
        Assert.That(fncSearchWith(frm.txt棚番号F, "B"), [Is].EqualTo({P2, P3}))
        ' To B-100 is inclusive, and "A-100" sorts below it.
        Assert.That(fncSearchWith(frm.txt棚番号T, "B-100"), [Is].EqualTo({P1, P2}))
        Assert.That(fncSearchWith(frm.txtレポートF, "2", frm.txtレポートT, "2"), [Is].EqualTo({P2}))
        ' 0 ～ 9999 covers REPOT 1 to 3.
        Assert.That(fncSearchWith(frm.txtレポートF, "0", frm.txtレポートT, "9999"), [Is].EqualTo(all))
        Assert.That(fncSearchWith(txtSiire, "1002"), [Is].EqualTo({P2, P3}))
        ' 0 in txtSiire adds no condition, while 35 in txt商品番号 leaves only P3.
        Assert.That(fncSearchWith(txtSiire, "0", frm.txt商品番号, "35"), [Is].EqualTo({P3}))
        Assert.That(fncSearchWith(frm.txt商品番号, "0"), [Is].EqualTo(all))
        ' Blanks in all four boxes restrict nothing.
        Assert.That(fncSearchWith(frm.txt商品番号, "", txtSiire, "", frm.txtレポートF, "", frm.txtレポートT, ""), [Is].EqualTo(all))
    End Sub

    <Test>
    Public Sub PriceBounds_OnTeikaOrUkins_DefaultsAddNothing()
        subSyohn(P1, "品1", decTEIKA:=1000, decUKINS:=1500)
        subSyohn(P2, "品2", decTEIKA:=3000, decUKINS:=3300)
        subSyohn(P3, "品3", decTEIKA:=12000000, decUKINS:=100)
        fncOpen()

        ' P3's TEIKA of 12,000,000 lies above 9,999,999 yet is kept. fncSearch is called without
        ' fncSearchWith's sort, hence EquivalentTo.
        Assert.That(fncSearch(), [Is].EquivalentTo({P1, P2, P3}), "0 ～ 9,999,999 as defined leaves out no price")
        ' Comma-grouped text is accepted: 1,000 ～ 3000 keeps TEIKA 1000 and 3000.
        Assert.That(fncSearchWith(frm.txt価格F, "1,000", frm.txt価格T, "3000"), [Is].EqualTo({P1, P2}))
        Assert.That(fncSearchWith(frm.txt価格F, "", frm.txt価格T, ""), [Is].EqualTo({P1, P2, P3}), "blank as defined")
        Assert.That(fncSearchWith(frm.txt価格F, "3,000", frm.txt価格T, "3,000"), [Is].EqualTo({P2}))
        ' From here the bounds test UKINS: 1500 ～ 1500 keeps P1, and 0 ～ 2000 keeps P1 (1500) and
        ' P3 (100) but not P2 (3300).
        frm.rbn売単価.Checked = True
        Assert.That(fncSearchWith(frm.txt価格F, "1500", frm.txt価格T, "1500"), [Is].EqualTo({P1}))
        Assert.That(fncSearchWith(frm.txt価格F, "0", frm.txt価格T, "2000"), [Is].EqualTo({P1, P3}))
    End Sub

    <Test>
    Public Sub NameMatch_PrefixOrPart_AndDeletedProductsLeftOut()
        subSyohn(P1, "シャツ白")
        subSyohn(P2, "白シャツ", intSIZENO:=2)
        subSyohn(P3, "シャツ黒", intSIZENO:=3, intDELDATE:=20241231)
        fncOpen()

        ' Prefix match: 白シャツ does not start with シャツ, while P3 is kept despite its intDELDATE.
        Assert.That(fncSearchWith(frm.txt商品名, "シャツ"), [Is].EqualTo({P1, P3}), "前方一致")
        frm.rbn部分一致.Checked = True
        Assert.That(fncSearchWith(frm.txt商品名, "シャツ"), [Is].EqualTo({P1, P2, P3}), "部分一致")
        frm.rbn対象外.Checked = True
        ' rbn部分一致 stays checked, so P2 still matches; P3, given intDELDATE, drops out.
        Assert.That(fncSearchWith(frm.txt商品名, "シャツ"), [Is].EqualTo({P1, P2}), "削除商品 対象外")
    End Sub

    <Test>
    Public Sub HitCount_Over500AsksFirst_NoneSaysSo()
        ' 501 rows, one over the test name's 500, with codes 4900000000000 + seq.
        subExec("INSERT INTO SYOHN SELECT 1, 0, 4900000000000 + seq, CONCAT('品', seq), 10, 100, 1, 'A-100', 1, 1, " &
                "1000, 1100, 2000, 2200, 2200, 0, 0, 0, 20240401, 1, 0, 1001 FROM seq_1_to_501")
        fncOpen()

        ' mAnswer replies to the count question; No lists nothing and leaves exactly one message.
        mAnswer = DialogResult.No
        Assert.That(fncSearch(), [Is].Empty)
        Assert.That(mlstMsg.Single(), Does.StartWith("該当のデータ数は 501件です。"))
        Assert.That(frm.CntFP.mcntFPstrMsg, [Is].Empty, "declined: no rows came")
        mAnswer = DialogResult.Yes
        Assert.That(fncSearch().Length, [Is].EqualTo(501))
        Assert.That(frm.CntFP.mcntFPstrMsg, [Is].EqualTo(" 501件のデータを抽出しました"))

        ' Clearing mlstMsg leaves the next assertion only the no-hit message.
        mlstMsg.Clear()
        frm.txt商品名.Text = "該当なし"
        fncSearch()
        Assert.That(mlstMsg, [Is].EqualTo({"該当のデータはありません。"}))
        Assert.That(frm.CntFP.mcntFPstrMsg, [Is].Empty)
    End Sub

    <Test>
    Public Sub TaxMode_Uritax9TakesTheDepartmentsTax_Sname175KeepsTheSlipPrice()
        ' Department 30 sells tax-included (URITAX 1), department 10 not.
        subSyohn(P1, "部門に従う(内税)", intBUMON:=30, intURITAX:=9)
        subSyohn(P2, "部門に従う(外税)", intBUMON:=10, intURITAX:=9, intSIZENO:=2)
        subSyohn(P3, "内税", intBUMON:=10, intURITAX:=1, intSIZENO:=3)
        fncOpen()
        fncSearch()
        Assert.That(fncPrices(), [Is].EqualTo({"1100/2200", "1000/2000", "1100/2200"}))
        ' The form is closed so the next fncOpen starts a new form after subSwitch.
        frm.Close()

        subSwitch(175, 1)
        fncOpen()
        fncSearch()
        ' With 175 set to 1, DKIN stays 1000 on every row while UKIN still follows the tax rule.
        Assert.That(fncPrices(), [Is].EqualTo({"1000/2200", "1000/2000", "1000/2200"}))
    End Sub

    ''' <summary>DKIN/UKIN of each row listed, by product code.</summary>
    Private Function fncPrices() As String()
        ' Ordering by CD makes the array follow P1, P2, P3 whatever the list order.
        Return frm.dgvBody.Rows.Cast(Of DataGridViewRow)().OrderBy(Function(r) CLng(r.Cells("CD").Value)).
            Select(Function(r) CDec(r.Cells("DKIN").Value) & "/" & CDec(r.Cells("UKIN").Value)).ToArray()
    End Function

    <Test>
    Public Sub RepeatedHinbanAndColour_BlankedInTheList_NotInThePick()
        subSyohn(4900000000011, "A白S", strHINBAN:="A-100", intCOLONO:=1, intSIZENO:=1)
        subSyohn(4900000000028, "A白M", strHINBAN:="A-100", intCOLONO:=1, intSIZENO:=2)
        subSyohn(4900000000035, "A黒S", strHINBAN:="A-100", intCOLONO:=2, intSIZENO:=1)
        subSyohn(4900000000042, "B白S", strHINBAN:="B-100", intCOLONO:=1, intSIZENO:=1)
        fncOpen()
        fncSearch()

        Dim rows = frm.dgvBody.Rows.Cast(Of DataGridViewRow)()
        ' A HINBAN repeating the row above is blanked; row 2, repeating row 1's HINBAN and colour,
        ' also shows no colour name.
        Assert.That(rows.Select(Function(r) r.Cells("HINBAN").Value), [Is].EqualTo({"A-100", "", "", "B-100"}))
        Assert.That(rows.Select(Function(r) r.Cells("COLORNM").Value), [Is].EqualTo({"白", "", "黒", "白"}))
        ' Row index 2 shows a blank HINBAN, yet F12 hands back A-100, so the blanking touches only
        ' the display.
        frm.dgvBody.CurrentCell = frm.dgvBody.Rows(2).Cells("CD")
        subKey(Keys.F12)
        Assert.That(frm.mudtOutSYOHN(0).strHINBAN, [Is].EqualTo("A-100"))
    End Sub

    <Test>
    Public Sub FromCopiedToTo_OnlyWhileToHoldsItsInitialValue()
        fncOpen()
        ' Typed From is copied into an untouched To.
        subType(frm.txt部門F, "10", frm.txt部門T)
        Assert.That(frm.txt部門T.Text, [Is].EqualTo("10"))
        subType(frm.txt部門T, "30", frm.txt部門F)
        ' Once To has been typed into, a new From no longer overwrites it.
        subType(frm.txt部門F, "20", frm.txt部門T)
        Assert.That(frm.txt部門T.Text, [Is].EqualTo("30"), "To already typed")

        subType(frm.txt価格F, "1200", frm.txt価格T)
        ' Both boxes show the price comma-grouped after the copy.
        Assert.That({frm.txt価格F.Text, frm.txt価格T.Text}, [Is].EqualTo({"1,200", "1,200"}))
        subType(frm.txt登録日付F, "20240401", frm.txt登録日付T)
        Assert.That(frm.txt登録日付T.Text, [Is].EqualTo("20240401"))
        subType(frm.txt棚番号F, "A", frm.txt棚番号T)
        Assert.That(frm.txt棚番号T.Text, [Is].Empty, "品番 is not copied by the definition")
    End Sub

    <Test>
    Public Sub ProductWhoseMakerIsMissing_IsStillListed()
        subSyohn(P1, "メーカー未登録", intMAKER:=300)
        subSyohn(P2, "アルファの品", intMAKER:=100, strHINBAN:="B-100")
        fncOpen()

        ' P2 before P1 is asserted unsorted, so the list order here differs from code order.
        Assert.That(fncSearch(), [Is].EqualTo({P2, P1}))
        ' Trim lets a blank padded with spaces pass as empty.
        Assert.That(CStr(frm.dgvBody.Rows(1).Cells("MAKERNM").Value).Trim(), [Is].Empty)
    End Sub

    <Test>
    Public Sub SnameSwitches_AutoSearchAndNewMode()
        subSyohn(P1, "シャツ")
        ' Both switches are set before fncOpen so the new form reads them.
        subSwitch(26, 1)
        subSwitch(75, 1)
        fncOpen(bln初期表示:=True)

        ' The row appears without fncSearch being called.
        Assert.That(frm.dgvBody.Rows.Count, [Is].EqualTo(1), "999/26 searches at once")
        Assert.That(frm.rbn部分一致.Checked And frm.rbn対象外.Checked, "999/75 new mode")
    End Sub

End Class
