' Stand-in for the system's code lookup dialog frmMASTER_GET, which can't be had here. It lists
' code and name of master mintInMaster (3 store, 5 department, 6 分類, 8 supplier, 9 maker,
' 23 class) for company mintInKaisya, sorted by name where that master's intDispSort_NN is 1.
' On the department master, condition 1 limits the list to departments whose 分類 lies in its
' range. Enter or a double-click picks the row, Escape leaves. One instance is shown again and
' again; the assembly's version (2.0.0.0) makes mfrm_Load hand it the sort settings.
Imports System.Data.OracleClient
Imports clsCommDB

Namespace frmMASTER_GET
    Public Class mFrmMASTER_GET
        Inherits Form

        Public mcnnMate As OracleConnection
        Public mobjCmn As mclsCommDB
        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        Public intDispSort_03 As Integer
        Public intDispSort_07 As Integer
        Public intDispSort_06 As Integer
        Public intDispSort_05 As Integer
        Public intDispSort_08 As Integer
        Public intDispSort_09 As Integer
        Public intDispSort_14 As Integer
        Public intDispSort_22 As Integer
        Public intDispSort_23 As Integer
        Public intDispSort_1308 As Integer
        Public intDispSort_1306 As Integer
        Public intDispSort_1303 As Integer
        Public intDispSort_10 As Integer
        Public intDispSort_04 As Integer

        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        Private ReadOnly lblCond As New Label With {.Dock = DockStyle.Top, .Height = 24}
        Private ReadOnly dgvList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .RowHeadersVisible = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

        Public Sub New()
            Text = "マスター参照"
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(400, 450)
            Controls.Add(dgvList)
            Controls.Add(lblCond)
            AddHandler dgvList.CellDoubleClick, Sub(sender, e) subPick()
        End Sub

        ''' <summary>
        ''' The assembly's version, as Windows reports it; Mono's looks for an AssemblyVersion
        ''' attribute that the compiler does not emit, and says 1.0.0.0.
        ''' </summary>
        Public Shadows ReadOnly Property ProductVersion As String
            Get
                Return GetType(mFrmMASTER_GET).Assembly.GetName().Version.ToString()
            End Get
        End Property

        ''' <summary>
        ''' Shows the list modally over the form that calls it, then gives the focus back to the
        ''' control that had it, at once, as Windows does; Mono reactivates the owner only later.
        ''' </summary>
        Public Shadows Function ShowDialog() As DialogResult
            Dim frmCaller As Form = Nothing
            For Each frm As Form In Application.OpenForms
                If frm IsNot Me Then frmCaller = frm
            Next
            Dim result As DialogResult = MyBase.ShowDialog(frmCaller)
            If frmCaller IsNot Nothing AndAlso frmCaller.ActiveControl IsNot Nothing Then frmCaller.ActiveControl.Focus()
            Return result
        End Function

        ' The same instance is shown for every lookup, so the list is read each time it appears.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then subList()
        End Sub

        Private Sub subList()
            Dim strTable As String = ""
            Dim intSort As Integer
            Select Case mintInMaster
                Case 3 : strTable = "TENPO" : intSort = intDispSort_03
                Case 5 : strTable = "BUMON" : intSort = intDispSort_05
                Case 6 : strTable = "BUNRUI" : intSort = intDispSort_06
                Case 8 : strTable = "SIIRE" : intSort = intDispSort_08
                Case 9 : strTable = "MAKER" : intSort = intDispSort_09
                Case 23 : strTable = "CLASS" : intSort = intDispSort_23
            End Select

            mblnOutFlag = False
            Dim cmd As New OracleCommand("SELECT CD, NM FROM " & strTable & " WHERE KAISYA = :KAISYA", mcnnMate)
            cmd.Parameters.AddWithValue("KAISYA", mintInKaisya)
            If mintInMaster = 5 AndAlso mblnInCond1_Flag Then
                cmd.CommandText &= " AND BUNRUI BETWEEN :FROM1 AND :TO1"
                cmd.Parameters.AddWithValue("FROM1", mlngInCond1_From)
                cmd.Parameters.AddWithValue("TO1", mlngInCond1_To)
            End If
            cmd.CommandText &= If(intSort = 1, " ORDER BY NM, CD", " ORDER BY CD")

            Dim dt As New DataTable
            Call New OracleDataAdapter(cmd).Fill(dt)
            dgvList.DataSource = dt
            dgvList.Columns(0).HeaderText = "コード"
            dgvList.Columns(1).HeaderText = "名称"

            lblCond.Text = fncCond_Text(mblnInCond1_Flag, mstrInCond1_Name, mlngInCond1_From, mlngInCond1_To) &
                           fncCond_Text(mblnInCond2_Flag, mstrInCond2_Name, mlngInCond2_From, mlngInCond2_To)
            lblCond.Visible = mblnInCond1_Flag Or mblnInCond2_Flag
            dgvList.Select()
        End Sub

        Private Shared Function fncCond_Text(ByVal blnFlag As Boolean, ByVal strName As String, ByVal lngFrom As Long, ByVal lngTo As Long) As String
            If Not blnFlag Then Return ""
            Return strName & " " & lngFrom & " ～ " & lngTo & "  "
        End Function

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Enter
                    subPick()
                    Return True
                Case Keys.Escape
                    DialogResult = DialogResult.Cancel
                    Return True
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub subPick()
            If dgvList.CurrentRow Is Nothing Then Exit Sub
            mlngOutCD = CLng(dgvList.CurrentRow.Cells(0).Value)
            mstrOutNM = CStr(dgvList.CurrentRow.Cells(1).Value)
            mblnOutFlag = True
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
