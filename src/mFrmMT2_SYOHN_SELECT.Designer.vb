Option Strict Off
Option Explicit On

Partial Class mFrmMT2_SYOHN_SELECT
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle31 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle32 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle38 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle39 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle40 = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.dgvBody = New System.Windows.Forms.DataGridView
        Me.MAKERNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HINBAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SyohnNm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COLORNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZENM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bumon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Classe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MAKER = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dkin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TEIKA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.URITAX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MIX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COLORNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZENO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKINS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKINS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKINZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKINZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SEL = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86
        Me.lbl部門 = New System.Windows.Forms.Label
        Me.lbl部門から = New System.Windows.Forms.Label
        Me.txt部門F = New WelvolorTextBox.WelvolorTextBox
        Me.lbl部門名F = New System.Windows.Forms.Label
        Me.txt部門T = New WelvolorTextBox.WelvolorTextBox
        Me.lbl部門名T = New System.Windows.Forms.Label
        Me.lblメーカー = New System.Windows.Forms.Label
        Me.lblメーカーから = New System.Windows.Forms.Label
        Me.txtメーカーF = New WelvolorTextBox.WelvolorTextBox
        Me.lblメーカー名F = New System.Windows.Forms.Label
        Me.txtメーカーT = New WelvolorTextBox.WelvolorTextBox
        Me.lblメーカー名T = New System.Windows.Forms.Label
        Me.lblクラス = New System.Windows.Forms.Label
        Me.lblクラスから = New System.Windows.Forms.Label
        Me.txtクラスF = New WelvolorTextBox.WelvolorTextBox
        Me.txtクラスT = New WelvolorTextBox.WelvolorTextBox
        Me.lbl登録日付 = New System.Windows.Forms.Label
        Me.lbl登録日付から = New System.Windows.Forms.Label
        Me.txt登録日付F = New WelvolorTextBox.WelvolorTextBox
        Me.txt登録日付T = New WelvolorTextBox.WelvolorTextBox
        Me.lbl棚番号 = New System.Windows.Forms.Label
        Me.lbl棚番号から = New System.Windows.Forms.Label
        Me.txt棚番号F = New WelvolorTextBox.WelvolorTextBox
        Me.txt棚番号T = New WelvolorTextBox.WelvolorTextBox
        Me.lblクラス名F = New System.Windows.Forms.Label
        Me.lblクラス名T = New System.Windows.Forms.Label
        Me.lbl店舗 = New System.Windows.Forms.Label
        Me.txt店舗 = New WelvolorTextBox.WelvolorTextBox
        Me.lbl店舗名 = New System.Windows.Forms.Label
        Me.cbo店舗 = New System.Windows.Forms.ComboBox
        Me.cbo部門F = New System.Windows.Forms.ComboBox
        Me.cboメーカーF = New System.Windows.Forms.ComboBox
        Me.cboクラスF = New System.Windows.Forms.ComboBox
        Me.cbo部門T = New System.Windows.Forms.ComboBox
        Me.cboメーカーT = New System.Windows.Forms.ComboBox
        Me.cboクラスT = New System.Windows.Forms.ComboBox
        Me.lbl商品名 = New System.Windows.Forms.Label
        Me.txt商品名 = New WelvolorTextBox.WelvolorTextBox
        Me.gbx検索方法 = New System.Windows.Forms.GroupBox
        Me.rbn部分一致 = New System.Windows.Forms.RadioButton
        Me.rbn前方一致 = New System.Windows.Forms.RadioButton
        Me.pnlHead = New System.Windows.Forms.Panel
        Me.cbo仕入 = New System.Windows.Forms.ComboBox
        Me.lblSiire_NM = New System.Windows.Forms.Label
        Me.txtSiire_CD = New WelvolorTextBox.WelvolorTextBox
        Me.lblSiire = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbn対象 = New System.Windows.Forms.RadioButton
        Me.rbn対象外 = New System.Windows.Forms.RadioButton
        Me.txtレポートT = New WelvolorTextBox.WelvolorTextBox
        Me.txt価格T = New WelvolorTextBox.WelvolorTextBox
        Me.txtレポートF = New WelvolorTextBox.WelvolorTextBox
        Me.lblレポートから = New System.Windows.Forms.Label
        Me.txt価格F = New WelvolorTextBox.WelvolorTextBox
        Me.lblレポート = New System.Windows.Forms.Label
        Me.lbl売単価から = New System.Windows.Forms.Label
        Me.pnl価格 = New System.Windows.Forms.Panel
        Me.rbn定価 = New System.Windows.Forms.RadioButton
        Me.rbn売単価 = New System.Windows.Forms.RadioButton
        Me.lblDummy = New System.Windows.Forms.Label
        Me.txt商品番号 = New WelvolorTextBox.WelvolorTextBox
        Me.lbl商品番号Memo = New System.Windows.Forms.Label
        Me.lbl商品番号 = New System.Windows.Forms.Label
        Me.lblMemo1 = New System.Windows.Forms.Label
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx検索方法.SuspendLayout()
        Me.pnlHead.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl価格.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Blue
        Me.lblTITLE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.Yellow
        Me.lblTITLE.Location = New System.Drawing.Point(4, 4)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(788, 28)
        Me.lblTITLE.TabIndex = 78
        Me.lblTITLE.Text = "商品マスタ選択"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvBody
        '
        Me.dgvBody.AllowUserToAddRows = False
        Me.dgvBody.AllowUserToDeleteRows = False
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBody.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.dgvBody.ColumnHeadersHeight = 24
        Me.dgvBody.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvBody.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MAKERNM, Me.CD, Me.HINBAN, Me.SyohnNm, Me.COLORNM, Me.SIZENM, Me.Bumon, Me.Classe, Me.MAKER, Me.Dkin, Me.TEIKA, Me.UKIN, Me.URITAX, Me.MIX, Me.COLORNO, Me.SIZENO, Me.DKINS, Me.UKINS, Me.DKINZ, Me.UKINZ, Me.SEL})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBody.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvBody.Location = New System.Drawing.Point(4, C_Left_FrNm)
        Me.dgvBody.Name = "dgvBody"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBody.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvBody.RowHeadersVisible = False
        Me.dgvBody.RowHeadersWidth = 4
        Me.dgvBody.RowTemplate.Height = 21
        Me.dgvBody.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvBody.Size = New System.Drawing.Size(788, 342)
        Me.dgvBody.TabIndex = 7
        '
        'MAKERNM
        '
        Me.MAKERNM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MAKERNM.DataPropertyName = "MAKERNM"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MAKERNM.DefaultCellStyle = DataGridViewCellStyle5
        Me.MAKERNM.HeaderText = "ﾒｰｶｰ"
        Me.MAKERNM.Name = "MAKERNM"
        Me.MAKERNM.ReadOnly = True
        Me.MAKERNM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MAKERNM.Width = 80
        '
        'CD
        '
        Me.CD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CD.DataPropertyName = "CD"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CD.DefaultCellStyle = DataGridViewCellStyle6
        Me.CD.HeaderText = "商品ｺｰﾄﾞ*"
        Me.CD.Name = "CD"
        Me.CD.ReadOnly = True
        Me.CD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CD.Width = 95
        '
        'HINBAN
        '
        Me.HINBAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.HINBAN.DataPropertyName = "HINBAN"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HINBAN.DefaultCellStyle = DataGridViewCellStyle7
        Me.HINBAN.HeaderText = "品番"
        Me.HINBAN.Name = "HINBAN"
        Me.HINBAN.ReadOnly = True
        Me.HINBAN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HINBAN.Width = 80
        '
        'SyohnNm
        '
        Me.SyohnNm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SyohnNm.DataPropertyName = "SYOHNNM"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SyohnNm.DefaultCellStyle = DataGridViewCellStyle8
        Me.SyohnNm.HeaderText = "商品名称*"
        Me.SyohnNm.Name = "SYOHNNM"
        Me.SyohnNm.ReadOnly = True
        Me.SyohnNm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SyohnNm.Width = 132
        '
        'COLORNM
        '
        Me.COLORNM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COLORNM.DataPropertyName = "COLORNM"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLORNM.DefaultCellStyle = DataGridViewCellStyle9
        Me.COLORNM.HeaderText = "ｶﾗｰ"
        Me.COLORNM.Name = "COLORNM"
        Me.COLORNM.ReadOnly = True
        Me.COLORNM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.COLORNM.Width = 75
        '
        'SIZENM
        '
        Me.SIZENM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SIZENM.DataPropertyName = "SIZENM"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZENM.DefaultCellStyle = DataGridViewCellStyle10
        Me.SIZENM.HeaderText = "ｻｲｽﾞ"
        Me.SIZENM.Name = "SIZENM"
        Me.SIZENM.ReadOnly = True
        Me.SIZENM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SIZENM.Width = 75
        '
        'Bumon
        '
        Me.Bumon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Bumon.DataPropertyName = "BUMON"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.Format = "#0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Bumon.DefaultCellStyle = DataGridViewCellStyle11
        Me.Bumon.HeaderText = "部門"
        Me.Bumon.Name = "BUMON"
        Me.Bumon.ReadOnly = True
        Me.Bumon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bumon.Visible = False
        Me.Bumon.Width = 50
        '
        'Classe
        '
        Me.Classe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Classe.DataPropertyName = "CLASSE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#0"
        Me.Classe.DefaultCellStyle = DataGridViewCellStyle12
        Me.Classe.HeaderText = "ｸﾗｽ"
        Me.Classe.Name = "CLASSE"
        Me.Classe.ReadOnly = True
        Me.Classe.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Classe.Visible = False
        Me.Classe.Width = 40
        '
        'MAKER
        '
        Me.MAKER.DataPropertyName = "MAKER"
        Me.MAKER.HeaderText = "ﾒｰｶｰｺｰﾄﾞ"
        Me.MAKER.Name = "MAKER"
        Me.MAKER.ReadOnly = True
        Me.MAKER.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MAKER.Visible = False
        '
        'Dkin
        '
        Me.Dkin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dkin.DataPropertyName = "DKIN"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle31.Format = "C0"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.Dkin.DefaultCellStyle = DataGridViewCellStyle31
        Me.Dkin.HeaderText = "原単価"
        Me.Dkin.Name = "DKIN"
        Me.Dkin.ReadOnly = True
        Me.Dkin.Width = 65
        '
        'TEIKA
        '
        Me.TEIKA.DataPropertyName = "TEIKA"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle32.Format = "C0"
        Me.TEIKA.DefaultCellStyle = DataGridViewCellStyle32
        Me.TEIKA.HeaderText = "定価"
        Me.TEIKA.Name = "TEIKA"
        Me.TEIKA.ReadOnly = True
        Me.TEIKA.Width = 65
        '
        'UKIN
        '
        Me.UKIN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UKIN.DataPropertyName = "UKIN"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle38.Format = "C0"
        DataGridViewCellStyle38.NullValue = Nothing
        Me.UKIN.DefaultCellStyle = DataGridViewCellStyle38
        Me.UKIN.HeaderText = "売単価"
        Me.UKIN.Name = "UKIN"
        Me.UKIN.ReadOnly = True
        Me.UKIN.Width = 65
        '
        'URITAX
        '
        Me.URITAX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.URITAX.DataPropertyName = "URITAX"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "0"
        Me.URITAX.DefaultCellStyle = DataGridViewCellStyle39
        Me.URITAX.HeaderText = "税"
        Me.URITAX.Name = "URITAX"
        Me.URITAX.ReadOnly = True
        Me.URITAX.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.URITAX.Visible = False
        Me.URITAX.Width = 30
        '
        'MIX
        '
        Me.MIX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MIX.DataPropertyName = "MIX"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Format = "#0"
        Me.MIX.DefaultCellStyle = DataGridViewCellStyle40
        Me.MIX.HeaderText = "MIX"
        Me.MIX.Name = "MIX"
        Me.MIX.ReadOnly = True
        Me.MIX.Visible = False
        Me.MIX.Width = 35
        '
        'COLORNO
        '
        Me.COLORNO.DataPropertyName = "COLORNO"
        Me.COLORNO.HeaderText = "ｶﾗｰNO"
        Me.COLORNO.Name = "COLORNO"
        Me.COLORNO.Visible = False
        '
        'SIZENO
        '
        Me.SIZENO.DataPropertyName = "SIZENO"
        Me.SIZENO.HeaderText = "ｻｲｽﾞNO"
        Me.SIZENO.Name = "SIZENO"
        Me.SIZENO.Visible = False
        '
        'DKINS
        '
        Me.DKINS.DataPropertyName = "DKINS"
        Me.DKINS.HeaderText = "税込原価"
        Me.DKINS.Name = "DKINS"
        Me.DKINS.Visible = False
        '
        'UKINS
        '
        Me.UKINS.DataPropertyName = "UKINS"
        Me.UKINS.HeaderText = "税込売価"
        Me.UKINS.Name = "UKINS"
        Me.UKINS.Visible = False
        '
        'DKINZ
        '
        Me.DKINZ.DataPropertyName = "DKINZ"
        Me.DKINZ.HeaderText = "税抜原価"
        Me.DKINZ.Name = "DKINZ"
        Me.DKINZ.Visible = False
        '
        'UKINZ
        '
        Me.UKINZ.DataPropertyName = "UKINZ"
        Me.UKINZ.HeaderText = "税抜売価"
        Me.UKINZ.Name = "UKINZ"
        Me.UKINZ.Visible = False
        '
        'SEL
        '
        Me.SEL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SEL.DataPropertyName = "SEL"
        Me.SEL.FalseValue = "0"
        Me.SEL.HeaderText = "対象"
        Me.SEL.Name = "SEL"
        Me.SEL.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SEL.TrueValue = "1"
        Me.SEL.Width = 48
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 608)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(796, 92)
        Me.CntFP.TabIndex = 95
        '
        'lbl部門
        '
        Me.lbl部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門.Enabled = False
        Me.lbl部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門.Location = New System.Drawing.Point(12, 26)
        Me.lbl部門.Name = "lbl部門"
        Me.lbl部門.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl部門.TabIndex = 0
        Me.lbl部門.Text = "部門ｺｰﾄﾞ*:"
        Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl部門.Visible = False
        '
        'lbl部門から
        '
        Me.lbl部門から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門から.Enabled = False
        Me.lbl部門から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門から.Location = New System.Drawing.Point(416, 26)
        Me.lbl部門から.Name = "lbl部門から"
        Me.lbl部門から.Size = New System.Drawing.Size(20, 20)
        Me.lbl部門から.TabIndex = 2
        Me.lbl部門から.Text = "～"
        Me.lbl部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl部門から.Visible = False
        '
        'txt部門F
        '
        Me.txt部門F.Enabled = False
        Me.txt部門F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門F.Location = New System.Drawing.Point(132, 26)
        Me.txt部門F.MaxLength = 4
        Me.txt部門F.Name = "txt部門F"
        Me.txt部門F.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt部門F.WelvolorDecimal = 0
        Me.txt部門F.WelvolorDefault = ""
        Me.txt部門F.WelvolorErrValue = False
        Me.txt部門F.WelvolorExitCheck = True
        Me.txt部門F.WelvolorFormat = "#0"
        Me.txt部門F.WelvolorMaxByte = 4
        Me.txt部門F.WelvolorMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt部門F.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門F.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt部門F.WelvolorMsg = ""
        Me.txt部門F.WelvolorNextFocus = True
        Me.txt部門F.WelvolorOnlyChar = ""
        Me.txt部門F.WelvolorSelAll = True
        Me.txt部門F.Nnsﾏｲﾅｽ = False
        Me.txt部門F.Size = New System.Drawing.Size(92, 20)
        Me.txt部門F.TabIndex = 2
        Me.txt部門F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門F.Visible = False
        '
        'lbl部門名F
        '
        Me.lbl部門名F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl部門名F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門名F.Enabled = False
        Me.lbl部門名F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門名F.Location = New System.Drawing.Point(244, 26)
        Me.lbl部門名F.Name = "lbl部門名F"
        Me.lbl部門名F.Size = New System.Drawing.Size(172, 20)
        Me.lbl部門名F.TabIndex = 10
        Me.lbl部門名F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門名F.Visible = False
        '
        'txt部門T
        '
        Me.txt部門T.Enabled = False
        Me.txt部門T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門T.Location = New System.Drawing.Point(436, 26)
        Me.txt部門T.MaxLength = 4
        Me.txt部門T.Name = "txt部門T"
        Me.txt部門T.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt部門T.WelvolorDecimal = 0
        Me.txt部門T.WelvolorDefault = ""
        Me.txt部門T.WelvolorErrValue = False
        Me.txt部門T.WelvolorExitCheck = True
        Me.txt部門T.WelvolorFormat = "#0"
        Me.txt部門T.WelvolorMaxByte = 4
        Me.txt部門T.WelvolorMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt部門T.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門T.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt部門T.WelvolorMsg = ""
        Me.txt部門T.WelvolorNextFocus = True
        Me.txt部門T.WelvolorOnlyChar = ""
        Me.txt部門T.WelvolorSelAll = True
        Me.txt部門T.Nnsﾏｲﾅｽ = False
        Me.txt部門T.Size = New System.Drawing.Size(92, 20)
        Me.txt部門T.TabIndex = 3
        Me.txt部門T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門T.Visible = False
        '
        'lbl部門名T
        '
        Me.lbl部門名T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl部門名T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門名T.Enabled = False
        Me.lbl部門名T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門名T.Location = New System.Drawing.Point(548, 26)
        Me.lbl部門名T.Name = "lbl部門名T"
        Me.lbl部門名T.Size = New System.Drawing.Size(172, 20)
        Me.lbl部門名T.TabIndex = 13
        Me.lbl部門名T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門名T.Visible = False
        '
        'lblメーカー
        '
        Me.lblメーカー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカー.Enabled = False
        Me.lblメーカー.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカー.Location = New System.Drawing.Point(12, 48)
        Me.lblメーカー.Name = "lblメーカー"
        Me.lblメーカー.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lblメーカー.TabIndex = 14
        Me.lblメーカー.Text = "メーカーｺｰﾄﾞ*:"
        Me.lblメーカー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblメーカー.Visible = False
        '
        'lblメーカーから
        '
        Me.lblメーカーから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカーから.Enabled = False
        Me.lblメーカーから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカーから.Location = New System.Drawing.Point(416, 48)
        Me.lblメーカーから.Name = "lblメーカーから"
        Me.lblメーカーから.Size = New System.Drawing.Size(20, 20)
        Me.lblメーカーから.TabIndex = 15
        Me.lblメーカーから.Text = "～"
        Me.lblメーカーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblメーカーから.Visible = False
        '
        'txtメーカーF
        '
        Me.txtメーカーF.Enabled = False
        Me.txtメーカーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカーF.Location = New System.Drawing.Point(132, 48)
        Me.txtメーカーF.MaxLength = 9
        Me.txtメーカーF.Name = "txtメーカーF"
        Me.txtメーカーF.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtメーカーF.WelvolorDecimal = 0
        Me.txtメーカーF.WelvolorDefault = ""
        Me.txtメーカーF.WelvolorErrValue = False
        Me.txtメーカーF.WelvolorExitCheck = True
        Me.txtメーカーF.WelvolorFormat = "#0"
        Me.txtメーカーF.WelvolorMaxByte = 9
        Me.txtメーカーF.WelvolorMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカーF.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカーF.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtメーカーF.WelvolorMsg = ""
        Me.txtメーカーF.WelvolorNextFocus = True
        Me.txtメーカーF.WelvolorOnlyChar = ""
        Me.txtメーカーF.WelvolorSelAll = True
        Me.txtメーカーF.Nnsﾏｲﾅｽ = False
        Me.txtメーカーF.Size = New System.Drawing.Size(92, 20)
        Me.txtメーカーF.TabIndex = 4
        Me.txtメーカーF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカーF.Visible = False
        '
        'lblメーカー名F
        '
        Me.lblメーカー名F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblメーカー名F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカー名F.Enabled = False
        Me.lblメーカー名F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカー名F.Location = New System.Drawing.Point(244, 48)
        Me.lblメーカー名F.Name = "lblメーカー名F"
        Me.lblメーカー名F.Size = New System.Drawing.Size(172, 20)
        Me.lblメーカー名F.TabIndex = 17
        Me.lblメーカー名F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカー名F.Visible = False
        '
        'txtメーカーT
        '
        Me.txtメーカーT.Enabled = False
        Me.txtメーカーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカーT.Location = New System.Drawing.Point(436, 48)
        Me.txtメーカーT.MaxLength = 9
        Me.txtメーカーT.Name = "txtメーカーT"
        Me.txtメーカーT.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtメーカーT.WelvolorDecimal = 0
        Me.txtメーカーT.WelvolorDefault = ""
        Me.txtメーカーT.WelvolorErrValue = False
        Me.txtメーカーT.WelvolorExitCheck = True
        Me.txtメーカーT.WelvolorFormat = "#0"
        Me.txtメーカーT.WelvolorMaxByte = 9
        Me.txtメーカーT.WelvolorMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカーT.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカーT.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtメーカーT.WelvolorMsg = ""
        Me.txtメーカーT.WelvolorNextFocus = True
        Me.txtメーカーT.WelvolorOnlyChar = ""
        Me.txtメーカーT.WelvolorSelAll = True
        Me.txtメーカーT.Nnsﾏｲﾅｽ = False
        Me.txtメーカーT.Size = New System.Drawing.Size(92, 20)
        Me.txtメーカーT.TabIndex = 5
        Me.txtメーカーT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカーT.Visible = False
        '
        'lblメーカー名T
        '
        Me.lblメーカー名T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblメーカー名T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカー名T.Enabled = False
        Me.lblメーカー名T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカー名T.Location = New System.Drawing.Point(548, 48)
        Me.lblメーカー名T.Name = "lblメーカー名T"
        Me.lblメーカー名T.Size = New System.Drawing.Size(172, 20)
        Me.lblメーカー名T.TabIndex = 19
        Me.lblメーカー名T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカー名T.Visible = False
        '
        'lblクラス
        '
        Me.lblクラス.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラス.Enabled = False
        Me.lblクラス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラス.Location = New System.Drawing.Point(12, 70)
        Me.lblクラス.Name = "lblクラス"
        Me.lblクラス.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lblクラス.TabIndex = 20
        Me.lblクラス.Text = "クラスｺｰﾄﾞ *:"
        Me.lblクラス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblクラス.Visible = False
        '
        'lblクラスから
        '
        Me.lblクラスから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスから.Enabled = False
        Me.lblクラスから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスから.Location = New System.Drawing.Point(416, 70)
        Me.lblクラスから.Name = "lblクラスから"
        Me.lblクラスから.Size = New System.Drawing.Size(20, 20)
        Me.lblクラスから.TabIndex = 21
        Me.lblクラスから.Text = "～"
        Me.lblクラスから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblクラスから.Visible = False
        '
        'txtクラスF
        '
        Me.txtクラスF.Enabled = False
        Me.txtクラスF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスF.Location = New System.Drawing.Point(132, 70)
        Me.txtクラスF.MaxLength = 4
        Me.txtクラスF.Name = "txtクラスF"
        Me.txtクラスF.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtクラスF.WelvolorDecimal = 0
        Me.txtクラスF.WelvolorDefault = ""
        Me.txtクラスF.WelvolorErrValue = False
        Me.txtクラスF.WelvolorExitCheck = True
        Me.txtクラスF.WelvolorFormat = "#0"
        Me.txtクラスF.WelvolorMaxByte = 4
        Me.txtクラスF.WelvolorMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtクラスF.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスF.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtクラスF.WelvolorMsg = ""
        Me.txtクラスF.WelvolorNextFocus = True
        Me.txtクラスF.WelvolorOnlyChar = ""
        Me.txtクラスF.WelvolorSelAll = True
        Me.txtクラスF.Nnsﾏｲﾅｽ = False
        Me.txtクラスF.Size = New System.Drawing.Size(92, 20)
        Me.txtクラスF.TabIndex = 6
        Me.txtクラスF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスF.Visible = False
        '
        'txtクラスT
        '
        Me.txtクラスT.Enabled = False
        Me.txtクラスT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスT.Location = New System.Drawing.Point(436, 70)
        Me.txtクラスT.MaxLength = 4
        Me.txtクラスT.Name = "txtクラスT"
        Me.txtクラスT.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtクラスT.WelvolorDecimal = 0
        Me.txtクラスT.WelvolorDefault = ""
        Me.txtクラスT.WelvolorErrValue = False
        Me.txtクラスT.WelvolorExitCheck = True
        Me.txtクラスT.WelvolorFormat = "#0"
        Me.txtクラスT.WelvolorMaxByte = 4
        Me.txtクラスT.WelvolorMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtクラスT.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスT.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtクラスT.WelvolorMsg = ""
        Me.txtクラスT.WelvolorNextFocus = True
        Me.txtクラスT.WelvolorOnlyChar = ""
        Me.txtクラスT.WelvolorSelAll = True
        Me.txtクラスT.Nnsﾏｲﾅｽ = False
        Me.txtクラスT.Size = New System.Drawing.Size(92, 20)
        Me.txtクラスT.TabIndex = 7
        Me.txtクラスT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスT.Visible = False
        '
        'lbl登録日付
        '
        Me.lbl登録日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付.Enabled = False
        Me.lbl登録日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付.Location = New System.Drawing.Point(12, 92)
        Me.lbl登録日付.Name = "lbl登録日付"
        Me.lbl登録日付.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl登録日付.TabIndex = 25
        Me.lbl登録日付.Text = "登録日付 :"
        Me.lbl登録日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl登録日付.Visible = False
        '
        'lbl登録日付から
        '
        Me.lbl登録日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付から.Enabled = False
        Me.lbl登録日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付から.Location = New System.Drawing.Point(224, 92)
        Me.lbl登録日付から.Name = "lbl登録日付から"
        Me.lbl登録日付から.Size = New System.Drawing.Size(20, 20)
        Me.lbl登録日付から.TabIndex = 26
        Me.lbl登録日付から.Text = "～"
        Me.lbl登録日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl登録日付から.Visible = False
        '
        'txt登録日付F
        '
        Me.txt登録日付F.Enabled = False
        Me.txt登録日付F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付F.Location = New System.Drawing.Point(132, 92)
        Me.txt登録日付F.Name = "txt登録日付F"
        Me.txt登録日付F.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt登録日付F.WelvolorDecimal = 0
        Me.txt登録日付F.WelvolorDefault = ""
        Me.txt登録日付F.WelvolorErrValue = False
        Me.txt登録日付F.WelvolorExitCheck = True
        Me.txt登録日付F.WelvolorFormat = ""
        Me.txt登録日付F.WelvolorMaxByte = 32767
        Me.txt登録日付F.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付F.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付F.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.SEIREKI_HIDUKE
        Me.txt登録日付F.WelvolorMsg = "入力は 日付 です。"
        Me.txt登録日付F.WelvolorNextFocus = True
        Me.txt登録日付F.WelvolorOnlyChar = ""
        Me.txt登録日付F.WelvolorSelAll = True
        Me.txt登録日付F.Nnsﾏｲﾅｽ = False
        Me.txt登録日付F.Size = New System.Drawing.Size(92, 20)
        Me.txt登録日付F.TabIndex = 8
        Me.txt登録日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付F.Visible = False
        '
        'txt登録日付T
        '
        Me.txt登録日付T.Enabled = False
        Me.txt登録日付T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付T.Location = New System.Drawing.Point(244, 92)
        Me.txt登録日付T.Name = "txt登録日付T"
        Me.txt登録日付T.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt登録日付T.WelvolorDecimal = 0
        Me.txt登録日付T.WelvolorDefault = ""
        Me.txt登録日付T.WelvolorErrValue = False
        Me.txt登録日付T.WelvolorExitCheck = True
        Me.txt登録日付T.WelvolorFormat = ""
        Me.txt登録日付T.WelvolorMaxByte = 32767
        Me.txt登録日付T.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付T.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付T.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.SEIREKI_HIDUKE
        Me.txt登録日付T.WelvolorMsg = "入力は 日付 です。"
        Me.txt登録日付T.WelvolorNextFocus = True
        Me.txt登録日付T.WelvolorOnlyChar = ""
        Me.txt登録日付T.WelvolorSelAll = True
        Me.txt登録日付T.Nnsﾏｲﾅｽ = False
        Me.txt登録日付T.Size = New System.Drawing.Size(92, 20)
        Me.txt登録日付T.TabIndex = 9
        Me.txt登録日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付T.Visible = False
        '
        'lbl棚番号
        '
        Me.lbl棚番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号.Enabled = False
        Me.lbl棚番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号.Location = New System.Drawing.Point(12, 114)
        Me.lbl棚番号.Name = "lbl棚番号"
        Me.lbl棚番号.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl棚番号.TabIndex = 29
        Me.lbl棚番号.Text = "品番 :"
        Me.lbl棚番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl棚番号.Visible = False
        '
        'lbl棚番号から
        '
        Me.lbl棚番号から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号から.Enabled = False
        Me.lbl棚番号から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号から.Location = New System.Drawing.Point(246, 114)
        Me.lbl棚番号から.Name = "lbl棚番号から"
        Me.lbl棚番号から.Size = New System.Drawing.Size(20, 20)
        Me.lbl棚番号から.TabIndex = 30
        Me.lbl棚番号から.Text = "～"
        Me.lbl棚番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl棚番号から.Visible = False
        '
        'txt棚番号F
        '
        Me.txt棚番号F.Enabled = False
        Me.txt棚番号F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号F.Location = New System.Drawing.Point(132, 114)
        Me.txt棚番号F.MaxLength = 15
        Me.txt棚番号F.Name = "txt棚番号F"
        Me.txt棚番号F.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt棚番号F.WelvolorDecimal = 0
        Me.txt棚番号F.WelvolorDefault = ""
        Me.txt棚番号F.WelvolorErrValue = False
        Me.txt棚番号F.WelvolorExitCheck = True
        Me.txt棚番号F.WelvolorFormat = ""
        Me.txt棚番号F.WelvolorMaxByte = 15
        Me.txt棚番号F.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号F.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号F.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.FULL_ANKNS
        Me.txt棚番号F.WelvolorMsg = ""
        Me.txt棚番号F.WelvolorNextFocus = True
        Me.txt棚番号F.WelvolorOnlyChar = ""
        Me.txt棚番号F.WelvolorSelAll = True
        Me.txt棚番号F.Nnsﾏｲﾅｽ = False
        Me.txt棚番号F.Size = New System.Drawing.Size(112, 20)
        Me.txt棚番号F.TabIndex = 10
        Me.txt棚番号F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号F.Visible = False
        '
        'txt棚番号T
        '
        Me.txt棚番号T.Enabled = False
        Me.txt棚番号T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号T.Location = New System.Drawing.Point(267, 114)
        Me.txt棚番号T.MaxLength = 15
        Me.txt棚番号T.Name = "txt棚番号T"
        Me.txt棚番号T.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt棚番号T.WelvolorDecimal = 0
        Me.txt棚番号T.WelvolorDefault = ""
        Me.txt棚番号T.WelvolorErrValue = False
        Me.txt棚番号T.WelvolorExitCheck = True
        Me.txt棚番号T.WelvolorFormat = ""
        Me.txt棚番号T.WelvolorMaxByte = 15
        Me.txt棚番号T.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号T.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号T.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.FULL_ANKNS
        Me.txt棚番号T.WelvolorMsg = ""
        Me.txt棚番号T.WelvolorNextFocus = True
        Me.txt棚番号T.WelvolorOnlyChar = ""
        Me.txt棚番号T.WelvolorSelAll = True
        Me.txt棚番号T.Nnsﾏｲﾅｽ = False
        Me.txt棚番号T.Size = New System.Drawing.Size(114, 20)
        Me.txt棚番号T.TabIndex = 11
        Me.txt棚番号T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号T.Visible = False
        '
        'lblクラス名F
        '
        Me.lblクラス名F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblクラス名F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラス名F.Enabled = False
        Me.lblクラス名F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラス名F.Location = New System.Drawing.Point(244, 70)
        Me.lblクラス名F.Name = "lblクラス名F"
        Me.lblクラス名F.Size = New System.Drawing.Size(172, 20)
        Me.lblクラス名F.TabIndex = 33
        Me.lblクラス名F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラス名F.Visible = False
        '
        'lblクラス名T
        '
        Me.lblクラス名T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblクラス名T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラス名T.Enabled = False
        Me.lblクラス名T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラス名T.Location = New System.Drawing.Point(548, 70)
        Me.lblクラス名T.Name = "lblクラス名T"
        Me.lblクラス名T.Size = New System.Drawing.Size(172, 20)
        Me.lblクラス名T.TabIndex = 34
        Me.lblクラス名T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラス名T.Visible = False
        '
        'lbl店舗
        '
        Me.lbl店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗.Enabled = False
        Me.lbl店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗.Location = New System.Drawing.Point(12, 4)
        Me.lbl店舗.Name = "lbl店舗"
        Me.lbl店舗.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl店舗.TabIndex = 35
        Me.lbl店舗.Text = "店舗ｺｰﾄﾞ*:"
        Me.lbl店舗.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl店舗.Visible = False
        '
        'txt店舗
        '
        Me.txt店舗.Enabled = False
        Me.txt店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗.Location = New System.Drawing.Point(132, 4)
        Me.txt店舗.MaxLength = 5
        Me.txt店舗.Name = "txt店舗"
        Me.txt店舗.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt店舗.WelvolorDecimal = 0
        Me.txt店舗.WelvolorDefault = ""
        Me.txt店舗.WelvolorErrValue = False
        Me.txt店舗.WelvolorExitCheck = True
        Me.txt店舗.WelvolorFormat = "#0"
        Me.txt店舗.WelvolorMaxByte = 5
        Me.txt店舗.WelvolorMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt店舗.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt店舗.WelvolorMsg = ""
        Me.txt店舗.WelvolorNextFocus = True
        Me.txt店舗.WelvolorOnlyChar = ""
        Me.txt店舗.WelvolorSelAll = True
        Me.txt店舗.Nnsﾏｲﾅｽ = False
        Me.txt店舗.Size = New System.Drawing.Size(92, 20)
        Me.txt店舗.TabIndex = 1
        Me.txt店舗.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt店舗.Visible = False
        '
        'lbl店舗名
        '
        Me.lbl店舗名.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl店舗名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗名.Enabled = False
        Me.lbl店舗名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗名.Location = New System.Drawing.Point(244, 4)
        Me.lbl店舗名.Name = "lbl店舗名"
        Me.lbl店舗名.Size = New System.Drawing.Size(172, 20)
        Me.lbl店舗名.TabIndex = 37
        Me.lbl店舗名.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗名.Visible = False
        '
        'cbo店舗
        '
        Me.cbo店舗.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo店舗.Enabled = False
        Me.cbo店舗.FormattingEnabled = True
        Me.cbo店舗.Location = New System.Drawing.Point(224, 4)
        Me.cbo店舗.Name = "cbo店舗"
        Me.cbo店舗.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗.TabIndex = 440
        Me.cbo店舗.TabStop = False
        Me.cbo店舗.Visible = False
        '
        'cbo部門F
        '
        Me.cbo部門F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo部門F.Enabled = False
        Me.cbo部門F.FormattingEnabled = True
        Me.cbo部門F.Location = New System.Drawing.Point(224, 26)
        Me.cbo部門F.Name = "cbo部門F"
        Me.cbo部門F.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門F.TabIndex = 441
        Me.cbo部門F.TabStop = False
        Me.cbo部門F.Visible = False
        '
        'cboメーカーF
        '
        Me.cboメーカーF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboメーカーF.Enabled = False
        Me.cboメーカーF.FormattingEnabled = True
        Me.cboメーカーF.Location = New System.Drawing.Point(224, 48)
        Me.cboメーカーF.Name = "cboメーカーF"
        Me.cboメーカーF.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーF.TabIndex = 442
        Me.cboメーカーF.TabStop = False
        Me.cboメーカーF.Visible = False
        '
        'cboクラスF
        '
        Me.cboクラスF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboクラスF.Enabled = False
        Me.cboクラスF.FormattingEnabled = True
        Me.cboクラスF.Location = New System.Drawing.Point(224, 70)
        Me.cboクラスF.Name = "cboクラスF"
        Me.cboクラスF.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスF.TabIndex = 443
        Me.cboクラスF.TabStop = False
        Me.cboクラスF.Visible = False
        '
        'cbo部門T
        '
        Me.cbo部門T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo部門T.Enabled = False
        Me.cbo部門T.FormattingEnabled = True
        Me.cbo部門T.Location = New System.Drawing.Point(528, 26)
        Me.cbo部門T.Name = "cbo部門T"
        Me.cbo部門T.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門T.TabIndex = 442
        Me.cbo部門T.TabStop = False
        Me.cbo部門T.Visible = False
        '
        'cboメーカーT
        '
        Me.cboメーカーT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboメーカーT.Enabled = False
        Me.cboメーカーT.FormattingEnabled = True
        Me.cboメーカーT.Location = New System.Drawing.Point(528, 48)
        Me.cboメーカーT.Name = "cboメーカーT"
        Me.cboメーカーT.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーT.TabIndex = 445
        Me.cboメーカーT.TabStop = False
        Me.cboメーカーT.Visible = False
        '
        'cboクラスT
        '
        Me.cboクラスT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboクラスT.Enabled = False
        Me.cboクラスT.FormattingEnabled = True
        Me.cboクラスT.Location = New System.Drawing.Point(528, 70)
        Me.cboクラスT.Name = "cboクラスT"
        Me.cboクラスT.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスT.TabIndex = 446
        Me.cboクラスT.TabStop = False
        Me.cboクラスT.Visible = False
        '
        'lbl商品名
        '
        Me.lbl商品名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品名.Enabled = False
        Me.lbl商品名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品名.Location = New System.Drawing.Point(12, 158)
        Me.lbl商品名.Name = "lbl商品名"
        Me.lbl商品名.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl商品名.TabIndex = 447
        Me.lbl商品名.Text = "商品名 :"
        Me.lbl商品名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商品名.Visible = False
        '
        'txt商品名
        '
        Me.txt商品名.Enabled = False
        Me.txt商品名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt商品名.Location = New System.Drawing.Point(132, 158)
        Me.txt商品名.MaxLength = 40
        Me.txt商品名.Name = "txt商品名"
        Me.txt商品名.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt商品名.WelvolorDecimal = 0
        Me.txt商品名.WelvolorDefault = ""
        Me.txt商品名.WelvolorErrValue = False
        Me.txt商品名.WelvolorExitCheck = True
        Me.txt商品名.WelvolorFormat = ""
        Me.txt商品名.WelvolorMaxByte = 40
        Me.txt商品名.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt商品名.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品名.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.FULL_JISNR_IME
        Me.txt商品名.WelvolorMsg = ""
        Me.txt商品名.WelvolorNextFocus = True
        Me.txt商品名.WelvolorOnlyChar = ""
        Me.txt商品名.WelvolorSelAll = True
        Me.txt商品名.Nnsﾏｲﾅｽ = False
        Me.txt商品名.Size = New System.Drawing.Size(284, 20)
        Me.txt商品名.TabIndex = 448
        Me.txt商品名.Visible = False
        '
        'gbx検索方法
        '
        Me.gbx検索方法.Controls.Add(Me.rbn部分一致)
        Me.gbx検索方法.Controls.Add(Me.rbn前方一致)
        Me.gbx検索方法.Enabled = False
        Me.gbx検索方法.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx検索方法.Location = New System.Drawing.Point(444, 148)
        Me.gbx検索方法.Name = "gbx検索方法"
        Me.gbx検索方法.Size = New System.Drawing.Size(184, 36)
        Me.gbx検索方法.TabIndex = 466
        Me.gbx検索方法.TabStop = False
        Me.gbx検索方法.Text = "商品名 検索方法"
        Me.gbx検索方法.Visible = False
        '
        'rbn部分一致
        '
        Me.rbn部分一致.AutoSize = True
        Me.rbn部分一致.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn部分一致.Location = New System.Drawing.Point(96, 16)
        Me.rbn部分一致.Name = "rbn部分一致"
        Me.rbn部分一致.Size = New System.Drawing.Size(81, 17)
        Me.rbn部分一致.TabIndex = 202
        Me.rbn部分一致.Text = "部分一致"
        Me.rbn部分一致.UseVisualStyleBackColor = True
        '
        'rbn前方一致
        '
        Me.rbn前方一致.AutoSize = True
        Me.rbn前方一致.Checked = True
        Me.rbn前方一致.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn前方一致.Location = New System.Drawing.Point(12, 16)
        Me.rbn前方一致.Name = "rbn前方一致"
        Me.rbn前方一致.Size = New System.Drawing.Size(81, 17)
        Me.rbn前方一致.TabIndex = 201
        Me.rbn前方一致.TabStop = True
        Me.rbn前方一致.Text = "前方一致"
        Me.rbn前方一致.UseVisualStyleBackColor = True
        '
        'pnlHead
        '
        Me.pnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlHead.Controls.Add(Me.cbo仕入)
        Me.pnlHead.Controls.Add(Me.lblSiire_NM)
        Me.pnlHead.Controls.Add(Me.txtSiire_CD)
        Me.pnlHead.Controls.Add(Me.lblSiire)
        Me.pnlHead.Controls.Add(Me.GroupBox1)
        Me.pnlHead.Controls.Add(Me.txtレポートT)
        Me.pnlHead.Controls.Add(Me.txt価格T)
        Me.pnlHead.Controls.Add(Me.txtレポートF)
        Me.pnlHead.Controls.Add(Me.lblレポートから)
        Me.pnlHead.Controls.Add(Me.txt価格F)
        Me.pnlHead.Controls.Add(Me.lblレポート)
        Me.pnlHead.Controls.Add(Me.lbl売単価から)
        Me.pnlHead.Controls.Add(Me.pnl価格)
        Me.pnlHead.Controls.Add(Me.txt商品番号)
        Me.pnlHead.Controls.Add(Me.lbl商品番号Memo)
        Me.pnlHead.Controls.Add(Me.lbl商品番号)
        Me.pnlHead.Controls.Add(Me.gbx検索方法)
        Me.pnlHead.Controls.Add(Me.txt商品名)
        Me.pnlHead.Controls.Add(Me.lbl商品名)
        Me.pnlHead.Controls.Add(Me.cboクラスT)
        Me.pnlHead.Controls.Add(Me.cboメーカーT)
        Me.pnlHead.Controls.Add(Me.cbo部門T)
        Me.pnlHead.Controls.Add(Me.cboクラスF)
        Me.pnlHead.Controls.Add(Me.cboメーカーF)
        Me.pnlHead.Controls.Add(Me.cbo部門F)
        Me.pnlHead.Controls.Add(Me.cbo店舗)
        Me.pnlHead.Controls.Add(Me.lbl店舗名)
        Me.pnlHead.Controls.Add(Me.txt店舗)
        Me.pnlHead.Controls.Add(Me.lbl店舗)
        Me.pnlHead.Controls.Add(Me.lblクラス名T)
        Me.pnlHead.Controls.Add(Me.lblクラス名F)
        Me.pnlHead.Controls.Add(Me.txt棚番号T)
        Me.pnlHead.Controls.Add(Me.txt棚番号F)
        Me.pnlHead.Controls.Add(Me.lbl棚番号から)
        Me.pnlHead.Controls.Add(Me.lbl棚番号)
        Me.pnlHead.Controls.Add(Me.txt登録日付T)
        Me.pnlHead.Controls.Add(Me.txt登録日付F)
        Me.pnlHead.Controls.Add(Me.lbl登録日付から)
        Me.pnlHead.Controls.Add(Me.lbl登録日付)
        Me.pnlHead.Controls.Add(Me.txtクラスT)
        Me.pnlHead.Controls.Add(Me.txtクラスF)
        Me.pnlHead.Controls.Add(Me.lblクラスから)
        Me.pnlHead.Controls.Add(Me.lblクラス)
        Me.pnlHead.Controls.Add(Me.lblメーカー名T)
        Me.pnlHead.Controls.Add(Me.txtメーカーT)
        Me.pnlHead.Controls.Add(Me.lblメーカー名F)
        Me.pnlHead.Controls.Add(Me.txtメーカーF)
        Me.pnlHead.Controls.Add(Me.lblメーカーから)
        Me.pnlHead.Controls.Add(Me.lblメーカー)
        Me.pnlHead.Controls.Add(Me.lbl部門名T)
        Me.pnlHead.Controls.Add(Me.txt部門T)
        Me.pnlHead.Controls.Add(Me.lbl部門名F)
        Me.pnlHead.Controls.Add(Me.txt部門F)
        Me.pnlHead.Controls.Add(Me.lbl部門から)
        Me.pnlHead.Controls.Add(Me.lbl部門)
        Me.pnlHead.Location = New System.Drawing.Point(4, 38)
        Me.pnlHead.Name = "pnlHead"
        Me.pnlHead.Size = New System.Drawing.Size(788, 188)
        Me.pnlHead.TabIndex = 94
        '
        'cbo仕入
        '
        Me.cbo仕入.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo仕入.FormattingEnabled = True
        Me.cbo仕入.Location = New System.Drawing.Point(528, 4)
        Me.cbo仕入.Name = "cbo仕入"
        Me.cbo仕入.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入.TabIndex = 1
        Me.cbo仕入.TabStop = False
        '
        'lblSiire_NM
        '
        Me.lblSiire_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiire_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiire_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiire_NM.Location = New System.Drawing.Point(596, 4)
        Me.lblSiire_NM.Name = "lblSiire_NM"
        Me.lblSiire_NM.Size = New System.Drawing.Size(184, 20)
        Me.lblSiire_NM.TabIndex = 476
        Me.lblSiire_NM.Text = "abced"
        Me.lblSiire_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSiire_CD
        '
        Me.txtSiire_CD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_CD.Location = New System.Drawing.Point(548, 4)
        Me.txtSiire_CD.MaxLength = 6
        Me.txtSiire_CD.Name = "txtSiire_CD"
        Me.txtSiire_CD.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtSiire_CD.WelvolorDecimal = 0
        Me.txtSiire_CD.WelvolorDefault = ""
        Me.txtSiire_CD.WelvolorErrValue = False
        Me.txtSiire_CD.WelvolorExitCheck = True
        Me.txtSiire_CD.WelvolorFormat = "#0"
        Me.txtSiire_CD.WelvolorMaxByte = 6
        Me.txtSiire_CD.WelvolorMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtSiire_CD.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_CD.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtSiire_CD.WelvolorMsg = ""
        Me.txtSiire_CD.WelvolorNextFocus = True
        Me.txtSiire_CD.WelvolorOnlyChar = ""
        Me.txtSiire_CD.WelvolorSelAll = True
        Me.txtSiire_CD.Nnsﾏｲﾅｽ = False
        Me.txtSiire_CD.Size = New System.Drawing.Size(48, 20)
        Me.txtSiire_CD.TabIndex = 2
        Me.txtSiire_CD.Text = "123456"
        Me.txtSiire_CD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiire
        '
        Me.lblSiire.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiire.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiire.Location = New System.Drawing.Point(436, 4)
        Me.lblSiire.Name = "lblSiire"
        Me.lblSiire.Size = New System.Drawing.Size(92, 20)
        Me.lblSiire.TabIndex = 474
        Me.lblSiire.Text = "仕入先 *:"
        Me.lblSiire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbn対象)
        Me.GroupBox1.Controls.Add(Me.rbn対象外)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(648, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(132, 40)
        Me.GroupBox1.TabIndex = 467
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "削除商品"
        '
        'rbn対象
        '
        Me.rbn対象.AutoSize = True
        Me.rbn対象.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn対象.Location = New System.Drawing.Point(8, 16)
        Me.rbn対象.Name = "rbn対象"
        Me.rbn対象.Size = New System.Drawing.Size(53, 17)
        Me.rbn対象.TabIndex = 202
        Me.rbn対象.Text = "対象"
        Me.rbn対象.UseVisualStyleBackColor = True
        '
        'rbn対象外
        '
        Me.rbn対象外.AutoSize = True
        Me.rbn対象外.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn対象外.Location = New System.Drawing.Point(64, 16)
        Me.rbn対象外.Name = "rbn対象外"
        Me.rbn対象外.Size = New System.Drawing.Size(67, 17)
        Me.rbn対象外.TabIndex = 201
        Me.rbn対象外.Text = "対象外"
        Me.rbn対象外.UseVisualStyleBackColor = True
        '
        'txtレポートT
        '
        Me.txtレポートT.Enabled = False
        Me.txtレポートT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートT.Location = New System.Drawing.Point(660, 116)
        Me.txtレポートT.MaxLength = 8
        Me.txtレポートT.Name = "txtレポートT"
        Me.txtレポートT.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtレポートT.WelvolorDecimal = 0
        Me.txtレポートT.WelvolorDefault = ""
        Me.txtレポートT.WelvolorErrValue = False
        Me.txtレポートT.WelvolorExitCheck = True
        Me.txtレポートT.WelvolorFormat = "#0"
        Me.txtレポートT.WelvolorMaxByte = 8
        Me.txtレポートT.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtレポートT.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートT.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtレポートT.WelvolorMsg = ""
        Me.txtレポートT.WelvolorNextFocus = True
        Me.txtレポートT.WelvolorOnlyChar = ""
        Me.txtレポートT.WelvolorSelAll = True
        Me.txtレポートT.Nnsﾏｲﾅｽ = False
        Me.txtレポートT.Size = New System.Drawing.Size(92, 20)
        Me.txtレポートT.TabIndex = 98
        Me.txtレポートT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートT.Visible = False
        '
        'txt価格T
        '
        Me.txt価格T.Enabled = False
        Me.txt価格T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt価格T.Location = New System.Drawing.Point(660, 92)
        Me.txt価格T.MaxLength = 8
        Me.txt価格T.Name = "txt価格T"
        Me.txt価格T.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt価格T.WelvolorDecimal = 0
        Me.txt価格T.WelvolorDefault = ""
        Me.txt価格T.WelvolorErrValue = False
        Me.txt価格T.WelvolorExitCheck = True
        Me.txt価格T.WelvolorFormat = "#,###,##0"
        Me.txt価格T.WelvolorMaxByte = 8
        Me.txt価格T.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt価格T.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt価格T.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt価格T.WelvolorMsg = ""
        Me.txt価格T.WelvolorNextFocus = True
        Me.txt価格T.WelvolorOnlyChar = ""
        Me.txt価格T.WelvolorSelAll = True
        Me.txt価格T.Nnsﾏｲﾅｽ = False
        Me.txt価格T.Size = New System.Drawing.Size(92, 20)
        Me.txt価格T.TabIndex = 472
        Me.txt価格T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt価格T.Visible = False
        '
        'txtレポートF
        '
        Me.txtレポートF.Enabled = False
        Me.txtレポートF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートF.Location = New System.Drawing.Point(548, 116)
        Me.txtレポートF.MaxLength = 8
        Me.txtレポートF.Name = "txtレポートF"
        Me.txtレポートF.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txtレポートF.WelvolorDecimal = 0
        Me.txtレポートF.WelvolorDefault = ""
        Me.txtレポートF.WelvolorErrValue = False
        Me.txtレポートF.WelvolorExitCheck = True
        Me.txtレポートF.WelvolorFormat = "#0"
        Me.txtレポートF.WelvolorMaxByte = 8
        Me.txtレポートF.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtレポートF.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートF.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txtレポートF.WelvolorMsg = ""
        Me.txtレポートF.WelvolorNextFocus = True
        Me.txtレポートF.WelvolorOnlyChar = ""
        Me.txtレポートF.WelvolorSelAll = True
        Me.txtレポートF.Nnsﾏｲﾅｽ = False
        Me.txtレポートF.Size = New System.Drawing.Size(92, 20)
        Me.txtレポートF.TabIndex = 97
        Me.txtレポートF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートF.Visible = False
        '
        'lblレポートから
        '
        Me.lblレポートから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポートから.Enabled = False
        Me.lblレポートから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポートから.Location = New System.Drawing.Point(640, 116)
        Me.lblレポートから.Name = "lblレポートから"
        Me.lblレポートから.Size = New System.Drawing.Size(20, 20)
        Me.lblレポートから.TabIndex = 100
        Me.lblレポートから.Text = "～"
        Me.lblレポートから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblレポートから.Visible = False
        '
        'txt価格F
        '
        Me.txt価格F.Enabled = False
        Me.txt価格F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt価格F.Location = New System.Drawing.Point(548, 92)
        Me.txt価格F.MaxLength = 8
        Me.txt価格F.Name = "txt価格F"
        Me.txt価格F.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt価格F.WelvolorDecimal = 0
        Me.txt価格F.WelvolorDefault = ""
        Me.txt価格F.WelvolorErrValue = False
        Me.txt価格F.WelvolorExitCheck = True
        Me.txt価格F.WelvolorFormat = "#,###,##0"
        Me.txt価格F.WelvolorMaxByte = 8
        Me.txt価格F.WelvolorMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt価格F.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt価格F.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt価格F.WelvolorMsg = ""
        Me.txt価格F.WelvolorNextFocus = True
        Me.txt価格F.WelvolorOnlyChar = ""
        Me.txt価格F.WelvolorSelAll = True
        Me.txt価格F.Nnsﾏｲﾅｽ = False
        Me.txt価格F.Size = New System.Drawing.Size(92, 20)
        Me.txt価格F.TabIndex = 471
        Me.txt価格F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt価格F.Visible = False
        '
        'lblレポート
        '
        Me.lblレポート.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポート.Enabled = False
        Me.lblレポート.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポート.Location = New System.Drawing.Point(C_Left_ToTx, 116)
        Me.lblレポート.Name = "lblレポート"
        Me.lblレポート.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lblレポート.TabIndex = 99
        Me.lblレポート.Text = "レポート :"
        Me.lblレポート.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblレポート.Visible = False
        '
        'lbl売単価から
        '
        Me.lbl売単価から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売単価から.Enabled = False
        Me.lbl売単価から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売単価から.Location = New System.Drawing.Point(640, 92)
        Me.lbl売単価から.Name = "lbl売単価から"
        Me.lbl売単価から.Size = New System.Drawing.Size(20, 20)
        Me.lbl売単価から.TabIndex = 473
        Me.lbl売単価から.Text = "～"
        Me.lbl売単価から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売単価から.Visible = False
        '
        'pnl価格
        '
        Me.pnl価格.BackColor = System.Drawing.SystemColors.Control
        Me.pnl価格.Controls.Add(Me.rbn定価)
        Me.pnl価格.Controls.Add(Me.rbn売単価)
        Me.pnl価格.Controls.Add(Me.lblDummy)
        Me.pnl価格.Location = New System.Drawing.Point(376, 92)
        Me.pnl価格.Name = "pnl価格"
        Me.pnl価格.Size = New System.Drawing.Size(172, 20)
        Me.pnl価格.TabIndex = 470
        Me.pnl価格.Visible = False
        '
        'rbn定価
        '
        Me.rbn定価.AutoSize = True
        Me.rbn定価.Checked = True
        Me.rbn定価.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn定価.Location = New System.Drawing.Point(12, 3)
        Me.rbn定価.Name = "rbn定価"
        Me.rbn定価.Size = New System.Drawing.Size(48, 15)
        Me.rbn定価.TabIndex = 1
        Me.rbn定価.TabStop = True
        Me.rbn定価.Text = "定 価"
        Me.rbn定価.UseVisualStyleBackColor = True
        '
        'rbn売単価
        '
        Me.rbn売単価.AutoSize = True
        Me.rbn売単価.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn売単価.Location = New System.Drawing.Point(76, 3)
        Me.rbn売単価.Name = "rbn売単価"
        Me.rbn売単価.Size = New System.Drawing.Size(90, 15)
        Me.rbn売単価.TabIndex = 0
        Me.rbn売単価.Text = "売単価（税込）"
        Me.rbn売単価.UseVisualStyleBackColor = True
        '
        'lblDummy
        '
        Me.lblDummy.BackColor = System.Drawing.Color.Transparent
        Me.lblDummy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDummy.Location = New System.Drawing.Point(0, 0)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(172, 20)
        Me.lblDummy.TabIndex = 2
        '
        'txt商品番号
        '
        Me.txt商品番号.Enabled = False
        Me.txt商品番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt商品番号.Location = New System.Drawing.Point(132, 136)
        Me.txt商品番号.MaxLength = 40
        Me.txt商品番号.Name = "txt商品番号"
        Me.txt商品番号.WelvolorCharMode = WelvolorTextBox.WelvolorTextBox.CHAR_MODE.NUMERIC_ONLY
        Me.txt商品番号.WelvolorDecimal = 0
        Me.txt商品番号.WelvolorDefault = ""
        Me.txt商品番号.WelvolorErrValue = False
        Me.txt商品番号.WelvolorExitCheck = True
        Me.txt商品番号.WelvolorFormat = ""
        Me.txt商品番号.WelvolorMaxByte = 13
        Me.txt商品番号.WelvolorMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt商品番号.WelvolorMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品番号.WelvolorMode = WelvolorTextBox.WelvolorTextBox.USE_MODE.HANKAKU_SUUJI
        Me.txt商品番号.WelvolorMsg = ""
        Me.txt商品番号.WelvolorNextFocus = True
        Me.txt商品番号.WelvolorOnlyChar = ""
        Me.txt商品番号.WelvolorSelAll = True
        Me.txt商品番号.Nnsﾏｲﾅｽ = False
        Me.txt商品番号.Size = New System.Drawing.Size(112, 20)
        Me.txt商品番号.TabIndex = 12
        Me.txt商品番号.Tag = "8"
        Me.txt商品番号.Text = "1234567890123"
        Me.txt商品番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商品番号.Visible = False
        '
        'lbl商品番号Memo
        '
        Me.lbl商品番号Memo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl商品番号Memo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品番号Memo.Enabled = False
        Me.lbl商品番号Memo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品番号Memo.Location = New System.Drawing.Point(246, 136)
        Me.lbl商品番号Memo.Name = "lbl商品番号Memo"
        Me.lbl商品番号Memo.Size = New System.Drawing.Size(198, 20)
        Me.lbl商品番号Memo.TabIndex = 469
        Me.lbl商品番号Memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商品番号Memo.Visible = False
        '
        'lbl商品番号
        '
        Me.lbl商品番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品番号.Enabled = False
        Me.lbl商品番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品番号.Location = New System.Drawing.Point(12, 136)
        Me.lbl商品番号.Name = "lbl商品番号"
        Me.lbl商品番号.Size = New System.Drawing.Size(C_Left_FrTx, 20)
        Me.lbl商品番号.TabIndex = 467
        Me.lbl商品番号.Text = "商品番号 :"
        Me.lbl商品番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商品番号.Visible = False
        '
        'lblMemo1
        '
        Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(4, 580)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(788, 24)
        Me.lblMemo1.TabIndex = 96
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mFrmMT2_SYOHN_SELECT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.dgvBody)
        Me.Controls.Add(Me.pnlHead)
        Me.Controls.Add(Me.lblTITLE)
        Me.KeyPreview = True
        Me.Name = "mFrmMT2_SYOHN_SELECT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品選択処理"
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx検索方法.ResumeLayout(False)
        Me.gbx検索方法.PerformLayout()
        Me.pnlHead.ResumeLayout(False)
        Me.pnlHead.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl価格.ResumeLayout(False)
        Me.pnl価格.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
