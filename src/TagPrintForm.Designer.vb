Partial Class TagPrintForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.dgvTAG = New System.Windows.Forms.DataGridView
        Me.MAISUU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HINBAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COLOR_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZE_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKINS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Complete = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DKINS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TEIKA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BUMON = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BUMON_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIIRE_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MAKER_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TENPO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DENPNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIIRE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MAKER = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DENP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SEQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LineNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailLineNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SecondCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COLONO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment1Code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment2Code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ITAK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KISETU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JAN2_UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZENO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TANTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KISETU_NM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BUNRI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZE_ALL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MEMO1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MEMO2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboSiire_To = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboLayout = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt品番 = New NnsTextBox.NnsTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSiireNM_To = New System.Windows.Forms.Label
        Me.txtSiire_To = New NnsTextBox.NnsTextBox
        Me.txtSiire_From = New NnsTextBox.NnsTextBox
        Me.lblSiireNM_From = New System.Windows.Forms.Label
        Me.lblSiireCD = New System.Windows.Forms.Label
        Me.cboPrinter = New System.Windows.Forms.ComboBox
        Me.cntPanel1 = New System.Windows.Forms.Panel
        Me.LabelUnselectAll = New System.Windows.Forms.Label
        Me.BtnUnselectAll = New System.Windows.Forms.Button
        Me.LabelPrint = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        Me.LabelTestPrint = New System.Windows.Forms.Label
        Me.lbl07 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LabelSearch = New System.Windows.Forms.Label
        Me.LabelSelectAll = New System.Windows.Forms.Label
        Me.lbl04 = New System.Windows.Forms.Label
        Me.lbl03 = New System.Windows.Forms.Label
        Me.lbl02 = New System.Windows.Forms.Label
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.BtnTestPrint = New System.Windows.Forms.Button
        Me.btn07 = New System.Windows.Forms.Button
        Me.BtnSelectAll = New System.Windows.Forms.Button
        Me.btn04 = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.btn02 = New System.Windows.Forms.Button
        Me.BtnClearCondition = New System.Windows.Forms.Button
        Me.LabelClose = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl抽出件数 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl選択件数 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkCut = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkOutCut = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboTenpo_To = New System.Windows.Forms.ComboBox
        Me.cboTenpo_From = New System.Windows.Forms.ComboBox
        Me.lblTenpoNM_To = New System.Windows.Forms.Label
        Me.txtTenpo_To = New NnsTextBox.NnsTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblTenpoNM_From = New System.Windows.Forms.Label
        Me.txtTenpo_From = New NnsTextBox.NnsTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkDelPrint = New System.Windows.Forms.CheckBox
        Me.cboSiire_From = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboData = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnComplete = New System.Windows.Forms.Button
        Me.tmrAutoManual = New System.Windows.Forms.Timer(Me.components)
        Me.MLmeControl = New AxMLMECONTROLLib.AxMLmeControl
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, -4)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 96)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl処理区分.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.Location = New System.Drawing.Point(8, 60)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(152, 28)
        Me.lbl処理区分.TabIndex = 3
        Me.lbl処理区分.Text = "処理区分"
        '
        'dgvTAG
        '
        Me.dgvTAG.AllowUserToAddRows = False
        Me.dgvTAG.AllowUserToDeleteRows = False
        Me.dgvTAG.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTAG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTAG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTAG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MAISUU, Me.HINBAN, Me.S_DATE, Me.ItemCode, Me.ItemName, Me.COLOR_NM, Me.SIZE_NM, Me.UKINS, Me.UKIN, Me.Complete, Me.DKINS, Me.DKIN, Me.TEIKA, Me.BUMON, Me.BUMON_NM, Me.SIIRE_NM, Me.MAKER_NM, Me.TENPO, Me.DENPNO, Me.Category, Me.SIIRE, Me.MAKER, Me.DENP, Me.SEQ, Me.LineNumber, Me.DetailLineNumber, Me.SecondCode, Me.COLONO, Me.Comment1Code, Me.Comment2Code, Me.Comment1, Me.Comment2, Me.ITAK, Me.NDATE, Me.KISETU, Me.JAN2_UKIN, Me.SIZENO, Me.TANTO, Me.KISETU_NM, Me.BUNRI, Me.SIZE_ALL, Me.MEMO1, Me.MEMO2, Me.Count})
        Me.dgvTAG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTAG.EnableHeadersVisualStyles = False
        Me.dgvTAG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgvTAG.Location = New System.Drawing.Point(20, 240)
        Me.dgvTAG.Name = "dgvTAG"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTAG.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvTAG.RowHeadersVisible = False
        Me.dgvTAG.RowHeadersWidth = 25
        Me.dgvTAG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTAG.RowTemplate.Height = 21
        Me.dgvTAG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTAG.Size = New System.Drawing.Size(962, 364)
        Me.dgvTAG.TabIndex = 2
        '
        'MAISUU
        '
        Me.MAISUU.DataPropertyName = "MAISUU"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle15.NullValue = "0"
        Me.MAISUU.DefaultCellStyle = DataGridViewCellStyle15
        Me.MAISUU.Frozen = True
        Me.MAISUU.HeaderText = "枚数"
        Me.MAISUU.Name = "MAISUU"
        Me.MAISUU.Width = 55
        '
        'HINBAN
        '
        Me.HINBAN.DataPropertyName = "HINBAN"
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HINBAN.DefaultCellStyle = DataGridViewCellStyle16
        Me.HINBAN.Frozen = True
        Me.HINBAN.HeaderText = "品番"
        Me.HINBAN.Name = "HINBAN"
        Me.HINBAN.ReadOnly = True
        Me.HINBAN.Width = 115
        '
        'S_DATE
        '
        Me.S_DATE.DataPropertyName = "S_DATE"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle17.Format = "0000/00/00"
        Me.S_DATE.DefaultCellStyle = DataGridViewCellStyle17
        Me.S_DATE.HeaderText = "処理日"
        Me.S_DATE.Name = "S_DATE"
        Me.S_DATE.ReadOnly = True
        '
        'ItemCode
        '
        Me.ItemCode.DataPropertyName = "CD"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemCode.DefaultCellStyle = DataGridViewCellStyle18
        Me.ItemCode.HeaderText = "商品コード"
        Me.ItemCode.Name = "CD"
        Me.ItemCode.ReadOnly = True
        Me.ItemCode.Width = 120
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "NM"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle2
        Me.ItemName.HeaderText = "商品名称"
        Me.ItemName.Name = "NM"
        Me.ItemName.ReadOnly = True
        Me.ItemName.Width = 160
        '
        'COLOR_NM
        '
        Me.COLOR_NM.DataPropertyName = "COLOR_NM"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLOR_NM.DefaultCellStyle = DataGridViewCellStyle6
        Me.COLOR_NM.HeaderText = "カラー"
        Me.COLOR_NM.Name = "COLOR_NM"
        Me.COLOR_NM.ReadOnly = True
        '
        'SIZE_NM
        '
        Me.SIZE_NM.DataPropertyName = "SIZE_NM"
        DataGridViewCellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZE_NM.DefaultCellStyle = DataGridViewCellStyle20
        Me.SIZE_NM.HeaderText = "サイズ"
        Me.SIZE_NM.Name = "SIZE_NM"
        Me.SIZE_NM.ReadOnly = True
        Me.SIZE_NM.Width = 79
        '
        'UKINS
        '
        Me.UKINS.DataPropertyName = "UKINS"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.Format = "N0"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.UKINS.DefaultCellStyle = DataGridViewCellStyle21
        Me.UKINS.HeaderText = "売価（税込）"
        Me.UKINS.Name = "UKINS"
        Me.UKINS.Width = 90
        '
        'UKIN
        '
        Me.UKIN.DataPropertyName = "UKIN"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle22.Format = "N0"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.UKIN.DefaultCellStyle = DataGridViewCellStyle22
        Me.UKIN.HeaderText = "売価（税抜）"
        Me.UKIN.Name = "UKIN"
        Me.UKIN.Width = 90
        '
        'Complete
        '
        Me.Complete.DataPropertyName = "Complete"
        Me.Complete.FalseValue = "0"
        Me.Complete.HeaderText = "完了"
        Me.Complete.IndeterminateValue = "0"
        Me.Complete.Name = "Complete"
        Me.Complete.TrueValue = "1"
        Me.Complete.Width = 50
        '
        'DKINS
        '
        Me.DKINS.DataPropertyName = "DKINS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.Format = "N0"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.DKINS.DefaultCellStyle = DataGridViewCellStyle23
        Me.DKINS.HeaderText = "原価（税込）"
        Me.DKINS.Name = "DKINS"
        Me.DKINS.ReadOnly = True
        '
        'DKIN
        '
        Me.DKIN.DataPropertyName = "DKIN"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle24.Format = "N0"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.DKIN.DefaultCellStyle = DataGridViewCellStyle24
        Me.DKIN.HeaderText = "原価（税抜）"
        Me.DKIN.Name = "DKIN"
        Me.DKIN.ReadOnly = True
        '
        'TEIKA
        '
        Me.TEIKA.DataPropertyName = "TEIKA"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle25.Format = "N0"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.TEIKA.DefaultCellStyle = DataGridViewCellStyle25
        Me.TEIKA.HeaderText = "定価"
        Me.TEIKA.Name = "TEIKA"
        '
        'BUMON
        '
        Me.BUMON.DataPropertyName = "BUMON"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUMON.DefaultCellStyle = DataGridViewCellStyle26
        Me.BUMON.HeaderText = "部門"
        Me.BUMON.Name = "BUMON"
        Me.BUMON.ReadOnly = True
        '
        'BUMON_NM
        '
        Me.BUMON_NM.DataPropertyName = "BUMON_NM"
        Me.BUMON_NM.HeaderText = "部門名"
        Me.BUMON_NM.Name = "BUMON_NM"
        Me.BUMON_NM.ReadOnly = True
        '
        'SIIRE_NM
        '
        Me.SIIRE_NM.DataPropertyName = "SIIRE_NM"
        Me.SIIRE_NM.HeaderText = "仕入先名"
        Me.SIIRE_NM.Name = "SIIRE_NM"
        Me.SIIRE_NM.ReadOnly = True
        '
        'MAKER_NM
        '
        Me.MAKER_NM.DataPropertyName = "MAKER_NM"
        Me.MAKER_NM.HeaderText = "メーカー名"
        Me.MAKER_NM.Name = "MAKER_NM"
        Me.MAKER_NM.ReadOnly = True
        '
        'TENPO
        '
        Me.TENPO.DataPropertyName = "TENPO"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TENPO.DefaultCellStyle = DataGridViewCellStyle27
        Me.TENPO.HeaderText = "店舗"
        Me.TENPO.Name = "TENPO"
        Me.TENPO.ReadOnly = True
        '
        'DENPNO
        '
        Me.DENPNO.DataPropertyName = "DENPNO"
        Me.DENPNO.HeaderText = "伝票種類"
        Me.DENPNO.Name = "DENPNO"
        Me.DENPNO.ReadOnly = True
        Me.DENPNO.Visible = False
        '
        'Category
        '
        Me.Category.DataPropertyName = "KUBN"
        Me.Category.HeaderText = "区分"
        Me.Category.Name = "KUBN"
        Me.Category.ReadOnly = True
        Me.Category.Visible = False
        '
        'SIIRE
        '
        Me.SIIRE.DataPropertyName = "SIIRE"
        Me.SIIRE.HeaderText = "仕入先"
        Me.SIIRE.Name = "SIIRE"
        Me.SIIRE.ReadOnly = True
        '
        'MAKER
        '
        Me.MAKER.DataPropertyName = "MAKER"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MAKER.DefaultCellStyle = DataGridViewCellStyle28
        Me.MAKER.HeaderText = "メーカー"
        Me.MAKER.Name = "MAKER"
        Me.MAKER.ReadOnly = True
        '
        'DENP
        '
        Me.DENP.DataPropertyName = "DENP"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DENP.DefaultCellStyle = DataGridViewCellStyle29
        Me.DENP.HeaderText = "伝票番号"
        Me.DENP.Name = "DENP"
        Me.DENP.ReadOnly = True
        '
        'SEQ
        '
        Me.SEQ.DataPropertyName = "SEQ"
        Me.SEQ.HeaderText = "SEQ"
        Me.SEQ.Name = "SEQ"
        Me.SEQ.ReadOnly = True
        Me.SEQ.Visible = False
        '
        'LineNumber
        '
        Me.LineNumber.DataPropertyName = "GYO"
        Me.LineNumber.HeaderText = "GYO"
        Me.LineNumber.Name = "GYO"
        Me.LineNumber.Visible = False
        '
        'DetailLineNumber
        '
        Me.DetailLineNumber.DataPropertyName = "MGYO"
        Me.DetailLineNumber.HeaderText = "MGYO"
        Me.DetailLineNumber.Name = "MGYO"
        Me.DetailLineNumber.Visible = False
        '
        'SecondCode
        '
        Me.SecondCode.DataPropertyName = "CD2"
        DataGridViewCellStyle30.Format = "N0"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.SecondCode.DefaultCellStyle = DataGridViewCellStyle30
        Me.SecondCode.HeaderText = "JAN2"
        Me.SecondCode.Name = "CD2"
        Me.SecondCode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SecondCode.Visible = False
        '
        'COLONO
        '
        Me.COLONO.DataPropertyName = "COLONO"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLONO.DefaultCellStyle = DataGridViewCellStyle66
        Me.COLONO.HeaderText = "カラー番号"
        Me.COLONO.Name = "COLONO"
        Me.COLONO.ReadOnly = True
        Me.COLONO.Width = 130
        '
        'Comment1Code
        '
        Me.Comment1Code.DataPropertyName = "CM1_CD"
        Me.Comment1Code.HeaderText = "CM1_CD"
        Me.Comment1Code.Name = "CM1_CD"
        Me.Comment1Code.Visible = False
        '
        'Comment2Code
        '
        Me.Comment2Code.DataPropertyName = "CM2_CD"
        Me.Comment2Code.HeaderText = "CM2_CD"
        Me.Comment2Code.Name = "CM2_CD"
        Me.Comment2Code.Visible = False
        '
        'Comment1
        '
        Me.Comment1.DataPropertyName = "CM1"
        Me.Comment1.HeaderText = "CM1"
        Me.Comment1.Name = "CM1"
        Me.Comment1.ReadOnly = True
        '
        'Comment2
        '
        Me.Comment2.DataPropertyName = "CM2"
        Me.Comment2.HeaderText = "CM2"
        Me.Comment2.Name = "CM2"
        Me.Comment2.ReadOnly = True
        '
        'ITAK
        '
        Me.ITAK.DataPropertyName = "ITAK"
        Me.ITAK.HeaderText = "委託"
        Me.ITAK.Name = "ITAK"
        Me.ITAK.ReadOnly = True
        Me.ITAK.Width = 50
        '
        'NDATE
        '
        Me.NDATE.DataPropertyName = "NDATE"
        Me.NDATE.HeaderText = "納品日"
        Me.NDATE.Name = "NDATE"
        Me.NDATE.ReadOnly = True
        Me.NDATE.Visible = False
        '
        'KISETU
        '
        Me.KISETU.DataPropertyName = "KISETU"
        Me.KISETU.HeaderText = "季節"
        Me.KISETU.Name = "KISETU"
        Me.KISETU.ReadOnly = True
        Me.KISETU.Width = 50
        '
        'JAN2_UKIN
        '
        Me.JAN2_UKIN.DataPropertyName = "JAN2_UKIN"
        Me.JAN2_UKIN.HeaderText = "JAN2 税抜"
        Me.JAN2_UKIN.Name = "JAN2_UKIN"
        '
        'SIZENO
        '
        Me.SIZENO.DataPropertyName = "SIZENO"
        Me.SIZENO.HeaderText = "サイズ番号"
        Me.SIZENO.Name = "SIZENO"
        Me.SIZENO.ReadOnly = True
        Me.SIZENO.Width = 130
        '
        'TANTO
        '
        Me.TANTO.DataPropertyName = "TANTO"
        Me.TANTO.HeaderText = "担当者"
        Me.TANTO.Name = "TANTO"
        Me.TANTO.Visible = False
        '
        'KISETU_NM
        '
        Me.KISETU_NM.DataPropertyName = "KISETU_NM"
        Me.KISETU_NM.HeaderText = "季節名"
        Me.KISETU_NM.Name = "KISETU_NM"
        '
        'BUNRI
        '
        Me.BUNRI.DataPropertyName = "BUNRI"
        Me.BUNRI.HeaderText = "分類"
        Me.BUNRI.Name = "BUNRI"
        '
        'SIZE_ALL
        '
        Me.SIZE_ALL.DataPropertyName = "SIZE_ALL"
        Me.SIZE_ALL.HeaderText = "全サイズ"
        Me.SIZE_ALL.Name = "SIZE_ALL"
        '
        'MEMO1
        '
        Me.MEMO1.DataPropertyName = "MEMO1"
        Me.MEMO1.HeaderText = "備考１"
        Me.MEMO1.Name = "MEMO1"
        Me.MEMO1.Width = 150
        '
        'MEMO2
        '
        Me.MEMO2.DataPropertyName = "MEMO2"
        Me.MEMO2.HeaderText = "備考２"
        Me.MEMO2.Name = "MEMO2"
        Me.MEMO2.Width = 150
        '
        'Count
        '
        Me.Count.DataPropertyName = "KOSU"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle67.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Count.DefaultCellStyle = DataGridViewCellStyle67
        Me.Count.HeaderText = "  数量"
        Me.Count.Name = "KOSU"
        Me.Count.ReadOnly = True
        Me.Count.Width = 60
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(612, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(162, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "入力無き場合は 検索条件外"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSiire_To
        '
        Me.cboSiire_To.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_To.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_To.FormattingEnabled = True
        Me.cboSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_To.Location = New System.Drawing.Point(532, 48)
        Me.cboSiire_To.MaxDropDownItems = 10
        Me.cboSiire_To.Name = "cboSiire_To"
        Me.cboSiire_To.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_To.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_To.TabIndex = 11
        Me.cboSiire_To.TabStop = False
        Me.cboSiire_To.Tag = "1"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(408, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 22)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "～"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboLayout
        '
        Me.cboLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayout.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLayout.FormattingEnabled = True
        Me.cboLayout.Location = New System.Drawing.Point(116, 20)
        Me.cboLayout.Name = "cboLayout"
        Me.cboLayout.Size = New System.Drawing.Size(284, 23)
        Me.cboLayout.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 22)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "レイアウト :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt品番
        '
        Me.txt品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt品番.Location = New System.Drawing.Point(476, 20)
        Me.txt品番.MaxLength = 15
        Me.txt品番.Name = "txt品番"
        Me.txt品番.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Number
        Me.txt品番.NnsDecimal = 0
        Me.txt品番.NnsDefault = ""
        Me.txt品番.NnsErrValue = False
        Me.txt品番.NnsExitCheck = True
        Me.txt品番.NnsFormat = ""
        Me.txt品番.NnsMaxByte = 32767
        Me.txt品番.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt品番.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Halfsize
        Me.txt品番.NnsMsg = ""
        Me.txt品番.NnsNextFocus = True
        Me.txt品番.NnsOnlyChar = ""
        Me.txt品番.NnsSelAll = True
        Me.txt品番.Nnsﾏｲﾅｽ = False
        Me.txt品番.Size = New System.Drawing.Size(132, 22)
        Me.txt品番.TabIndex = 1
        Me.txt品番.Tag = "5"
        Me.txt品番.Text = "123456789012345"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(408, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 22)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "品　番:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSiireNM_To
        '
        Me.lblSiireNM_To.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_To.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_To.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiireNM_To.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_To.Location = New System.Drawing.Point(552, 48)
        Me.lblSiireNM_To.Name = "lblSiireNM_To"
        Me.lblSiireNM_To.Size = New System.Drawing.Size(176, 22)
        Me.lblSiireNM_To.TabIndex = 12
        Me.lblSiireNM_To.Text = "12345678901234567890"
        Me.lblSiireNM_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSiire_To
        '
        Me.txtSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_To.Location = New System.Drawing.Point(444, 48)
        Me.txtSiire_To.MaxLength = 9
        Me.txtSiire_To.Name = "txtSiire_To"
        Me.txtSiire_To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Number
        Me.txtSiire_To.NnsDecimal = 0
        Me.txtSiire_To.NnsDefault = "0"
        Me.txtSiire_To.NnsErrValue = False
        Me.txtSiire_To.NnsExitCheck = True
        Me.txtSiire_To.NnsFormat = ""
        Me.txtSiire_To.NnsMaxByte = 32767
        Me.txtSiire_To.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtSiire_To.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Userset
        Me.txtSiire_To.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_To.NnsNextFocus = True
        Me.txtSiire_To.NnsOnlyChar = ""
        Me.txtSiire_To.NnsSelAll = True
        Me.txtSiire_To.Nnsﾏｲﾅｽ = False
        Me.txtSiire_To.Size = New System.Drawing.Size(88, 22)
        Me.txtSiire_To.TabIndex = 3
        Me.txtSiire_To.Tag = "5"
        Me.txtSiire_To.Text = "123456789"
        Me.txtSiire_To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSiire_From
        '
        Me.txtSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_From.Location = New System.Drawing.Point(116, 48)
        Me.txtSiire_From.MaxLength = 9
        Me.txtSiire_From.Name = "txtSiire_From"
        Me.txtSiire_From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Number
        Me.txtSiire_From.NnsDecimal = 0
        Me.txtSiire_From.NnsDefault = "0"
        Me.txtSiire_From.NnsErrValue = False
        Me.txtSiire_From.NnsExitCheck = True
        Me.txtSiire_From.NnsFormat = ""
        Me.txtSiire_From.NnsMaxByte = 32767
        Me.txtSiire_From.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtSiire_From.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Userset
        Me.txtSiire_From.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_From.NnsNextFocus = True
        Me.txtSiire_From.NnsOnlyChar = ""
        Me.txtSiire_From.NnsSelAll = True
        Me.txtSiire_From.Nnsﾏｲﾅｽ = False
        Me.txtSiire_From.Size = New System.Drawing.Size(88, 22)
        Me.txtSiire_From.TabIndex = 2
        Me.txtSiire_From.Tag = "5"
        Me.txtSiire_From.Text = "123456789"
        Me.txtSiire_From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiireNM_From
        '
        Me.lblSiireNM_From.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_From.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_From.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiireNM_From.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_From.Location = New System.Drawing.Point(224, 48)
        Me.lblSiireNM_From.Name = "lblSiireNM_From"
        Me.lblSiireNM_From.Size = New System.Drawing.Size(176, 22)
        Me.lblSiireNM_From.TabIndex = 9
        Me.lblSiireNM_From.Text = "12345678901234567890"
        Me.lblSiireNM_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiireCD
        '
        Me.lblSiireCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireCD.ForeColor = System.Drawing.Color.Black
        Me.lblSiireCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireCD.Location = New System.Drawing.Point(12, 48)
        Me.lblSiireCD.Name = "lblSiireCD"
        Me.lblSiireCD.Size = New System.Drawing.Size(104, 22)
        Me.lblSiireCD.TabIndex = 13
        Me.lblSiireCD.Text = "ブランド :"
        Me.lblSiireCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPrinter
        '
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(8, 20)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(168, 23)
        Me.cboPrinter.TabIndex = 0
        '
        'cntPanel1
        '
        Me.cntPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cntPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cntPanel1.Controls.Add(Me.LabelUnselectAll)
        Me.cntPanel1.Controls.Add(Me.BtnUnselectAll)
        Me.cntPanel1.Controls.Add(Me.LabelPrint)
        Me.cntPanel1.Controls.Add(Me.BtnPrint)
        Me.cntPanel1.Controls.Add(Me.lblMessage)
        Me.cntPanel1.Controls.Add(Me.LabelTestPrint)
        Me.cntPanel1.Controls.Add(Me.lbl07)
        Me.cntPanel1.Controls.Add(Me.ProgressBar1)
        Me.cntPanel1.Controls.Add(Me.LabelSearch)
        Me.cntPanel1.Controls.Add(Me.LabelSelectAll)
        Me.cntPanel1.Controls.Add(Me.lbl04)
        Me.cntPanel1.Controls.Add(Me.lbl03)
        Me.cntPanel1.Controls.Add(Me.lbl02)
        Me.cntPanel1.Controls.Add(Me.BtnSearch)
        Me.cntPanel1.Controls.Add(Me.BtnTestPrint)
        Me.cntPanel1.Controls.Add(Me.btn07)
        Me.cntPanel1.Controls.Add(Me.BtnSelectAll)
        Me.cntPanel1.Controls.Add(Me.btn04)
        Me.cntPanel1.Controls.Add(Me.BtnClose)
        Me.cntPanel1.Controls.Add(Me.btn02)
        Me.cntPanel1.Controls.Add(Me.BtnClearCondition)
        Me.cntPanel1.Controls.Add(Me.LabelClose)
        Me.cntPanel1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cntPanel1.Location = New System.Drawing.Point(0, 612)
        Me.cntPanel1.Name = "cntPanel1"
        Me.cntPanel1.Size = New System.Drawing.Size(1016, 99)
        Me.cntPanel1.TabIndex = 3
        '
        'LabelUnselectAll
        '
        Me.LabelUnselectAll.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelUnselectAll.BackColor = System.Drawing.Color.Silver
        Me.LabelUnselectAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelUnselectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelUnselectAll.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelUnselectAll.Location = New System.Drawing.Point(468, 40)
        Me.LabelUnselectAll.Name = "lbl06"
        Me.LabelUnselectAll.Size = New System.Drawing.Size(78, 20)
        Me.LabelUnselectAll.TabIndex = 15
        Me.LabelUnselectAll.Text = "F6"
        Me.LabelUnselectAll.Visible = False
        '
        'BtnUnselectAll
        '
        Me.BtnUnselectAll.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnUnselectAll.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnUnselectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnUnselectAll.Location = New System.Drawing.Point(468, 60)
        Me.BtnUnselectAll.Name = "btn06"
        Me.BtnUnselectAll.Size = New System.Drawing.Size(86, 32)
        Me.BtnUnselectAll.TabIndex = 4
        Me.BtnUnselectAll.Tag = "5"
        Me.BtnUnselectAll.Text = "選択解除"
        Me.BtnUnselectAll.UseVisualStyleBackColor = True
        Me.BtnUnselectAll.Visible = False
        '
        'LabelPrint
        '
        Me.LabelPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelPrint.BackColor = System.Drawing.Color.Silver
        Me.LabelPrint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelPrint.Location = New System.Drawing.Point(900, 40)
        Me.LabelPrint.Name = "lbl12"
        Me.LabelPrint.Size = New System.Drawing.Size(78, 20)
        Me.LabelPrint.TabIndex = 19
        Me.LabelPrint.Text = "F12"
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnPrint.Location = New System.Drawing.Point(900, 60)
        Me.BtnPrint.Name = "btn12"
        Me.BtnPrint.Size = New System.Drawing.Size(80, 32)
        Me.BtnPrint.TabIndex = 1
        Me.BtnPrint.Tag = "11"
        Me.BtnPrint.Text = "印刷"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(20, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(764, 26)
        Me.lblMessage.TabIndex = 21
        Me.lblMessage.Text = "処理中です"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTestPrint
        '
        Me.LabelTestPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelTestPrint.BackColor = System.Drawing.Color.Silver
        Me.LabelTestPrint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTestPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelTestPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelTestPrint.Location = New System.Drawing.Point(704, 40)
        Me.LabelTestPrint.Name = "lbl09"
        Me.LabelTestPrint.Size = New System.Drawing.Size(78, 20)
        Me.LabelTestPrint.TabIndex = 17
        Me.LabelTestPrint.Text = "F9"
        '
        'lbl07
        '
        Me.lbl07.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl07.BackColor = System.Drawing.Color.Silver
        Me.lbl07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl07.Location = New System.Drawing.Point(556, 40)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(78, 20)
        Me.lbl07.TabIndex = 16
        Me.lbl07.Text = "F7"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Enabled = False
        Me.ProgressBar1.Location = New System.Drawing.Point(804, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(192, 16)
        Me.ProgressBar1.TabIndex = 20
        '
        'LabelSearch
        '
        Me.LabelSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelSearch.BackColor = System.Drawing.Color.Silver
        Me.LabelSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelSearch.Location = New System.Drawing.Point(804, 40)
        Me.LabelSearch.Name = "lbl11"
        Me.LabelSearch.Size = New System.Drawing.Size(78, 20)
        Me.LabelSearch.TabIndex = 18
        Me.LabelSearch.Text = "F11"
        '
        'LabelSelectAll
        '
        Me.LabelSelectAll.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelSelectAll.BackColor = System.Drawing.Color.Silver
        Me.LabelSelectAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelSelectAll.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelSelectAll.Location = New System.Drawing.Point(380, 40)
        Me.LabelSelectAll.Name = "lbl05"
        Me.LabelSelectAll.Size = New System.Drawing.Size(78, 20)
        Me.LabelSelectAll.TabIndex = 14
        Me.LabelSelectAll.Text = "F5"
        Me.LabelSelectAll.Visible = False
        '
        'lbl04
        '
        Me.lbl04.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl04.BackColor = System.Drawing.Color.Silver
        Me.lbl04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl04.Location = New System.Drawing.Point(264, 40)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(78, 20)
        Me.lbl04.TabIndex = 13
        Me.lbl04.Text = "F4"
        '
        'lbl03
        '
        Me.lbl03.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl03.BackColor = System.Drawing.Color.Silver
        Me.lbl03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl03.Location = New System.Drawing.Point(184, 40)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(78, 20)
        Me.lbl03.TabIndex = 12
        Me.lbl03.Text = "F3"
        '
        'lbl02
        '
        Me.lbl02.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl02.BackColor = System.Drawing.Color.Silver
        Me.lbl02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl02.Location = New System.Drawing.Point(96, 40)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(78, 20)
        Me.lbl02.TabIndex = 11
        Me.lbl02.Text = "F2"
        Me.lbl02.Visible = False
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSearch.Location = New System.Drawing.Point(804, 60)
        Me.BtnSearch.Name = "btn11"
        Me.BtnSearch.Size = New System.Drawing.Size(80, 32)
        Me.BtnSearch.TabIndex = 0
        Me.BtnSearch.Tag = "11"
        Me.BtnSearch.Text = "検索"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BtnTestPrint
        '
        Me.BtnTestPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnTestPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnTestPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnTestPrint.Location = New System.Drawing.Point(704, 60)
        Me.BtnTestPrint.Name = "btn09"
        Me.BtnTestPrint.Size = New System.Drawing.Size(88, 32)
        Me.BtnTestPrint.TabIndex = 2
        Me.BtnTestPrint.Tag = "9"
        Me.BtnTestPrint.Text = "テスト印刷"
        Me.BtnTestPrint.UseVisualStyleBackColor = True
        '
        'btn07
        '
        Me.btn07.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn07.Location = New System.Drawing.Point(556, 60)
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(88, 32)
        Me.btn07.TabIndex = 3
        Me.btn07.Tag = "7"
        Me.btn07.Text = "手動入力"
        Me.btn07.UseVisualStyleBackColor = True
        '
        'BtnSelectAll
        '
        Me.BtnSelectAll.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnSelectAll.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSelectAll.Location = New System.Drawing.Point(380, 60)
        Me.BtnSelectAll.Name = "btn05"
        Me.BtnSelectAll.Size = New System.Drawing.Size(86, 32)
        Me.BtnSelectAll.TabIndex = 5
        Me.BtnSelectAll.Tag = "5"
        Me.BtnSelectAll.Text = "全 選択"
        Me.BtnSelectAll.UseVisualStyleBackColor = True
        Me.BtnSelectAll.Visible = False
        '
        'btn04
        '
        Me.btn04.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn04.Location = New System.Drawing.Point(264, 60)
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(116, 32)
        Me.btn04.TabIndex = 6
        Me.btn04.Tag = "4"
        Me.btn04.Text = "レイアウト編集"
        Me.btn04.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClose.Location = New System.Drawing.Point(16, 60)
        Me.BtnClose.Name = "btn01"
        Me.BtnClose.Size = New System.Drawing.Size(80, 32)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Tag = "1"
        Me.BtnClose.Text = "終了"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'btn02
        '
        Me.btn02.BackColor = System.Drawing.Color.MistyRose
        Me.btn02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn02.Location = New System.Drawing.Point(96, 60)
        Me.btn02.Name = "btn02"
        Me.btn02.Size = New System.Drawing.Size(88, 32)
        Me.btn02.TabIndex = 8
        Me.btn02.Tag = "2"
        Me.btn02.Text = "商品登録"
        Me.btn02.UseVisualStyleBackColor = False
        '
        'BtnClearCondition
        '
        Me.BtnClearCondition.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnClearCondition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClearCondition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClearCondition.Location = New System.Drawing.Point(184, 60)
        Me.BtnClearCondition.Name = "btn03"
        Me.BtnClearCondition.Size = New System.Drawing.Size(80, 32)
        Me.BtnClearCondition.TabIndex = 7
        Me.BtnClearCondition.Tag = "3"
        Me.BtnClearCondition.Text = "中止"
        Me.BtnClearCondition.UseVisualStyleBackColor = True
        '
        'LabelClose
        '
        Me.LabelClose.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.LabelClose.BackColor = System.Drawing.Color.Silver
        Me.LabelClose.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelClose.Location = New System.Drawing.Point(16, 40)
        Me.LabelClose.Name = "lbl01"
        Me.LabelClose.Size = New System.Drawing.Size(78, 20)
        Me.LabelClose.TabIndex = 10
        Me.LabelClose.Text = "F1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(24, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 15)
        Me.Label1.TabIndex = 505
        Me.Label1.Text = "印刷枚数は各データ（各行）毎に変更出来ます"
        '
        'lbl抽出件数
        '
        Me.lbl抽出件数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出件数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出件数.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl抽出件数.Location = New System.Drawing.Point(864, 216)
        Me.lbl抽出件数.Name = "lbl抽出件数"
        Me.lbl抽出件数.Size = New System.Drawing.Size(60, 20)
        Me.lbl抽出件数.TabIndex = 506
        Me.lbl抽出件数.Text = "1,234"
        Me.lbl抽出件数.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(784, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 507
        Me.Label2.Text = "抽出件数："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(616, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 509
        Me.Label4.Text = "選択件数："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl選択件数
        '
        Me.lbl選択件数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl選択件数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl選択件数.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl選択件数.Location = New System.Drawing.Point(696, 216)
        Me.lbl選択件数.Name = "lbl選択件数"
        Me.lbl選択件数.Size = New System.Drawing.Size(60, 20)
        Me.lbl選択件数.TabIndex = 508
        Me.lbl選択件数.Text = "1,234"
        Me.lbl選択件数.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(760, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 15)
        Me.Label11.TabIndex = 510
        Me.Label11.Text = "／"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkCut
        '
        Me.chkCut.Checked = True
        Me.chkCut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCut.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkCut.ForeColor = System.Drawing.Color.Red
        Me.chkCut.Location = New System.Drawing.Point(16, 80)
        Me.chkCut.Name = "chkCut"
        Me.chkCut.Size = New System.Drawing.Size(148, 20)
        Me.chkCut.TabIndex = 1
        Me.chkCut.Text = "１枚毎にカットする"
        Me.chkCut.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.chkOutCut)
        Me.GroupBox1.Controls.Add(Me.cboPrinter)
        Me.GroupBox1.Controls.Add(Me.chkCut)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(204, 104)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "プリンター"
        '
        'chkOutCut
        '
        Me.chkOutCut.Checked = True
        Me.chkOutCut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOutCut.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkOutCut.ForeColor = System.Drawing.Color.Red
        Me.chkOutCut.Location = New System.Drawing.Point(16, 56)
        Me.chkOutCut.Name = "chkOutCut"
        Me.chkOutCut.Size = New System.Drawing.Size(148, 20)
        Me.chkOutCut.TabIndex = 1
        Me.chkOutCut.Text = "商品毎にカットする"
        Me.chkOutCut.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.cboTenpo_To)
        Me.GroupBox2.Controls.Add(Me.cboTenpo_From)
        Me.GroupBox2.Controls.Add(Me.lblTenpoNM_To)
        Me.GroupBox2.Controls.Add(Me.txtTenpo_To)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblTenpoNM_From)
        Me.GroupBox2.Controls.Add(Me.txtTenpo_From)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.chkDelPrint)
        Me.GroupBox2.Controls.Add(Me.cboSiire_From)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cboData)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblSiireCD)
        Me.GroupBox2.Controls.Add(Me.cboSiire_To)
        Me.GroupBox2.Controls.Add(Me.lblSiireNM_From)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtSiire_From)
        Me.GroupBox2.Controls.Add(Me.cboLayout)
        Me.GroupBox2.Controls.Add(Me.txtSiire_To)
        Me.GroupBox2.Controls.Add(Me.txt品番)
        Me.GroupBox2.Controls.Add(Me.lblSiireNM_To)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(220, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(784, 132)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索条件"
        '
        'cboTenpo_To
        '
        Me.cboTenpo_To.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboTenpo_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenpo_To.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboTenpo_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboTenpo_To.FormattingEnabled = True
        Me.cboTenpo_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTenpo_To.Location = New System.Drawing.Point(532, 104)
        Me.cboTenpo_To.MaxDropDownItems = 10
        Me.cboTenpo_To.Name = "cboTenpo_To"
        Me.cboTenpo_To.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTenpo_To.Size = New System.Drawing.Size(20, 21)
        Me.cboTenpo_To.TabIndex = 23
        Me.cboTenpo_To.TabStop = False
        Me.cboTenpo_To.Tag = "1"
        '
        'cboTenpo_From
        '
        Me.cboTenpo_From.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboTenpo_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenpo_From.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboTenpo_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboTenpo_From.FormattingEnabled = True
        Me.cboTenpo_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTenpo_From.Location = New System.Drawing.Point(204, 104)
        Me.cboTenpo_From.MaxDropDownItems = 10
        Me.cboTenpo_From.Name = "cboTenpo_From"
        Me.cboTenpo_From.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTenpo_From.Size = New System.Drawing.Size(20, 21)
        Me.cboTenpo_From.TabIndex = 19
        Me.cboTenpo_From.TabStop = False
        Me.cboTenpo_From.Tag = "1"
        '
        'lblTenpoNM_To
        '
        Me.lblTenpoNM_To.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTenpoNM_To.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoNM_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNM_To.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTenpoNM_To.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoNM_To.Location = New System.Drawing.Point(552, 104)
        Me.lblTenpoNM_To.Name = "lblTenpoNM_To"
        Me.lblTenpoNM_To.Size = New System.Drawing.Size(176, 22)
        Me.lblTenpoNM_To.TabIndex = 24
        Me.lblTenpoNM_To.Text = "12345678901234567890"
        Me.lblTenpoNM_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTenpo_To
        '
        Me.txtTenpo_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo_To.Location = New System.Drawing.Point(444, 104)
        Me.txtTenpo_To.MaxLength = 5
        Me.txtTenpo_To.Name = "txtTenpo_To"
        Me.txtTenpo_To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Number
        Me.txtTenpo_To.NnsDecimal = 0
        Me.txtTenpo_To.NnsDefault = "0"
        Me.txtTenpo_To.NnsErrValue = False
        Me.txtTenpo_To.NnsExitCheck = True
        Me.txtTenpo_To.NnsFormat = ""
        Me.txtTenpo_To.NnsMaxByte = 32767
        Me.txtTenpo_To.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo_To.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo_To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Userset
        Me.txtTenpo_To.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo_To.NnsNextFocus = False
        Me.txtTenpo_To.NnsOnlyChar = ""
        Me.txtTenpo_To.NnsSelAll = True
        Me.txtTenpo_To.Nnsﾏｲﾅｽ = False
        Me.txtTenpo_To.Size = New System.Drawing.Size(88, 22)
        Me.txtTenpo_To.TabIndex = 6
        Me.txtTenpo_To.Tag = "5"
        Me.txtTenpo_To.Text = "12345"
        Me.txtTenpo_To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(408, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 22)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "～"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTenpoNM_From
        '
        Me.lblTenpoNM_From.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTenpoNM_From.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoNM_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNM_From.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTenpoNM_From.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoNM_From.Location = New System.Drawing.Point(224, 104)
        Me.lblTenpoNM_From.Name = "lblTenpoNM_From"
        Me.lblTenpoNM_From.Size = New System.Drawing.Size(176, 22)
        Me.lblTenpoNM_From.TabIndex = 20
        Me.lblTenpoNM_From.Text = "12345678901234567890"
        Me.lblTenpoNM_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTenpo_From
        '
        Me.txtTenpo_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo_From.Location = New System.Drawing.Point(116, 104)
        Me.txtTenpo_From.MaxLength = 5
        Me.txtTenpo_From.Name = "txtTenpo_From"
        Me.txtTenpo_From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Number
        Me.txtTenpo_From.NnsDecimal = 0
        Me.txtTenpo_From.NnsDefault = "0"
        Me.txtTenpo_From.NnsErrValue = False
        Me.txtTenpo_From.NnsExitCheck = True
        Me.txtTenpo_From.NnsFormat = ""
        Me.txtTenpo_From.NnsMaxByte = 32767
        Me.txtTenpo_From.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo_From.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo_From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Userset
        Me.txtTenpo_From.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo_From.NnsNextFocus = True
        Me.txtTenpo_From.NnsOnlyChar = ""
        Me.txtTenpo_From.NnsSelAll = True
        Me.txtTenpo_From.Nnsﾏｲﾅｽ = False
        Me.txtTenpo_From.Size = New System.Drawing.Size(88, 22)
        Me.txtTenpo_From.TabIndex = 5
        Me.txtTenpo_From.Tag = "5"
        Me.txtTenpo_From.Text = "12345"
        Me.txtTenpo_From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 22)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "店　舗 :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDelPrint
        '
        Me.chkDelPrint.AutoSize = True
        Me.chkDelPrint.ForeColor = System.Drawing.Color.Blue
        Me.chkDelPrint.Location = New System.Drawing.Point(536, 80)
        Me.chkDelPrint.Name = "chkDelPrint"
        Me.chkDelPrint.Size = New System.Drawing.Size(247, 19)
        Me.chkDelPrint.TabIndex = 16
        Me.chkDelPrint.Text = "発行済（ 削除済 ）データを検索対象"
        Me.chkDelPrint.UseVisualStyleBackColor = True
        '
        'cboSiire_From
        '
        Me.cboSiire_From.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_From.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_From.FormattingEnabled = True
        Me.cboSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_From.Location = New System.Drawing.Point(204, 48)
        Me.cboSiire_From.MaxDropDownItems = 10
        Me.cboSiire_From.Name = "cboSiire_From"
        Me.cboSiire_From.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_From.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_From.TabIndex = 8
        Me.cboSiire_From.TabStop = False
        Me.cboSiire_From.Tag = "1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(228, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "移動の場合、 「レイアウト」は検索条件外となります"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboData
        '
        Me.cboData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboData.FormattingEnabled = True
        Me.cboData.Items.AddRange(New Object() {"  発　注", "　仕　入", "　移　動", "  売　変"})
        Me.cboData.Location = New System.Drawing.Point(116, 76)
        Me.cboData.Name = "cboData"
        Me.cboData.Size = New System.Drawing.Size(108, 23)
        Me.cboData.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 22)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "データ種別 :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnComplete
        '
        Me.btnComplete.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnComplete.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnComplete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnComplete.Location = New System.Drawing.Point(932, 216)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(48, 20)
        Me.btnComplete.TabIndex = 511
        Me.btnComplete.Text = "完了"
        Me.btnComplete.UseVisualStyleBackColor = False
        '
        'tmrAutoManual
        '
        '
        'TagPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1011, 711)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnComplete)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl選択件数)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl抽出件数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cntPanel1)
        Me.Controls.Add(Me.dgvTAG)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.MLmeControl.Visible = False
        Me.Controls.Add(Me.MLmeControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmDRAMEMEX"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "F0310YA ラベル印刷"
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
