<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm品番情報
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn設定 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl企画名1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt季節 = New NnsTextBox.NnsTextBox()
        Me.cbo季節 = New System.Windows.Forms.ComboBox()
        Me.lbl季節_NM = New System.Windows.Forms.Label()
        Me.cbo買取委託 = New System.Windows.Forms.ComboBox()
        Me.lbl買取委託_NM = New System.Windows.Forms.Label()
        Me.txt買取委託 = New NnsTextBox.NnsTextBox()
        Me.cbo詳細1 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細1_NM = New System.Windows.Forms.Label()
        Me.txt詳細1 = New NnsTextBox.NnsTextBox()
        Me.cbo品番区分 = New System.Windows.Forms.ComboBox()
        Me.lbl品番区分_NM = New System.Windows.Forms.Label()
        Me.txt品番区分 = New NnsTextBox.NnsTextBox()
        Me.cbo詳細2 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細2_NM = New System.Windows.Forms.Label()
        Me.txt詳細2 = New NnsTextBox.NnsTextBox()
        Me.lbl企画名2 = New System.Windows.Forms.Label()
        Me.cbo詳細3 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細3_NM = New System.Windows.Forms.Label()
        Me.txt詳細3 = New NnsTextBox.NnsTextBox()
        Me.lbl企画名3 = New System.Windows.Forms.Label()
        Me.cbo詳細4 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細4_NM = New System.Windows.Forms.Label()
        Me.txt詳細4 = New NnsTextBox.NnsTextBox()
        Me.lbl企画名4 = New System.Windows.Forms.Label()
        Me.cbo詳細5 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細5_NM = New System.Windows.Forms.Label()
        Me.txt詳細5 = New NnsTextBox.NnsTextBox()
        Me.lbl企画名5 = New System.Windows.Forms.Label()
        Me.cbo詳細6 = New System.Windows.Forms.ComboBox()
        Me.lbl詳細6_NM = New System.Windows.Forms.Label()
        Me.txt詳細6 = New NnsTextBox.NnsTextBox()
        Me.lbl企画名6 = New System.Windows.Forms.Label()
        Me.lbl品番 = New System.Windows.Forms.Label()
        Me.lbl品番名称 = New System.Windows.Forms.Label()
        Me.lblITEM = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboタグ種別 = New System.Windows.Forms.ComboBox()
        Me.lblタグ種別_NM = New System.Windows.Forms.Label()
        Me.txtタグ種別 = New NnsTextBox.NnsTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboMaker = New System.Windows.Forms.ComboBox()
        Me.lblMakerNM = New System.Windows.Forms.Label()
        Me.txtMaker = New NnsTextBox.NnsTextBox()
        Me.lblMakerCD = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn設定
        '
        Me.btn設定.BackColor = System.Drawing.Color.White
        Me.btn設定.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn設定.Location = New System.Drawing.Point(260, 432)
        Me.btn設定.Name = "btn設定"
        Me.btn設定.Size = New System.Drawing.Size(88, 32)
        Me.btn設定.TabIndex = 11
        Me.btn設定.Text = "F12 設定"
        Me.btn設定.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 63)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "品番／名称"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(199, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 39)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "アイテム"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(4, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 22)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "季節 :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(4, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 22)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "買取委託 :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl企画名1
        '
        Me.lbl企画名1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名1.ForeColor = System.Drawing.Color.White
        Me.lbl企画名1.Location = New System.Drawing.Point(4, 208)
        Me.lbl企画名1.Name = "lbl企画名1"
        Me.lbl企画名1.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名1.TabIndex = 15
        Me.lbl企画名1.Text = "アイテム詳細 :"
        Me.lbl企画名1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 360)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 23)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "品番区分 :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt季節
        '
        Me.txt季節.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt季節.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt季節.Location = New System.Drawing.Point(108, 144)
        Me.txt季節.MaxLength = 1
        Me.txt季節.Name = "txt季節"
        Me.txt季節.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt季節.NnsDecimal = 0
        Me.txt季節.NnsDefault = "0"
        Me.txt季節.NnsErrValue = False
        Me.txt季節.NnsExitCheck = True
        Me.txt季節.NnsFormat = ""
        Me.txt季節.NnsMaxByte = CType(32767, Short)
        Me.txt季節.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt季節.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt季節.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt季節.NnsMsg = "入力の値が正しくありません"
        Me.txt季節.NnsNextFocus = True
        Me.txt季節.NnsOnlyChar = ""
        Me.txt季節.NnsSelAll = True
        Me.txt季節.Nnsﾏｲﾅｽ = False
        Me.txt季節.Size = New System.Drawing.Size(38, 22)
        Me.txt季節.TabIndex = 1
        Me.txt季節.Tag = "4"
        Me.txt季節.Text = "1"
        Me.txt季節.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo季節
        '
        Me.cbo季節.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo季節.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo季節.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo季節.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo季節.FormattingEnabled = True
        Me.cbo季節.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo季節.Location = New System.Drawing.Point(144, 144)
        Me.cbo季節.MaxDropDownItems = 10
        Me.cbo季節.Name = "cbo季節"
        Me.cbo季節.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo季節.Size = New System.Drawing.Size(20, 23)
        Me.cbo季節.TabIndex = 23
        Me.cbo季節.TabStop = False
        Me.cbo季節.Tag = "1"
        '
        'lbl季節_NM
        '
        Me.lbl季節_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl季節_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl季節_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl季節_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl季節_NM.Location = New System.Drawing.Point(164, 144)
        Me.lbl季節_NM.Name = "lbl季節_NM"
        Me.lbl季節_NM.Size = New System.Drawing.Size(76, 22)
        Me.lbl季節_NM.TabIndex = 22
        Me.lbl季節_NM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbo買取委託
        '
        Me.cbo買取委託.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo買取委託.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo買取委託.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo買取委託.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo買取委託.FormattingEnabled = True
        Me.cbo買取委託.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo買取委託.Items.AddRange(New Object() {"    買  取", "    委  託"})
        Me.cbo買取委託.Location = New System.Drawing.Point(144, 176)
        Me.cbo買取委託.MaxDropDownItems = 10
        Me.cbo買取委託.Name = "cbo買取委託"
        Me.cbo買取委託.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo買取委託.Size = New System.Drawing.Size(20, 23)
        Me.cbo買取委託.TabIndex = 26
        Me.cbo買取委託.TabStop = False
        Me.cbo買取委託.Tag = "1"
        '
        'lbl買取委託_NM
        '
        Me.lbl買取委託_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl買取委託_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl買取委託_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl買取委託_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl買取委託_NM.Location = New System.Drawing.Point(164, 176)
        Me.lbl買取委託_NM.Name = "lbl買取委託_NM"
        Me.lbl買取委託_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl買取委託_NM.TabIndex = 25
        Me.lbl買取委託_NM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt買取委託
        '
        Me.txt買取委託.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt買取委託.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt買取委託.Location = New System.Drawing.Point(108, 176)
        Me.txt買取委託.MaxLength = 1
        Me.txt買取委託.Name = "txt買取委託"
        Me.txt買取委託.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt買取委託.NnsDecimal = 0
        Me.txt買取委託.NnsDefault = ""
        Me.txt買取委託.NnsErrValue = False
        Me.txt買取委託.NnsExitCheck = True
        Me.txt買取委託.NnsFormat = ""
        Me.txt買取委託.NnsMaxByte = CType(32767, Short)
        Me.txt買取委託.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt買取委託.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt買取委託.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt買取委託.NnsMsg = "入力の値が正しくありません"
        Me.txt買取委託.NnsNextFocus = True
        Me.txt買取委託.NnsOnlyChar = ""
        Me.txt買取委託.NnsSelAll = True
        Me.txt買取委託.Nnsﾏｲﾅｽ = False
        Me.txt買取委託.Size = New System.Drawing.Size(38, 22)
        Me.txt買取委託.TabIndex = 2
        Me.txt買取委託.Tag = "4"
        Me.txt買取委託.Text = "1"
        Me.txt買取委託.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo詳細1
        '
        Me.cbo詳細1.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細1.FormattingEnabled = True
        Me.cbo詳細1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細1.Location = New System.Drawing.Point(144, 208)
        Me.cbo詳細1.MaxDropDownItems = 10
        Me.cbo詳細1.Name = "cbo詳細1"
        Me.cbo詳細1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細1.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細1.TabIndex = 32
        Me.cbo詳細1.TabStop = False
        Me.cbo詳細1.Tag = "1"
        '
        'lbl詳細1_NM
        '
        Me.lbl詳細1_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細1_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細1_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細1_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細1_NM.Location = New System.Drawing.Point(164, 208)
        Me.lbl詳細1_NM.Name = "lbl詳細1_NM"
        Me.lbl詳細1_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細1_NM.TabIndex = 31
        Me.lbl詳細1_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細1
        '
        Me.txt詳細1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細1.Location = New System.Drawing.Point(108, 208)
        Me.txt詳細1.MaxLength = 3
        Me.txt詳細1.Name = "txt詳細1"
        Me.txt詳細1.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細1.NnsDecimal = 0
        Me.txt詳細1.NnsDefault = "0"
        Me.txt詳細1.NnsErrValue = False
        Me.txt詳細1.NnsExitCheck = True
        Me.txt詳細1.NnsFormat = ""
        Me.txt詳細1.NnsMaxByte = CType(32767, Short)
        Me.txt詳細1.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細1.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細1.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細1.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細1.NnsNextFocus = True
        Me.txt詳細1.NnsOnlyChar = ""
        Me.txt詳細1.NnsSelAll = True
        Me.txt詳細1.Nnsﾏｲﾅｽ = False
        Me.txt詳細1.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細1.TabIndex = 3
        Me.txt詳細1.Tag = "4"
        Me.txt詳細1.Text = "123"
        Me.txt詳細1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo品番区分
        '
        Me.cbo品番区分.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo品番区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo品番区分.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo品番区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo品番区分.FormattingEnabled = True
        Me.cbo品番区分.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo品番区分.Location = New System.Drawing.Point(144, 360)
        Me.cbo品番区分.MaxDropDownItems = 10
        Me.cbo品番区分.Name = "cbo品番区分"
        Me.cbo品番区分.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo品番区分.Size = New System.Drawing.Size(20, 23)
        Me.cbo品番区分.TabIndex = 35
        Me.cbo品番区分.TabStop = False
        Me.cbo品番区分.Tag = "1"
        '
        'lbl品番区分_NM
        '
        Me.lbl品番区分_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl品番区分_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番区分_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番区分_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl品番区分_NM.Location = New System.Drawing.Point(164, 360)
        Me.lbl品番区分_NM.Name = "lbl品番区分_NM"
        Me.lbl品番区分_NM.Size = New System.Drawing.Size(208, 21)
        Me.lbl品番区分_NM.TabIndex = 34
        Me.lbl品番区分_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt品番区分
        '
        Me.txt品番区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番区分.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt品番区分.Location = New System.Drawing.Point(108, 360)
        Me.txt品番区分.MaxLength = 3
        Me.txt品番区分.Name = "txt品番区分"
        Me.txt品番区分.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt品番区分.NnsDecimal = 0
        Me.txt品番区分.NnsDefault = "0"
        Me.txt品番区分.NnsErrValue = False
        Me.txt品番区分.NnsExitCheck = True
        Me.txt品番区分.NnsFormat = ""
        Me.txt品番区分.NnsMaxByte = CType(32767, Short)
        Me.txt品番区分.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt品番区分.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番区分.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt品番区分.NnsMsg = "入力の値が正しくありません"
        Me.txt品番区分.NnsNextFocus = True
        Me.txt品番区分.NnsOnlyChar = ""
        Me.txt品番区分.NnsSelAll = True
        Me.txt品番区分.Nnsﾏｲﾅｽ = False
        Me.txt品番区分.Size = New System.Drawing.Size(38, 22)
        Me.txt品番区分.TabIndex = 9
        Me.txt品番区分.Tag = "4"
        Me.txt品番区分.Text = "123"
        Me.txt品番区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo詳細2
        '
        Me.cbo詳細2.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細2.FormattingEnabled = True
        Me.cbo詳細2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細2.Location = New System.Drawing.Point(144, 232)
        Me.cbo詳細2.MaxDropDownItems = 10
        Me.cbo詳細2.Name = "cbo詳細2"
        Me.cbo詳細2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細2.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細2.TabIndex = 41
        Me.cbo詳細2.TabStop = False
        Me.cbo詳細2.Tag = "1"
        '
        'lbl詳細2_NM
        '
        Me.lbl詳細2_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細2_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細2_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細2_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細2_NM.Location = New System.Drawing.Point(164, 232)
        Me.lbl詳細2_NM.Name = "lbl詳細2_NM"
        Me.lbl詳細2_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細2_NM.TabIndex = 40
        Me.lbl詳細2_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細2
        '
        Me.txt詳細2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細2.Location = New System.Drawing.Point(108, 232)
        Me.txt詳細2.MaxLength = 3
        Me.txt詳細2.Name = "txt詳細2"
        Me.txt詳細2.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細2.NnsDecimal = 0
        Me.txt詳細2.NnsDefault = "0"
        Me.txt詳細2.NnsErrValue = False
        Me.txt詳細2.NnsExitCheck = True
        Me.txt詳細2.NnsFormat = ""
        Me.txt詳細2.NnsMaxByte = CType(32767, Short)
        Me.txt詳細2.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細2.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細2.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細2.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細2.NnsNextFocus = True
        Me.txt詳細2.NnsOnlyChar = ""
        Me.txt詳細2.NnsSelAll = True
        Me.txt詳細2.Nnsﾏｲﾅｽ = False
        Me.txt詳細2.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細2.TabIndex = 4
        Me.txt詳細2.Tag = "4"
        Me.txt詳細2.Text = "123"
        Me.txt詳細2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl企画名2
        '
        Me.lbl企画名2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名2.ForeColor = System.Drawing.Color.White
        Me.lbl企画名2.Location = New System.Drawing.Point(4, 232)
        Me.lbl企画名2.Name = "lbl企画名2"
        Me.lbl企画名2.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名2.TabIndex = 38
        Me.lbl企画名2.Text = "アイテム詳細 :"
        Me.lbl企画名2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo詳細3
        '
        Me.cbo詳細3.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細3.FormattingEnabled = True
        Me.cbo詳細3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細3.Location = New System.Drawing.Point(144, 256)
        Me.cbo詳細3.MaxDropDownItems = 10
        Me.cbo詳細3.Name = "cbo詳細3"
        Me.cbo詳細3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細3.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細3.TabIndex = 45
        Me.cbo詳細3.TabStop = False
        Me.cbo詳細3.Tag = "1"
        '
        'lbl詳細3_NM
        '
        Me.lbl詳細3_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細3_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細3_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細3_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細3_NM.Location = New System.Drawing.Point(164, 256)
        Me.lbl詳細3_NM.Name = "lbl詳細3_NM"
        Me.lbl詳細3_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細3_NM.TabIndex = 44
        Me.lbl詳細3_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細3
        '
        Me.txt詳細3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細3.Location = New System.Drawing.Point(108, 256)
        Me.txt詳細3.MaxLength = 3
        Me.txt詳細3.Name = "txt詳細3"
        Me.txt詳細3.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細3.NnsDecimal = 0
        Me.txt詳細3.NnsDefault = "0"
        Me.txt詳細3.NnsErrValue = False
        Me.txt詳細3.NnsExitCheck = True
        Me.txt詳細3.NnsFormat = ""
        Me.txt詳細3.NnsMaxByte = CType(32767, Short)
        Me.txt詳細3.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細3.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細3.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細3.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細3.NnsNextFocus = True
        Me.txt詳細3.NnsOnlyChar = ""
        Me.txt詳細3.NnsSelAll = True
        Me.txt詳細3.Nnsﾏｲﾅｽ = False
        Me.txt詳細3.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細3.TabIndex = 5
        Me.txt詳細3.Tag = "4"
        Me.txt詳細3.Text = "123"
        Me.txt詳細3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl企画名3
        '
        Me.lbl企画名3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名3.ForeColor = System.Drawing.Color.White
        Me.lbl企画名3.Location = New System.Drawing.Point(4, 256)
        Me.lbl企画名3.Name = "lbl企画名3"
        Me.lbl企画名3.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名3.TabIndex = 42
        Me.lbl企画名3.Text = "アイテム詳細 :"
        Me.lbl企画名3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo詳細4
        '
        Me.cbo詳細4.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細4.FormattingEnabled = True
        Me.cbo詳細4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細4.Location = New System.Drawing.Point(144, 280)
        Me.cbo詳細4.MaxDropDownItems = 10
        Me.cbo詳細4.Name = "cbo詳細4"
        Me.cbo詳細4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細4.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細4.TabIndex = 49
        Me.cbo詳細4.TabStop = False
        Me.cbo詳細4.Tag = "1"
        '
        'lbl詳細4_NM
        '
        Me.lbl詳細4_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細4_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細4_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細4_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細4_NM.Location = New System.Drawing.Point(164, 280)
        Me.lbl詳細4_NM.Name = "lbl詳細4_NM"
        Me.lbl詳細4_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細4_NM.TabIndex = 48
        Me.lbl詳細4_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細4
        '
        Me.txt詳細4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細4.Location = New System.Drawing.Point(108, 280)
        Me.txt詳細4.MaxLength = 3
        Me.txt詳細4.Name = "txt詳細4"
        Me.txt詳細4.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細4.NnsDecimal = 0
        Me.txt詳細4.NnsDefault = "0"
        Me.txt詳細4.NnsErrValue = False
        Me.txt詳細4.NnsExitCheck = True
        Me.txt詳細4.NnsFormat = ""
        Me.txt詳細4.NnsMaxByte = CType(32767, Short)
        Me.txt詳細4.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細4.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細4.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細4.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細4.NnsNextFocus = True
        Me.txt詳細4.NnsOnlyChar = ""
        Me.txt詳細4.NnsSelAll = True
        Me.txt詳細4.Nnsﾏｲﾅｽ = False
        Me.txt詳細4.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細4.TabIndex = 6
        Me.txt詳細4.Tag = "4"
        Me.txt詳細4.Text = "123"
        Me.txt詳細4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl企画名4
        '
        Me.lbl企画名4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名4.ForeColor = System.Drawing.Color.White
        Me.lbl企画名4.Location = New System.Drawing.Point(4, 280)
        Me.lbl企画名4.Name = "lbl企画名4"
        Me.lbl企画名4.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名4.TabIndex = 46
        Me.lbl企画名4.Text = "アイテム詳細 :"
        Me.lbl企画名4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo詳細5
        '
        Me.cbo詳細5.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細5.FormattingEnabled = True
        Me.cbo詳細5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細5.Location = New System.Drawing.Point(144, 304)
        Me.cbo詳細5.MaxDropDownItems = 10
        Me.cbo詳細5.Name = "cbo詳細5"
        Me.cbo詳細5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細5.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細5.TabIndex = 53
        Me.cbo詳細5.TabStop = False
        Me.cbo詳細5.Tag = "1"
        '
        'lbl詳細5_NM
        '
        Me.lbl詳細5_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細5_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細5_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細5_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細5_NM.Location = New System.Drawing.Point(164, 304)
        Me.lbl詳細5_NM.Name = "lbl詳細5_NM"
        Me.lbl詳細5_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細5_NM.TabIndex = 52
        Me.lbl詳細5_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細5
        '
        Me.txt詳細5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細5.Location = New System.Drawing.Point(108, 304)
        Me.txt詳細5.MaxLength = 3
        Me.txt詳細5.Name = "txt詳細5"
        Me.txt詳細5.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細5.NnsDecimal = 0
        Me.txt詳細5.NnsDefault = "0"
        Me.txt詳細5.NnsErrValue = False
        Me.txt詳細5.NnsExitCheck = True
        Me.txt詳細5.NnsFormat = ""
        Me.txt詳細5.NnsMaxByte = CType(32767, Short)
        Me.txt詳細5.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細5.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細5.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細5.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細5.NnsNextFocus = True
        Me.txt詳細5.NnsOnlyChar = ""
        Me.txt詳細5.NnsSelAll = True
        Me.txt詳細5.Nnsﾏｲﾅｽ = False
        Me.txt詳細5.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細5.TabIndex = 7
        Me.txt詳細5.Tag = "4"
        Me.txt詳細5.Text = "123"
        Me.txt詳細5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl企画名5
        '
        Me.lbl企画名5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名5.ForeColor = System.Drawing.Color.White
        Me.lbl企画名5.Location = New System.Drawing.Point(4, 304)
        Me.lbl企画名5.Name = "lbl企画名5"
        Me.lbl企画名5.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名5.TabIndex = 50
        Me.lbl企画名5.Text = "アイテム詳細 :"
        Me.lbl企画名5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo詳細6
        '
        Me.cbo詳細6.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cbo詳細6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo詳細6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbo詳細6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo詳細6.FormattingEnabled = True
        Me.cbo詳細6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cbo詳細6.Location = New System.Drawing.Point(144, 328)
        Me.cbo詳細6.MaxDropDownItems = 10
        Me.cbo詳細6.Name = "cbo詳細6"
        Me.cbo詳細6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo詳細6.Size = New System.Drawing.Size(20, 23)
        Me.cbo詳細6.TabIndex = 57
        Me.cbo詳細6.TabStop = False
        Me.cbo詳細6.Tag = "1"
        '
        'lbl詳細6_NM
        '
        Me.lbl詳細6_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl詳細6_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl詳細6_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl詳細6_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl詳細6_NM.Location = New System.Drawing.Point(164, 328)
        Me.lbl詳細6_NM.Name = "lbl詳細6_NM"
        Me.lbl詳細6_NM.Size = New System.Drawing.Size(208, 22)
        Me.lbl詳細6_NM.TabIndex = 56
        Me.lbl詳細6_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt詳細6
        '
        Me.txt詳細6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt詳細6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt詳細6.Location = New System.Drawing.Point(108, 328)
        Me.txt詳細6.MaxLength = 3
        Me.txt詳細6.Name = "txt詳細6"
        Me.txt詳細6.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txt詳細6.NnsDecimal = 0
        Me.txt詳細6.NnsDefault = "0"
        Me.txt詳細6.NnsErrValue = False
        Me.txt詳細6.NnsExitCheck = True
        Me.txt詳細6.NnsFormat = ""
        Me.txt詳細6.NnsMaxByte = CType(32767, Short)
        Me.txt詳細6.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt詳細6.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt詳細6.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txt詳細6.NnsMsg = "入力の値が正しくありません"
        Me.txt詳細6.NnsNextFocus = True
        Me.txt詳細6.NnsOnlyChar = ""
        Me.txt詳細6.NnsSelAll = True
        Me.txt詳細6.Nnsﾏｲﾅｽ = False
        Me.txt詳細6.Size = New System.Drawing.Size(38, 22)
        Me.txt詳細6.TabIndex = 8
        Me.txt詳細6.Tag = "4"
        Me.txt詳細6.Text = "123"
        Me.txt詳細6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl企画名6
        '
        Me.lbl企画名6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl企画名6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl企画名6.ForeColor = System.Drawing.Color.White
        Me.lbl企画名6.Location = New System.Drawing.Point(4, 328)
        Me.lbl企画名6.Name = "lbl企画名6"
        Me.lbl企画名6.Size = New System.Drawing.Size(104, 22)
        Me.lbl企画名6.TabIndex = 54
        Me.lbl企画名6.Text = "アイテム詳細 :"
        Me.lbl企画名6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl品番
        '
        Me.lbl品番.BackColor = System.Drawing.Color.White
        Me.lbl品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl品番.Location = New System.Drawing.Point(5, 56)
        Me.lbl品番.Name = "lbl品番"
        Me.lbl品番.Size = New System.Drawing.Size(170, 22)
        Me.lbl品番.TabIndex = 58
        Me.lbl品番.Text = "123"
        Me.lbl品番.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl品番名称
        '
        Me.lbl品番名称.BackColor = System.Drawing.Color.White
        Me.lbl品番名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番名称.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl品番名称.Location = New System.Drawing.Point(5, 80)
        Me.lbl品番名称.Name = "lbl品番名称"
        Me.lbl品番名称.Size = New System.Drawing.Size(170, 22)
        Me.lbl品番名称.TabIndex = 59
        Me.lbl品番名称.Text = "123"
        Me.lbl品番名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblITEM
        '
        Me.lblITEM.BackColor = System.Drawing.Color.White
        Me.lblITEM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblITEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblITEM.Location = New System.Drawing.Point(200, 56)
        Me.lblITEM.Name = "lblITEM"
        Me.lblITEM.Size = New System.Drawing.Size(170, 22)
        Me.lblITEM.TabIndex = 60
        Me.lblITEM.Text = "123"
        Me.lblITEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(16, 432)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 32)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "F1 閉じる"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Orange
        Me.Label5.Location = New System.Drawing.Point(4, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(368, 26)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "品番情報設定"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboタグ種別
        '
        Me.cboタグ種別.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboタグ種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboタグ種別.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboタグ種別.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboタグ種別.FormattingEnabled = True
        Me.cboタグ種別.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboタグ種別.Location = New System.Drawing.Point(144, 392)
        Me.cboタグ種別.MaxDropDownItems = 10
        Me.cboタグ種別.Name = "cboタグ種別"
        Me.cboタグ種別.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboタグ種別.Size = New System.Drawing.Size(20, 23)
        Me.cboタグ種別.TabIndex = 65
        Me.cboタグ種別.TabStop = False
        Me.cboタグ種別.Tag = "1"
        '
        'lblタグ種別_NM
        '
        Me.lblタグ種別_NM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblタグ種別_NM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblタグ種別_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblタグ種別_NM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblタグ種別_NM.Location = New System.Drawing.Point(164, 392)
        Me.lblタグ種別_NM.Name = "lblタグ種別_NM"
        Me.lblタグ種別_NM.Size = New System.Drawing.Size(208, 21)
        Me.lblタグ種別_NM.TabIndex = 64
        Me.lblタグ種別_NM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtタグ種別
        '
        Me.txtタグ種別.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtタグ種別.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtタグ種別.Location = New System.Drawing.Point(108, 392)
        Me.txtタグ種別.MaxLength = 3
        Me.txtタグ種別.Name = "txtタグ種別"
        Me.txtタグ種別.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txtタグ種別.NnsDecimal = 0
        Me.txtタグ種別.NnsDefault = "0"
        Me.txtタグ種別.NnsErrValue = False
        Me.txtタグ種別.NnsExitCheck = True
        Me.txtタグ種別.NnsFormat = ""
        Me.txtタグ種別.NnsMaxByte = CType(32767, Short)
        Me.txtタグ種別.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtタグ種別.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtタグ種別.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txtタグ種別.NnsMsg = "入力の値が正しくありません"
        Me.txtタグ種別.NnsNextFocus = True
        Me.txtタグ種別.NnsOnlyChar = ""
        Me.txtタグ種別.NnsSelAll = True
        Me.txtタグ種別.Nnsﾏｲﾅｽ = False
        Me.txtタグ種別.Size = New System.Drawing.Size(38, 22)
        Me.txtタグ種別.TabIndex = 10
        Me.txtタグ種別.Tag = "4"
        Me.txtタグ種別.Text = "123"
        Me.txtタグ種別.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(4, 392)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 23)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "タグ種別 :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMaker
        '
        Me.cboMaker.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboMaker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaker.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboMaker.FormattingEnabled = True
        Me.cboMaker.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboMaker.Location = New System.Drawing.Point(192, 112)
        Me.cboMaker.MaxDropDownItems = 10
        Me.cboMaker.Name = "cboMaker"
        Me.cboMaker.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMaker.Size = New System.Drawing.Size(20, 23)
        Me.cboMaker.TabIndex = 69
        Me.cboMaker.TabStop = False
        Me.cboMaker.Tag = "1"
        Me.cboMaker.Visible = False
        '
        'lblMakerNM
        '
        Me.lblMakerNM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMakerNM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMakerNM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakerNM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMakerNM.Location = New System.Drawing.Point(212, 112)
        Me.lblMakerNM.Name = "lblMakerNM"
        Me.lblMakerNM.Size = New System.Drawing.Size(160, 21)
        Me.lblMakerNM.TabIndex = 68
        Me.lblMakerNM.Text = "123456789A123456789B"
        Me.lblMakerNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMakerNM.Visible = False
        '
        'txtMaker
        '
        Me.txtMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMaker.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaker.Location = New System.Drawing.Point(107, 112)
        Me.txtMaker.MaxLength = 9
        Me.txtMaker.Name = "txtMaker"
        Me.txtMaker.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Normal
        Me.txtMaker.NnsDecimal = 0
        Me.txtMaker.NnsDefault = "0"
        Me.txtMaker.NnsErrValue = False
        Me.txtMaker.NnsExitCheck = True
        Me.txtMaker.NnsFormat = ""
        Me.txtMaker.NnsMaxByte = CType(32767, Short)
        Me.txtMaker.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtMaker.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMaker.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字用
        Me.txtMaker.NnsMsg = "入力の値が正しくありません"
        Me.txtMaker.NnsNextFocus = True
        Me.txtMaker.NnsOnlyChar = ""
        Me.txtMaker.NnsSelAll = True
        Me.txtMaker.Nnsﾏｲﾅｽ = False
        Me.txtMaker.Size = New System.Drawing.Size(85, 22)
        Me.txtMaker.TabIndex = 0
        Me.txtMaker.Tag = "4"
        Me.txtMaker.Text = "123456789"
        Me.txtMaker.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaker.Visible = False
        '
        'lblMakerCD
        '
        Me.lblMakerCD.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMakerCD.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakerCD.ForeColor = System.Drawing.Color.White
        Me.lblMakerCD.Location = New System.Drawing.Point(3, 112)
        Me.lblMakerCD.Name = "lblMakerCD"
        Me.lblMakerCD.Size = New System.Drawing.Size(105, 23)
        Me.lblMakerCD.TabIndex = 67
        Me.lblMakerCD.Text = "ブランド *:"
        Me.lblMakerCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMakerCD.Visible = False
        '
        'frm品番情報
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(376, 471)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboMaker)
        Me.Controls.Add(Me.lblMakerNM)
        Me.Controls.Add(Me.txtMaker)
        Me.Controls.Add(Me.lblMakerCD)
        Me.Controls.Add(Me.cboタグ種別)
        Me.Controls.Add(Me.lblタグ種別_NM)
        Me.Controls.Add(Me.txtタグ種別)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblITEM)
        Me.Controls.Add(Me.lbl品番名称)
        Me.Controls.Add(Me.lbl品番)
        Me.Controls.Add(Me.cbo詳細6)
        Me.Controls.Add(Me.lbl詳細6_NM)
        Me.Controls.Add(Me.txt詳細6)
        Me.Controls.Add(Me.lbl企画名6)
        Me.Controls.Add(Me.cbo詳細5)
        Me.Controls.Add(Me.lbl詳細5_NM)
        Me.Controls.Add(Me.txt詳細5)
        Me.Controls.Add(Me.lbl企画名5)
        Me.Controls.Add(Me.cbo詳細4)
        Me.Controls.Add(Me.lbl詳細4_NM)
        Me.Controls.Add(Me.txt詳細4)
        Me.Controls.Add(Me.lbl企画名4)
        Me.Controls.Add(Me.cbo詳細3)
        Me.Controls.Add(Me.lbl詳細3_NM)
        Me.Controls.Add(Me.txt詳細3)
        Me.Controls.Add(Me.lbl企画名3)
        Me.Controls.Add(Me.cbo詳細2)
        Me.Controls.Add(Me.lbl詳細2_NM)
        Me.Controls.Add(Me.txt詳細2)
        Me.Controls.Add(Me.lbl企画名2)
        Me.Controls.Add(Me.cbo品番区分)
        Me.Controls.Add(Me.lbl品番区分_NM)
        Me.Controls.Add(Me.txt品番区分)
        Me.Controls.Add(Me.cbo詳細1)
        Me.Controls.Add(Me.lbl詳細1_NM)
        Me.Controls.Add(Me.txt詳細1)
        Me.Controls.Add(Me.cbo買取委託)
        Me.Controls.Add(Me.lbl買取委託_NM)
        Me.Controls.Add(Me.txt買取委託)
        Me.Controls.Add(Me.cbo季節)
        Me.Controls.Add(Me.lbl季節_NM)
        Me.Controls.Add(Me.txt季節)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl企画名1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn設定)
        Me.Name = "frm品番情報"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "品番情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn設定 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl企画名1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt季節 As NnsTextBox.NnsTextBox
    Friend WithEvents cbo季節 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl季節_NM As System.Windows.Forms.Label
    Friend WithEvents cbo買取委託 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl買取委託_NM As System.Windows.Forms.Label
    Friend WithEvents txt買取委託 As NnsTextBox.NnsTextBox
    Friend WithEvents cbo詳細1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細1_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細1 As NnsTextBox.NnsTextBox
    Friend WithEvents cbo品番区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl品番区分_NM As System.Windows.Forms.Label
    Friend WithEvents txt品番区分 As NnsTextBox.NnsTextBox
    Friend WithEvents cbo詳細2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細2_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細2 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl企画名2 As System.Windows.Forms.Label
    Friend WithEvents cbo詳細3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細3_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細3 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl企画名3 As System.Windows.Forms.Label
    Friend WithEvents cbo詳細4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細4_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細4 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl企画名4 As System.Windows.Forms.Label
    Friend WithEvents cbo詳細5 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細5_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細5 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl企画名5 As System.Windows.Forms.Label
    Friend WithEvents cbo詳細6 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl詳細6_NM As System.Windows.Forms.Label
    Friend WithEvents txt詳細6 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl企画名6 As System.Windows.Forms.Label
    Friend WithEvents lbl品番 As System.Windows.Forms.Label
    Friend WithEvents lbl品番名称 As System.Windows.Forms.Label
    Friend WithEvents lblITEM As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboタグ種別 As System.Windows.Forms.ComboBox
    Friend WithEvents lblタグ種別_NM As System.Windows.Forms.Label
    Friend WithEvents txtタグ種別 As NnsTextBox.NnsTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboMaker As System.Windows.Forms.ComboBox
    Friend WithEvents lblMakerNM As System.Windows.Forms.Label
    Friend WithEvents txtMaker As NnsTextBox.NnsTextBox
    Friend WithEvents lblMakerCD As System.Windows.Forms.Label
End Class
