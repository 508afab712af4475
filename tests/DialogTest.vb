Imports System.Data.OracleClient
Imports System.Reflection
Imports MySqlConnector
Imports NUnit.Framework
Imports frmMT2_SYOHN_SELECT

''' <summary>
''' What the dialog tests share: company 1's rows made afresh in MariaDB, the dialog created and
''' shown as a caller does it, keys pressed on it, and the message boxes and the lookup dialog
''' that it shows answered while they are open, so that none of them holds up the run.
''' </summary>
Public MustInherit Class DialogTest
    Protected Const KAISYA As Integer = 1

    Protected frm As mFrmMT2_SYOHN_SELECT
    ''' <summary>The text of every message box shown, in order.</summary>
    Protected mlstMsg As New List(Of String)
    ''' <summary>The button that answers a message box.</summary>
    Protected mAnswer As DialogResult
    ''' <summary>The codes to pick, one each time the lookup dialog shows.</summary>
    Protected mquePick As New Queue(Of Long)
    ''' <summary>The codes that the lookup dialog listed, each time it showed.</summary>
    Protected mlstListed As New List(Of Long())

    ''' <summary>The connection setting beside the tests, read once.</summary>
    Private Shared ReadOnly mstrConnection As String = fncCallerCommDB(False).Xml初期設定.Xmlオラクル

    Private WithEvents tmrModal As Timer
    Private mdtDeadline As Date

    <SetUp>
    Public Sub subSetUp()
        ' The module's globals outlive a dialog, as in the caller's process: start each test anew.
        gobjCommDB = New clsCommDB.mclsCommDB
        gcnnMate = New OracleConnection
        gdtbTenpo = New DataTable
        gdtbBumon = New DataTable
        gdtbMaker = New DataTable
        gdtbClass = New DataTable
        gdtbSiire = New DataTable

        subClear()
        subExec("INSERT INTO TENPO VALUES (1, 1, '本店'), (1, 2, '駅前店')")
        subExec("INSERT INTO BUNRUI VALUES (1, 1, '衣料'), (1, 2, '雑貨')")
        subExec("INSERT INTO BUMON VALUES (1, 10, '紳士服', 0, 0, 1), (1, 20, '婦人服', 0, 0, 1), (1, 30, '雑貨', 1, 1, 2)")
        subExec("INSERT INTO MAKER VALUES (1, 100, 'アルファ'), (1, 200, 'ベータ')")
        subExec("INSERT INTO CLASS VALUES (1, 1, 'シャツ'), (1, 2, 'パンツ')")
        subExec("INSERT INTO SIIRE VALUES (1, 1001, '東京商事'), (1, 1002, '大阪物産')")
        subExec("INSERT INTO SNAME VALUES (1, 8, 1, '白', 0), (1, 8, 2, '黒', 0), (1, 6, 1, 'S', 0), (1, 6, 2, 'M', 0)")

        mlstMsg.Clear()
        mAnswer = DialogResult.OK
        mquePick.Clear()
        mlstListed.Clear()
        mdtDeadline = Now.AddSeconds(60)
        tmrModal = New Timer With {.Interval = 20}
        tmrModal.Start()
    End Sub

    <TearDown>
    Public Sub subTearDown()
        tmrModal.Dispose()
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
        frm = Nothing
        gcnnMate.Close()
        subClear()
    End Sub

    ''' <summary>Company 1's rows go, those of the example too.</summary>
    Private Shared Sub subClear()
        For Each strTable In {"SYOHN", "TENPO", "BUNRUI", "BUMON", "MAKER", "CLASS", "SIIRE", "SNAME"}
            subExec("DELETE FROM " & strTable & " WHERE KAISYA = @p0", KAISYA)
        Next
    End Sub

    ''' <summary>Runs SQL on the test database, with @p0, @p1 … as the parameters.</summary>
    Protected Shared Sub subExec(ByVal strSQL As String, ByVal ParamArray objParams() As Object)
        Using cnn As New MySqlConnection(mstrConnection), cmd As New MySqlCommand(strSQL, cnn)
            For i As Integer = 0 To objParams.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, objParams(i))
            Next
            cnn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A product of company 1; what is not given is a plain product of store 0.</summary>
    Protected Shared Sub subSyohn(ByVal lngCD As Long, ByVal strNM As String,
                                  Optional ByVal intBUMON As Integer = 10, Optional ByVal intMAKER As Integer = 100,
                                  Optional ByVal intCLASS As Integer = 1, Optional ByVal strHINBAN As String = "A-100",
                                  Optional ByVal intCOLONO As Integer = 1, Optional ByVal intSIZENO As Integer = 1,
                                  Optional ByVal decUKIN As Decimal = 2000, Optional ByVal decUKINS As Decimal = 2200,
                                  Optional ByVal decTEIKA As Decimal = 2200, Optional ByVal intURITAX As Integer = 0,
                                  Optional ByVal intSETDATE As Integer = 20240401, Optional ByVal intREPOT As Integer = 1,
                                  Optional ByVal intDELDATE As Integer = 0, Optional ByVal intSIIRE As Integer = 1001,
                                  Optional ByVal intTENPO As Integer = 0)
        ' DKIN 1000 and DKINS 1100; SIRTAX as URITAX.
        subExec("INSERT INTO SYOHN VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, 1000, 1100, @p10, @p11, @p12, @p13, @p13, 0, @p14, @p15, @p16, @p17)",
                KAISYA, intTENPO, lngCD, strNM, intBUMON, intMAKER, intCLASS, strHINBAN, intCOLONO, intSIZENO,
                decUKIN, decUKINS, decTEIKA, intURITAX, intSETDATE, intREPOT, intDELDATE, intSIIRE)
    End Sub

    ''' <summary>Switch SUB of SNAME 999 set to intValue.</summary>
    Protected Shared Sub subSwitch(ByVal lngSub As Long, ByVal intValue As Integer)
        subExec("REPLACE INTO SNAME VALUES (@p0, 999, @p1, '', @p2)", KAISYA, lngSub, intValue)
    End Sub

    ''' <summary>A caller's common DB object: settings read from beside the tests, connection opened.</summary>
    Protected Shared Function fncCallerCommDB(Optional ByVal blnOpen As Boolean = True) As clsCommDB.mclsCommDB
        Dim objCommDB As New clsCommDB.mclsCommDB With {.mstrPATH = Application.StartupPath}
        Assert.That(objCommDB.pfc共通開始(Nothing), "startup settings beside the tests")
        If blnOpen Then Assert.That(objCommDB.pfcDBOpen(), "caller's connection")
        Return objCommDB
    End Function

    ''' <summary>
    ''' Creates the dialog as a caller does and shows it. With objCommDB the caller's open
    ''' connection is handed in, with the caller's company and store; without it the dialog opens
    ''' the database itself and takes both from the startup settings.
    ''' </summary>
    Protected Function fncOpen(Optional ByVal blnMulti As Boolean = False, Optional ByVal objCommDB As clsCommDB.mclsCommDB = Nothing,
                               Optional ByVal blnModal As Boolean = False, Optional ByVal blnTaxMode As Boolean = False,
                               Optional ByVal intTenpo As Integer = 99999, Optional ByVal intTenpoLock As Integer = 0,
                               Optional ByVal bln初期表示 As Boolean = False) As mFrmMT2_SYOHN_SELECT
        frm = New mFrmMT2_SYOHN_SELECT
        frm.mblnMultiSelect = blnMulti
        frm.mblnTaxMode = blnTaxMode
        frm.mintSyohnTenpoLock = intTenpoLock
        frm.mbln初期表示 = bln初期表示
        If objCommDB IsNot Nothing Then
            frm.mintInKaisya = KAISYA
            frm.mintInTENPO = intTenpo
            frm.CommDB = objCommDB
        End If
        If blnModal Then frm.ShowDialog() Else frm.Show()
        Return frm
    End Function

    ''' <summary>A control of the dialog that the form keeps private, by its name.</summary>
    Protected Function fncCtl(ByVal strName As String) As Control
        Return frm.Controls.Find(strName, True).Single()
    End Function

    ''' <summary>Presses key as the keyboard does: the dialog sees it first (KeyPreview), then ctl.</summary>
    Protected Sub subKey(ByVal key As Keys, Optional ByVal ctl As Control = Nothing)
        Dim e As New KeyEventArgs(key)
        Dim miKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        miKeyDown.Invoke(frm, {e})
        If ctl IsNot Nothing AndAlso Not e.Handled Then miKeyDown.Invoke(ctl, {e})
    End Sub

    ''' <summary>Types strText into box and leaves it for box2, as a user does.</summary>
    Protected Shared Sub subType(ByVal box As Control, ByVal strText As String, ByVal box2 As Control)
        box.Focus()
        box.Text = strText
        box2.Focus()
    End Sub

    ''' <summary>F11 with the conditions typed; the rows the list shows, as product codes.</summary>
    Protected Function fncSearch() As Long()
        subKey(Keys.F11)
        If Not frm.dgvBody.Visible Then Return {}
        Return frm.dgvBody.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells("CD").Value)).ToArray()
    End Function

    ''' <summary>Answers the message boxes and the lookup dialog while they are open.</summary>
    Private Sub tmrModal_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrModal.Tick
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not frmOpen.Visible Then Continue For
            If frmOpen.GetType().Name = "MessageBoxForm" Then
                mlstMsg.Add(CStr(frmOpen.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmOpen)))
                CType(If(mAnswer = DialogResult.No, frmOpen.CancelButton, frmOpen.AcceptButton), Button).PerformClick()
            ElseIf frmOpen Is gFrmMs_Get Then
                Dim dgv As DataGridView = gFrmMs_Get.Controls.OfType(Of DataGridView)().First()
                mlstListed.Add(dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells(0).Value)).ToArray())
                Dim lngPick As Long = If(mquePick.Count > 0, mquePick.Dequeue(), -1)
                Dim rowPick As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CLng(r.Cells(0).Value) = lngPick)
                Dim keyAnswer As Keys = Keys.Escape
                If rowPick IsNot Nothing Then
                    dgv.CurrentCell = rowPick.Cells(0)
                    keyAnswer = Keys.Enter
                End If
                gFrmMs_Get.GetType().GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(gFrmMs_Get, {New Message, keyAnswer})
            ElseIf Now > mdtDeadline Then
                ' A dialog that never closes would hold up the whole run.
                frmOpen.Close()
                mlstMsg.Add("timed out: " & frmOpen.Text)
            End If
        Next
    End Sub

End Class
