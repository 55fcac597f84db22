<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDR300
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvItemInfo = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtMedia_14 = New NnsTextBox.NnsTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMedia_13 = New NnsTextBox.NnsTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMedia_12 = New NnsTextBox.NnsTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMedia_11 = New NnsTextBox.NnsTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtMedia_10 = New NnsTextBox.NnsTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMedia_09 = New NnsTextBox.NnsTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMedia_08 = New NnsTextBox.NnsTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMedia_07 = New NnsTextBox.NnsTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMedia_06 = New NnsTextBox.NnsTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMedia_05 = New NnsTextBox.NnsTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMedia_04 = New NnsTextBox.NnsTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMedia_03 = New NnsTextBox.NnsTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMedia_02 = New NnsTextBox.NnsTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMedia_01 = New NnsTextBox.NnsTextBox()
        Me.lblMedia_00 = New System.Windows.Forms.Label()
        Me.txtMedia_00 = New NnsTextBox.NnsTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboLayout = New System.Windows.Forms.ComboBox()
        Me.btnGetInfo = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btn01 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Moji = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PosV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PosH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rotation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemGap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BairituV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BairituH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BcrHeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvItemInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvItemInfo
        '
        Me.dgvItemInfo.AllowUserToDeleteRows = False
        Me.dgvItemInfo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvItemInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvItemInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.ItemName, Me.ItemType, Me.Moji, Me.PosV, Me.PosH, Me.Rotation, Me.ItemGap, Me.BairituV, Me.BairituH, Me.BcrHeight})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvItemInfo.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvItemInfo.Location = New System.Drawing.Point(320, 100)
        Me.dgvItemInfo.Name = "dgvItemInfo"
        Me.dgvItemInfo.RowHeadersVisible = False
        Me.dgvItemInfo.RowTemplate.Height = 21
        Me.dgvItemInfo.Size = New System.Drawing.Size(680, 528)
        Me.dgvItemInfo.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtMedia_14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtMedia_13)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtMedia_12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtMedia_11)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtMedia_10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtMedia_09)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtMedia_08)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMedia_07)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtMedia_06)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtMedia_05)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMedia_04)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMedia_03)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtMedia_02)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMedia_01)
        Me.GroupBox1.Controls.Add(Me.lblMedia_00)
        Me.GroupBox1.Controls.Add(Me.txtMedia_00)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 412)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "用紙情報"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Location = New System.Drawing.Point(164, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 13)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "+: 下へ　　-:上へ"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(164, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 13)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "0:しない　　1:する"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Location = New System.Drawing.Point(164, 192)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(131, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "ドット　（ 8ドット=1mm ）"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Location = New System.Drawing.Point(164, 144)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "0:カットしない　　1:する"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(164, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(139, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "1:センター穴　2:アイマーク"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(164, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "0:ラベル　　1:タグ"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(156, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "mm"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(8, 356)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 22)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "尻だし 用紙幅"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_14
        '
        Me.txtMedia_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_14.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_14.Location = New System.Drawing.Point(120, 356)
        Me.txtMedia_14.MaxLength = 2
        Me.txtMedia_14.Name = "txtMedia_14"
        Me.txtMedia_14.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_14.NnsDecimal = 0
        Me.txtMedia_14.NnsDefault = "0"
        Me.txtMedia_14.NnsErrValue = False
        Me.txtMedia_14.NnsExitCheck = True
        Me.txtMedia_14.NnsFormat = ""
        Me.txtMedia_14.NnsMaxByte = 32767
        Me.txtMedia_14.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_14.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_14.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_14.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_14.NnsNextFocus = True
        Me.txtMedia_14.NnsOnlyChar = ""
        Me.txtMedia_14.NnsSelAll = True
        Me.txtMedia_14.Nnsﾏｲﾅｽ = False
        Me.txtMedia_14.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_14.TabIndex = 14
        Me.txtMedia_14.Tag = "5"
        Me.txtMedia_14.Text = "12"
        Me.txtMedia_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(8, 332)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 22)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "尻だし印字"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_13
        '
        Me.txtMedia_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_13.Location = New System.Drawing.Point(120, 332)
        Me.txtMedia_13.MaxLength = 1
        Me.txtMedia_13.Name = "txtMedia_13"
        Me.txtMedia_13.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_13.NnsDecimal = 0
        Me.txtMedia_13.NnsDefault = "0"
        Me.txtMedia_13.NnsErrValue = False
        Me.txtMedia_13.NnsExitCheck = True
        Me.txtMedia_13.NnsFormat = ""
        Me.txtMedia_13.NnsMaxByte = 32767
        Me.txtMedia_13.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_13.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_13.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_13.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_13.NnsNextFocus = True
        Me.txtMedia_13.NnsOnlyChar = ""
        Me.txtMedia_13.NnsSelAll = True
        Me.txtMedia_13.Nnsﾏｲﾅｽ = False
        Me.txtMedia_13.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_13.TabIndex = 13
        Me.txtMedia_13.Tag = "5"
        Me.txtMedia_13.Text = "1"
        Me.txtMedia_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(8, 308)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 22)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "２面取り移動量"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_12
        '
        Me.txtMedia_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_12.Location = New System.Drawing.Point(120, 308)
        Me.txtMedia_12.MaxLength = 2
        Me.txtMedia_12.Name = "txtMedia_12"
        Me.txtMedia_12.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_12.NnsDecimal = 0
        Me.txtMedia_12.NnsDefault = "0"
        Me.txtMedia_12.NnsErrValue = False
        Me.txtMedia_12.NnsExitCheck = True
        Me.txtMedia_12.NnsFormat = ""
        Me.txtMedia_12.NnsMaxByte = 32767
        Me.txtMedia_12.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_12.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_12.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_12.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_12.NnsNextFocus = True
        Me.txtMedia_12.NnsOnlyChar = ""
        Me.txtMedia_12.NnsSelAll = True
        Me.txtMedia_12.Nnsﾏｲﾅｽ = False
        Me.txtMedia_12.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_12.TabIndex = 12
        Me.txtMedia_12.Tag = "5"
        Me.txtMedia_12.Text = "12"
        Me.txtMedia_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(8, 284)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 22)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "２面取り指定"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_11
        '
        Me.txtMedia_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_11.Location = New System.Drawing.Point(120, 284)
        Me.txtMedia_11.MaxLength = 1
        Me.txtMedia_11.Name = "txtMedia_11"
        Me.txtMedia_11.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_11.NnsDecimal = 0
        Me.txtMedia_11.NnsDefault = "0"
        Me.txtMedia_11.NnsErrValue = False
        Me.txtMedia_11.NnsExitCheck = True
        Me.txtMedia_11.NnsFormat = ""
        Me.txtMedia_11.NnsMaxByte = 32767
        Me.txtMedia_11.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_11.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_11.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_11.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_11.NnsNextFocus = True
        Me.txtMedia_11.NnsOnlyChar = ""
        Me.txtMedia_11.NnsSelAll = True
        Me.txtMedia_11.Nnsﾏｲﾅｽ = False
        Me.txtMedia_11.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_11.TabIndex = 11
        Me.txtMedia_11.Tag = "5"
        Me.txtMedia_11.Text = "1"
        Me.txtMedia_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(8, 260)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 22)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "排出動作"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_10
        '
        Me.txtMedia_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_10.Location = New System.Drawing.Point(120, 260)
        Me.txtMedia_10.MaxLength = 1
        Me.txtMedia_10.Name = "txtMedia_10"
        Me.txtMedia_10.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_10.NnsDecimal = 0
        Me.txtMedia_10.NnsDefault = "0"
        Me.txtMedia_10.NnsErrValue = False
        Me.txtMedia_10.NnsExitCheck = True
        Me.txtMedia_10.NnsFormat = ""
        Me.txtMedia_10.NnsMaxByte = 32767
        Me.txtMedia_10.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_10.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_10.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_10.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_10.NnsNextFocus = True
        Me.txtMedia_10.NnsOnlyChar = ""
        Me.txtMedia_10.NnsSelAll = True
        Me.txtMedia_10.Nnsﾏｲﾅｽ = False
        Me.txtMedia_10.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_10.TabIndex = 10
        Me.txtMedia_10.Tag = "5"
        Me.txtMedia_10.Text = "1"
        Me.txtMedia_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(8, 236)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 22)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "横位置補正量"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_09
        '
        Me.txtMedia_09.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_09.Location = New System.Drawing.Point(120, 236)
        Me.txtMedia_09.MaxLength = 2
        Me.txtMedia_09.Name = "txtMedia_09"
        Me.txtMedia_09.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_09.NnsDecimal = 0
        Me.txtMedia_09.NnsDefault = "0"
        Me.txtMedia_09.NnsErrValue = False
        Me.txtMedia_09.NnsExitCheck = True
        Me.txtMedia_09.NnsFormat = ""
        Me.txtMedia_09.NnsMaxByte = 32767
        Me.txtMedia_09.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_09.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_09.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_09.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_09.NnsNextFocus = True
        Me.txtMedia_09.NnsOnlyChar = ""
        Me.txtMedia_09.NnsSelAll = True
        Me.txtMedia_09.Nnsﾏｲﾅｽ = False
        Me.txtMedia_09.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_09.TabIndex = 9
        Me.txtMedia_09.Tag = "5"
        Me.txtMedia_09.Text = "12"
        Me.txtMedia_09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(8, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 22)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "横位置補正 方向"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_08
        '
        Me.txtMedia_08.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_08.Location = New System.Drawing.Point(120, 212)
        Me.txtMedia_08.MaxLength = 1
        Me.txtMedia_08.Name = "txtMedia_08"
        Me.txtMedia_08.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_08.NnsDecimal = 0
        Me.txtMedia_08.NnsDefault = "0"
        Me.txtMedia_08.NnsErrValue = False
        Me.txtMedia_08.NnsExitCheck = True
        Me.txtMedia_08.NnsFormat = ""
        Me.txtMedia_08.NnsMaxByte = 32767
        Me.txtMedia_08.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_08.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_08.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_ZenHan
        Me.txtMedia_08.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_08.NnsNextFocus = True
        Me.txtMedia_08.NnsOnlyChar = ""
        Me.txtMedia_08.NnsSelAll = True
        Me.txtMedia_08.Nnsﾏｲﾅｽ = False
        Me.txtMedia_08.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_08.TabIndex = 8
        Me.txtMedia_08.Tag = "5"
        Me.txtMedia_08.Text = "+"
        Me.txtMedia_08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(8, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 22)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "縦位置補正量"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_07
        '
        Me.txtMedia_07.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_07.Location = New System.Drawing.Point(120, 188)
        Me.txtMedia_07.MaxLength = 2
        Me.txtMedia_07.Name = "txtMedia_07"
        Me.txtMedia_07.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_07.NnsDecimal = 0
        Me.txtMedia_07.NnsDefault = "0"
        Me.txtMedia_07.NnsErrValue = False
        Me.txtMedia_07.NnsExitCheck = True
        Me.txtMedia_07.NnsFormat = ""
        Me.txtMedia_07.NnsMaxByte = 32767
        Me.txtMedia_07.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_07.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_07.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_07.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_07.NnsNextFocus = True
        Me.txtMedia_07.NnsOnlyChar = ""
        Me.txtMedia_07.NnsSelAll = True
        Me.txtMedia_07.Nnsﾏｲﾅｽ = False
        Me.txtMedia_07.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_07.TabIndex = 7
        Me.txtMedia_07.Tag = "5"
        Me.txtMedia_07.Text = "12"
        Me.txtMedia_07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(8, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 22)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "縦位置補正 方向"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_06
        '
        Me.txtMedia_06.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_06.Location = New System.Drawing.Point(120, 164)
        Me.txtMedia_06.MaxLength = 1
        Me.txtMedia_06.Name = "txtMedia_06"
        Me.txtMedia_06.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_06.NnsDecimal = 0
        Me.txtMedia_06.NnsDefault = "0"
        Me.txtMedia_06.NnsErrValue = False
        Me.txtMedia_06.NnsExitCheck = True
        Me.txtMedia_06.NnsFormat = ""
        Me.txtMedia_06.NnsMaxByte = 32767
        Me.txtMedia_06.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_06.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_06.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_ZenHan
        Me.txtMedia_06.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_06.NnsNextFocus = True
        Me.txtMedia_06.NnsOnlyChar = ""
        Me.txtMedia_06.NnsSelAll = True
        Me.txtMedia_06.Nnsﾏｲﾅｽ = False
        Me.txtMedia_06.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_06.TabIndex = 6
        Me.txtMedia_06.Tag = "5"
        Me.txtMedia_06.Text = "+"
        Me.txtMedia_06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(8, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 22)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "カット動作"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_05
        '
        Me.txtMedia_05.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_05.Location = New System.Drawing.Point(120, 140)
        Me.txtMedia_05.MaxLength = 1
        Me.txtMedia_05.Name = "txtMedia_05"
        Me.txtMedia_05.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_05.NnsDecimal = 0
        Me.txtMedia_05.NnsDefault = "0"
        Me.txtMedia_05.NnsErrValue = False
        Me.txtMedia_05.NnsExitCheck = True
        Me.txtMedia_05.NnsFormat = ""
        Me.txtMedia_05.NnsMaxByte = 32767
        Me.txtMedia_05.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_05.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_05.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_05.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_05.NnsNextFocus = True
        Me.txtMedia_05.NnsOnlyChar = ""
        Me.txtMedia_05.NnsSelAll = True
        Me.txtMedia_05.Nnsﾏｲﾅｽ = False
        Me.txtMedia_05.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_05.TabIndex = 5
        Me.txtMedia_05.Tag = "5"
        Me.txtMedia_05.Text = "1"
        Me.txtMedia_05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(8, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 24)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "センサー"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_04
        '
        Me.txtMedia_04.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_04.Location = New System.Drawing.Point(120, 116)
        Me.txtMedia_04.MaxLength = 1
        Me.txtMedia_04.Name = "txtMedia_04"
        Me.txtMedia_04.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_04.NnsDecimal = 0
        Me.txtMedia_04.NnsDefault = "0"
        Me.txtMedia_04.NnsErrValue = False
        Me.txtMedia_04.NnsExitCheck = True
        Me.txtMedia_04.NnsFormat = ""
        Me.txtMedia_04.NnsMaxByte = 32767
        Me.txtMedia_04.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_04.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_04.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_04.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_04.NnsNextFocus = True
        Me.txtMedia_04.NnsOnlyChar = ""
        Me.txtMedia_04.NnsSelAll = True
        Me.txtMedia_04.Nnsﾏｲﾅｽ = False
        Me.txtMedia_04.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_04.TabIndex = 4
        Me.txtMedia_04.Tag = "5"
        Me.txtMedia_04.Text = "1"
        Me.txtMedia_04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(8, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 22)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "ラベル／タグ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_03
        '
        Me.txtMedia_03.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_03.Location = New System.Drawing.Point(120, 92)
        Me.txtMedia_03.MaxLength = 1
        Me.txtMedia_03.Name = "txtMedia_03"
        Me.txtMedia_03.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_03.NnsDecimal = 0
        Me.txtMedia_03.NnsDefault = "0"
        Me.txtMedia_03.NnsErrValue = False
        Me.txtMedia_03.NnsExitCheck = True
        Me.txtMedia_03.NnsFormat = ""
        Me.txtMedia_03.NnsMaxByte = 32767
        Me.txtMedia_03.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_03.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_03.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_03.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_03.NnsNextFocus = True
        Me.txtMedia_03.NnsOnlyChar = ""
        Me.txtMedia_03.NnsSelAll = True
        Me.txtMedia_03.Nnsﾏｲﾅｽ = False
        Me.txtMedia_03.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_03.TabIndex = 3
        Me.txtMedia_03.Tag = "5"
        Me.txtMedia_03.Text = "1"
        Me.txtMedia_03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 22)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "基準位置 "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_02
        '
        Me.txtMedia_02.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_02.Location = New System.Drawing.Point(120, 68)
        Me.txtMedia_02.MaxLength = 3
        Me.txtMedia_02.Name = "txtMedia_02"
        Me.txtMedia_02.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_02.NnsDecimal = 0
        Me.txtMedia_02.NnsDefault = "0"
        Me.txtMedia_02.NnsErrValue = False
        Me.txtMedia_02.NnsExitCheck = True
        Me.txtMedia_02.NnsFormat = ""
        Me.txtMedia_02.NnsMaxByte = 32767
        Me.txtMedia_02.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_02.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_02.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_02.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_02.NnsNextFocus = True
        Me.txtMedia_02.NnsOnlyChar = ""
        Me.txtMedia_02.NnsSelAll = True
        Me.txtMedia_02.Nnsﾏｲﾅｽ = False
        Me.txtMedia_02.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_02.TabIndex = 2
        Me.txtMedia_02.Tag = "5"
        Me.txtMedia_02.Text = "123"
        Me.txtMedia_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 22)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "基準位置 方向"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_01
        '
        Me.txtMedia_01.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_01.Location = New System.Drawing.Point(120, 44)
        Me.txtMedia_01.MaxLength = 1
        Me.txtMedia_01.Name = "txtMedia_01"
        Me.txtMedia_01.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_01.NnsDecimal = 0
        Me.txtMedia_01.NnsDefault = "0"
        Me.txtMedia_01.NnsErrValue = False
        Me.txtMedia_01.NnsExitCheck = True
        Me.txtMedia_01.NnsFormat = ""
        Me.txtMedia_01.NnsMaxByte = 32767
        Me.txtMedia_01.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_01.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_01.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_01.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_01.NnsNextFocus = True
        Me.txtMedia_01.NnsOnlyChar = ""
        Me.txtMedia_01.NnsSelAll = True
        Me.txtMedia_01.Nnsﾏｲﾅｽ = False
        Me.txtMedia_01.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_01.TabIndex = 1
        Me.txtMedia_01.Tag = "5"
        Me.txtMedia_01.Text = "1"
        Me.txtMedia_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMedia_00
        '
        Me.lblMedia_00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMedia_00.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMedia_00.ForeColor = System.Drawing.Color.Black
        Me.lblMedia_00.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMedia_00.Location = New System.Drawing.Point(8, 20)
        Me.lblMedia_00.Name = "lblMedia_00"
        Me.lblMedia_00.Size = New System.Drawing.Size(112, 24)
        Me.lblMedia_00.TabIndex = 9
        Me.lblMedia_00.Text = "用紙サイズ（縦）"
        Me.lblMedia_00.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedia_00
        '
        Me.txtMedia_00.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMedia_00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMedia_00.Location = New System.Drawing.Point(120, 20)
        Me.txtMedia_00.MaxLength = 3
        Me.txtMedia_00.Name = "txtMedia_00"
        Me.txtMedia_00.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.CharMode_NoMatter
        Me.txtMedia_00.NnsDecimal = 0
        Me.txtMedia_00.NnsDefault = "0"
        Me.txtMedia_00.NnsErrValue = False
        Me.txtMedia_00.NnsExitCheck = True
        Me.txtMedia_00.NnsFormat = ""
        Me.txtMedia_00.NnsMaxByte = 32767
        Me.txtMedia_00.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMedia_00.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMedia_00.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Mode_AllWays
        Me.txtMedia_00.NnsMsg = "入力の値が正しくありません"
        Me.txtMedia_00.NnsNextFocus = True
        Me.txtMedia_00.NnsOnlyChar = ""
        Me.txtMedia_00.NnsSelAll = True
        Me.txtMedia_00.Nnsﾏｲﾅｽ = False
        Me.txtMedia_00.Size = New System.Drawing.Size(36, 22)
        Me.txtMedia_00.TabIndex = 0
        Me.txtMedia_00.Tag = "5"
        Me.txtMedia_00.Text = "123"
        Me.txtMedia_00.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 22)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "レイアウト :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLayout
        '
        Me.cboLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayout.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLayout.FormattingEnabled = True
        Me.cboLayout.Location = New System.Drawing.Point(112, 12)
        Me.cboLayout.Name = "cboLayout"
        Me.cboLayout.Size = New System.Drawing.Size(284, 23)
        Me.cboLayout.TabIndex = 6
        '
        'btnGetInfo
        '
        Me.btnGetInfo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnGetInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGetInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnGetInfo.Location = New System.Drawing.Point(320, 40)
        Me.btnGetInfo.Name = "btnGetInfo"
        Me.btnGetInfo.Size = New System.Drawing.Size(80, 24)
        Me.btnGetInfo.TabIndex = 512
        Me.btnGetInfo.Text = "情報の読出"
        Me.btnGetInfo.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Red
        Me.btnSave.Location = New System.Drawing.Point(184, 96)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 513
        Me.btnSave.Text = "設定値の保存"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnLoad
        '
        Me.btnLoad.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnLoad.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLoad.Location = New System.Drawing.Point(48, 96)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(100, 28)
        Me.btnLoad.TabIndex = 514
        Me.btnLoad.Text = "設定値の読出し"
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.Location = New System.Drawing.Point(352, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(122, 13)
        Me.Label23.TabIndex = 515
        Me.Label23.Text = "印字項目内容の設定"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn01
        '
        Me.btn01.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn01.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn01.Location = New System.Drawing.Point(28, 588)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(72, 28)
        Me.btn01.TabIndex = 517
        Me.btn01.Tag = "1"
        Me.btn01.Text = "閉じる"
        Me.btn01.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Location = New System.Drawing.Point(560, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 518
        Me.Label24.Text = "10： 半角"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Location = New System.Drawing.Point(560, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 13)
        Me.Label25.TabIndex = 519
        Me.Label25.Text = "12： 漢字"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(680, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 521
        Me.Label27.Text = "ドット単位"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Location = New System.Drawing.Point(760, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 522
        Me.Label28.Text = "9： 固定文字"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(760, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 13)
        Me.Label29.TabIndex = 523
        Me.Label29.Text = "0：   0度"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.Location = New System.Drawing.Point(760, 32)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 13)
        Me.Label30.TabIndex = 524
        Me.Label30.Text = "1：  90度"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label31.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.Location = New System.Drawing.Point(760, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 13)
        Me.Label31.TabIndex = 526
        Me.Label31.Text = "3： 270度"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Location = New System.Drawing.Point(760, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 13)
        Me.Label32.TabIndex = 525
        Me.Label32.Text = "2： 180度"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Location = New System.Drawing.Point(884, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 527
        Me.Label26.Text = "1～"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Location = New System.Drawing.Point(880, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 13)
        Me.Label33.TabIndex = 528
        Me.Label33.Text = "倍率"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'No
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.No.DefaultCellStyle = DataGridViewCellStyle2
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No.Width = 40
        '
        'ItemName
        '
        Me.ItemName.HeaderText = "変数名"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Width = 200
        '
        'ItemType
        '
        Me.ItemType.HeaderText = "タイプ"
        Me.ItemType.Name = "ItemType"
        Me.ItemType.Width = 60
        '
        'Moji
        '
        Me.Moji.HeaderText = "文字種"
        Me.Moji.Name = "Moji"
        Me.Moji.Width = 30
        '
        'PosV
        '
        Me.PosV.HeaderText = "縦　位置"
        Me.PosV.Name = "PosV"
        Me.PosV.Width = 60
        '
        'PosH
        '
        Me.PosH.HeaderText = "横　位置"
        Me.PosH.Name = "PosH"
        Me.PosH.Width = 60
        '
        'Rotation
        '
        Me.Rotation.HeaderText = "回転"
        Me.Rotation.Name = "Rotation"
        Me.Rotation.Width = 40
        '
        'ItemGap
        '
        Me.ItemGap.HeaderText = "文字間"
        Me.ItemGap.Name = "ItemGap"
        Me.ItemGap.Width = 60
        '
        'BairituV
        '
        Me.BairituV.HeaderText = "縦倍率"
        Me.BairituV.Name = "BairituV"
        Me.BairituV.Width = 30
        '
        'BairituH
        '
        Me.BairituH.HeaderText = "横倍率"
        Me.BairituH.Name = "BairituH"
        Me.BairituH.Width = 30
        '
        'BcrHeight
        '
        Me.BcrHeight.HeaderText = "ﾊﾞｰｺｰﾄﾞ高さ"
        Me.BcrHeight.Name = "BcrHeight"
        Me.BcrHeight.Width = 50
        '
        'frmDR300
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1005, 639)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btn01)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnGetInfo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboLayout)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgvItemInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDR300"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DR300プリンターでの用紙設定"
        CType(Me.dgvItemInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvItemInfo As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMedia_00 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_00 As NnsTextBox.NnsTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnGetInfo As System.Windows.Forms.Button
    Public WithEvents cboLayout As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_03 As NnsTextBox.NnsTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_02 As NnsTextBox.NnsTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_01 As NnsTextBox.NnsTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_07 As NnsTextBox.NnsTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_06 As NnsTextBox.NnsTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_05 As NnsTextBox.NnsTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_04 As NnsTextBox.NnsTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_09 As NnsTextBox.NnsTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_08 As NnsTextBox.NnsTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_14 As NnsTextBox.NnsTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_13 As NnsTextBox.NnsTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_12 As NnsTextBox.NnsTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_11 As NnsTextBox.NnsTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMedia_10 As NnsTextBox.NnsTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btn01 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moji As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PosV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PosH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rotation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemGap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BairituV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BairituH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BcrHeight As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
