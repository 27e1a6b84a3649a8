Partial Class Frmdtl
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButClose As System.Windows.Forms.Button
        Me.ChkGenten = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextScalY = New System.Windows.Forms.TextBox()
        Me.TextPosY = New System.Windows.Forms.TextBox()
        Me.TextPosX = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextScalX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButSetLP = New System.Windows.Forms.Button()
        Me.ButSetLM = New System.Windows.Forms.Button()
        Me.TextsetL = New System.Windows.Forms.TextBox()
        Me.ButSetRP = New System.Windows.Forms.Button()
        Me.TextSetR = New System.Windows.Forms.TextBox()
        Me.ButSetRM = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextHPitch = New System.Windows.Forms.ComboBox()
        Me.TextVPitch = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextIdoX = New System.Windows.Forms.TextBox()
        Me.TextIdoY = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButIdoXP = New System.Windows.Forms.Button()
        Me.ButIdoXM = New System.Windows.Forms.Button()
        Me.ButIdoYP = New System.Windows.Forms.Button()
        Me.ButIdoYM = New System.Windows.Forms.Button()
        Me.Textnarabi = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextID = New System.Windows.Forms.TextBox()
        Me.TextMX = New System.Windows.Forms.TextBox()
        Me.TextMY = New System.Windows.Forms.TextBox()
        Me.PanelNavi = New System.Windows.Forms.Panel()
        Me.ButSonyu = New System.Windows.Forms.Button()
        Me.ButHann = New System.Windows.Forms.Button()
        Me.ButSakujo = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadHukuHon = New System.Windows.Forms.RadioButton()
        Me.Rad1hon = New System.Windows.Forms.RadioButton()
        Me.RadAida = New System.Windows.Forms.RadioButton()
        Me.RadHukuRetu = New System.Windows.Forms.RadioButton()
        Me.RadRetu = New System.Windows.Forms.RadioButton()
        Me.radHukusu = New System.Windows.Forms.RadioButton()
        Me.RadOne = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButCut = New System.Windows.Forms.Button()
        Me.TextMen = New System.Windows.Forms.TextBox()
        Me.ButOku = New System.Windows.Forms.Button()
        Me.Butmae = New System.Windows.Forms.Button()
        Me.TextHoriz = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BuYokoFo = New System.Windows.Forms.Button()
        Me.TextRetu = New System.Windows.Forms.TextBox()
        Me.ButTateFo = New System.Windows.Forms.Button()
        Me.ButOku2 = New System.Windows.Forms.Button()
        Me.ButHorB = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButMae2 = New System.Windows.Forms.Button()
        Me.ButHorF = New System.Windows.Forms.Button()
        Me.ChkMenV = New System.Windows.Forms.CheckBox()
        Me.TextGaku = New System.Windows.Forms.TextBox()
        Me.TextBar = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextCellSize = New System.Windows.Forms.TextBox()
        Me.Textnarabi2 = New System.Windows.Forms.TextBox()
        Me.OpenDlog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveDlog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TextTYR = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ButJpg = New System.Windows.Forms.Button()
        Me.ChkIdo = New System.Windows.Forms.CheckBox()
        Me.ButNobiS = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextNoB = New System.Windows.Forms.TextBox()
        Me.ComBShi = New System.Windows.Forms.ComboBox()
        Me.ComBSyu = New System.Windows.Forms.ComboBox()
        Me.Labcontext = New System.Windows.Forms.Label()
        Me.FBrowser1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ChkDEB = New System.Windows.Forms.CheckBox()
        Me.TextNoA = New System.Windows.Forms.TextBox()
        Me.ChkKakusyuku = New System.Windows.Forms.CheckBox()
        Me.ButMenCopy = New System.Windows.Forms.Button()
        Me.ButRetuCopy = New System.Windows.Forms.Button()
        Me.ButCellCopy = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButMenIns = New System.Windows.Forms.Button()
        Me.ButMenDel = New System.Windows.Forms.Button()
        Me.ButRetuIns = New System.Windows.Forms.Button()
        Me.ButRetuDel = New System.Windows.Forms.Button()
        Me.ButLoad = New System.Windows.Forms.Button()
        Me.ButGawaFo = New System.Windows.Forms.Button()
        Me.ButUeFo = New System.Windows.Forms.Button()
        Me.ButHiroi = New System.Windows.Forms.Button()
        Me.ButToroku = New System.Windows.Forms.Button()
        Me.ButSaibyoga = New System.Windows.Forms.Button()
        Me.ButGenjo = New System.Windows.Forms.Button()
        Me.TextMapGL = New System.Windows.Forms.TextBox()
        Me.GBox2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CombNobi = New System.Windows.Forms.ComboBox()
        Me.CombGaku = New System.Windows.Forms.ComboBox()
        Me.CombPitch = New System.Windows.Forms.ComboBox()
        Me.ButRecost = New System.Windows.Forms.Button()
        ButClose = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNavi.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButClose
        '
        ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ButClose.BackColor = System.Drawing.Color.Gold
        ButClose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ButClose.Location = New System.Drawing.Point(841, 31)
        ButClose.Name = "ButClose"
        ButClose.Size = New System.Drawing.Size(99, 39)
        ButClose.TabIndex = 122
        ButClose.Text = "終　了"
        ButClose.UseVisualStyleBackColor = False
        AddHandler ButClose.Click, AddressOf Me.ButClose_Click
        '
        'ChkGenten
        '
        Me.ChkGenten.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkGenten.BackColor = System.Drawing.SystemColors.Control
        Me.ChkGenten.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkGenten.Location = New System.Drawing.Point(82, 100)
        Me.ChkGenten.Name = "ChkGenten"
        Me.ChkGenten.Size = New System.Drawing.Size(59, 22)
        Me.ChkGenten.TabIndex = 19
        Me.ChkGenten.TabStop = False
        Me.ChkGenten.Text = "画面移動"
        Me.ChkGenten.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkGenten.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(205, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 16)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "座標原点の移動"
        '
        'TextScalY
        '
        Me.TextScalY.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextScalY.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextScalY.Location = New System.Drawing.Point(240, 30)
        Me.TextScalY.Name = "TextScalY"
        Me.TextScalY.Size = New System.Drawing.Size(48, 22)
        Me.TextScalY.TabIndex = 1
        Me.TextScalY.TabStop = False
        Me.TextScalY.Text = "20"
        Me.TextScalY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextPosY
        '
        Me.TextPosY.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextPosY.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextPosY.Location = New System.Drawing.Point(240, 93)
        Me.TextPosY.Name = "TextPosY"
        Me.TextPosY.Size = New System.Drawing.Size(48, 20)
        Me.TextPosY.TabIndex = 1
        Me.TextPosY.TabStop = False
        Me.TextPosY.Text = "20"
        Me.TextPosY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextPosX
        '
        Me.TextPosX.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextPosX.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextPosX.Location = New System.Drawing.Point(240, 69)
        Me.TextPosX.Name = "TextPosX"
        Me.TextPosX.Size = New System.Drawing.Size(48, 20)
        Me.TextPosX.TabIndex = 1
        Me.TextPosX.TabStop = False
        Me.TextPosX.Text = "20"
        Me.TextPosX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(9, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 16)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "拡大縮小"
        '
        'TextScalX
        '
        Me.TextScalX.BackColor = System.Drawing.SystemColors.Window
        Me.TextScalX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextScalX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextScalX.Location = New System.Drawing.Point(79, 76)
        Me.TextScalX.Name = "TextScalX"
        Me.TextScalX.Size = New System.Drawing.Size(48, 19)
        Me.TextScalX.TabIndex = 1
        Me.TextScalX.TabStop = False
        Me.TextScalX.Text = "100"
        Me.TextScalX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "左　上下"
        '
        'ButSetLP
        '
        Me.ButSetLP.BackColor = System.Drawing.Color.DarkGray
        Me.ButSetLP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButSetLP.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetLP.Location = New System.Drawing.Point(192, 47)
        Me.ButSetLP.Name = "ButSetLP"
        Me.ButSetLP.Size = New System.Drawing.Size(16, 16)
        Me.ButSetLP.TabIndex = 2
        Me.ButSetLP.TabStop = False
        Me.ButSetLP.Text = "＋"
        Me.ButSetLP.UseVisualStyleBackColor = False
        '
        'ButSetLM
        '
        Me.ButSetLM.BackColor = System.Drawing.Color.DarkGray
        Me.ButSetLM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButSetLM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetLM.Location = New System.Drawing.Point(128, 47)
        Me.ButSetLM.Name = "ButSetLM"
        Me.ButSetLM.Size = New System.Drawing.Size(16, 16)
        Me.ButSetLM.TabIndex = 2
        Me.ButSetLM.TabStop = False
        Me.ButSetLM.Text = "－"
        Me.ButSetLM.UseVisualStyleBackColor = False
        '
        'TextsetL
        '
        Me.TextsetL.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextsetL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextsetL.Location = New System.Drawing.Point(144, 47)
        Me.TextsetL.Name = "TextsetL"
        Me.TextsetL.Size = New System.Drawing.Size(48, 20)
        Me.TextsetL.TabIndex = 1
        Me.TextsetL.TabStop = False
        Me.TextsetL.Text = "0"
        Me.TextsetL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButSetRP
        '
        Me.ButSetRP.BackColor = System.Drawing.Color.DarkGray
        Me.ButSetRP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButSetRP.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetRP.Location = New System.Drawing.Point(192, 90)
        Me.ButSetRP.Name = "ButSetRP"
        Me.ButSetRP.Size = New System.Drawing.Size(16, 16)
        Me.ButSetRP.TabIndex = 2
        Me.ButSetRP.TabStop = False
        Me.ButSetRP.Text = "＋"
        Me.ButSetRP.UseVisualStyleBackColor = False
        '
        'TextSetR
        '
        Me.TextSetR.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextSetR.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextSetR.Location = New System.Drawing.Point(144, 90)
        Me.TextSetR.Name = "TextSetR"
        Me.TextSetR.Size = New System.Drawing.Size(48, 20)
        Me.TextSetR.TabIndex = 1
        Me.TextSetR.TabStop = False
        Me.TextSetR.Text = "0"
        Me.TextSetR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButSetRM
        '
        Me.ButSetRM.BackColor = System.Drawing.Color.DarkGray
        Me.ButSetRM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButSetRM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetRM.Location = New System.Drawing.Point(128, 90)
        Me.ButSetRM.Name = "ButSetRM"
        Me.ButSetRM.Size = New System.Drawing.Size(16, 16)
        Me.ButSetRM.TabIndex = 2
        Me.ButSetRM.TabStop = False
        Me.ButSetRM.Text = "－"
        Me.ButSetRM.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(120, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "右　上下"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label24.Location = New System.Drawing.Point(307, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 16)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "縦ピッチ"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label25.Location = New System.Drawing.Point(309, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 16)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "横ピッチ"
        '
        'TextHPitch
        '
        Me.TextHPitch.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextHPitch.Items.AddRange(New Object() {"1", "2", "3", "5", "10", "20", "30", "40", "50", "100"})
        Me.TextHPitch.Location = New System.Drawing.Point(312, 27)
        Me.TextHPitch.Name = "TextHPitch"
        Me.TextHPitch.Size = New System.Drawing.Size(56, 23)
        Me.TextHPitch.TabIndex = 28
        Me.TextHPitch.TabStop = False
        Me.TextHPitch.Text = "30"
        '
        'TextVPitch
        '
        Me.TextVPitch.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextVPitch.Items.AddRange(New Object() {"1", "2", "3", "5", "10", "20", "30", "40", "50", "100"})
        Me.TextVPitch.Location = New System.Drawing.Point(312, 72)
        Me.TextVPitch.Name = "TextVPitch"
        Me.TextVPitch.Size = New System.Drawing.Size(56, 23)
        Me.TextVPitch.TabIndex = 28
        Me.TextVPitch.TabStop = False
        Me.TextVPitch.Text = "30"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.TextIdoX)
        Me.Panel5.Controls.Add(Me.TextIdoY)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.ButIdoXP)
        Me.Panel5.Controls.Add(Me.ButIdoXM)
        Me.Panel5.Controls.Add(Me.ButIdoYP)
        Me.Panel5.Controls.Add(Me.ButIdoYM)
        Me.Panel5.Controls.Add(Me.ButSetRP)
        Me.Panel5.Controls.Add(Me.TextSetR)
        Me.Panel5.Controls.Add(Me.ButSetRM)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.TextVPitch)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.ButSetLP)
        Me.Panel5.Controls.Add(Me.TextHPitch)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.ButSetLM)
        Me.Panel5.Controls.Add(Me.TextsetL)
        Me.Panel5.Controls.Add(Me.TextPosX)
        Me.Panel5.Controls.Add(Me.TextPosY)
        Me.Panel5.Controls.Add(Me.TextScalY)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Location = New System.Drawing.Point(6, 522)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(610, 111)
        Me.Panel5.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "移動　Y"
        '
        'TextIdoX
        '
        Me.TextIdoX.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextIdoX.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextIdoX.Location = New System.Drawing.Point(32, 48)
        Me.TextIdoX.Name = "TextIdoX"
        Me.TextIdoX.Size = New System.Drawing.Size(48, 20)
        Me.TextIdoX.TabIndex = 1
        Me.TextIdoX.TabStop = False
        Me.TextIdoX.Text = "300"
        Me.TextIdoX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextIdoY
        '
        Me.TextIdoY.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextIdoY.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextIdoY.Location = New System.Drawing.Point(32, 88)
        Me.TextIdoY.Name = "TextIdoY"
        Me.TextIdoY.Size = New System.Drawing.Size(48, 20)
        Me.TextIdoY.TabIndex = 1
        Me.TextIdoY.TabStop = False
        Me.TextIdoY.Text = "0"
        Me.TextIdoY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "移動　X"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "図形原点の移動"
        '
        'ButIdoXP
        '
        Me.ButIdoXP.BackColor = System.Drawing.Color.DarkGray
        Me.ButIdoXP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButIdoXP.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButIdoXP.Location = New System.Drawing.Point(88, 48)
        Me.ButIdoXP.Name = "ButIdoXP"
        Me.ButIdoXP.Size = New System.Drawing.Size(16, 16)
        Me.ButIdoXP.TabIndex = 2
        Me.ButIdoXP.TabStop = False
        Me.ButIdoXP.Text = "＋"
        Me.ButIdoXP.UseVisualStyleBackColor = False
        '
        'ButIdoXM
        '
        Me.ButIdoXM.BackColor = System.Drawing.Color.DarkGray
        Me.ButIdoXM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButIdoXM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButIdoXM.Location = New System.Drawing.Point(8, 48)
        Me.ButIdoXM.Name = "ButIdoXM"
        Me.ButIdoXM.Size = New System.Drawing.Size(16, 16)
        Me.ButIdoXM.TabIndex = 2
        Me.ButIdoXM.TabStop = False
        Me.ButIdoXM.Text = "－"
        Me.ButIdoXM.UseVisualStyleBackColor = False
        '
        'ButIdoYP
        '
        Me.ButIdoYP.BackColor = System.Drawing.Color.DarkGray
        Me.ButIdoYP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButIdoYP.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButIdoYP.Location = New System.Drawing.Point(88, 88)
        Me.ButIdoYP.Name = "ButIdoYP"
        Me.ButIdoYP.Size = New System.Drawing.Size(16, 16)
        Me.ButIdoYP.TabIndex = 2
        Me.ButIdoYP.TabStop = False
        Me.ButIdoYP.Text = "＋"
        Me.ButIdoYP.UseVisualStyleBackColor = False
        '
        'ButIdoYM
        '
        Me.ButIdoYM.BackColor = System.Drawing.Color.DarkGray
        Me.ButIdoYM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButIdoYM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButIdoYM.Location = New System.Drawing.Point(8, 88)
        Me.ButIdoYM.Name = "ButIdoYM"
        Me.ButIdoYM.Size = New System.Drawing.Size(16, 16)
        Me.ButIdoYM.TabIndex = 2
        Me.ButIdoYM.TabStop = False
        Me.ButIdoYM.Text = "－"
        Me.ButIdoYM.UseVisualStyleBackColor = False
        '
        'Textnarabi
        '
        Me.Textnarabi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textnarabi.Location = New System.Drawing.Point(12, 132)
        Me.Textnarabi.Name = "Textnarabi"
        Me.Textnarabi.Size = New System.Drawing.Size(580, 22)
        Me.Textnarabi.TabIndex = 55
        Me.Textnarabi.TabStop = False
        Me.Textnarabi.Text = "構成"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(763, 502)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'TextID
        '
        Me.TextID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextID.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextID.Location = New System.Drawing.Point(631, 1)
        Me.TextID.Name = "TextID"
        Me.TextID.Size = New System.Drawing.Size(218, 20)
        Me.TextID.TabIndex = 55
        Me.TextID.TabStop = False
        Me.TextID.Text = "位置"
        '
        'TextMX
        '
        Me.TextMX.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextMX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextMX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMX.Location = New System.Drawing.Point(309, 85)
        Me.TextMX.Name = "TextMX"
        Me.TextMX.Size = New System.Drawing.Size(48, 19)
        Me.TextMX.TabIndex = 1
        Me.TextMX.TabStop = False
        Me.TextMX.Text = "20"
        Me.TextMX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextMX.Visible = False
        '
        'TextMY
        '
        Me.TextMY.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextMY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextMY.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMY.Location = New System.Drawing.Point(296, 74)
        Me.TextMY.Name = "TextMY"
        Me.TextMY.Size = New System.Drawing.Size(48, 19)
        Me.TextMY.TabIndex = 1
        Me.TextMY.TabStop = False
        Me.TextMY.Text = "20"
        Me.TextMY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextMY.Visible = False
        '
        'PanelNavi
        '
        Me.PanelNavi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelNavi.Controls.Add(Me.ButSonyu)
        Me.PanelNavi.Controls.Add(Me.ButHann)
        Me.PanelNavi.Controls.Add(Me.ButSakujo)
        Me.PanelNavi.Controls.Add(Me.GroupBox1)
        Me.PanelNavi.Controls.Add(Me.ButCut)
        Me.PanelNavi.Controls.Add(Me.TextMen)
        Me.PanelNavi.Controls.Add(Me.ButOku)
        Me.PanelNavi.Controls.Add(Me.Butmae)
        Me.PanelNavi.Controls.Add(Me.TextHoriz)
        Me.PanelNavi.Controls.Add(Me.Label4)
        Me.PanelNavi.Controls.Add(Me.BuYokoFo)
        Me.PanelNavi.Controls.Add(Me.TextRetu)
        Me.PanelNavi.Controls.Add(Me.ButTateFo)
        Me.PanelNavi.Controls.Add(Me.ButOku2)
        Me.PanelNavi.Controls.Add(Me.ButHorB)
        Me.PanelNavi.Controls.Add(Me.Label34)
        Me.PanelNavi.Controls.Add(Me.Label7)
        Me.PanelNavi.Controls.Add(Me.Label6)
        Me.PanelNavi.Controls.Add(Me.Label5)
        Me.PanelNavi.Controls.Add(Me.ButMae2)
        Me.PanelNavi.Controls.Add(Me.ButHorF)
        Me.PanelNavi.Location = New System.Drawing.Point(786, 76)
        Me.PanelNavi.Name = "PanelNavi"
        Me.PanelNavi.Size = New System.Drawing.Size(154, 506)
        Me.PanelNavi.TabIndex = 63
        '
        'ButSonyu
        '
        Me.ButSonyu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButSonyu.BackColor = System.Drawing.Color.Blue
        Me.ButSonyu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSonyu.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ButSonyu.Location = New System.Drawing.Point(75, 208)
        Me.ButSonyu.Name = "ButSonyu"
        Me.ButSonyu.Size = New System.Drawing.Size(68, 32)
        Me.ButSonyu.TabIndex = 67
        Me.ButSonyu.TabStop = False
        Me.ButSonyu.Text = "配置 v"
        Me.ButSonyu.UseVisualStyleBackColor = False
        '
        'ButHann
        '
        Me.ButHann.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButHann.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButHann.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButHann.Location = New System.Drawing.Point(80, 286)
        Me.ButHann.Name = "ButHann"
        Me.ButHann.Size = New System.Drawing.Size(63, 43)
        Me.ButHann.TabIndex = 66
        Me.ButHann.TabStop = False
        Me.ButHann.Text = "半割 /全幅"
        Me.ButHann.UseVisualStyleBackColor = False
        '
        'ButSakujo
        '
        Me.ButSakujo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButSakujo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButSakujo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSakujo.Location = New System.Drawing.Point(7, 211)
        Me.ButSakujo.Name = "ButSakujo"
        Me.ButSakujo.Size = New System.Drawing.Size(63, 27)
        Me.ButSakujo.TabIndex = 66
        Me.ButSakujo.TabStop = False
        Me.ButSakujo.Text = "消去 x"
        Me.ButSakujo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadHukuHon)
        Me.GroupBox1.Controls.Add(Me.Rad1hon)
        Me.GroupBox1.Controls.Add(Me.RadAida)
        Me.GroupBox1.Controls.Add(Me.RadHukuRetu)
        Me.GroupBox1.Controls.Add(Me.RadRetu)
        Me.GroupBox1.Controls.Add(Me.radHukusu)
        Me.GroupBox1.Controls.Add(Me.RadOne)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(119, 196)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "選択"
        '
        'RadHukuHon
        '
        Me.RadHukuHon.AutoSize = True
        Me.RadHukuHon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadHukuHon.Location = New System.Drawing.Point(13, 168)
        Me.RadHukuHon.Name = "RadHukuHon"
        Me.RadHukuHon.Size = New System.Drawing.Size(73, 17)
        Me.RadHukuHon.TabIndex = 0
        Me.RadHukuHon.Text = "複数　本"
        Me.RadHukuHon.UseVisualStyleBackColor = True
        '
        'Rad1hon
        '
        Me.Rad1hon.AutoSize = True
        Me.Rad1hon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rad1hon.Location = New System.Drawing.Point(13, 100)
        Me.Rad1hon.Name = "Rad1hon"
        Me.Rad1hon.Size = New System.Drawing.Size(47, 17)
        Me.Rad1hon.TabIndex = 0
        Me.Rad1hon.Text = "１本"
        Me.Rad1hon.UseVisualStyleBackColor = True
        '
        'RadAida
        '
        Me.RadAida.AutoSize = True
        Me.RadAida.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadAida.Location = New System.Drawing.Point(12, 76)
        Me.RadAida.Name = "RadAida"
        Me.RadAida.Size = New System.Drawing.Size(68, 17)
        Me.RadAida.TabIndex = 0
        Me.RadAida.Text = "２つの間"
        Me.RadAida.UseVisualStyleBackColor = True
        '
        'RadHukuRetu
        '
        Me.RadHukuRetu.AutoSize = True
        Me.RadHukuRetu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadHukuRetu.Location = New System.Drawing.Point(13, 145)
        Me.RadHukuRetu.Name = "RadHukuRetu"
        Me.RadHukuRetu.Size = New System.Drawing.Size(64, 17)
        Me.RadHukuRetu.TabIndex = 0
        Me.RadHukuRetu.Text = "複数列"
        Me.RadHukuRetu.UseVisualStyleBackColor = True
        '
        'RadRetu
        '
        Me.RadRetu.AutoSize = True
        Me.RadRetu.Checked = True
        Me.RadRetu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadRetu.Location = New System.Drawing.Point(13, 50)
        Me.RadRetu.Name = "RadRetu"
        Me.RadRetu.Size = New System.Drawing.Size(57, 17)
        Me.RadRetu.TabIndex = 0
        Me.RadRetu.TabStop = True
        Me.RadRetu.Text = "１つ列"
        Me.RadRetu.UseVisualStyleBackColor = True
        '
        'radHukusu
        '
        Me.radHukusu.AutoSize = True
        Me.radHukusu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHukusu.Location = New System.Drawing.Point(13, 123)
        Me.radHukusu.Name = "radHukusu"
        Me.radHukusu.Size = New System.Drawing.Size(73, 17)
        Me.radHukusu.TabIndex = 0
        Me.radHukusu.Text = "複数セル"
        Me.radHukusu.UseVisualStyleBackColor = True
        '
        'RadOne
        '
        Me.RadOne.AutoSize = True
        Me.RadOne.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadOne.Location = New System.Drawing.Point(13, 27)
        Me.RadOne.Name = "RadOne"
        Me.RadOne.Size = New System.Drawing.Size(66, 17)
        Me.RadOne.TabIndex = 0
        Me.RadOne.Text = "１つセル"
        Me.RadOne.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(92, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 13)
        Me.Label16.TabIndex = 65
        Me.Label16.Text = "F"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(92, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "D"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(92, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "S"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(92, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "Q"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(92, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "W"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(92, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "R"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(81, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Key"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(92, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "A"
        '
        'ButCut
        '
        Me.ButCut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButCut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButCut.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButCut.Location = New System.Drawing.Point(9, 286)
        Me.ButCut.Name = "ButCut"
        Me.ButCut.Size = New System.Drawing.Size(62, 43)
        Me.ButCut.TabIndex = 64
        Me.ButCut.TabStop = False
        Me.ButCut.Text = "カット  /つなぎ"
        Me.ButCut.UseVisualStyleBackColor = False
        '
        'TextMen
        '
        Me.TextMen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextMen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextMen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMen.Location = New System.Drawing.Point(20, 446)
        Me.TextMen.Name = "TextMen"
        Me.TextMen.Size = New System.Drawing.Size(35, 22)
        Me.TextMen.TabIndex = 101
        Me.TextMen.TabStop = False
        Me.TextMen.Text = "1"
        Me.TextMen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButOku
        '
        Me.ButOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButOku.BackColor = System.Drawing.SystemColors.Control
        Me.ButOku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButOku.Location = New System.Drawing.Point(14, 412)
        Me.ButOku.Name = "ButOku"
        Me.ButOku.Size = New System.Drawing.Size(44, 30)
        Me.ButOku.TabIndex = 100
        Me.ButOku.TabStop = False
        Me.ButOku.Text = "奥へ"
        Me.ButOku.UseVisualStyleBackColor = False
        '
        'Butmae
        '
        Me.Butmae.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Butmae.BackColor = System.Drawing.SystemColors.Control
        Me.Butmae.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Butmae.Location = New System.Drawing.Point(16, 472)
        Me.Butmae.Name = "Butmae"
        Me.Butmae.Size = New System.Drawing.Size(44, 30)
        Me.Butmae.TabIndex = 100
        Me.Butmae.TabStop = False
        Me.Butmae.Text = "手前"
        Me.Butmae.UseVisualStyleBackColor = False
        '
        'TextHoriz
        '
        Me.TextHoriz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextHoriz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextHoriz.Location = New System.Drawing.Point(99, 448)
        Me.TextHoriz.Name = "TextHoriz"
        Me.TextHoriz.Size = New System.Drawing.Size(35, 22)
        Me.TextHoriz.TabIndex = 101
        Me.TextHoriz.TabStop = False
        Me.TextHoriz.Text = "1"
        Me.TextHoriz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 392)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "奥前"
        '
        'BuYokoFo
        '
        Me.BuYokoFo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BuYokoFo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BuYokoFo.Location = New System.Drawing.Point(4, 256)
        Me.BuYokoFo.Name = "BuYokoFo"
        Me.BuYokoFo.Size = New System.Drawing.Size(66, 23)
        Me.BuYokoFo.TabIndex = 122
        Me.BuYokoFo.Text = "選択　横"
        Me.BuYokoFo.UseVisualStyleBackColor = False
        '
        'TextRetu
        '
        Me.TextRetu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextRetu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextRetu.Location = New System.Drawing.Point(60, 359)
        Me.TextRetu.Name = "TextRetu"
        Me.TextRetu.Size = New System.Drawing.Size(35, 22)
        Me.TextRetu.TabIndex = 101
        Me.TextRetu.TabStop = False
        Me.TextRetu.Text = "1"
        Me.TextRetu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButTateFo
        '
        Me.ButTateFo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButTateFo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButTateFo.Location = New System.Drawing.Point(70, 255)
        Me.ButTateFo.Name = "ButTateFo"
        Me.ButTateFo.Size = New System.Drawing.Size(71, 24)
        Me.ButTateFo.TabIndex = 122
        Me.ButTateFo.Text = "選択　縦"
        Me.ButTateFo.UseVisualStyleBackColor = False
        '
        'ButOku2
        '
        Me.ButOku2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButOku2.BackColor = System.Drawing.SystemColors.Control
        Me.ButOku2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButOku2.Location = New System.Drawing.Point(11, 355)
        Me.ButOku2.Name = "ButOku2"
        Me.ButOku2.Size = New System.Drawing.Size(44, 30)
        Me.ButOku2.TabIndex = 100
        Me.ButOku2.TabStop = False
        Me.ButOku2.Text = "左へ"
        Me.ButOku2.UseVisualStyleBackColor = False
        '
        'ButHorB
        '
        Me.ButHorB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButHorB.BackColor = System.Drawing.SystemColors.Control
        Me.ButHorB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButHorB.Location = New System.Drawing.Point(97, 472)
        Me.ButHorB.Name = "ButHorB"
        Me.ButHorB.Size = New System.Drawing.Size(44, 30)
        Me.ButHorB.TabIndex = 100
        Me.ButHorB.TabStop = False
        Me.ButHorB.Text = "下へ"
        Me.ButHorB.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(81, 392)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 13)
        Me.Label34.TabIndex = 65
        Me.Label34.Text = "水平面"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(81, 263)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "V　キー"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "X　キー"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "縦列"
        '
        'ButMae2
        '
        Me.ButMae2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButMae2.BackColor = System.Drawing.SystemColors.Control
        Me.ButMae2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButMae2.Location = New System.Drawing.Point(97, 356)
        Me.ButMae2.Name = "ButMae2"
        Me.ButMae2.Size = New System.Drawing.Size(44, 30)
        Me.ButMae2.TabIndex = 100
        Me.ButMae2.TabStop = False
        Me.ButMae2.Text = "右へ"
        Me.ButMae2.UseVisualStyleBackColor = False
        '
        'ButHorF
        '
        Me.ButHorF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButHorF.BackColor = System.Drawing.SystemColors.Control
        Me.ButHorF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButHorF.Location = New System.Drawing.Point(97, 414)
        Me.ButHorF.Name = "ButHorF"
        Me.ButHorF.Size = New System.Drawing.Size(44, 30)
        Me.ButHorF.TabIndex = 100
        Me.ButHorF.TabStop = False
        Me.ButHorF.Text = "上へ"
        Me.ButHorF.UseVisualStyleBackColor = False
        '
        'ChkMenV
        '
        Me.ChkMenV.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ChkMenV.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkMenV.Location = New System.Drawing.Point(786, 610)
        Me.ChkMenV.Name = "ChkMenV"
        Me.ChkMenV.Size = New System.Drawing.Size(71, 19)
        Me.ChkMenV.TabIndex = 113
        Me.ChkMenV.Text = "navi"
        Me.ChkMenV.UseVisualStyleBackColor = False
        Me.ChkMenV.Visible = False
        '
        'TextGaku
        '
        Me.TextGaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextGaku.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextGaku.Location = New System.Drawing.Point(631, 24)
        Me.TextGaku.Name = "TextGaku"
        Me.TextGaku.Size = New System.Drawing.Size(201, 20)
        Me.TextGaku.TabIndex = 55
        Me.TextGaku.TabStop = False
        Me.TextGaku.Text = "位置"
        '
        'TextBar
        '
        Me.TextBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBar.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBar.Location = New System.Drawing.Point(12, 250)
        Me.TextBar.Name = "TextBar"
        Me.TextBar.Size = New System.Drawing.Size(193, 23)
        Me.TextBar.TabIndex = 55
        Me.TextBar.TabStop = False
        Me.TextBar.Text = "中身"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(914, 611)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "mm"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(855, 585)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "単セル内サイズ"
        '
        'TextCellSize
        '
        Me.TextCellSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextCellSize.BackColor = System.Drawing.SystemColors.Window
        Me.TextCellSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextCellSize.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextCellSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextCellSize.Location = New System.Drawing.Point(863, 608)
        Me.TextCellSize.Name = "TextCellSize"
        Me.TextCellSize.Size = New System.Drawing.Size(44, 19)
        Me.TextCellSize.TabIndex = 1
        Me.TextCellSize.TabStop = False
        Me.TextCellSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Textnarabi2
        '
        Me.Textnarabi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textnarabi2.Location = New System.Drawing.Point(12, 160)
        Me.Textnarabi2.Name = "Textnarabi2"
        Me.Textnarabi2.Size = New System.Drawing.Size(113, 22)
        Me.Textnarabi2.TabIndex = 55
        Me.Textnarabi2.TabStop = False
        Me.Textnarabi2.Text = "構成"
        '
        'OpenDlog1
        '
        Me.OpenDlog1.FileName = "OpenFileDialog1"
        '
        'TextTYR
        '
        Me.TextTYR.BackColor = System.Drawing.SystemColors.Window
        Me.TextTYR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextTYR.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTYR.Location = New System.Drawing.Point(185, 78)
        Me.TextTYR.Name = "TextTYR"
        Me.TextTYR.Size = New System.Drawing.Size(31, 19)
        Me.TextTYR.TabIndex = 1
        Me.TextTYR.TabStop = False
        Me.TextTYR.Text = "1"
        Me.TextTYR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(133, 82)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "縦横比"
        '
        'ButJpg
        '
        Me.ButJpg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButJpg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButJpg.Location = New System.Drawing.Point(626, 82)
        Me.ButJpg.Name = "ButJpg"
        Me.ButJpg.Size = New System.Drawing.Size(71, 30)
        Me.ButJpg.TabIndex = 111
        Me.ButJpg.Text = "絵保存"
        Me.ButJpg.UseVisualStyleBackColor = False
        '
        'ChkIdo
        '
        Me.ChkIdo.AutoSize = True
        Me.ChkIdo.Location = New System.Drawing.Point(788, 585)
        Me.ChkIdo.Name = "ChkIdo"
        Me.ChkIdo.Size = New System.Drawing.Size(44, 19)
        Me.ChkIdo.TabIndex = 114
        Me.ChkIdo.Text = "ido"
        Me.ChkIdo.UseVisualStyleBackColor = True
        Me.ChkIdo.Visible = False
        '
        'ButNobiS
        '
        Me.ButNobiS.BackColor = System.Drawing.SystemColors.Control
        Me.ButNobiS.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButNobiS.Location = New System.Drawing.Point(703, 83)
        Me.ButNobiS.Name = "ButNobiS"
        Me.ButNobiS.Size = New System.Drawing.Size(71, 29)
        Me.ButNobiS.TabIndex = 115
        Me.ButNobiS.Text = "延びセット"
        Me.ButNobiS.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(623, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "始端"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(715, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(33, 13)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "終端"
        '
        'TextNoB
        '
        Me.TextNoB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextNoB.Location = New System.Drawing.Point(14, 190)
        Me.TextNoB.Name = "TextNoB"
        Me.TextNoB.Size = New System.Drawing.Size(578, 22)
        Me.TextNoB.TabIndex = 55
        Me.TextNoB.TabStop = False
        Me.TextNoB.Text = "構成"
        '
        'ComBShi
        '
        Me.ComBShi.FormattingEnabled = True
        Me.ComBShi.Location = New System.Drawing.Point(660, 50)
        Me.ComBShi.Name = "ComBShi"
        Me.ComBShi.Size = New System.Drawing.Size(52, 23)
        Me.ComBShi.TabIndex = 117
        Me.ComBShi.Text = "0"
        '
        'ComBSyu
        '
        Me.ComBSyu.FormattingEnabled = True
        Me.ComBSyu.Location = New System.Drawing.Point(753, 50)
        Me.ComBSyu.Name = "ComBSyu"
        Me.ComBSyu.Size = New System.Drawing.Size(52, 23)
        Me.ComBSyu.TabIndex = 117
        Me.ComBSyu.Text = "0"
        '
        'Labcontext
        '
        Me.Labcontext.AutoSize = True
        Me.Labcontext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Labcontext.Location = New System.Drawing.Point(224, 107)
        Me.Labcontext.Name = "Labcontext"
        Me.Labcontext.Size = New System.Drawing.Size(73, 15)
        Me.Labcontext.TabIndex = 118
        Me.Labcontext.Text = "labcontext"
        Me.Labcontext.UseMnemonic = False
        '
        'ChkDEB
        '
        Me.ChkDEB.AutoSize = True
        Me.ChkDEB.Location = New System.Drawing.Point(863, 2)
        Me.ChkDEB.Name = "ChkDEB"
        Me.ChkDEB.Size = New System.Drawing.Size(66, 19)
        Me.ChkDEB.TabIndex = 121
        Me.ChkDEB.Text = "Debug"
        Me.ChkDEB.UseVisualStyleBackColor = True
        '
        'TextNoA
        '
        Me.TextNoA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextNoA.Location = New System.Drawing.Point(12, 218)
        Me.TextNoA.Name = "TextNoA"
        Me.TextNoA.Size = New System.Drawing.Size(580, 22)
        Me.TextNoA.TabIndex = 55
        Me.TextNoA.TabStop = False
        Me.TextNoA.Text = "構成"
        '
        'ChkKakusyuku
        '
        Me.ChkKakusyuku.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkKakusyuku.BackColor = System.Drawing.SystemColors.Control
        Me.ChkKakusyuku.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkKakusyuku.Location = New System.Drawing.Point(12, 98)
        Me.ChkKakusyuku.Name = "ChkKakusyuku"
        Me.ChkKakusyuku.Size = New System.Drawing.Size(64, 23)
        Me.ChkKakusyuku.TabIndex = 19
        Me.ChkKakusyuku.TabStop = False
        Me.ChkKakusyuku.Text = "拡大/縮小"
        Me.ChkKakusyuku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkKakusyuku.UseVisualStyleBackColor = False
        '
        'ButMenCopy
        '
        Me.ButMenCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButMenCopy.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButMenCopy.Location = New System.Drawing.Point(153, 4)
        Me.ButMenCopy.Name = "ButMenCopy"
        Me.ButMenCopy.Size = New System.Drawing.Size(123, 24)
        Me.ButMenCopy.TabIndex = 122
        Me.ButMenCopy.Text = "手前へコピー　面"
        Me.ButMenCopy.UseVisualStyleBackColor = False
        '
        'ButRetuCopy
        '
        Me.ButRetuCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButRetuCopy.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButRetuCopy.Location = New System.Drawing.Point(153, 31)
        Me.ButRetuCopy.Name = "ButRetuCopy"
        Me.ButRetuCopy.Size = New System.Drawing.Size(123, 24)
        Me.ButRetuCopy.TabIndex = 122
        Me.ButRetuCopy.Text = "手前へコピー　列"
        Me.ButRetuCopy.UseVisualStyleBackColor = False
        '
        'ButCellCopy
        '
        Me.ButCellCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButCellCopy.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButCellCopy.Location = New System.Drawing.Point(153, 56)
        Me.ButCellCopy.Name = "ButCellCopy"
        Me.ButCellCopy.Size = New System.Drawing.Size(123, 24)
        Me.ButCellCopy.TabIndex = 122
        Me.ButCellCopy.Text = "手前へコピー　セル"
        Me.ButCellCopy.UseVisualStyleBackColor = False
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButSave.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSave.Location = New System.Drawing.Point(12, 5)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(113, 29)
        Me.ButSave.TabIndex = 122
        Me.ButSave.Text = "保　存"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'ButMenIns
        '
        Me.ButMenIns.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButMenIns.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButMenIns.Location = New System.Drawing.Point(298, 8)
        Me.ButMenIns.Name = "ButMenIns"
        Me.ButMenIns.Size = New System.Drawing.Size(95, 27)
        Me.ButMenIns.TabIndex = 122
        Me.ButMenIns.Text = "面 増/減"
        Me.ButMenIns.UseVisualStyleBackColor = False
        '
        'ButMenDel
        '
        Me.ButMenDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButMenDel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButMenDel.Location = New System.Drawing.Point(248, 1)
        Me.ButMenDel.Name = "ButMenDel"
        Me.ButMenDel.Size = New System.Drawing.Size(78, 24)
        Me.ButMenDel.TabIndex = 122
        Me.ButMenDel.Text = "削除　面"
        Me.ButMenDel.UseVisualStyleBackColor = False
        Me.ButMenDel.Visible = False
        '
        'ButRetuIns
        '
        Me.ButRetuIns.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButRetuIns.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButRetuIns.Location = New System.Drawing.Point(298, 41)
        Me.ButRetuIns.Name = "ButRetuIns"
        Me.ButRetuIns.Size = New System.Drawing.Size(95, 29)
        Me.ButRetuIns.TabIndex = 122
        Me.ButRetuIns.Text = "行列　増/減"
        Me.ButRetuIns.UseVisualStyleBackColor = False
        '
        'ButRetuDel
        '
        Me.ButRetuDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButRetuDel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButRetuDel.Location = New System.Drawing.Point(231, 24)
        Me.ButRetuDel.Name = "ButRetuDel"
        Me.ButRetuDel.Size = New System.Drawing.Size(78, 24)
        Me.ButRetuDel.TabIndex = 122
        Me.ButRetuDel.Text = "削除　行列"
        Me.ButRetuDel.UseVisualStyleBackColor = False
        Me.ButRetuDel.Visible = False
        '
        'ButLoad
        '
        Me.ButLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButLoad.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButLoad.Location = New System.Drawing.Point(12, 40)
        Me.ButLoad.Name = "ButLoad"
        Me.ButLoad.Size = New System.Drawing.Size(113, 30)
        Me.ButLoad.TabIndex = 122
        Me.ButLoad.Text = "読み出し"
        Me.ButLoad.UseVisualStyleBackColor = False
        '
        'ButGawaFo
        '
        Me.ButGawaFo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButGawaFo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButGawaFo.Location = New System.Drawing.Point(308, 73)
        Me.ButGawaFo.Name = "ButGawaFo"
        Me.ButGawaFo.Size = New System.Drawing.Size(85, 24)
        Me.ButGawaFo.TabIndex = 122
        Me.ButGawaFo.Text = "選択　側"
        Me.ButGawaFo.UseVisualStyleBackColor = False
        '
        'ButUeFo
        '
        Me.ButUeFo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButUeFo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButUeFo.Location = New System.Drawing.Point(350, 98)
        Me.ButUeFo.Name = "ButUeFo"
        Me.ButUeFo.Size = New System.Drawing.Size(85, 24)
        Me.ButUeFo.TabIndex = 122
        Me.ButUeFo.Text = "選択上面"
        Me.ButUeFo.UseVisualStyleBackColor = False
        Me.ButUeFo.Visible = False
        '
        'ButHiroi
        '
        Me.ButHiroi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButHiroi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButHiroi.Location = New System.Drawing.Point(0, 6)
        Me.ButHiroi.Name = "ButHiroi"
        Me.ButHiroi.Size = New System.Drawing.Size(112, 35)
        Me.ButHiroi.TabIndex = 122
        Me.ButHiroi.Text = "木拾い/印刷"
        Me.ButHiroi.UseVisualStyleBackColor = False
        '
        'ButToroku
        '
        Me.ButToroku.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButToroku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButToroku.Location = New System.Drawing.Point(8, 65)
        Me.ButToroku.Name = "ButToroku"
        Me.ButToroku.Size = New System.Drawing.Size(123, 30)
        Me.ButToroku.TabIndex = 122
        Me.ButToroku.Text = "コメント　登録"
        Me.ButToroku.UseVisualStyleBackColor = False
        Me.ButToroku.Visible = False
        '
        'ButSaibyoga
        '
        Me.ButSaibyoga.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButSaibyoga.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSaibyoga.Location = New System.Drawing.Point(216, 77)
        Me.ButSaibyoga.Name = "ButSaibyoga"
        Me.ButSaibyoga.Size = New System.Drawing.Size(67, 24)
        Me.ButSaibyoga.TabIndex = 122
        Me.ButSaibyoga.Text = "再　描画"
        Me.ButSaibyoga.UseVisualStyleBackColor = False
        Me.ButSaibyoga.Visible = False
        '
        'ButGenjo
        '
        Me.ButGenjo.BackColor = System.Drawing.SystemColors.Control
        Me.ButGenjo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButGenjo.Location = New System.Drawing.Point(147, 100)
        Me.ButGenjo.Name = "ButGenjo"
        Me.ButGenjo.Size = New System.Drawing.Size(53, 21)
        Me.ButGenjo.TabIndex = 122
        Me.ButGenjo.Text = "原点"
        Me.ButGenjo.UseVisualStyleBackColor = False
        '
        'TextMapGL
        '
        Me.TextMapGL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextMapGL.Location = New System.Drawing.Point(131, 162)
        Me.TextMapGL.Name = "TextMapGL"
        Me.TextMapGL.Size = New System.Drawing.Size(511, 22)
        Me.TextMapGL.TabIndex = 55
        Me.TextMapGL.TabStop = False
        Me.TextMapGL.Text = "構成"
        Me.TextMapGL.Visible = False
        '
        'GBox2
        '
        Me.GBox2.Controls.Add(Me.Label22)
        Me.GBox2.Controls.Add(Me.Label19)
        Me.GBox2.Controls.Add(Me.Label18)
        Me.GBox2.Controls.Add(Me.Button1)
        Me.GBox2.Controls.Add(Me.CombNobi)
        Me.GBox2.Controls.Add(Me.CombGaku)
        Me.GBox2.Controls.Add(Me.CombPitch)
        Me.GBox2.Controls.Add(Me.ButRecost)
        Me.GBox2.Controls.Add(Me.ButToroku)
        Me.GBox2.Controls.Add(Me.ButHiroi)
        Me.GBox2.Location = New System.Drawing.Point(413, 2)
        Me.GBox2.Name = "GBox2"
        Me.GBox2.Size = New System.Drawing.Size(212, 95)
        Me.GBox2.TabIndex = 123
        Me.GBox2.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(54, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 12)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "端部伸び"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 12)
        Me.Label19.TabIndex = 126
        Me.Label19.Text = "ピッチ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(162, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 12)
        Me.Label18.TabIndex = 126
        Me.Label18.Text = "円/セル"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(95, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 27)
        Me.Button1.TabIndex = 124
        Me.Button1.Text = "ピッチ・リセット"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CombNobi
        '
        Me.CombNobi.FormattingEnabled = True
        Me.CombNobi.Items.AddRange(New Object() {"39"})
        Me.CombNobi.Location = New System.Drawing.Point(52, 67)
        Me.CombNobi.Name = "CombNobi"
        Me.CombNobi.Size = New System.Drawing.Size(39, 23)
        Me.CombNobi.TabIndex = 125
        Me.CombNobi.Text = "40"
        '
        'CombGaku
        '
        Me.CombGaku.FormattingEnabled = True
        Me.CombGaku.Items.AddRange(New Object() {"60", "50", "45", "40", "35", "30", "25"})
        Me.CombGaku.Location = New System.Drawing.Point(121, 14)
        Me.CombGaku.Name = "CombGaku"
        Me.CombGaku.Size = New System.Drawing.Size(39, 23)
        Me.CombGaku.TabIndex = 125
        Me.CombGaku.Text = "50"
        '
        'CombPitch
        '
        Me.CombPitch.FormattingEnabled = True
        Me.CombPitch.Items.AddRange(New Object() {"80", "85", "90", "100"})
        Me.CombPitch.Location = New System.Drawing.Point(8, 67)
        Me.CombPitch.Name = "CombPitch"
        Me.CombPitch.Size = New System.Drawing.Size(39, 23)
        Me.CombPitch.TabIndex = 125
        Me.CombPitch.Text = "85"
        '
        'ButRecost
        '
        Me.ButRecost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButRecost.Location = New System.Drawing.Point(114, 40)
        Me.ButRecost.Name = "ButRecost"
        Me.ButRecost.Size = New System.Drawing.Size(92, 25)
        Me.ButRecost.TabIndex = 123
        Me.ButRecost.Text = "価格リセット"
        Me.ButRecost.UseVisualStyleBackColor = False
        '
        'Frmdtl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(945, 639)
        Me.Controls.Add(Me.GBox2)
        Me.Controls.Add(Me.ButCellCopy)
        Me.Controls.Add(Me.ButJpg)
        Me.Controls.Add(Me.ButRetuCopy)
        Me.Controls.Add(ButClose)
        Me.Controls.Add(Me.ButLoad)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButRetuDel)
        Me.Controls.Add(Me.ButUeFo)
        Me.Controls.Add(Me.ButGawaFo)
        Me.Controls.Add(Me.ButMenDel)
        Me.Controls.Add(Me.ButGenjo)
        Me.Controls.Add(Me.ButSaibyoga)
        Me.Controls.Add(Me.ButRetuIns)
        Me.Controls.Add(Me.ButMenIns)
        Me.Controls.Add(Me.ButMenCopy)
        Me.Controls.Add(Me.PanelNavi)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.ChkDEB)
        Me.Controls.Add(Me.ChkMenV)
        Me.Controls.Add(Me.Labcontext)
        Me.Controls.Add(Me.ComBSyu)
        Me.Controls.Add(Me.ComBShi)
        Me.Controls.Add(Me.ButNobiS)
        Me.Controls.Add(Me.ChkIdo)
        Me.Controls.Add(Me.TextMY)
        Me.Controls.Add(Me.TextMX)
        Me.Controls.Add(Me.TextCellSize)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextID)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBar)
        Me.Controls.Add(Me.TextGaku)
        Me.Controls.Add(Me.TextMapGL)
        Me.Controls.Add(Me.Textnarabi2)
        Me.Controls.Add(Me.TextNoA)
        Me.Controls.Add(Me.TextNoB)
        Me.Controls.Add(Me.Textnarabi)
        Me.Controls.Add(Me.TextTYR)
        Me.Controls.Add(Me.TextScalX)
        Me.Controls.Add(Me.ChkKakusyuku)
        Me.Controls.Add(Me.ChkGenten)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Frmdtl"
        Me.Text = "加工図"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNavi.ResumeLayout(False)
        Me.PanelNavi.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBox2.ResumeLayout(False)
        Me.GBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
