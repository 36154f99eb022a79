Partial Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.lbl店舗 = New System.Windows.Forms.Label
Me.lbl大分類 = New System.Windows.Forms.Label
Me.lbl分類 = New System.Windows.Forms.Label
Me.CntFP = New cntFkeyPanel.cntFkeyPanel
Me.lbl処理区分 = New System.Windows.Forms.Label
Me.txt分類From = New NnsTextBox.NnsTextBox
Me.txt大分類From = New NnsTextBox.NnsTextBox
Me.txt店舗From = New NnsTextBox.NnsTextBox
Me.lbl部門 = New System.Windows.Forms.Label
Me.txt部門From = New NnsTextBox.NnsTextBox
Me.txt日付From = New NnsTextBox.NnsTextBox
Me.lbl日付 = New System.Windows.Forms.Label
Me.txt部門To = New NnsTextBox.NnsTextBox
Me.txt分類To = New NnsTextBox.NnsTextBox
Me.txt大分類To = New NnsTextBox.NnsTextBox
Me.txt店舗To = New NnsTextBox.NnsTextBox
Me.lbl部門から = New System.Windows.Forms.Label
Me.lbl分類から = New System.Windows.Forms.Label
Me.lbl大分類から = New System.Windows.Forms.Label
Me.lbl店舗から = New System.Windows.Forms.Label
Me.lbl日付NmFrom = New System.Windows.Forms.Label
Me.lbl店舗NmFrom = New System.Windows.Forms.Label
Me.lbl大分類NmFrom = New System.Windows.Forms.Label
Me.lbl分類NmFrom = New System.Windows.Forms.Label
Me.lbl部門NmFrom = New System.Windows.Forms.Label
Me.lbl部門NmTo = New System.Windows.Forms.Label
Me.lbl分類NmTo = New System.Windows.Forms.Label
Me.lbl大分類NmTo = New System.Windows.Forms.Label
Me.lbl店舗NmTo = New System.Windows.Forms.Label
Me.gbox_chk_1 = New System.Windows.Forms.GroupBox
Me.chk1_6 = New System.Windows.Forms.CheckBox
Me.chk1_5 = New System.Windows.Forms.CheckBox
Me.chk1_4 = New System.Windows.Forms.CheckBox
Me.chk1_3 = New System.Windows.Forms.CheckBox
Me.chk1_2 = New System.Windows.Forms.CheckBox
Me.chk1_1 = New System.Windows.Forms.CheckBox
Me.cbo部門From = New System.Windows.Forms.ComboBox
Me.cbo分類From = New System.Windows.Forms.ComboBox
Me.cbo大分類From = New System.Windows.Forms.ComboBox
Me.cbo店舗From = New System.Windows.Forms.ComboBox
Me.cbo部門To = New System.Windows.Forms.ComboBox
Me.cbo分類To = New System.Windows.Forms.ComboBox
Me.cbo大分類To = New System.Windows.Forms.ComboBox
Me.cbo店舗To = New System.Windows.Forms.ComboBox
Me.cbo日付From = New System.Windows.Forms.ComboBox
Me.lblMemo1 = New System.Windows.Forms.Label
Me.lbl店舗Note = New System.Windows.Forms.Label
Me.lbl日付Note = New System.Windows.Forms.Label
Me.lbl大分類Note = New System.Windows.Forms.Label
Me.lbl分類Note = New System.Windows.Forms.Label
Me.lbl部門Note = New System.Windows.Forms.Label
Me.txt日付To = New NnsTextBox.NnsTextBox
Me.mclMCalender = New System.Windows.Forms.MonthCalendar
Me.lbl仕入先Note = New System.Windows.Forms.Label
Me.lbl仕入先NmTo = New System.Windows.Forms.Label
Me.lbl仕入先NmFrom = New System.Windows.Forms.Label
Me.lbl仕入先から = New System.Windows.Forms.Label
Me.txt仕入先To = New NnsTextBox.NnsTextBox
Me.lbl仕入先 = New System.Windows.Forms.Label
Me.txt仕入先From = New NnsTextBox.NnsTextBox
Me.cbo仕入先from = New System.Windows.Forms.ComboBox
Me.cbo仕入先To = New System.Windows.Forms.ComboBox
Me.lblメーカーNote = New System.Windows.Forms.Label
Me.lblメーカーNmTo = New System.Windows.Forms.Label
Me.lblメーカーNmFrom = New System.Windows.Forms.Label
Me.lblメーカーから = New System.Windows.Forms.Label
Me.txtメーカーTo = New NnsTextBox.NnsTextBox
Me.lblメーカー = New System.Windows.Forms.Label
Me.txtメーカーFrom = New NnsTextBox.NnsTextBox
Me.cboメーカーFrom = New System.Windows.Forms.ComboBox
Me.cboメーカーTo = New System.Windows.Forms.ComboBox
Me.CntHP = New cntHaedPanel.cntHeadPanel
Me.dgvTEST1 = New System.Windows.Forms.DataGridView
Me.dgvTEST2 = New System.Windows.Forms.DataGridView
Me.gbox_rbn_1 = New System.Windows.Forms.GroupBox
Me.rbn1_6 = New System.Windows.Forms.RadioButton
Me.rbn1_5 = New System.Windows.Forms.RadioButton
Me.rbn1_4 = New System.Windows.Forms.RadioButton
Me.rbn1_3 = New System.Windows.Forms.RadioButton
Me.rbn1_2 = New System.Windows.Forms.RadioButton
Me.rbn1_1 = New System.Windows.Forms.RadioButton
Me.lbl日付から = New System.Windows.Forms.Label
Me.cbo日付To = New System.Windows.Forms.ComboBox
Me.lbl日付NmTo = New System.Windows.Forms.Label
Me.lbl年月NmFrom = New System.Windows.Forms.Label
Me.lbl年月 = New System.Windows.Forms.Label
Me.txt年月From = New NnsTextBox.NnsTextBox
Me.lbl年月Note = New System.Windows.Forms.Label
Me.cbo年月From = New System.Windows.Forms.ComboBox
Me.lbl年月から = New System.Windows.Forms.Label
Me.cbo年月To = New System.Windows.Forms.ComboBox
Me.txt年月To = New NnsTextBox.NnsTextBox
Me.lbl年月NmTo = New System.Windows.Forms.Label
Me.gbox_chk_2 = New System.Windows.Forms.GroupBox
Me.chk2_6 = New System.Windows.Forms.CheckBox
Me.chk2_5 = New System.Windows.Forms.CheckBox
Me.chk2_4 = New System.Windows.Forms.CheckBox
Me.chk2_3 = New System.Windows.Forms.CheckBox
Me.chk2_2 = New System.Windows.Forms.CheckBox
Me.chk2_1 = New System.Windows.Forms.CheckBox
Me.gbox_rbn_2 = New System.Windows.Forms.GroupBox
Me.rbn2_6 = New System.Windows.Forms.RadioButton
Me.rbn2_5 = New System.Windows.Forms.RadioButton
Me.rbn2_4 = New System.Windows.Forms.RadioButton
Me.rbn2_3 = New System.Windows.Forms.RadioButton
Me.rbn2_2 = New System.Windows.Forms.RadioButton
Me.rbn2_1 = New System.Windows.Forms.RadioButton
Me.txt商品To = New NnsTextBox.NnsTextBox
Me.lbl商品NmTo = New System.Windows.Forms.Label
Me.lbl商品から = New System.Windows.Forms.Label
Me.lbl商品NmFrom = New System.Windows.Forms.Label
Me.lbl商品 = New System.Windows.Forms.Label
Me.txt商品From = New NnsTextBox.NnsTextBox
Me.lbl商品Note = New System.Windows.Forms.Label
Me.cbo商品To = New System.Windows.Forms.ComboBox
Me.cbo商品From = New System.Windows.Forms.ComboBox
Me.txt得意先To = New NnsTextBox.NnsTextBox
Me.lbl得意先NmTo = New System.Windows.Forms.Label
Me.lbl得意先から = New System.Windows.Forms.Label
Me.lbl得意先NmFrom = New System.Windows.Forms.Label
Me.lbl得意先 = New System.Windows.Forms.Label
Me.txt得意先From = New NnsTextBox.NnsTextBox
Me.lbl得意先Note = New System.Windows.Forms.Label
Me.cbo得意先to = New System.Windows.Forms.ComboBox
Me.cbo得意先From = New System.Windows.Forms.ComboBox
Me.txt担当者To = New NnsTextBox.NnsTextBox
Me.lbl担当者NmTo = New System.Windows.Forms.Label
Me.lbl担当者から = New System.Windows.Forms.Label
Me.lbl担当者NmFrom = New System.Windows.Forms.Label
Me.lbl担当者 = New System.Windows.Forms.Label
Me.txt担当者From = New NnsTextBox.NnsTextBox
Me.lbl担当者Note = New System.Windows.Forms.Label
Me.cbo担当者To = New System.Windows.Forms.ComboBox
Me.cbo担当者From = New System.Windows.Forms.ComboBox
Me.txtクラスTo = New NnsTextBox.NnsTextBox
Me.lblクラスNmTo = New System.Windows.Forms.Label
Me.lblクラスから = New System.Windows.Forms.Label
Me.lblクラスNmFrom = New System.Windows.Forms.Label
Me.lblクラス = New System.Windows.Forms.Label
Me.txtクラスFrom = New NnsTextBox.NnsTextBox
Me.Label5 = New System.Windows.Forms.Label
Me.cboクラスTo = New System.Windows.Forms.ComboBox
Me.cboクラスFrom = New System.Windows.Forms.ComboBox
Me.txt委託To = New NnsTextBox.NnsTextBox
Me.lbl委託から = New System.Windows.Forms.Label
Me.lbl委託 = New System.Windows.Forms.Label
Me.txt委託From = New NnsTextBox.NnsTextBox
Me.lbl委託Note = New System.Windows.Forms.Label
Me.lblクラスNote = New System.Windows.Forms.Label
Me.txtレポートTo = New NnsTextBox.NnsTextBox
Me.lblレポートから = New System.Windows.Forms.Label
Me.lblレポート = New System.Windows.Forms.Label
Me.txtレポートFrom = New NnsTextBox.NnsTextBox
Me.lblレポートNote = New System.Windows.Forms.Label
Me.txtレジTo = New NnsTextBox.NnsTextBox
Me.lblレジから = New System.Windows.Forms.Label
Me.lblレジ = New System.Windows.Forms.Label
Me.txtレジFrom = New NnsTextBox.NnsTextBox
Me.lblレジNote = New System.Windows.Forms.Label
Me.gbox_chk_1.SuspendLayout()
CType(Me.dgvTEST1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.dgvTEST2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gbox_rbn_1.SuspendLayout()
Me.gbox_chk_2.SuspendLayout()
Me.gbox_rbn_2.SuspendLayout()
Me.SuspendLayout()
'
'lbl店舗
'
Me.lbl店舗.BackColor = System.Drawing.Color.Transparent
Me.lbl店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl店舗.Location = New System.Drawing.Point(36, 96)
Me.lbl店舗.Name = "lbl店舗"
Me.lbl店舗.Size = New System.Drawing.Size(150, 28)
Me.lbl店舗.TabIndex = 0
Me.lbl店舗.Text = "店舗:"
Me.lbl店舗.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl店舗.Visible = False
'
'lbl大分類
'
Me.lbl大分類.BackColor = System.Drawing.Color.Transparent
Me.lbl大分類.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl大分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl大分類.Location = New System.Drawing.Point(32, 200)
Me.lbl大分類.Name = "lbl大分類"
Me.lbl大分類.Size = New System.Drawing.Size(150, 28)
Me.lbl大分類.TabIndex = 0
Me.lbl大分類.Tag = "5"
Me.lbl大分類.Text = "大分類:"
Me.lbl大分類.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl大分類.Visible = False
'
'lbl分類
'
Me.lbl分類.BackColor = System.Drawing.Color.Transparent
Me.lbl分類.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl分類.Location = New System.Drawing.Point(32, 252)
Me.lbl分類.Name = "lbl分類"
Me.lbl分類.Size = New System.Drawing.Size(150, 28)
Me.lbl分類.TabIndex = 0
Me.lbl分類.Tag = "7"
Me.lbl分類.Text = "分類:"
Me.lbl分類.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl分類.Visible = False
'
'CntFP
'
Me.CntFP.Location = New System.Drawing.Point(0, 616)
Me.CntFP.Name = "CntFP"
Me.CntFP.Size = New System.Drawing.Size(1012, 100)
Me.CntFP.TabIndex = 0
Me.CntFP.TabStop = False
'
'lbl処理区分
'
Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl処理区分.Location = New System.Drawing.Point(4, 60)
Me.lbl処理区分.Name = "lbl処理区分"
Me.lbl処理区分.Size = New System.Drawing.Size(253, 28)
Me.lbl処理区分.TabIndex = 0
Me.lbl処理区分.TextAlign = System.Drawing.ContentAlignment.BottomLeft
'
'txt分類From
'
Me.txt分類From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt分類From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt分類From.Location = New System.Drawing.Point(184, 252)
Me.txt分類From.MaxLength = 4
Me.txt分類From.Name = "txt分類From"
Me.txt分類From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt分類From.NnsDecimal = 0
Me.txt分類From.NnsDefault = ""
Me.txt分類From.NnsErrValue = False
Me.txt分類From.NnsExitCheck = True
Me.txt分類From.NnsFormat = "###0"
Me.txt分類From.NnsMaxByte = 4
Me.txt分類From.NnsMaxValue = CType(9999, Decimal)
Me.txt分類From.NnsMinValue = CType(0, Decimal)
Me.txt分類From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt分類From.NnsMsg = "入力は 0-9999 です。"
Me.txt分類From.NnsNextFocus = True
Me.txt分類From.NnsOnlyChar = ""
Me.txt分類From.NnsSelAll = True
Me.txt分類From.Nnsﾏｲﾅｽ = False
Me.txt分類From.Size = New System.Drawing.Size(183, 28)
Me.txt分類From.TabIndex = 9
Me.txt分類From.Tag = "9"
Me.txt分類From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt分類From.Visible = False
'
'txt大分類From
'
Me.txt大分類From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt大分類From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt大分類From.Location = New System.Drawing.Point(184, 200)
Me.txt大分類From.MaxLength = 4
Me.txt大分類From.Name = "txt大分類From"
Me.txt大分類From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt大分類From.NnsDecimal = 0
Me.txt大分類From.NnsDefault = ""
Me.txt大分類From.NnsErrValue = False
Me.txt大分類From.NnsExitCheck = True
Me.txt大分類From.NnsFormat = "###0"
Me.txt大分類From.NnsMaxByte = 4
Me.txt大分類From.NnsMaxValue = CType(9999, Decimal)
Me.txt大分類From.NnsMinValue = CType(0, Decimal)
Me.txt大分類From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt大分類From.NnsMsg = "入力は 0-9999 です。"
Me.txt大分類From.NnsNextFocus = True
Me.txt大分類From.NnsOnlyChar = ""
Me.txt大分類From.NnsSelAll = True
Me.txt大分類From.Nnsﾏｲﾅｽ = False
Me.txt大分類From.Size = New System.Drawing.Size(183, 28)
Me.txt大分類From.TabIndex = 7
Me.txt大分類From.Tag = "7"
Me.txt大分類From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt大分類From.Visible = False
'
'txt店舗From
'
Me.txt店舗From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt店舗From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt店舗From.Location = New System.Drawing.Point(184, 96)
Me.txt店舗From.MaxLength = 5
Me.txt店舗From.Name = "txt店舗From"
Me.txt店舗From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt店舗From.NnsDecimal = 0
Me.txt店舗From.NnsDefault = ""
Me.txt店舗From.NnsErrValue = False
Me.txt店舗From.NnsExitCheck = True
Me.txt店舗From.NnsFormat = "####0"
Me.txt店舗From.NnsMaxByte = 5
Me.txt店舗From.NnsMaxValue = CType(99999, Decimal)
Me.txt店舗From.NnsMinValue = CType(0, Decimal)
Me.txt店舗From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt店舗From.NnsMsg = "入力は 0-99999 です。"
Me.txt店舗From.NnsNextFocus = True
Me.txt店舗From.NnsOnlyChar = ""
Me.txt店舗From.NnsSelAll = True
Me.txt店舗From.Nnsﾏｲﾅｽ = False
Me.txt店舗From.Size = New System.Drawing.Size(183, 28)
Me.txt店舗From.TabIndex = 1
Me.txt店舗From.Tag = "1"
Me.txt店舗From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt店舗From.Visible = False
'
'lbl部門
'
Me.lbl部門.BackColor = System.Drawing.Color.Transparent
Me.lbl部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl部門.Location = New System.Drawing.Point(32, 304)
Me.lbl部門.Name = "lbl部門"
Me.lbl部門.Size = New System.Drawing.Size(150, 28)
Me.lbl部門.TabIndex = 8
Me.lbl部門.Tag = "9"
Me.lbl部門.Text = "部門:"
Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl部門.Visible = False
'
'txt部門From
'
Me.txt部門From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt部門From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt部門From.Location = New System.Drawing.Point(184, 304)
Me.txt部門From.MaxLength = 4
Me.txt部門From.Name = "txt部門From"
Me.txt部門From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt部門From.NnsDecimal = 0
Me.txt部門From.NnsDefault = ""
Me.txt部門From.NnsErrValue = False
Me.txt部門From.NnsExitCheck = True
Me.txt部門From.NnsFormat = "###0"
Me.txt部門From.NnsMaxByte = 4
Me.txt部門From.NnsMaxValue = CType(9999, Decimal)
Me.txt部門From.NnsMinValue = CType(0, Decimal)
Me.txt部門From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt部門From.NnsMsg = "入力は 0-9999 です。"
Me.txt部門From.NnsNextFocus = True
Me.txt部門From.NnsOnlyChar = ""
Me.txt部門From.NnsSelAll = True
Me.txt部門From.Nnsﾏｲﾅｽ = False
Me.txt部門From.Size = New System.Drawing.Size(183, 28)
Me.txt部門From.TabIndex = 11
Me.txt部門From.Tag = "11"
Me.txt部門From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt部門From.Visible = False
'
'txt日付From
'
Me.txt日付From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt日付From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt日付From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt日付From.Location = New System.Drawing.Point(228, 148)
Me.txt日付From.MaxLength = 8
Me.txt日付From.Name = "txt日付From"
Me.txt日付From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt日付From.NnsDecimal = 0
Me.txt日付From.NnsDefault = ""
Me.txt日付From.NnsErrValue = False
Me.txt日付From.NnsExitCheck = True
Me.txt日付From.NnsFormat = "0000/00/00"
Me.txt日付From.NnsMaxByte = 8
Me.txt日付From.NnsMaxValue = CType(99999999, Decimal)
Me.txt日付From.NnsMinValue = CType(1, Decimal)
Me.txt日付From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATE
Me.txt日付From.NnsMsg = "入力は 日付 です。"
Me.txt日付From.NnsNextFocus = True
Me.txt日付From.NnsOnlyChar = ""
Me.txt日付From.NnsSelAll = True
Me.txt日付From.Nnsﾏｲﾅｽ = False
Me.txt日付From.Size = New System.Drawing.Size(183, 28)
Me.txt日付From.TabIndex = 5
Me.txt日付From.Tag = "5"
Me.txt日付From.Text = "12345678901234"
Me.txt日付From.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txt日付From.Visible = False
'
'lbl日付
'
Me.lbl日付.BackColor = System.Drawing.Color.Transparent
Me.lbl日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl日付.Location = New System.Drawing.Point(32, 148)
Me.lbl日付.Name = "lbl日付"
Me.lbl日付.Size = New System.Drawing.Size(150, 28)
Me.lbl日付.TabIndex = 56
Me.lbl日付.Tag = "3"
Me.lbl日付.Text = "日付:"
Me.lbl日付.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl日付.Visible = False
'
'txt部門To
'
Me.txt部門To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt部門To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt部門To.Location = New System.Drawing.Point(212, 316)
Me.txt部門To.MaxLength = 5
Me.txt部門To.Name = "txt部門To"
Me.txt部門To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt部門To.NnsDecimal = 0
Me.txt部門To.NnsDefault = ""
Me.txt部門To.NnsErrValue = False
Me.txt部門To.NnsExitCheck = True
Me.txt部門To.NnsFormat = "###0"
Me.txt部門To.NnsMaxByte = 4
Me.txt部門To.NnsMaxValue = CType(9999, Decimal)
Me.txt部門To.NnsMinValue = CType(0, Decimal)
Me.txt部門To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt部門To.NnsMsg = "入力は 0-9999 です。"
Me.txt部門To.NnsNextFocus = True
Me.txt部門To.NnsOnlyChar = ""
Me.txt部門To.NnsSelAll = True
Me.txt部門To.Nnsﾏｲﾅｽ = False
Me.txt部門To.Size = New System.Drawing.Size(183, 28)
Me.txt部門To.TabIndex = 12
Me.txt部門To.Tag = "12"
Me.txt部門To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt部門To.Visible = False
'
'txt分類To
'
Me.txt分類To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt分類To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt分類To.Location = New System.Drawing.Point(208, 264)
Me.txt分類To.MaxLength = 4
Me.txt分類To.Name = "txt分類To"
Me.txt分類To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt分類To.NnsDecimal = 0
Me.txt分類To.NnsDefault = ""
Me.txt分類To.NnsErrValue = False
Me.txt分類To.NnsExitCheck = True
Me.txt分類To.NnsFormat = "###0"
Me.txt分類To.NnsMaxByte = 4
Me.txt分類To.NnsMaxValue = CType(9999, Decimal)
Me.txt分類To.NnsMinValue = CType(0, Decimal)
Me.txt分類To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt分類To.NnsMsg = "入力は 0-9999 です。"
Me.txt分類To.NnsNextFocus = True
Me.txt分類To.NnsOnlyChar = ""
Me.txt分類To.NnsSelAll = True
Me.txt分類To.Nnsﾏｲﾅｽ = False
Me.txt分類To.Size = New System.Drawing.Size(183, 28)
Me.txt分類To.TabIndex = 10
Me.txt分類To.Tag = "10"
Me.txt分類To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt分類To.Visible = False
'
'txt大分類To
'
Me.txt大分類To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt大分類To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt大分類To.Location = New System.Drawing.Point(204, 208)
Me.txt大分類To.MaxLength = 5
Me.txt大分類To.Name = "txt大分類To"
Me.txt大分類To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt大分類To.NnsDecimal = 0
Me.txt大分類To.NnsDefault = ""
Me.txt大分類To.NnsErrValue = False
Me.txt大分類To.NnsExitCheck = True
Me.txt大分類To.NnsFormat = "###0"
Me.txt大分類To.NnsMaxByte = 4
Me.txt大分類To.NnsMaxValue = CType(9999, Decimal)
Me.txt大分類To.NnsMinValue = CType(0, Decimal)
Me.txt大分類To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt大分類To.NnsMsg = "入力は 0-9999 です。"
Me.txt大分類To.NnsNextFocus = True
Me.txt大分類To.NnsOnlyChar = ""
Me.txt大分類To.NnsSelAll = True
Me.txt大分類To.Nnsﾏｲﾅｽ = False
Me.txt大分類To.Size = New System.Drawing.Size(183, 28)
Me.txt大分類To.TabIndex = 8
Me.txt大分類To.Tag = "8"
Me.txt大分類To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt大分類To.Visible = False
'
'txt店舗To
'
Me.txt店舗To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt店舗To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt店舗To.Location = New System.Drawing.Point(208, 104)
Me.txt店舗To.MaxLength = 5
Me.txt店舗To.Name = "txt店舗To"
Me.txt店舗To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt店舗To.NnsDecimal = 0
Me.txt店舗To.NnsDefault = ""
Me.txt店舗To.NnsErrValue = False
Me.txt店舗To.NnsExitCheck = True
Me.txt店舗To.NnsFormat = "####0"
Me.txt店舗To.NnsMaxByte = 5
Me.txt店舗To.NnsMaxValue = CType(99999, Decimal)
Me.txt店舗To.NnsMinValue = CType(0, Decimal)
Me.txt店舗To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt店舗To.NnsMsg = "入力は 0-99999 です。"
Me.txt店舗To.NnsNextFocus = True
Me.txt店舗To.NnsOnlyChar = ""
Me.txt店舗To.NnsSelAll = True
Me.txt店舗To.Nnsﾏｲﾅｽ = False
Me.txt店舗To.Size = New System.Drawing.Size(183, 28)
Me.txt店舗To.TabIndex = 2
Me.txt店舗To.Tag = "2"
Me.txt店舗To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt店舗To.Visible = False
'
'lbl部門から
'
Me.lbl部門から.BackColor = System.Drawing.Color.Transparent
Me.lbl部門から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl部門から.Enabled = False
Me.lbl部門から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl部門から.Location = New System.Drawing.Point(388, 304)
Me.lbl部門から.Name = "lbl部門から"
Me.lbl部門から.Size = New System.Drawing.Size(30, 28)
Me.lbl部門から.TabIndex = 88
Me.lbl部門から.Text = "～"
Me.lbl部門から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl部門から.Visible = False
'
'lbl分類から
'
Me.lbl分類から.BackColor = System.Drawing.Color.Transparent
Me.lbl分類から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl分類から.Enabled = False
Me.lbl分類から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl分類から.Location = New System.Drawing.Point(388, 252)
Me.lbl分類から.Name = "lbl分類から"
Me.lbl分類から.Size = New System.Drawing.Size(30, 28)
Me.lbl分類から.TabIndex = 85
Me.lbl分類から.Text = "～"
Me.lbl分類から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl分類から.Visible = False
'
'lbl大分類から
'
Me.lbl大分類から.BackColor = System.Drawing.Color.Transparent
Me.lbl大分類から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl大分類から.Enabled = False
Me.lbl大分類から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl大分類から.Location = New System.Drawing.Point(388, 200)
Me.lbl大分類から.Name = "lbl大分類から"
Me.lbl大分類から.Size = New System.Drawing.Size(30, 28)
Me.lbl大分類から.TabIndex = 84
Me.lbl大分類から.Text = "～"
Me.lbl大分類から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl大分類から.Visible = False
'
'lbl店舗から
'
Me.lbl店舗から.BackColor = System.Drawing.Color.Transparent
Me.lbl店舗から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl店舗から.Enabled = False
Me.lbl店舗から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl店舗から.Location = New System.Drawing.Point(388, 96)
Me.lbl店舗から.Name = "lbl店舗から"
Me.lbl店舗から.Size = New System.Drawing.Size(30, 28)
Me.lbl店舗から.TabIndex = 87
Me.lbl店舗から.Text = "～～"
Me.lbl店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl店舗から.Visible = False
'
'lbl日付NmFrom
'
Me.lbl日付NmFrom.AutoEllipsis = True
Me.lbl日付NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl日付NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl日付NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl日付NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl日付NmFrom.Location = New System.Drawing.Point(184, 176)
Me.lbl日付NmFrom.Name = "lbl日付NmFrom"
Me.lbl日付NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl日付NmFrom.TabIndex = 148
Me.lbl日付NmFrom.Text = "　"
Me.lbl日付NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl日付NmFrom.Visible = False
'
'lbl店舗NmFrom
'
Me.lbl店舗NmFrom.AutoEllipsis = True
Me.lbl店舗NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl店舗NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl店舗NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl店舗NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl店舗NmFrom.Location = New System.Drawing.Point(184, 124)
Me.lbl店舗NmFrom.Name = "lbl店舗NmFrom"
Me.lbl店舗NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl店舗NmFrom.TabIndex = 150
Me.lbl店舗NmFrom.Text = "　"
Me.lbl店舗NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl店舗NmFrom.Visible = False
'
'lbl大分類NmFrom
'
Me.lbl大分類NmFrom.AutoEllipsis = True
Me.lbl大分類NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl大分類NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl大分類NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl大分類NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl大分類NmFrom.Location = New System.Drawing.Point(184, 228)
Me.lbl大分類NmFrom.Name = "lbl大分類NmFrom"
Me.lbl大分類NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl大分類NmFrom.TabIndex = 151
Me.lbl大分類NmFrom.Text = "　"
Me.lbl大分類NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl大分類NmFrom.Visible = False
'
'lbl分類NmFrom
'
Me.lbl分類NmFrom.AutoEllipsis = True
Me.lbl分類NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl分類NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl分類NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl分類NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl分類NmFrom.Location = New System.Drawing.Point(184, 280)
Me.lbl分類NmFrom.Name = "lbl分類NmFrom"
Me.lbl分類NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl分類NmFrom.TabIndex = 152
Me.lbl分類NmFrom.Text = "　"
Me.lbl分類NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl分類NmFrom.Visible = False
'
'lbl部門NmFrom
'
Me.lbl部門NmFrom.AutoEllipsis = True
Me.lbl部門NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl部門NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl部門NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl部門NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl部門NmFrom.Location = New System.Drawing.Point(184, 332)
Me.lbl部門NmFrom.Name = "lbl部門NmFrom"
Me.lbl部門NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl部門NmFrom.TabIndex = 153
Me.lbl部門NmFrom.Text = "　"
Me.lbl部門NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl部門NmFrom.Visible = False
'
'lbl部門NmTo
'
Me.lbl部門NmTo.AutoEllipsis = True
Me.lbl部門NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl部門NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl部門NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl部門NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl部門NmTo.Location = New System.Drawing.Point(212, 332)
Me.lbl部門NmTo.Name = "lbl部門NmTo"
Me.lbl部門NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl部門NmTo.TabIndex = 163
Me.lbl部門NmTo.Text = "　"
Me.lbl部門NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl部門NmTo.Visible = False
'
'lbl分類NmTo
'
Me.lbl分類NmTo.AutoEllipsis = True
Me.lbl分類NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl分類NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl分類NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl分類NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl分類NmTo.Location = New System.Drawing.Point(208, 276)
Me.lbl分類NmTo.Name = "lbl分類NmTo"
Me.lbl分類NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl分類NmTo.TabIndex = 162
Me.lbl分類NmTo.Text = "　"
Me.lbl分類NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl分類NmTo.Visible = False
'
'lbl大分類NmTo
'
Me.lbl大分類NmTo.AutoEllipsis = True
Me.lbl大分類NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl大分類NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl大分類NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl大分類NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl大分類NmTo.Location = New System.Drawing.Point(204, 224)
Me.lbl大分類NmTo.Name = "lbl大分類NmTo"
Me.lbl大分類NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl大分類NmTo.TabIndex = 161
Me.lbl大分類NmTo.Text = "　"
Me.lbl大分類NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl大分類NmTo.Visible = False
'
'lbl店舗NmTo
'
Me.lbl店舗NmTo.AutoEllipsis = True
Me.lbl店舗NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl店舗NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl店舗NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl店舗NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl店舗NmTo.Location = New System.Drawing.Point(220, 120)
Me.lbl店舗NmTo.Name = "lbl店舗NmTo"
Me.lbl店舗NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl店舗NmTo.TabIndex = 160
Me.lbl店舗NmTo.Text = "　"
Me.lbl店舗NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl店舗NmTo.Visible = False
'
'gbox_chk_1
'
Me.gbox_chk_1.Controls.Add(Me.chk1_6)
Me.gbox_chk_1.Controls.Add(Me.chk1_5)
Me.gbox_chk_1.Controls.Add(Me.chk1_4)
Me.gbox_chk_1.Controls.Add(Me.chk1_3)
Me.gbox_chk_1.Controls.Add(Me.chk1_2)
Me.gbox_chk_1.Controls.Add(Me.chk1_1)
Me.gbox_chk_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.gbox_chk_1.Location = New System.Drawing.Point(24, 456)
Me.gbox_chk_1.Name = "gbox_chk_1"
Me.gbox_chk_1.Size = New System.Drawing.Size(268, 62)
Me.gbox_chk_1.TabIndex = 31
Me.gbox_chk_1.TabStop = False
Me.gbox_chk_1.Tag = "0"
Me.gbox_chk_1.Text = "GroupBox_CHK1"
Me.gbox_chk_1.Visible = False
'
'chk1_6
'
Me.chk1_6.AutoSize = True
Me.chk1_6.Location = New System.Drawing.Point(224, 20)
Me.chk1_6.Name = "chk1_6"
Me.chk1_6.Size = New System.Drawing.Size(137, 25)
Me.chk1_6.TabIndex = 6
Me.chk1_6.Tag = "0"
Me.chk1_6.Text = "CheckBox5"
Me.chk1_6.UseVisualStyleBackColor = True
Me.chk1_6.Visible = False
'
'chk1_5
'
Me.chk1_5.AutoSize = True
Me.chk1_5.Location = New System.Drawing.Point(192, 20)
Me.chk1_5.Name = "chk1_5"
Me.chk1_5.Size = New System.Drawing.Size(137, 25)
Me.chk1_5.TabIndex = 5
Me.chk1_5.Tag = "0"
Me.chk1_5.Text = "CheckBox5"
Me.chk1_5.UseVisualStyleBackColor = True
Me.chk1_5.Visible = False
'
'chk1_4
'
Me.chk1_4.AutoSize = True
Me.chk1_4.Location = New System.Drawing.Point(156, 20)
Me.chk1_4.Name = "chk1_4"
Me.chk1_4.Size = New System.Drawing.Size(137, 25)
Me.chk1_4.TabIndex = 4
Me.chk1_4.Tag = "0"
Me.chk1_4.Text = "CheckBox4"
Me.chk1_4.UseVisualStyleBackColor = True
Me.chk1_4.Visible = False
'
'chk1_3
'
Me.chk1_3.AutoSize = True
Me.chk1_3.Location = New System.Drawing.Point(96, 20)
Me.chk1_3.Name = "chk1_3"
Me.chk1_3.Size = New System.Drawing.Size(137, 25)
Me.chk1_3.TabIndex = 3
Me.chk1_3.Tag = "0"
Me.chk1_3.Text = "CheckBox3"
Me.chk1_3.UseVisualStyleBackColor = True
Me.chk1_3.Visible = False
'
'chk1_2
'
Me.chk1_2.AutoSize = True
Me.chk1_2.Location = New System.Drawing.Point(44, 20)
Me.chk1_2.Name = "chk1_2"
Me.chk1_2.Size = New System.Drawing.Size(137, 25)
Me.chk1_2.TabIndex = 2
Me.chk1_2.Tag = "0"
Me.chk1_2.Text = "CheckBox2"
Me.chk1_2.UseVisualStyleBackColor = True
Me.chk1_2.Visible = False
'
'chk1_1
'
Me.chk1_1.AutoSize = True
Me.chk1_1.Location = New System.Drawing.Point(12, 20)
Me.chk1_1.Name = "chk1_1"
Me.chk1_1.Size = New System.Drawing.Size(137, 25)
Me.chk1_1.TabIndex = 1
Me.chk1_1.Tag = "0"
Me.chk1_1.Text = "CheckBox1"
Me.chk1_1.UseVisualStyleBackColor = True
Me.chk1_1.Visible = False
'
'cbo部門From
'
Me.cbo部門From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo部門From.FormattingEnabled = True
Me.cbo部門From.IntegralHeight = False
Me.cbo部門From.Location = New System.Drawing.Point(368, 304)
Me.cbo部門From.Name = "cbo部門From"
Me.cbo部門From.Size = New System.Drawing.Size(19, 28)
Me.cbo部門From.TabIndex = 273
Me.cbo部門From.TabStop = False
Me.cbo部門From.Visible = False
'
'cbo分類From
'
Me.cbo分類From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo分類From.FormattingEnabled = True
Me.cbo分類From.IntegralHeight = False
Me.cbo分類From.Location = New System.Drawing.Point(368, 252)
Me.cbo分類From.Name = "cbo分類From"
Me.cbo分類From.Size = New System.Drawing.Size(19, 28)
Me.cbo分類From.TabIndex = 272
Me.cbo分類From.TabStop = False
Me.cbo分類From.Visible = False
'
'cbo大分類From
'
Me.cbo大分類From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo大分類From.FormattingEnabled = True
Me.cbo大分類From.IntegralHeight = False
Me.cbo大分類From.Location = New System.Drawing.Point(368, 200)
Me.cbo大分類From.Name = "cbo大分類From"
Me.cbo大分類From.Size = New System.Drawing.Size(19, 28)
Me.cbo大分類From.TabIndex = 271
Me.cbo大分類From.TabStop = False
Me.cbo大分類From.Visible = False
'
'cbo店舗From
'
Me.cbo店舗From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo店舗From.FormattingEnabled = True
Me.cbo店舗From.IntegralHeight = False
Me.cbo店舗From.Location = New System.Drawing.Point(368, 96)
Me.cbo店舗From.Name = "cbo店舗From"
Me.cbo店舗From.Size = New System.Drawing.Size(19, 28)
Me.cbo店舗From.TabIndex = 270
Me.cbo店舗From.TabStop = False
Me.cbo店舗From.Visible = False
'
'cbo部門To
'
Me.cbo部門To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo部門To.FormattingEnabled = True
Me.cbo部門To.IntegralHeight = False
Me.cbo部門To.Location = New System.Drawing.Point(420, 304)
Me.cbo部門To.Name = "cbo部門To"
Me.cbo部門To.Size = New System.Drawing.Size(19, 28)
Me.cbo部門To.TabIndex = 286
Me.cbo部門To.TabStop = False
Me.cbo部門To.Visible = False
'
'cbo分類To
'
Me.cbo分類To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo分類To.FormattingEnabled = True
Me.cbo分類To.IntegralHeight = False
Me.cbo分類To.Location = New System.Drawing.Point(420, 252)
Me.cbo分類To.Name = "cbo分類To"
Me.cbo分類To.Size = New System.Drawing.Size(19, 28)
Me.cbo分類To.TabIndex = 285
Me.cbo分類To.TabStop = False
Me.cbo分類To.Visible = False
'
'cbo大分類To
'
Me.cbo大分類To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo大分類To.FormattingEnabled = True
Me.cbo大分類To.IntegralHeight = False
Me.cbo大分類To.Location = New System.Drawing.Point(420, 200)
Me.cbo大分類To.Name = "cbo大分類To"
Me.cbo大分類To.Size = New System.Drawing.Size(19, 28)
Me.cbo大分類To.TabIndex = 284
Me.cbo大分類To.TabStop = False
Me.cbo大分類To.Visible = False
'
'cbo店舗To
'
Me.cbo店舗To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo店舗To.FormattingEnabled = True
Me.cbo店舗To.IntegralHeight = False
Me.cbo店舗To.Location = New System.Drawing.Point(420, 96)
Me.cbo店舗To.Name = "cbo店舗To"
Me.cbo店舗To.Size = New System.Drawing.Size(19, 28)
Me.cbo店舗To.TabIndex = 283
Me.cbo店舗To.TabStop = False
Me.cbo店舗To.Visible = False
'
'cbo日付From
'
Me.cbo日付From.DropDownWidth = 19
Me.cbo日付From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo日付From.FormattingEnabled = True
Me.cbo日付From.IntegralHeight = False
Me.cbo日付From.Location = New System.Drawing.Point(368, 149)
Me.cbo日付From.Name = "cbo日付From"
Me.cbo日付From.Size = New System.Drawing.Size(20, 28)
Me.cbo日付From.TabIndex = 296
Me.cbo日付From.TabStop = False
Me.cbo日付From.Tag = "5"
Me.cbo日付From.Visible = False
'
'lblMemo1
'
Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
Me.lblMemo1.Location = New System.Drawing.Point(8, 592)
Me.lblMemo1.Name = "lblMemo1"
Me.lblMemo1.Size = New System.Drawing.Size(996, 24)
Me.lblMemo1.TabIndex = 0
Me.lblMemo1.Tag = "0"
Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lbl店舗Note
'
Me.lbl店舗Note.AutoEllipsis = True
Me.lbl店舗Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl店舗Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl店舗Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl店舗Note.Location = New System.Drawing.Point(204, 116)
Me.lbl店舗Note.Name = "lbl店舗Note"
Me.lbl店舗Note.Size = New System.Drawing.Size(436, 20)
Me.lbl店舗Note.TabIndex = 297
Me.lbl店舗Note.Text = "　"
Me.lbl店舗Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl店舗Note.Visible = False
'
'lbl日付Note
'
Me.lbl日付Note.AutoEllipsis = True
Me.lbl日付Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl日付Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl日付Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl日付Note.Location = New System.Drawing.Point(200, 168)
Me.lbl日付Note.Name = "lbl日付Note"
Me.lbl日付Note.Size = New System.Drawing.Size(436, 20)
Me.lbl日付Note.TabIndex = 298
Me.lbl日付Note.Text = "　"
Me.lbl日付Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl日付Note.Visible = False
'
'lbl大分類Note
'
Me.lbl大分類Note.AutoEllipsis = True
Me.lbl大分類Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl大分類Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl大分類Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl大分類Note.Location = New System.Drawing.Point(192, 216)
Me.lbl大分類Note.Name = "lbl大分類Note"
Me.lbl大分類Note.Size = New System.Drawing.Size(436, 20)
Me.lbl大分類Note.TabIndex = 299
Me.lbl大分類Note.Text = "　"
Me.lbl大分類Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl大分類Note.Visible = False
'
'lbl分類Note
'
Me.lbl分類Note.AutoEllipsis = True
Me.lbl分類Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl分類Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl分類Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl分類Note.Location = New System.Drawing.Point(188, 268)
Me.lbl分類Note.Name = "lbl分類Note"
Me.lbl分類Note.Size = New System.Drawing.Size(436, 20)
Me.lbl分類Note.TabIndex = 300
Me.lbl分類Note.Text = "　"
Me.lbl分類Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl分類Note.Visible = False
'
'lbl部門Note
'
Me.lbl部門Note.AutoEllipsis = True
Me.lbl部門Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl部門Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl部門Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl部門Note.Location = New System.Drawing.Point(192, 324)
Me.lbl部門Note.Name = "lbl部門Note"
Me.lbl部門Note.Size = New System.Drawing.Size(436, 20)
Me.lbl部門Note.TabIndex = 301
Me.lbl部門Note.Text = "　"
Me.lbl部門Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl部門Note.Visible = False
'
'txt日付To
'
Me.txt日付To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt日付To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt日付To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt日付To.Location = New System.Drawing.Point(204, 160)
Me.txt日付To.MaxLength = 8
Me.txt日付To.Name = "txt日付To"
Me.txt日付To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt日付To.NnsDecimal = 0
Me.txt日付To.NnsDefault = ""
Me.txt日付To.NnsErrValue = False
Me.txt日付To.NnsExitCheck = True
Me.txt日付To.NnsFormat = "0000/00/00"
Me.txt日付To.NnsMaxByte = 8
Me.txt日付To.NnsMaxValue = CType(99999999, Decimal)
Me.txt日付To.NnsMinValue = CType(1, Decimal)
Me.txt日付To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATE
Me.txt日付To.NnsMsg = "入力は 日付 です。"
Me.txt日付To.NnsNextFocus = True
Me.txt日付To.NnsOnlyChar = ""
Me.txt日付To.NnsSelAll = True
Me.txt日付To.Nnsﾏｲﾅｽ = False
Me.txt日付To.Size = New System.Drawing.Size(183, 28)
Me.txt日付To.TabIndex = 6
Me.txt日付To.Tag = "6"
Me.txt日付To.Text = "12345678901234"
Me.txt日付To.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txt日付To.Visible = False
'
'mclMCalender
'
Me.mclMCalender.BackColor = System.Drawing.Color.White
Me.mclMCalender.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.mclMCalender.Location = New System.Drawing.Point(348, 320)
Me.mclMCalender.MaxSelectionCount = 1
Me.mclMCalender.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
Me.mclMCalender.Name = "mclMCalender"
Me.mclMCalender.TabIndex = 1
Me.mclMCalender.TabStop = False
Me.mclMCalender.TitleBackColor = System.Drawing.SystemColors.GradientActiveCaption
Me.mclMCalender.TitleForeColor = System.Drawing.Color.Black
Me.mclMCalender.TrailingForeColor = System.Drawing.SystemColors.Control
Me.mclMCalender.Visible = False
'
'lbl仕入先Note
'
Me.lbl仕入先Note.AutoEllipsis = True
Me.lbl仕入先Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl仕入先Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl仕入先Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl仕入先Note.Location = New System.Drawing.Point(192, 376)
Me.lbl仕入先Note.Name = "lbl仕入先Note"
Me.lbl仕入先Note.Size = New System.Drawing.Size(436, 20)
Me.lbl仕入先Note.TabIndex = 312
Me.lbl仕入先Note.Text = "　"
Me.lbl仕入先Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl仕入先Note.Visible = False
'
'lbl仕入先NmTo
'
Me.lbl仕入先NmTo.AutoEllipsis = True
Me.lbl仕入先NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl仕入先NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl仕入先NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl仕入先NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl仕入先NmTo.Location = New System.Drawing.Point(212, 380)
Me.lbl仕入先NmTo.Name = "lbl仕入先NmTo"
Me.lbl仕入先NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl仕入先NmTo.TabIndex = 309
Me.lbl仕入先NmTo.Text = "　"
Me.lbl仕入先NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl仕入先NmTo.Visible = False
'
'lbl仕入先NmFrom
'
Me.lbl仕入先NmFrom.AutoEllipsis = True
Me.lbl仕入先NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl仕入先NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl仕入先NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl仕入先NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl仕入先NmFrom.Location = New System.Drawing.Point(184, 384)
Me.lbl仕入先NmFrom.Name = "lbl仕入先NmFrom"
Me.lbl仕入先NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl仕入先NmFrom.TabIndex = 308
Me.lbl仕入先NmFrom.Text = "　"
Me.lbl仕入先NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl仕入先NmFrom.Visible = False
'
'lbl仕入先から
'
Me.lbl仕入先から.BackColor = System.Drawing.Color.Transparent
Me.lbl仕入先から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl仕入先から.Enabled = False
Me.lbl仕入先から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl仕入先から.Location = New System.Drawing.Point(388, 356)
Me.lbl仕入先から.Name = "lbl仕入先から"
Me.lbl仕入先から.Size = New System.Drawing.Size(30, 28)
Me.lbl仕入先から.TabIndex = 307
Me.lbl仕入先から.Text = "～"
Me.lbl仕入先から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl仕入先から.Visible = False
'
'txt仕入先To
'
Me.txt仕入先To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt仕入先To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt仕入先To.Location = New System.Drawing.Point(208, 364)
Me.txt仕入先To.MaxLength = 6
Me.txt仕入先To.Name = "txt仕入先To"
Me.txt仕入先To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt仕入先To.NnsDecimal = 0
Me.txt仕入先To.NnsDefault = ""
Me.txt仕入先To.NnsErrValue = False
Me.txt仕入先To.NnsExitCheck = True
Me.txt仕入先To.NnsFormat = "###0"
Me.txt仕入先To.NnsMaxByte = 6
Me.txt仕入先To.NnsMaxValue = CType(999999, Decimal)
Me.txt仕入先To.NnsMinValue = CType(0, Decimal)
Me.txt仕入先To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt仕入先To.NnsMsg = "入力は 0-999999 です。"
Me.txt仕入先To.NnsNextFocus = True
Me.txt仕入先To.NnsOnlyChar = ""
Me.txt仕入先To.NnsSelAll = True
Me.txt仕入先To.Nnsﾏｲﾅｽ = False
Me.txt仕入先To.Size = New System.Drawing.Size(183, 28)
Me.txt仕入先To.TabIndex = 14
Me.txt仕入先To.Tag = "14"
Me.txt仕入先To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt仕入先To.Visible = False
'
'lbl仕入先
'
Me.lbl仕入先.BackColor = System.Drawing.Color.Transparent
Me.lbl仕入先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl仕入先.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl仕入先.Location = New System.Drawing.Point(32, 356)
Me.lbl仕入先.Name = "lbl仕入先"
Me.lbl仕入先.Size = New System.Drawing.Size(150, 28)
Me.lbl仕入先.TabIndex = 305
Me.lbl仕入先.Tag = "11"
Me.lbl仕入先.Text = "仕入先:"
Me.lbl仕入先.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl仕入先.Visible = False
'
'txt仕入先From
'
Me.txt仕入先From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt仕入先From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt仕入先From.Location = New System.Drawing.Point(184, 356)
Me.txt仕入先From.MaxLength = 6
Me.txt仕入先From.Name = "txt仕入先From"
Me.txt仕入先From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt仕入先From.NnsDecimal = 0
Me.txt仕入先From.NnsDefault = ""
Me.txt仕入先From.NnsErrValue = False
Me.txt仕入先From.NnsExitCheck = True
Me.txt仕入先From.NnsFormat = "###0"
Me.txt仕入先From.NnsMaxByte = 6
Me.txt仕入先From.NnsMaxValue = CType(999999, Decimal)
Me.txt仕入先From.NnsMinValue = CType(0, Decimal)
Me.txt仕入先From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt仕入先From.NnsMsg = "入力は 0-999999 です。"
Me.txt仕入先From.NnsNextFocus = True
Me.txt仕入先From.NnsOnlyChar = ""
Me.txt仕入先From.NnsSelAll = True
Me.txt仕入先From.Nnsﾏｲﾅｽ = False
Me.txt仕入先From.Size = New System.Drawing.Size(183, 28)
Me.txt仕入先From.TabIndex = 13
Me.txt仕入先From.Tag = "13"
Me.txt仕入先From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt仕入先From.Visible = False
'
'cbo仕入先from
'
Me.cbo仕入先from.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo仕入先from.FormattingEnabled = True
Me.cbo仕入先from.IntegralHeight = False
Me.cbo仕入先from.Location = New System.Drawing.Point(368, 356)
Me.cbo仕入先from.Name = "cbo仕入先from"
Me.cbo仕入先from.Size = New System.Drawing.Size(19, 28)
Me.cbo仕入先from.TabIndex = 310
Me.cbo仕入先from.TabStop = False
Me.cbo仕入先from.Visible = False
'
'cbo仕入先To
'
Me.cbo仕入先To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo仕入先To.FormattingEnabled = True
Me.cbo仕入先To.IntegralHeight = False
Me.cbo仕入先To.Location = New System.Drawing.Point(420, 356)
Me.cbo仕入先To.Name = "cbo仕入先To"
Me.cbo仕入先To.Size = New System.Drawing.Size(19, 28)
Me.cbo仕入先To.TabIndex = 311
Me.cbo仕入先To.TabStop = False
Me.cbo仕入先To.Visible = False
'
'lblメーカーNote
'
Me.lblメーカーNote.AutoEllipsis = True
Me.lblメーカーNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lblメーカーNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblメーカーNote.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblメーカーNote.Location = New System.Drawing.Point(216, 428)
Me.lblメーカーNote.Name = "lblメーカーNote"
Me.lblメーカーNote.Size = New System.Drawing.Size(436, 20)
Me.lblメーカーNote.TabIndex = 321
Me.lblメーカーNote.Text = "　"
Me.lblメーカーNote.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblメーカーNote.Visible = False
'
'lblメーカーNmTo
'
Me.lblメーカーNmTo.AutoEllipsis = True
Me.lblメーカーNmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lblメーカーNmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblメーカーNmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblメーカーNmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblメーカーNmTo.Location = New System.Drawing.Point(212, 432)
Me.lblメーカーNmTo.Name = "lblメーカーNmTo"
Me.lblメーカーNmTo.Size = New System.Drawing.Size(202, 20)
Me.lblメーカーNmTo.TabIndex = 318
Me.lblメーカーNmTo.Text = "　"
Me.lblメーカーNmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblメーカーNmTo.Visible = False
'
'lblメーカーNmFrom
'
Me.lblメーカーNmFrom.AutoEllipsis = True
Me.lblメーカーNmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lblメーカーNmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblメーカーNmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblメーカーNmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblメーカーNmFrom.Location = New System.Drawing.Point(184, 436)
Me.lblメーカーNmFrom.Name = "lblメーカーNmFrom"
Me.lblメーカーNmFrom.Size = New System.Drawing.Size(202, 20)
Me.lblメーカーNmFrom.TabIndex = 317
Me.lblメーカーNmFrom.Text = "　"
Me.lblメーカーNmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblメーカーNmFrom.Visible = False
'
'lblメーカーから
'
Me.lblメーカーから.BackColor = System.Drawing.Color.Transparent
Me.lblメーカーから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblメーカーから.Enabled = False
Me.lblメーカーから.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblメーカーから.Location = New System.Drawing.Point(388, 408)
Me.lblメーカーから.Name = "lblメーカーから"
Me.lblメーカーから.Size = New System.Drawing.Size(30, 28)
Me.lblメーカーから.TabIndex = 316
Me.lblメーカーから.Text = "～"
Me.lblメーカーから.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lblメーカーから.Visible = False
'
'txtメーカーTo
'
Me.txtメーカーTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtメーカーTo.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtメーカーTo.Location = New System.Drawing.Point(204, 420)
Me.txtメーカーTo.MaxLength = 9
Me.txtメーカーTo.Name = "txtメーカーTo"
Me.txtメーカーTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtメーカーTo.NnsDecimal = 0
Me.txtメーカーTo.NnsDefault = ""
Me.txtメーカーTo.NnsErrValue = False
Me.txtメーカーTo.NnsExitCheck = True
Me.txtメーカーTo.NnsFormat = "########0"
Me.txtメーカーTo.NnsMaxByte = 9
Me.txtメーカーTo.NnsMaxValue = CType(999999999, Decimal)
Me.txtメーカーTo.NnsMinValue = CType(0, Decimal)
Me.txtメーカーTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtメーカーTo.NnsMsg = "入力は 0-999999999 です。"
Me.txtメーカーTo.NnsNextFocus = True
Me.txtメーカーTo.NnsOnlyChar = ""
Me.txtメーカーTo.NnsSelAll = True
Me.txtメーカーTo.Nnsﾏｲﾅｽ = False
Me.txtメーカーTo.Size = New System.Drawing.Size(183, 28)
Me.txtメーカーTo.TabIndex = 16
Me.txtメーカーTo.Tag = "16"
Me.txtメーカーTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtメーカーTo.Visible = False
'
'lblメーカー
'
Me.lblメーカー.BackColor = System.Drawing.Color.Transparent
Me.lblメーカー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblメーカー.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblメーカー.Location = New System.Drawing.Point(32, 408)
Me.lblメーカー.Name = "lblメーカー"
Me.lblメーカー.Size = New System.Drawing.Size(150, 28)
Me.lblメーカー.TabIndex = 314
Me.lblメーカー.Tag = "13"
Me.lblメーカー.Text = "メーカー:"
Me.lblメーカー.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lblメーカー.Visible = False
'
'txtメーカーFrom
'
Me.txtメーカーFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtメーカーFrom.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtメーカーFrom.Location = New System.Drawing.Point(184, 408)
Me.txtメーカーFrom.MaxLength = 9
Me.txtメーカーFrom.Name = "txtメーカーFrom"
Me.txtメーカーFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtメーカーFrom.NnsDecimal = 0
Me.txtメーカーFrom.NnsDefault = ""
Me.txtメーカーFrom.NnsErrValue = False
Me.txtメーカーFrom.NnsExitCheck = True
Me.txtメーカーFrom.NnsFormat = "########0"
Me.txtメーカーFrom.NnsMaxByte = 9
Me.txtメーカーFrom.NnsMaxValue = CType(999999999, Decimal)
Me.txtメーカーFrom.NnsMinValue = CType(0, Decimal)
Me.txtメーカーFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtメーカーFrom.NnsMsg = "入力は 0-999999999 です。"
Me.txtメーカーFrom.NnsNextFocus = True
Me.txtメーカーFrom.NnsOnlyChar = ""
Me.txtメーカーFrom.NnsSelAll = True
Me.txtメーカーFrom.Nnsﾏｲﾅｽ = False
Me.txtメーカーFrom.Size = New System.Drawing.Size(183, 28)
Me.txtメーカーFrom.TabIndex = 15
Me.txtメーカーFrom.Tag = "15"
Me.txtメーカーFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtメーカーFrom.Visible = False
'
'cboメーカーFrom
'
Me.cboメーカーFrom.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cboメーカーFrom.FormattingEnabled = True
Me.cboメーカーFrom.IntegralHeight = False
Me.cboメーカーFrom.Location = New System.Drawing.Point(368, 408)
Me.cboメーカーFrom.Name = "cboメーカーFrom"
Me.cboメーカーFrom.Size = New System.Drawing.Size(19, 28)
Me.cboメーカーFrom.TabIndex = 319
Me.cboメーカーFrom.TabStop = False
Me.cboメーカーFrom.Visible = False
'
'cboメーカーTo
'
Me.cboメーカーTo.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cboメーカーTo.FormattingEnabled = True
Me.cboメーカーTo.IntegralHeight = False
Me.cboメーカーTo.Location = New System.Drawing.Point(420, 404)
Me.cboメーカーTo.Name = "cboメーカーTo"
Me.cboメーカーTo.Size = New System.Drawing.Size(19, 28)
Me.cboメーカーTo.TabIndex = 320
Me.cboメーカーTo.TabStop = False
Me.cboメーカーTo.Visible = False
'
'CntHP
'
Me.CntHP.Location = New System.Drawing.Point(0, -4)
Me.CntHP.Name = "CntHP"
Me.CntHP.Size = New System.Drawing.Size(1012, 96)
Me.CntHP.TabIndex = 0
Me.CntHP.TabStop = False
'
'dgvTEST1
'
Me.dgvTEST1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvTEST1.Location = New System.Drawing.Point(16, 96)
Me.dgvTEST1.Name = "dgvTEST1"
Me.dgvTEST1.RowTemplate.Height = 21
Me.dgvTEST1.Size = New System.Drawing.Size(64, 312)
Me.dgvTEST1.TabIndex = 322
Me.dgvTEST1.Visible = False
'
'dgvTEST2
'
Me.dgvTEST2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvTEST2.Location = New System.Drawing.Point(16, 412)
Me.dgvTEST2.Name = "dgvTEST2"
Me.dgvTEST2.RowTemplate.Height = 21
Me.dgvTEST2.Size = New System.Drawing.Size(8, 200)
Me.dgvTEST2.TabIndex = 323
Me.dgvTEST2.Visible = False
'
'gbox_rbn_1
'
Me.gbox_rbn_1.Controls.Add(Me.rbn1_6)
Me.gbox_rbn_1.Controls.Add(Me.rbn1_5)
Me.gbox_rbn_1.Controls.Add(Me.rbn1_4)
Me.gbox_rbn_1.Controls.Add(Me.rbn1_3)
Me.gbox_rbn_1.Controls.Add(Me.rbn1_2)
Me.gbox_rbn_1.Controls.Add(Me.rbn1_1)
Me.gbox_rbn_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.gbox_rbn_1.Location = New System.Drawing.Point(24, 520)
Me.gbox_rbn_1.Name = "gbox_rbn_1"
Me.gbox_rbn_1.Size = New System.Drawing.Size(264, 62)
Me.gbox_rbn_1.TabIndex = 33
Me.gbox_rbn_1.TabStop = False
Me.gbox_rbn_1.Tag = "0"
Me.gbox_rbn_1.Text = "GroupBox_rbn1"
Me.gbox_rbn_1.Visible = False
'
'rbn1_6
'
Me.rbn1_6.Location = New System.Drawing.Point(216, 20)
Me.rbn1_6.Name = "rbn1_6"
Me.rbn1_6.Size = New System.Drawing.Size(144, 25)
Me.rbn1_6.TabIndex = 6
Me.rbn1_6.TabStop = True
Me.rbn1_6.Tag = "0"
Me.rbn1_6.Text = "RadioButton4"
Me.rbn1_6.UseVisualStyleBackColor = True
Me.rbn1_6.Visible = False
'
'rbn1_5
'
Me.rbn1_5.Location = New System.Drawing.Point(180, 20)
Me.rbn1_5.Name = "rbn1_5"
Me.rbn1_5.Size = New System.Drawing.Size(144, 25)
Me.rbn1_5.TabIndex = 5
Me.rbn1_5.TabStop = True
Me.rbn1_5.Tag = "0"
Me.rbn1_5.Text = "RadioButton4"
Me.rbn1_5.UseVisualStyleBackColor = True
Me.rbn1_5.Visible = False
'
'rbn1_4
'
Me.rbn1_4.Location = New System.Drawing.Point(144, 24)
Me.rbn1_4.Name = "rbn1_4"
Me.rbn1_4.Size = New System.Drawing.Size(144, 25)
Me.rbn1_4.TabIndex = 4
Me.rbn1_4.TabStop = True
Me.rbn1_4.Tag = "0"
Me.rbn1_4.Text = "RadioButton4"
Me.rbn1_4.UseVisualStyleBackColor = True
Me.rbn1_4.Visible = False
'
'rbn1_3
'
Me.rbn1_3.Location = New System.Drawing.Point(92, 24)
Me.rbn1_3.Name = "rbn1_3"
Me.rbn1_3.Size = New System.Drawing.Size(144, 25)
Me.rbn1_3.TabIndex = 3
Me.rbn1_3.TabStop = True
Me.rbn1_3.Tag = "0"
Me.rbn1_3.Text = "RadioButton3"
Me.rbn1_3.UseVisualStyleBackColor = True
Me.rbn1_3.Visible = False
'
'rbn1_2
'
Me.rbn1_2.Location = New System.Drawing.Point(52, 24)
Me.rbn1_2.Name = "rbn1_2"
Me.rbn1_2.Size = New System.Drawing.Size(144, 25)
Me.rbn1_2.TabIndex = 2
Me.rbn1_2.TabStop = True
Me.rbn1_2.Tag = "0"
Me.rbn1_2.Text = "RadioButton2"
Me.rbn1_2.UseVisualStyleBackColor = True
Me.rbn1_2.Visible = False
'
'rbn1_1
'
Me.rbn1_1.Location = New System.Drawing.Point(12, 24)
Me.rbn1_1.Name = "rbn1_1"
Me.rbn1_1.Size = New System.Drawing.Size(136, 28)
Me.rbn1_1.TabIndex = 1
Me.rbn1_1.TabStop = True
Me.rbn1_1.Tag = "0"
Me.rbn1_1.Text = "RadioButton1"
Me.rbn1_1.UseVisualStyleBackColor = True
Me.rbn1_1.Visible = False
'
'lbl日付から
'
Me.lbl日付から.BackColor = System.Drawing.Color.Transparent
Me.lbl日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl日付から.Enabled = False
Me.lbl日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl日付から.Location = New System.Drawing.Point(388, 148)
Me.lbl日付から.Name = "lbl日付から"
Me.lbl日付から.Size = New System.Drawing.Size(30, 28)
Me.lbl日付から.TabIndex = 324
Me.lbl日付から.Text = "～～"
Me.lbl日付から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl日付から.Visible = False
'
'cbo日付To
'
Me.cbo日付To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo日付To.FormattingEnabled = True
Me.cbo日付To.IntegralHeight = False
Me.cbo日付To.Location = New System.Drawing.Point(420, 148)
Me.cbo日付To.Name = "cbo日付To"
Me.cbo日付To.Size = New System.Drawing.Size(19, 28)
Me.cbo日付To.TabIndex = 325
Me.cbo日付To.TabStop = False
Me.cbo日付To.Tag = "6"
Me.cbo日付To.Visible = False
'
'lbl日付NmTo
'
Me.lbl日付NmTo.AutoEllipsis = True
Me.lbl日付NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl日付NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl日付NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl日付NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl日付NmTo.Location = New System.Drawing.Point(204, 180)
Me.lbl日付NmTo.Name = "lbl日付NmTo"
Me.lbl日付NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl日付NmTo.TabIndex = 326
Me.lbl日付NmTo.Text = "　"
Me.lbl日付NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl日付NmTo.Visible = False
'
'lbl年月NmFrom
'
Me.lbl年月NmFrom.AutoEllipsis = True
Me.lbl年月NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl年月NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl年月NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl年月NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl年月NmFrom.Location = New System.Drawing.Point(796, 112)
Me.lbl年月NmFrom.Name = "lbl年月NmFrom"
Me.lbl年月NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl年月NmFrom.TabIndex = 329
Me.lbl年月NmFrom.Text = "　"
Me.lbl年月NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl年月NmFrom.Visible = False
'
'lbl年月
'
Me.lbl年月.BackColor = System.Drawing.Color.Transparent
Me.lbl年月.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl年月.Location = New System.Drawing.Point(640, 100)
Me.lbl年月.Name = "lbl年月"
Me.lbl年月.Size = New System.Drawing.Size(150, 28)
Me.lbl年月.TabIndex = 328
Me.lbl年月.Tag = "3"
Me.lbl年月.Text = "年月:"
Me.lbl年月.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl年月.Visible = False
'
'txt年月From
'
Me.txt年月From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt年月From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt年月From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt年月From.Location = New System.Drawing.Point(792, 100)
Me.txt年月From.MaxLength = 8
Me.txt年月From.Name = "txt年月From"
Me.txt年月From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt年月From.NnsDecimal = 0
Me.txt年月From.NnsDefault = ""
Me.txt年月From.NnsErrValue = False
Me.txt年月From.NnsExitCheck = True
Me.txt年月From.NnsFormat = "0000/00"
Me.txt年月From.NnsMaxByte = 8
Me.txt年月From.NnsMaxValue = CType(99999999, Decimal)
Me.txt年月From.NnsMinValue = CType(1, Decimal)
Me.txt年月From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATE_YYYYMM
Me.txt年月From.NnsMsg = "入力は 年月 です。"
Me.txt年月From.NnsNextFocus = True
Me.txt年月From.NnsOnlyChar = ""
Me.txt年月From.NnsSelAll = True
Me.txt年月From.Nnsﾏｲﾅｽ = False
Me.txt年月From.Size = New System.Drawing.Size(183, 28)
Me.txt年月From.TabIndex = 3
Me.txt年月From.Tag = "3"
Me.txt年月From.Text = "12345678901234"
Me.txt年月From.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txt年月From.Visible = False
'
'lbl年月Note
'
Me.lbl年月Note.AutoEllipsis = True
Me.lbl年月Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl年月Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl年月Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl年月Note.Location = New System.Drawing.Point(784, 120)
Me.lbl年月Note.Name = "lbl年月Note"
Me.lbl年月Note.Size = New System.Drawing.Size(436, 20)
Me.lbl年月Note.TabIndex = 330
Me.lbl年月Note.Text = "　"
Me.lbl年月Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl年月Note.Visible = False
'
'cbo年月From
'
Me.cbo年月From.DropDownWidth = 19
Me.cbo年月From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo年月From.FormattingEnabled = True
Me.cbo年月From.IntegralHeight = False
Me.cbo年月From.Location = New System.Drawing.Point(976, 100)
Me.cbo年月From.Name = "cbo年月From"
Me.cbo年月From.Size = New System.Drawing.Size(20, 28)
Me.cbo年月From.TabIndex = 0
Me.cbo年月From.TabStop = False
Me.cbo年月From.Tag = "3"
Me.cbo年月From.Visible = False
'
'lbl年月から
'
Me.lbl年月から.BackColor = System.Drawing.Color.Transparent
Me.lbl年月から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl年月から.Enabled = False
Me.lbl年月から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl年月から.Location = New System.Drawing.Point(748, 116)
Me.lbl年月から.Name = "lbl年月から"
Me.lbl年月から.Size = New System.Drawing.Size(30, 28)
Me.lbl年月から.TabIndex = 332
Me.lbl年月から.Text = "～～"
Me.lbl年月から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl年月から.Visible = False
'
'cbo年月To
'
Me.cbo年月To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo年月To.FormattingEnabled = True
Me.cbo年月To.IntegralHeight = False
Me.cbo年月To.Location = New System.Drawing.Point(964, 128)
Me.cbo年月To.Name = "cbo年月To"
Me.cbo年月To.Size = New System.Drawing.Size(19, 28)
Me.cbo年月To.TabIndex = 0
Me.cbo年月To.TabStop = False
Me.cbo年月To.Tag = "4"
Me.cbo年月To.Visible = False
'
'txt年月To
'
Me.txt年月To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt年月To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt年月To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt年月To.Location = New System.Drawing.Point(780, 128)
Me.txt年月To.MaxLength = 8
Me.txt年月To.Name = "txt年月To"
Me.txt年月To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt年月To.NnsDecimal = 0
Me.txt年月To.NnsDefault = ""
Me.txt年月To.NnsErrValue = False
Me.txt年月To.NnsExitCheck = True
Me.txt年月To.NnsFormat = "0000/00"
Me.txt年月To.NnsMaxByte = 8
Me.txt年月To.NnsMaxValue = CType(99999999, Decimal)
Me.txt年月To.NnsMinValue = CType(1, Decimal)
Me.txt年月To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATE_YYYYMM
Me.txt年月To.NnsMsg = "入力は 年月 です。"
Me.txt年月To.NnsNextFocus = True
Me.txt年月To.NnsOnlyChar = ""
Me.txt年月To.NnsSelAll = True
Me.txt年月To.Nnsﾏｲﾅｽ = False
Me.txt年月To.Size = New System.Drawing.Size(183, 28)
Me.txt年月To.TabIndex = 4
Me.txt年月To.Tag = "4"
Me.txt年月To.Text = "12345678901234"
Me.txt年月To.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txt年月To.Visible = False
'
'lbl年月NmTo
'
Me.lbl年月NmTo.AutoEllipsis = True
Me.lbl年月NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl年月NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl年月NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl年月NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl年月NmTo.Location = New System.Drawing.Point(736, 140)
Me.lbl年月NmTo.Name = "lbl年月NmTo"
Me.lbl年月NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl年月NmTo.TabIndex = 335
Me.lbl年月NmTo.Text = "　"
Me.lbl年月NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl年月NmTo.Visible = False
'
'gbox_chk_2
'
Me.gbox_chk_2.Controls.Add(Me.chk2_6)
Me.gbox_chk_2.Controls.Add(Me.chk2_5)
Me.gbox_chk_2.Controls.Add(Me.chk2_4)
Me.gbox_chk_2.Controls.Add(Me.chk2_3)
Me.gbox_chk_2.Controls.Add(Me.chk2_2)
Me.gbox_chk_2.Controls.Add(Me.chk2_1)
Me.gbox_chk_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.gbox_chk_2.Location = New System.Drawing.Point(304, 460)
Me.gbox_chk_2.Name = "gbox_chk_2"
Me.gbox_chk_2.Size = New System.Drawing.Size(248, 62)
Me.gbox_chk_2.TabIndex = 32
Me.gbox_chk_2.TabStop = False
Me.gbox_chk_2.Tag = "0"
Me.gbox_chk_2.Text = "GroupBox_CHK2"
Me.gbox_chk_2.Visible = False
'
'chk2_6
'
Me.chk2_6.AutoSize = True
Me.chk2_6.Location = New System.Drawing.Point(220, 20)
Me.chk2_6.Name = "chk2_6"
Me.chk2_6.Size = New System.Drawing.Size(137, 25)
Me.chk2_6.TabIndex = 6
Me.chk2_6.Tag = "0"
Me.chk2_6.Text = "CheckBox5"
Me.chk2_6.UseVisualStyleBackColor = True
Me.chk2_6.Visible = False
'
'chk2_5
'
Me.chk2_5.AutoSize = True
Me.chk2_5.Location = New System.Drawing.Point(192, 20)
Me.chk2_5.Name = "chk2_5"
Me.chk2_5.Size = New System.Drawing.Size(137, 25)
Me.chk2_5.TabIndex = 5
Me.chk2_5.Tag = "0"
Me.chk2_5.Text = "CheckBox5"
Me.chk2_5.UseVisualStyleBackColor = True
Me.chk2_5.Visible = False
'
'chk2_4
'
Me.chk2_4.AutoSize = True
Me.chk2_4.Location = New System.Drawing.Point(156, 20)
Me.chk2_4.Name = "chk2_4"
Me.chk2_4.Size = New System.Drawing.Size(137, 25)
Me.chk2_4.TabIndex = 4
Me.chk2_4.Tag = "0"
Me.chk2_4.Text = "CheckBox4"
Me.chk2_4.UseVisualStyleBackColor = True
Me.chk2_4.Visible = False
'
'chk2_3
'
Me.chk2_3.AutoSize = True
Me.chk2_3.Location = New System.Drawing.Point(96, 20)
Me.chk2_3.Name = "chk2_3"
Me.chk2_3.Size = New System.Drawing.Size(137, 25)
Me.chk2_3.TabIndex = 3
Me.chk2_3.Tag = "0"
Me.chk2_3.Text = "CheckBox3"
Me.chk2_3.UseVisualStyleBackColor = True
Me.chk2_3.Visible = False
'
'chk2_2
'
Me.chk2_2.AutoSize = True
Me.chk2_2.Location = New System.Drawing.Point(44, 20)
Me.chk2_2.Name = "chk2_2"
Me.chk2_2.Size = New System.Drawing.Size(137, 25)
Me.chk2_2.TabIndex = 2
Me.chk2_2.Tag = "0"
Me.chk2_2.Text = "CheckBox2"
Me.chk2_2.UseVisualStyleBackColor = True
Me.chk2_2.Visible = False
'
'chk2_1
'
Me.chk2_1.AutoSize = True
Me.chk2_1.Location = New System.Drawing.Point(20, 20)
Me.chk2_1.Name = "chk2_1"
Me.chk2_1.Size = New System.Drawing.Size(137, 25)
Me.chk2_1.TabIndex = 1
Me.chk2_1.Tag = "0"
Me.chk2_1.Text = "CheckBox1"
Me.chk2_1.UseVisualStyleBackColor = True
Me.chk2_1.Visible = False
'
'gbox_rbn_2
'
Me.gbox_rbn_2.Controls.Add(Me.rbn2_6)
Me.gbox_rbn_2.Controls.Add(Me.rbn2_5)
Me.gbox_rbn_2.Controls.Add(Me.rbn2_4)
Me.gbox_rbn_2.Controls.Add(Me.rbn2_3)
Me.gbox_rbn_2.Controls.Add(Me.rbn2_2)
Me.gbox_rbn_2.Controls.Add(Me.rbn2_1)
Me.gbox_rbn_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.gbox_rbn_2.Location = New System.Drawing.Point(300, 524)
Me.gbox_rbn_2.Name = "gbox_rbn_2"
Me.gbox_rbn_2.Size = New System.Drawing.Size(252, 62)
Me.gbox_rbn_2.TabIndex = 34
Me.gbox_rbn_2.TabStop = False
Me.gbox_rbn_2.Tag = "0"
Me.gbox_rbn_2.Text = "GroupBox_rbn2"
Me.gbox_rbn_2.Visible = False
'
'rbn2_6
'
Me.rbn2_6.Location = New System.Drawing.Point(216, 20)
Me.rbn2_6.Name = "rbn2_6"
Me.rbn2_6.Size = New System.Drawing.Size(144, 25)
Me.rbn2_6.TabIndex = 6
Me.rbn2_6.TabStop = True
Me.rbn2_6.Tag = "0"
Me.rbn2_6.Text = "RadioButton4"
Me.rbn2_6.UseVisualStyleBackColor = True
Me.rbn2_6.Visible = False
'
'rbn2_5
'
Me.rbn2_5.Location = New System.Drawing.Point(180, 20)
Me.rbn2_5.Name = "rbn2_5"
Me.rbn2_5.Size = New System.Drawing.Size(144, 25)
Me.rbn2_5.TabIndex = 5
Me.rbn2_5.TabStop = True
Me.rbn2_5.Tag = "0"
Me.rbn2_5.Text = "RadioButton4"
Me.rbn2_5.UseVisualStyleBackColor = True
Me.rbn2_5.Visible = False
'
'rbn2_4
'
Me.rbn2_4.Location = New System.Drawing.Point(144, 24)
Me.rbn2_4.Name = "rbn2_4"
Me.rbn2_4.Size = New System.Drawing.Size(144, 25)
Me.rbn2_4.TabIndex = 4
Me.rbn2_4.TabStop = True
Me.rbn2_4.Tag = "0"
Me.rbn2_4.Text = "RadioButton4"
Me.rbn2_4.UseVisualStyleBackColor = True
Me.rbn2_4.Visible = False
'
'rbn2_3
'
Me.rbn2_3.Location = New System.Drawing.Point(92, 24)
Me.rbn2_3.Name = "rbn2_3"
Me.rbn2_3.Size = New System.Drawing.Size(144, 25)
Me.rbn2_3.TabIndex = 3
Me.rbn2_3.TabStop = True
Me.rbn2_3.Tag = "0"
Me.rbn2_3.Text = "RadioButton3"
Me.rbn2_3.UseVisualStyleBackColor = True
Me.rbn2_3.Visible = False
'
'rbn2_2
'
Me.rbn2_2.Location = New System.Drawing.Point(52, 24)
Me.rbn2_2.Name = "rbn2_2"
Me.rbn2_2.Size = New System.Drawing.Size(144, 25)
Me.rbn2_2.TabIndex = 2
Me.rbn2_2.TabStop = True
Me.rbn2_2.Tag = "0"
Me.rbn2_2.Text = "RadioButton2"
Me.rbn2_2.UseVisualStyleBackColor = True
Me.rbn2_2.Visible = False
'
'rbn2_1
'
Me.rbn2_1.Location = New System.Drawing.Point(12, 24)
Me.rbn2_1.Name = "rbn2_1"
Me.rbn2_1.Size = New System.Drawing.Size(136, 28)
Me.rbn2_1.TabIndex = 1
Me.rbn2_1.TabStop = True
Me.rbn2_1.Tag = "0"
Me.rbn2_1.Text = "RadioButton1"
Me.rbn2_1.UseVisualStyleBackColor = True
Me.rbn2_1.Visible = False
'
'txt商品To
'
Me.txt商品To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt商品To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt商品To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt商品To.Location = New System.Drawing.Point(780, 192)
Me.txt商品To.MaxLength = 13
Me.txt商品To.Name = "txt商品To"
Me.txt商品To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt商品To.NnsDecimal = 0
Me.txt商品To.NnsDefault = ""
Me.txt商品To.NnsErrValue = False
Me.txt商品To.NnsExitCheck = True
Me.txt商品To.NnsFormat = "############0"
Me.txt商品To.NnsMaxByte = 13
Me.txt商品To.NnsMaxValue = CType(9999999999999, Decimal)
Me.txt商品To.NnsMinValue = CType(0, Decimal)
Me.txt商品To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt商品To.NnsMsg = "入力は 0-9999999999999 です。"
Me.txt商品To.NnsNextFocus = True
Me.txt商品To.NnsOnlyChar = ""
Me.txt商品To.NnsSelAll = True
Me.txt商品To.Nnsﾏｲﾅｽ = False
Me.txt商品To.Size = New System.Drawing.Size(183, 28)
Me.txt商品To.TabIndex = 18
Me.txt商品To.Tag = "18"
Me.txt商品To.Text = "12345678901234"
Me.txt商品To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt商品To.Visible = False
'
'lbl商品NmTo
'
Me.lbl商品NmTo.AutoEllipsis = True
Me.lbl商品NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl商品NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl商品NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl商品NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl商品NmTo.Location = New System.Drawing.Point(736, 204)
Me.lbl商品NmTo.Name = "lbl商品NmTo"
Me.lbl商品NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl商品NmTo.TabIndex = 345
Me.lbl商品NmTo.Text = "　"
Me.lbl商品NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl商品NmTo.Visible = False
'
'lbl商品から
'
Me.lbl商品から.BackColor = System.Drawing.Color.Transparent
Me.lbl商品から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl商品から.Enabled = False
Me.lbl商品から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl商品から.Location = New System.Drawing.Point(748, 180)
Me.lbl商品から.Name = "lbl商品から"
Me.lbl商品から.Size = New System.Drawing.Size(30, 28)
Me.lbl商品から.TabIndex = 344
Me.lbl商品から.Text = "～～"
Me.lbl商品から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl商品から.Visible = False
'
'lbl商品NmFrom
'
Me.lbl商品NmFrom.AutoEllipsis = True
Me.lbl商品NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl商品NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl商品NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl商品NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl商品NmFrom.Location = New System.Drawing.Point(796, 176)
Me.lbl商品NmFrom.Name = "lbl商品NmFrom"
Me.lbl商品NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl商品NmFrom.TabIndex = 342
Me.lbl商品NmFrom.Text = "　"
Me.lbl商品NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl商品NmFrom.Visible = False
'
'lbl商品
'
Me.lbl商品.BackColor = System.Drawing.Color.Transparent
Me.lbl商品.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl商品.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl商品.Location = New System.Drawing.Point(640, 164)
Me.lbl商品.Name = "lbl商品"
Me.lbl商品.Size = New System.Drawing.Size(150, 28)
Me.lbl商品.TabIndex = 341
Me.lbl商品.Tag = "3"
Me.lbl商品.Text = "商品:"
Me.lbl商品.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl商品.Visible = False
'
'txt商品From
'
Me.txt商品From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt商品From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt商品From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt商品From.Location = New System.Drawing.Point(792, 164)
Me.txt商品From.MaxLength = 13
Me.txt商品From.Name = "txt商品From"
Me.txt商品From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt商品From.NnsDecimal = 0
Me.txt商品From.NnsDefault = ""
Me.txt商品From.NnsErrValue = False
Me.txt商品From.NnsExitCheck = True
Me.txt商品From.NnsFormat = "############0"
Me.txt商品From.NnsMaxByte = 13
Me.txt商品From.NnsMaxValue = CType(9999999999999, Decimal)
Me.txt商品From.NnsMinValue = CType(0, Decimal)
Me.txt商品From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt商品From.NnsMsg = "入力は 0-9999999999999 です。"
Me.txt商品From.NnsNextFocus = True
Me.txt商品From.NnsOnlyChar = ""
Me.txt商品From.NnsSelAll = True
Me.txt商品From.Nnsﾏｲﾅｽ = False
Me.txt商品From.Size = New System.Drawing.Size(183, 28)
Me.txt商品From.TabIndex = 17
Me.txt商品From.Tag = "17"
Me.txt商品From.Text = "12345678901234"
Me.txt商品From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt商品From.Visible = False
'
'lbl商品Note
'
Me.lbl商品Note.AutoEllipsis = True
Me.lbl商品Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl商品Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl商品Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl商品Note.Location = New System.Drawing.Point(784, 184)
Me.lbl商品Note.Name = "lbl商品Note"
Me.lbl商品Note.Size = New System.Drawing.Size(436, 20)
Me.lbl商品Note.TabIndex = 343
Me.lbl商品Note.Text = "　"
Me.lbl商品Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl商品Note.Visible = False
'
'cbo商品To
'
Me.cbo商品To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo商品To.FormattingEnabled = True
Me.cbo商品To.IntegralHeight = False
Me.cbo商品To.Location = New System.Drawing.Point(960, 192)
Me.cbo商品To.Name = "cbo商品To"
Me.cbo商品To.Size = New System.Drawing.Size(19, 28)
Me.cbo商品To.TabIndex = 337
Me.cbo商品To.TabStop = False
Me.cbo商品To.Tag = "18"
Me.cbo商品To.Visible = False
'
'cbo商品From
'
Me.cbo商品From.DropDownWidth = 19
Me.cbo商品From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo商品From.FormattingEnabled = True
Me.cbo商品From.IntegralHeight = False
Me.cbo商品From.Location = New System.Drawing.Point(976, 164)
Me.cbo商品From.Name = "cbo商品From"
Me.cbo商品From.Size = New System.Drawing.Size(20, 28)
Me.cbo商品From.TabIndex = 338
Me.cbo商品From.TabStop = False
Me.cbo商品From.Tag = "17"
Me.cbo商品From.Visible = False
'
'txt得意先To
'
Me.txt得意先To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt得意先To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt得意先To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt得意先To.Location = New System.Drawing.Point(780, 264)
Me.txt得意先To.MaxLength = 13
Me.txt得意先To.Name = "txt得意先To"
Me.txt得意先To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt得意先To.NnsDecimal = 0
Me.txt得意先To.NnsDefault = ""
Me.txt得意先To.NnsErrValue = False
Me.txt得意先To.NnsExitCheck = True
Me.txt得意先To.NnsFormat = "############0"
Me.txt得意先To.NnsMaxByte = 13
Me.txt得意先To.NnsMaxValue = CType(9999999999999, Decimal)
Me.txt得意先To.NnsMinValue = CType(0, Decimal)
Me.txt得意先To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt得意先To.NnsMsg = "入力は 0-9999999999999 です。"
Me.txt得意先To.NnsNextFocus = True
Me.txt得意先To.NnsOnlyChar = ""
Me.txt得意先To.NnsSelAll = True
Me.txt得意先To.Nnsﾏｲﾅｽ = False
Me.txt得意先To.Size = New System.Drawing.Size(183, 28)
Me.txt得意先To.TabIndex = 20
Me.txt得意先To.Tag = "20"
Me.txt得意先To.Text = "12345678901234"
Me.txt得意先To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt得意先To.Visible = False
'
'lbl得意先NmTo
'
Me.lbl得意先NmTo.AutoEllipsis = True
Me.lbl得意先NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl得意先NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl得意先NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl得意先NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl得意先NmTo.Location = New System.Drawing.Point(736, 276)
Me.lbl得意先NmTo.Name = "lbl得意先NmTo"
Me.lbl得意先NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl得意先NmTo.TabIndex = 354
Me.lbl得意先NmTo.Text = "　"
Me.lbl得意先NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl得意先NmTo.Visible = False
'
'lbl得意先から
'
Me.lbl得意先から.BackColor = System.Drawing.Color.Transparent
Me.lbl得意先から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl得意先から.Enabled = False
Me.lbl得意先から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl得意先から.Location = New System.Drawing.Point(748, 252)
Me.lbl得意先から.Name = "lbl得意先から"
Me.lbl得意先から.Size = New System.Drawing.Size(30, 28)
Me.lbl得意先から.TabIndex = 353
Me.lbl得意先から.Text = "～～"
Me.lbl得意先から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl得意先から.Visible = False
'
'lbl得意先NmFrom
'
Me.lbl得意先NmFrom.AutoEllipsis = True
Me.lbl得意先NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl得意先NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl得意先NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl得意先NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl得意先NmFrom.Location = New System.Drawing.Point(796, 248)
Me.lbl得意先NmFrom.Name = "lbl得意先NmFrom"
Me.lbl得意先NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl得意先NmFrom.TabIndex = 351
Me.lbl得意先NmFrom.Text = "　"
Me.lbl得意先NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl得意先NmFrom.Visible = False
'
'lbl得意先
'
Me.lbl得意先.BackColor = System.Drawing.Color.Transparent
Me.lbl得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl得意先.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl得意先.Location = New System.Drawing.Point(640, 236)
Me.lbl得意先.Name = "lbl得意先"
Me.lbl得意先.Size = New System.Drawing.Size(150, 28)
Me.lbl得意先.TabIndex = 350
Me.lbl得意先.Tag = "3"
Me.lbl得意先.Text = "得意先:"
Me.lbl得意先.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl得意先.Visible = False
'
'txt得意先From
'
Me.txt得意先From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt得意先From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt得意先From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt得意先From.Location = New System.Drawing.Point(792, 236)
Me.txt得意先From.MaxLength = 13
Me.txt得意先From.Name = "txt得意先From"
Me.txt得意先From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt得意先From.NnsDecimal = 0
Me.txt得意先From.NnsDefault = ""
Me.txt得意先From.NnsErrValue = False
Me.txt得意先From.NnsExitCheck = True
Me.txt得意先From.NnsFormat = "############0"
Me.txt得意先From.NnsMaxByte = 13
Me.txt得意先From.NnsMaxValue = CType(9999999999999, Decimal)
Me.txt得意先From.NnsMinValue = CType(0, Decimal)
Me.txt得意先From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt得意先From.NnsMsg = "入力は 0-9999999999999 です。"
Me.txt得意先From.NnsNextFocus = True
Me.txt得意先From.NnsOnlyChar = ""
Me.txt得意先From.NnsSelAll = True
Me.txt得意先From.Nnsﾏｲﾅｽ = False
Me.txt得意先From.Size = New System.Drawing.Size(183, 28)
Me.txt得意先From.TabIndex = 19
Me.txt得意先From.Tag = "19"
Me.txt得意先From.Text = "12345678901234"
Me.txt得意先From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt得意先From.Visible = False
'
'lbl得意先Note
'
Me.lbl得意先Note.AutoEllipsis = True
Me.lbl得意先Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl得意先Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl得意先Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl得意先Note.Location = New System.Drawing.Point(784, 256)
Me.lbl得意先Note.Name = "lbl得意先Note"
Me.lbl得意先Note.Size = New System.Drawing.Size(436, 20)
Me.lbl得意先Note.TabIndex = 352
Me.lbl得意先Note.Text = "　"
Me.lbl得意先Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl得意先Note.Visible = False
'
'cbo得意先to
'
Me.cbo得意先to.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo得意先to.FormattingEnabled = True
Me.cbo得意先to.IntegralHeight = False
Me.cbo得意先to.Location = New System.Drawing.Point(960, 264)
Me.cbo得意先to.Name = "cbo得意先to"
Me.cbo得意先to.Size = New System.Drawing.Size(19, 28)
Me.cbo得意先to.TabIndex = 346
Me.cbo得意先to.TabStop = False
Me.cbo得意先to.Tag = "20"
Me.cbo得意先to.Visible = False
'
'cbo得意先From
'
Me.cbo得意先From.DropDownWidth = 19
Me.cbo得意先From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo得意先From.FormattingEnabled = True
Me.cbo得意先From.IntegralHeight = False
Me.cbo得意先From.Location = New System.Drawing.Point(976, 236)
Me.cbo得意先From.Name = "cbo得意先From"
Me.cbo得意先From.Size = New System.Drawing.Size(20, 28)
Me.cbo得意先From.TabIndex = 347
Me.cbo得意先From.TabStop = False
Me.cbo得意先From.Tag = "19"
Me.cbo得意先From.Visible = False
'
'txt担当者To
'
Me.txt担当者To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt担当者To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt担当者To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt担当者To.Location = New System.Drawing.Point(780, 336)
Me.txt担当者To.MaxLength = 9
Me.txt担当者To.Name = "txt担当者To"
Me.txt担当者To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt担当者To.NnsDecimal = 0
Me.txt担当者To.NnsDefault = ""
Me.txt担当者To.NnsErrValue = False
Me.txt担当者To.NnsExitCheck = True
Me.txt担当者To.NnsFormat = "############0"
Me.txt担当者To.NnsMaxByte = 5
Me.txt担当者To.NnsMaxValue = CType(99999, Decimal)
Me.txt担当者To.NnsMinValue = CType(0, Decimal)
Me.txt担当者To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt担当者To.NnsMsg = "入力は 0-99999 です。"
Me.txt担当者To.NnsNextFocus = True
Me.txt担当者To.NnsOnlyChar = ""
Me.txt担当者To.NnsSelAll = True
Me.txt担当者To.Nnsﾏｲﾅｽ = False
Me.txt担当者To.Size = New System.Drawing.Size(183, 28)
Me.txt担当者To.TabIndex = 22
Me.txt担当者To.Tag = "22"
Me.txt担当者To.Text = "12345678901234"
Me.txt担当者To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt担当者To.Visible = False
'
'lbl担当者NmTo
'
Me.lbl担当者NmTo.AutoEllipsis = True
Me.lbl担当者NmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl担当者NmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl担当者NmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl担当者NmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl担当者NmTo.Location = New System.Drawing.Point(736, 348)
Me.lbl担当者NmTo.Name = "lbl担当者NmTo"
Me.lbl担当者NmTo.Size = New System.Drawing.Size(202, 20)
Me.lbl担当者NmTo.TabIndex = 363
Me.lbl担当者NmTo.Text = "　"
Me.lbl担当者NmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl担当者NmTo.Visible = False
'
'lbl担当者から
'
Me.lbl担当者から.BackColor = System.Drawing.Color.Transparent
Me.lbl担当者から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl担当者から.Enabled = False
Me.lbl担当者から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl担当者から.Location = New System.Drawing.Point(748, 324)
Me.lbl担当者から.Name = "lbl担当者から"
Me.lbl担当者から.Size = New System.Drawing.Size(30, 28)
Me.lbl担当者から.TabIndex = 362
Me.lbl担当者から.Text = "～～"
Me.lbl担当者から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl担当者から.Visible = False
'
'lbl担当者NmFrom
'
Me.lbl担当者NmFrom.AutoEllipsis = True
Me.lbl担当者NmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lbl担当者NmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl担当者NmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl担当者NmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl担当者NmFrom.Location = New System.Drawing.Point(796, 320)
Me.lbl担当者NmFrom.Name = "lbl担当者NmFrom"
Me.lbl担当者NmFrom.Size = New System.Drawing.Size(202, 20)
Me.lbl担当者NmFrom.TabIndex = 360
Me.lbl担当者NmFrom.Text = "　"
Me.lbl担当者NmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl担当者NmFrom.Visible = False
'
'lbl担当者
'
Me.lbl担当者.BackColor = System.Drawing.Color.Transparent
Me.lbl担当者.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl担当者.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl担当者.Location = New System.Drawing.Point(640, 308)
Me.lbl担当者.Name = "lbl担当者"
Me.lbl担当者.Size = New System.Drawing.Size(150, 28)
Me.lbl担当者.TabIndex = 359
Me.lbl担当者.Tag = "3"
Me.lbl担当者.Text = "担当者:"
Me.lbl担当者.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl担当者.Visible = False
'
'txt担当者From
'
Me.txt担当者From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt担当者From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt担当者From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt担当者From.Location = New System.Drawing.Point(792, 308)
Me.txt担当者From.MaxLength = 9
Me.txt担当者From.Name = "txt担当者From"
Me.txt担当者From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt担当者From.NnsDecimal = 0
Me.txt担当者From.NnsDefault = ""
Me.txt担当者From.NnsErrValue = False
Me.txt担当者From.NnsExitCheck = True
Me.txt担当者From.NnsFormat = "############0"
Me.txt担当者From.NnsMaxByte = 5
Me.txt担当者From.NnsMaxValue = CType(99999, Decimal)
Me.txt担当者From.NnsMinValue = CType(0, Decimal)
Me.txt担当者From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt担当者From.NnsMsg = "入力は 0-99999 です。"
Me.txt担当者From.NnsNextFocus = True
Me.txt担当者From.NnsOnlyChar = ""
Me.txt担当者From.NnsSelAll = True
Me.txt担当者From.Nnsﾏｲﾅｽ = False
Me.txt担当者From.Size = New System.Drawing.Size(183, 28)
Me.txt担当者From.TabIndex = 21
Me.txt担当者From.Tag = "21"
Me.txt担当者From.Text = "12345678901234"
Me.txt担当者From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt担当者From.Visible = False
'
'lbl担当者Note
'
Me.lbl担当者Note.AutoEllipsis = True
Me.lbl担当者Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl担当者Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl担当者Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl担当者Note.Location = New System.Drawing.Point(784, 328)
Me.lbl担当者Note.Name = "lbl担当者Note"
Me.lbl担当者Note.Size = New System.Drawing.Size(436, 20)
Me.lbl担当者Note.TabIndex = 361
Me.lbl担当者Note.Text = "　"
Me.lbl担当者Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl担当者Note.Visible = False
'
'cbo担当者To
'
Me.cbo担当者To.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo担当者To.FormattingEnabled = True
Me.cbo担当者To.IntegralHeight = False
Me.cbo担当者To.Location = New System.Drawing.Point(960, 336)
Me.cbo担当者To.Name = "cbo担当者To"
Me.cbo担当者To.Size = New System.Drawing.Size(19, 28)
Me.cbo担当者To.TabIndex = 355
Me.cbo担当者To.TabStop = False
Me.cbo担当者To.Tag = "22"
Me.cbo担当者To.Visible = False
'
'cbo担当者From
'
Me.cbo担当者From.DropDownWidth = 19
Me.cbo担当者From.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cbo担当者From.FormattingEnabled = True
Me.cbo担当者From.IntegralHeight = False
Me.cbo担当者From.Location = New System.Drawing.Point(976, 308)
Me.cbo担当者From.Name = "cbo担当者From"
Me.cbo担当者From.Size = New System.Drawing.Size(20, 28)
Me.cbo担当者From.TabIndex = 356
Me.cbo担当者From.TabStop = False
Me.cbo担当者From.Tag = "21"
Me.cbo担当者From.Visible = False
'
'txtクラスTo
'
Me.txtクラスTo.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtクラスTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtクラスTo.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtクラスTo.Location = New System.Drawing.Point(780, 400)
Me.txtクラスTo.MaxLength = 9
Me.txtクラスTo.Name = "txtクラスTo"
Me.txtクラスTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtクラスTo.NnsDecimal = 0
Me.txtクラスTo.NnsDefault = ""
Me.txtクラスTo.NnsErrValue = False
Me.txtクラスTo.NnsExitCheck = True
Me.txtクラスTo.NnsFormat = "###0"
Me.txtクラスTo.NnsMaxByte = 4
Me.txtクラスTo.NnsMaxValue = CType(9999, Decimal)
Me.txtクラスTo.NnsMinValue = CType(0, Decimal)
Me.txtクラスTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtクラスTo.NnsMsg = "入力は 0-9999 です。"
Me.txtクラスTo.NnsNextFocus = True
Me.txtクラスTo.NnsOnlyChar = ""
Me.txtクラスTo.NnsSelAll = True
Me.txtクラスTo.Nnsﾏｲﾅｽ = False
Me.txtクラスTo.Size = New System.Drawing.Size(183, 28)
Me.txtクラスTo.TabIndex = 365
Me.txtクラスTo.Tag = "24"
Me.txtクラスTo.Text = "12345678901234"
Me.txtクラスTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtクラスTo.Visible = False
'
'lblクラスNmTo
'
Me.lblクラスNmTo.AutoEllipsis = True
Me.lblクラスNmTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lblクラスNmTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblクラスNmTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblクラスNmTo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblクラスNmTo.Location = New System.Drawing.Point(736, 404)
Me.lblクラスNmTo.Name = "lblクラスNmTo"
Me.lblクラスNmTo.Size = New System.Drawing.Size(202, 28)
Me.lblクラスNmTo.TabIndex = 372
Me.lblクラスNmTo.Text = "　"
Me.lblクラスNmTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblクラスNmTo.Visible = False
'
'lblクラスから
'
Me.lblクラスから.BackColor = System.Drawing.Color.Transparent
Me.lblクラスから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblクラスから.Enabled = False
Me.lblクラスから.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblクラスから.Location = New System.Drawing.Point(748, 388)
Me.lblクラスから.Name = "lblクラスから"
Me.lblクラスから.Size = New System.Drawing.Size(30, 28)
Me.lblクラスから.TabIndex = 371
Me.lblクラスから.Text = "～～"
Me.lblクラスから.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lblクラスから.Visible = False
'
'lblクラスNmFrom
'
Me.lblクラスNmFrom.AutoEllipsis = True
Me.lblクラスNmFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.lblクラスNmFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblクラスNmFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblクラスNmFrom.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblクラスNmFrom.Location = New System.Drawing.Point(808, 384)
Me.lblクラスNmFrom.Name = "lblクラスNmFrom"
Me.lblクラスNmFrom.Size = New System.Drawing.Size(202, 28)
Me.lblクラスNmFrom.TabIndex = 369
Me.lblクラスNmFrom.Text = "　"
Me.lblクラスNmFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblクラスNmFrom.Visible = False
'
'lblクラス
'
Me.lblクラス.BackColor = System.Drawing.Color.Transparent
Me.lblクラス.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblクラス.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblクラス.Location = New System.Drawing.Point(640, 372)
Me.lblクラス.Name = "lblクラス"
Me.lblクラス.Size = New System.Drawing.Size(150, 28)
Me.lblクラス.TabIndex = 368
Me.lblクラス.Tag = "3"
Me.lblクラス.Text = "クラス:"
Me.lblクラス.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lblクラス.Visible = False
'
'txtクラスFrom
'
Me.txtクラスFrom.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtクラスFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtクラスFrom.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtクラスFrom.Location = New System.Drawing.Point(792, 372)
Me.txtクラスFrom.MaxLength = 9
Me.txtクラスFrom.Name = "txtクラスFrom"
Me.txtクラスFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtクラスFrom.NnsDecimal = 0
Me.txtクラスFrom.NnsDefault = ""
Me.txtクラスFrom.NnsErrValue = False
Me.txtクラスFrom.NnsExitCheck = True
Me.txtクラスFrom.NnsFormat = "###0"
Me.txtクラスFrom.NnsMaxByte = 4
Me.txtクラスFrom.NnsMaxValue = CType(9999, Decimal)
Me.txtクラスFrom.NnsMinValue = CType(0, Decimal)
Me.txtクラスFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtクラスFrom.NnsMsg = "入力は 0-9999 です。"
Me.txtクラスFrom.NnsNextFocus = True
Me.txtクラスFrom.NnsOnlyChar = ""
Me.txtクラスFrom.NnsSelAll = True
Me.txtクラスFrom.Nnsﾏｲﾅｽ = False
Me.txtクラスFrom.Size = New System.Drawing.Size(183, 28)
Me.txtクラスFrom.TabIndex = 364
Me.txtクラスFrom.Tag = "23"
Me.txtクラスFrom.Text = "12345678901234"
Me.txtクラスFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtクラスFrom.Visible = False
'
'Label5
'
Me.Label5.AutoEllipsis = True
Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(784, 384)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(436, 28)
Me.Label5.TabIndex = 370
Me.Label5.Text = "　"
Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.Label5.Visible = False
'
'cboクラスTo
'
Me.cboクラスTo.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cboクラスTo.FormattingEnabled = True
Me.cboクラスTo.IntegralHeight = False
Me.cboクラスTo.Location = New System.Drawing.Point(960, 400)
Me.cboクラスTo.Name = "cboクラスTo"
Me.cboクラスTo.Size = New System.Drawing.Size(19, 28)
Me.cboクラスTo.TabIndex = 366
Me.cboクラスTo.TabStop = False
Me.cboクラスTo.Tag = "22"
Me.cboクラスTo.Visible = False
'
'cboクラスFrom
'
Me.cboクラスFrom.DropDownWidth = 19
Me.cboクラスFrom.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.cboクラスFrom.FormattingEnabled = True
Me.cboクラスFrom.IntegralHeight = False
Me.cboクラスFrom.Location = New System.Drawing.Point(976, 372)
Me.cboクラスFrom.Name = "cboクラスFrom"
Me.cboクラスFrom.Size = New System.Drawing.Size(20, 28)
Me.cboクラスFrom.TabIndex = 367
Me.cboクラスFrom.TabStop = False
Me.cboクラスFrom.Tag = "21"
Me.cboクラスFrom.Visible = False
'
'txt委託To
'
Me.txt委託To.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt委託To.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt委託To.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt委託To.Location = New System.Drawing.Point(844, 444)
Me.txt委託To.MaxLength = 9
Me.txt委託To.Name = "txt委託To"
Me.txt委託To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt委託To.NnsDecimal = 0
Me.txt委託To.NnsDefault = ""
Me.txt委託To.NnsErrValue = False
Me.txt委託To.NnsExitCheck = True
Me.txt委託To.NnsFormat = "0"
Me.txt委託To.NnsMaxByte = 1
Me.txt委託To.NnsMaxValue = CType(9, Decimal)
Me.txt委託To.NnsMinValue = CType(0, Decimal)
Me.txt委託To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt委託To.NnsMsg = "入力は 0-9999 です。"
Me.txt委託To.NnsNextFocus = True
Me.txt委託To.NnsOnlyChar = ""
Me.txt委託To.NnsSelAll = True
Me.txt委託To.Nnsﾏｲﾅｽ = False
Me.txt委託To.Size = New System.Drawing.Size(183, 28)
Me.txt委託To.TabIndex = 374
Me.txt委託To.Tag = "26"
Me.txt委託To.Text = "12345678901234"
Me.txt委託To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt委託To.Visible = False
'
'lbl委託から
'
Me.lbl委託から.BackColor = System.Drawing.Color.Transparent
Me.lbl委託から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl委託から.Enabled = False
Me.lbl委託から.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl委託から.Location = New System.Drawing.Point(752, 452)
Me.lbl委託から.Name = "lbl委託から"
Me.lbl委託から.Size = New System.Drawing.Size(30, 28)
Me.lbl委託から.TabIndex = 380
Me.lbl委託から.Text = "～～"
Me.lbl委託から.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lbl委託から.Visible = False
'
'lbl委託
'
Me.lbl委託.BackColor = System.Drawing.Color.Transparent
Me.lbl委託.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lbl委託.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl委託.Location = New System.Drawing.Point(644, 436)
Me.lbl委託.Name = "lbl委託"
Me.lbl委託.Size = New System.Drawing.Size(150, 28)
Me.lbl委託.TabIndex = 377
Me.lbl委託.Tag = "3"
Me.lbl委託.Text = "委託:"
Me.lbl委託.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lbl委託.Visible = False
'
'txt委託From
'
Me.txt委託From.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txt委託From.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txt委託From.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txt委託From.Location = New System.Drawing.Point(796, 436)
Me.txt委託From.MaxLength = 9
Me.txt委託From.Name = "txt委託From"
Me.txt委託From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txt委託From.NnsDecimal = 0
Me.txt委託From.NnsDefault = ""
Me.txt委託From.NnsErrValue = False
Me.txt委託From.NnsExitCheck = True
Me.txt委託From.NnsFormat = "0"
Me.txt委託From.NnsMaxByte = 1
Me.txt委託From.NnsMaxValue = CType(9, Decimal)
Me.txt委託From.NnsMinValue = CType(0, Decimal)
Me.txt委託From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txt委託From.NnsMsg = "入力は 0-9999 です。"
Me.txt委託From.NnsNextFocus = True
Me.txt委託From.NnsOnlyChar = ""
Me.txt委託From.NnsSelAll = True
Me.txt委託From.Nnsﾏｲﾅｽ = False
Me.txt委託From.Size = New System.Drawing.Size(183, 28)
Me.txt委託From.TabIndex = 373
Me.txt委託From.Tag = "25"
Me.txt委託From.Text = "12345678901234"
Me.txt委託From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txt委託From.Visible = False
'
'lbl委託Note
'
Me.lbl委託Note.AutoEllipsis = True
Me.lbl委託Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lbl委託Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lbl委託Note.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl委託Note.Location = New System.Drawing.Point(768, 460)
Me.lbl委託Note.Name = "lbl委託Note"
Me.lbl委託Note.Size = New System.Drawing.Size(436, 28)
Me.lbl委託Note.TabIndex = 379
Me.lbl委託Note.Text = "　"
Me.lbl委託Note.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lbl委託Note.Visible = False
'
'lblクラスNote
'
Me.lblクラスNote.AutoEllipsis = True
Me.lblクラスNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lblクラスNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblクラスNote.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblクラスNote.Location = New System.Drawing.Point(820, 392)
Me.lblクラスNote.Name = "lblクラスNote"
Me.lblクラスNote.Size = New System.Drawing.Size(436, 28)
Me.lblクラスNote.TabIndex = 381
Me.lblクラスNote.Text = "　"
Me.lblクラスNote.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblクラスNote.Visible = False
'
'txtレポートTo
'
Me.txtレポートTo.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtレポートTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtレポートTo.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtレポートTo.Location = New System.Drawing.Point(832, 504)
Me.txtレポートTo.MaxLength = 9
Me.txtレポートTo.Name = "txtレポートTo"
Me.txtレポートTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtレポートTo.NnsDecimal = 0
Me.txtレポートTo.NnsDefault = ""
Me.txtレポートTo.NnsErrValue = False
Me.txtレポートTo.NnsExitCheck = True
Me.txtレポートTo.NnsFormat = "###0"
Me.txtレポートTo.NnsMaxByte = 4
Me.txtレポートTo.NnsMaxValue = CType(9999, Decimal)
Me.txtレポートTo.NnsMinValue = CType(0, Decimal)
Me.txtレポートTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtレポートTo.NnsMsg = "入力は 0-9999 です。"
Me.txtレポートTo.NnsNextFocus = True
Me.txtレポートTo.NnsOnlyChar = ""
Me.txtレポートTo.NnsSelAll = True
Me.txtレポートTo.Nnsﾏｲﾅｽ = False
Me.txtレポートTo.Size = New System.Drawing.Size(183, 28)
Me.txtレポートTo.TabIndex = 383
Me.txtレポートTo.Tag = "28"
Me.txtレポートTo.Text = "12345678901234"
Me.txtレポートTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtレポートTo.Visible = False
'
'lblレポートから
'
Me.lblレポートから.BackColor = System.Drawing.Color.Transparent
Me.lblレポートから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblレポートから.Enabled = False
Me.lblレポートから.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレポートから.Location = New System.Drawing.Point(740, 512)
Me.lblレポートから.Name = "lblレポートから"
Me.lblレポートから.Size = New System.Drawing.Size(30, 28)
Me.lblレポートから.TabIndex = 386
Me.lblレポートから.Text = "～～"
Me.lblレポートから.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lblレポートから.Visible = False
'
'lblレポート
'
Me.lblレポート.BackColor = System.Drawing.Color.Transparent
Me.lblレポート.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblレポート.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレポート.Location = New System.Drawing.Point(632, 496)
Me.lblレポート.Name = "lblレポート"
Me.lblレポート.Size = New System.Drawing.Size(150, 28)
Me.lblレポート.TabIndex = 384
Me.lblレポート.Tag = "3"
Me.lblレポート.Text = "レポート:"
Me.lblレポート.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lblレポート.Visible = False
'
'txtレポートFrom
'
Me.txtレポートFrom.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtレポートFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtレポートFrom.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtレポートFrom.Location = New System.Drawing.Point(784, 496)
Me.txtレポートFrom.MaxLength = 9
Me.txtレポートFrom.Name = "txtレポートFrom"
Me.txtレポートFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtレポートFrom.NnsDecimal = 0
Me.txtレポートFrom.NnsDefault = ""
Me.txtレポートFrom.NnsErrValue = False
Me.txtレポートFrom.NnsExitCheck = True
Me.txtレポートFrom.NnsFormat = "###0"
Me.txtレポートFrom.NnsMaxByte = 4
Me.txtレポートFrom.NnsMaxValue = CType(9999, Decimal)
Me.txtレポートFrom.NnsMinValue = CType(0, Decimal)
Me.txtレポートFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtレポートFrom.NnsMsg = "入力は 0-9999 です。"
Me.txtレポートFrom.NnsNextFocus = True
Me.txtレポートFrom.NnsOnlyChar = ""
Me.txtレポートFrom.NnsSelAll = True
Me.txtレポートFrom.Nnsﾏｲﾅｽ = False
Me.txtレポートFrom.Size = New System.Drawing.Size(183, 28)
Me.txtレポートFrom.TabIndex = 382
Me.txtレポートFrom.Tag = "27"
Me.txtレポートFrom.Text = "12345678901234"
Me.txtレポートFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtレポートFrom.Visible = False
'
'lblレポートNote
'
Me.lblレポートNote.AutoEllipsis = True
Me.lblレポートNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lblレポートNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレポートNote.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblレポートNote.Location = New System.Drawing.Point(756, 520)
Me.lblレポートNote.Name = "lblレポートNote"
Me.lblレポートNote.Size = New System.Drawing.Size(436, 28)
Me.lblレポートNote.TabIndex = 385
Me.lblレポートNote.Text = "　"
Me.lblレポートNote.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblレポートNote.Visible = False
'
'txtレジTo
'
Me.txtレジTo.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtレジTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtレジTo.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtレジTo.Location = New System.Drawing.Point(836, 552)
Me.txtレジTo.MaxLength = 9
Me.txtレジTo.Name = "txtレジTo"
Me.txtレジTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtレジTo.NnsDecimal = 0
Me.txtレジTo.NnsDefault = ""
Me.txtレジTo.NnsErrValue = False
Me.txtレジTo.NnsExitCheck = True
Me.txtレジTo.NnsFormat = "###0"
Me.txtレジTo.NnsMaxByte = 4
Me.txtレジTo.NnsMaxValue = CType(9999, Decimal)
Me.txtレジTo.NnsMinValue = CType(0, Decimal)
Me.txtレジTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtレジTo.NnsMsg = "入力は 0-9999 です。"
Me.txtレジTo.NnsNextFocus = True
Me.txtレジTo.NnsOnlyChar = ""
Me.txtレジTo.NnsSelAll = True
Me.txtレジTo.Nnsﾏｲﾅｽ = False
Me.txtレジTo.Size = New System.Drawing.Size(183, 28)
Me.txtレジTo.TabIndex = 408
Me.txtレジTo.Tag = "28"
Me.txtレジTo.Text = "12345678901234"
Me.txtレジTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtレジTo.Visible = False
'
'lblレジから
'
Me.lblレジから.BackColor = System.Drawing.Color.Transparent
Me.lblレジから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblレジから.Enabled = False
Me.lblレジから.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレジから.Location = New System.Drawing.Point(744, 560)
Me.lblレジから.Name = "lblレジから"
Me.lblレジから.Size = New System.Drawing.Size(30, 28)
Me.lblレジから.TabIndex = 411
Me.lblレジから.Text = "～～"
Me.lblレジから.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.lblレジから.Visible = False
'
'lblレジ
'
Me.lblレジ.BackColor = System.Drawing.Color.Transparent
Me.lblレジ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblレジ.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレジ.Location = New System.Drawing.Point(636, 544)
Me.lblレジ.Name = "lblレジ"
Me.lblレジ.Size = New System.Drawing.Size(150, 28)
Me.lblレジ.TabIndex = 409
Me.lblレジ.Tag = "3"
Me.lblレジ.Text = "レジ番号:"
Me.lblレジ.TextAlign = System.Drawing.ContentAlignment.BottomRight
Me.lblレジ.Visible = False
'
'txtレジFrom
'
Me.txtレジFrom.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.txtレジFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtレジFrom.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtレジFrom.Location = New System.Drawing.Point(788, 544)
Me.txtレジFrom.MaxLength = 9
Me.txtレジFrom.Name = "txtレジFrom"
Me.txtレジFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.COMMON
Me.txtレジFrom.NnsDecimal = 0
Me.txtレジFrom.NnsDefault = ""
Me.txtレジFrom.NnsErrValue = False
Me.txtレジFrom.NnsExitCheck = True
Me.txtレジFrom.NnsFormat = "###0"
Me.txtレジFrom.NnsMaxByte = 4
Me.txtレジFrom.NnsMaxValue = CType(9999, Decimal)
Me.txtレジFrom.NnsMinValue = CType(0, Decimal)
Me.txtレジFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC_ONLY
Me.txtレジFrom.NnsMsg = "入力は 0-9999 です。"
Me.txtレジFrom.NnsNextFocus = True
Me.txtレジFrom.NnsOnlyChar = ""
Me.txtレジFrom.NnsSelAll = True
Me.txtレジFrom.Nnsﾏｲﾅｽ = False
Me.txtレジFrom.Size = New System.Drawing.Size(183, 28)
Me.txtレジFrom.TabIndex = 407
Me.txtレジFrom.Tag = "27"
Me.txtレジFrom.Text = "12345678901234"
Me.txtレジFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtレジFrom.Visible = False
'
'lblレジNote
'
Me.lblレジNote.AutoEllipsis = True
Me.lblレジNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.lblレジNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblレジNote.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblレジNote.Location = New System.Drawing.Point(760, 568)
Me.lblレジNote.Name = "lblレジNote"
Me.lblレジNote.Size = New System.Drawing.Size(436, 28)
Me.lblレジNote.TabIndex = 410
Me.lblレジNote.Text = "　"
Me.lblレジNote.TextAlign = System.Drawing.ContentAlignment.BottomLeft
Me.lblレジNote.Visible = False
'
'mFrmMT1502
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(1013, 713)
Me.ControlBox = False
Me.Controls.Add(Me.txtレジTo)
Me.Controls.Add(Me.lblレジから)
Me.Controls.Add(Me.lblレジ)
Me.Controls.Add(Me.txtレジFrom)
Me.Controls.Add(Me.lblレジNote)
Me.Controls.Add(Me.txtレポートTo)
Me.Controls.Add(Me.lblレポートから)
Me.Controls.Add(Me.lblレポート)
Me.Controls.Add(Me.txtレポートFrom)
Me.Controls.Add(Me.lblレポートNote)
Me.Controls.Add(Me.lblクラスNote)
Me.Controls.Add(Me.gbox_rbn_2)
Me.Controls.Add(Me.txt委託To)
Me.Controls.Add(Me.lbl委託から)
Me.Controls.Add(Me.lbl委託)
Me.Controls.Add(Me.txt委託From)
Me.Controls.Add(Me.lbl委託Note)
Me.Controls.Add(Me.txtクラスTo)
Me.Controls.Add(Me.lblクラスNmTo)
Me.Controls.Add(Me.lblクラスから)
Me.Controls.Add(Me.lblクラスNmFrom)
Me.Controls.Add(Me.lblクラス)
Me.Controls.Add(Me.txtクラスFrom)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.cboクラスTo)
Me.Controls.Add(Me.cboクラスFrom)
Me.Controls.Add(Me.txt担当者To)
Me.Controls.Add(Me.lbl担当者NmTo)
Me.Controls.Add(Me.lbl担当者から)
Me.Controls.Add(Me.lbl担当者NmFrom)
Me.Controls.Add(Me.lbl担当者)
Me.Controls.Add(Me.txt担当者From)
Me.Controls.Add(Me.lbl担当者Note)
Me.Controls.Add(Me.cbo担当者To)
Me.Controls.Add(Me.cbo担当者From)
Me.Controls.Add(Me.txt得意先To)
Me.Controls.Add(Me.lbl得意先NmTo)
Me.Controls.Add(Me.lbl得意先から)
Me.Controls.Add(Me.lbl得意先NmFrom)
Me.Controls.Add(Me.lbl得意先)
Me.Controls.Add(Me.txt得意先From)
Me.Controls.Add(Me.lbl得意先Note)
Me.Controls.Add(Me.cbo得意先to)
Me.Controls.Add(Me.cbo得意先From)
Me.Controls.Add(Me.txt商品To)
Me.Controls.Add(Me.lbl商品NmTo)
Me.Controls.Add(Me.lbl商品から)
Me.Controls.Add(Me.lbl商品NmFrom)
Me.Controls.Add(Me.lbl商品)
Me.Controls.Add(Me.txt商品From)
Me.Controls.Add(Me.lbl商品Note)
Me.Controls.Add(Me.cbo商品To)
Me.Controls.Add(Me.cbo商品From)
Me.Controls.Add(Me.gbox_chk_2)
Me.Controls.Add(Me.dgvTEST2)
Me.Controls.Add(Me.mclMCalender)
Me.Controls.Add(Me.dgvTEST1)
Me.Controls.Add(Me.cbo日付To)
Me.Controls.Add(Me.lblMemo1)
Me.Controls.Add(Me.CntFP)
Me.Controls.Add(Me.cbo部門To)
Me.Controls.Add(Me.cbo分類To)
Me.Controls.Add(Me.cbo大分類To)
Me.Controls.Add(Me.cbo店舗To)
Me.Controls.Add(Me.lbl部門Note)
Me.Controls.Add(Me.lbl分類Note)
Me.Controls.Add(Me.lbl大分類Note)
Me.Controls.Add(Me.lbl店舗Note)
Me.Controls.Add(Me.gbox_chk_1)
Me.Controls.Add(Me.lbl部門NmTo)
Me.Controls.Add(Me.lbl分類NmTo)
Me.Controls.Add(Me.lbl大分類NmTo)
Me.Controls.Add(Me.lbl店舗NmTo)
Me.Controls.Add(Me.lbl部門NmFrom)
Me.Controls.Add(Me.lbl分類NmFrom)
Me.Controls.Add(Me.lbl大分類NmFrom)
Me.Controls.Add(Me.lbl店舗NmFrom)
Me.Controls.Add(Me.lbl日付NmFrom)
Me.Controls.Add(Me.lbl部門から)
Me.Controls.Add(Me.lbl分類から)
Me.Controls.Add(Me.lbl大分類から)
Me.Controls.Add(Me.lbl店舗から)
Me.Controls.Add(Me.txt部門To)
Me.Controls.Add(Me.txt分類To)
Me.Controls.Add(Me.txt大分類To)
Me.Controls.Add(Me.txt店舗To)
Me.Controls.Add(Me.lbl日付)
Me.Controls.Add(Me.txt日付From)
Me.Controls.Add(Me.lbl部門)
Me.Controls.Add(Me.txt部門From)
Me.Controls.Add(Me.lbl処理区分)
Me.Controls.Add(Me.CntHP)
Me.Controls.Add(Me.lbl分類)
Me.Controls.Add(Me.txt分類From)
Me.Controls.Add(Me.lbl大分類)
Me.Controls.Add(Me.txt大分類From)
Me.Controls.Add(Me.lbl店舗)
Me.Controls.Add(Me.txt店舗From)
Me.Controls.Add(Me.cbo部門From)
Me.Controls.Add(Me.cbo分類From)
Me.Controls.Add(Me.cbo大分類From)
Me.Controls.Add(Me.cbo店舗From)
Me.Controls.Add(Me.cbo日付From)
Me.Controls.Add(Me.lblメーカーNote)
Me.Controls.Add(Me.lblメーカーNmTo)
Me.Controls.Add(Me.lblメーカーNmFrom)
Me.Controls.Add(Me.lblメーカーから)
Me.Controls.Add(Me.txtメーカーTo)
Me.Controls.Add(Me.lblメーカー)
Me.Controls.Add(Me.txtメーカーFrom)
Me.Controls.Add(Me.cboメーカーFrom)
Me.Controls.Add(Me.lbl仕入先Note)
Me.Controls.Add(Me.lbl仕入先NmTo)
Me.Controls.Add(Me.lbl仕入先NmFrom)
Me.Controls.Add(Me.lbl仕入先から)
Me.Controls.Add(Me.txt仕入先To)
Me.Controls.Add(Me.lbl仕入先)
Me.Controls.Add(Me.txt仕入先From)
Me.Controls.Add(Me.cbo仕入先from)
Me.Controls.Add(Me.gbox_rbn_1)
Me.Controls.Add(Me.cboメーカーTo)
Me.Controls.Add(Me.cbo仕入先To)
Me.Controls.Add(Me.lbl日付から)
Me.Controls.Add(Me.txt日付To)
Me.Controls.Add(Me.lbl日付Note)
Me.Controls.Add(Me.lbl日付NmTo)
Me.Controls.Add(Me.txt年月To)
Me.Controls.Add(Me.lbl年月NmTo)
Me.Controls.Add(Me.lbl年月から)
Me.Controls.Add(Me.lbl年月NmFrom)
Me.Controls.Add(Me.lbl年月)
Me.Controls.Add(Me.txt年月From)
Me.Controls.Add(Me.lbl年月Note)
Me.Controls.Add(Me.cbo年月To)
Me.Controls.Add(Me.cbo年月From)
Me.KeyPreview = True
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "mFrmMT1502"
Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Tag = ""
Me.gbox_chk_1.ResumeLayout(False)
Me.gbox_chk_1.PerformLayout()
CType(Me.dgvTEST1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.dgvTEST2, System.ComponentModel.ISupportInitialize).EndInit()
Me.gbox_rbn_1.ResumeLayout(False)
Me.gbox_chk_2.ResumeLayout(False)
Me.gbox_chk_2.PerformLayout()
Me.gbox_rbn_2.ResumeLayout(False)
Me.ResumeLayout(False)
Me.PerformLayout()

    End Sub
End Class
