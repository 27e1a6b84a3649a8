<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTop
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
        Me.PanelKaishi = New System.Windows.Forms.Panel()
        Me.ButLoad = New System.Windows.Forms.Button()
        Me.ButStart = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadSTate = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.RadSyoko = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextOkuSu = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextTateSu = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextYokoSu = New System.Windows.Forms.TextBox()
        Me.LabAmari2 = New System.Windows.Forms.Label()
        Me.LabAmari1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ChkCell = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextOkuyuki = New System.Windows.Forms.TextBox()
        Me.TextZenTakasa = New System.Windows.Forms.TextBox()
        Me.TextZenhaba = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkKabe = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NuUpDT = New System.Windows.Forms.NumericUpDown()
        Me.NuUpDY = New System.Windows.Forms.NumericUpDown()
        Me.RTextUserge = New System.Windows.Forms.RichTextBox()
        Me.Labcontext = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.PanelKaishi.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NuUpDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NuUpDY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelKaishi
        '
        Me.PanelKaishi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelKaishi.Controls.Add(Me.ButLoad)
        Me.PanelKaishi.Controls.Add(Me.ButStart)
        Me.PanelKaishi.Controls.Add(Me.Label1)
        Me.PanelKaishi.Controls.Add(Me.Label22)
        Me.PanelKaishi.Controls.Add(Me.Label27)
        Me.PanelKaishi.Controls.Add(Me.GroupBox4)
        Me.PanelKaishi.Controls.Add(Me.GroupBox2)
        Me.PanelKaishi.Controls.Add(Me.Label28)
        Me.PanelKaishi.Controls.Add(Me.NuUpDT)
        Me.PanelKaishi.Controls.Add(Me.NuUpDY)
        Me.PanelKaishi.Location = New System.Drawing.Point(648, 63)
        Me.PanelKaishi.Name = "PanelKaishi"
        Me.PanelKaishi.Size = New System.Drawing.Size(262, 467)
        Me.PanelKaishi.TabIndex = 120
        '
        'ButLoad
        '
        Me.ButLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButLoad.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButLoad.Location = New System.Drawing.Point(22, 417)
        Me.ButLoad.Name = "ButLoad"
        Me.ButLoad.Size = New System.Drawing.Size(223, 47)
        Me.ButLoad.TabIndex = 124
        Me.ButLoad.Text = "読み出し"
        Me.ButLoad.UseVisualStyleBackColor = False
        '
        'ButStart
        '
        Me.ButStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButStart.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButStart.Location = New System.Drawing.Point(22, 366)
        Me.ButStart.Name = "ButStart"
        Me.ButStart.Size = New System.Drawing.Size(217, 45)
        Me.ButStart.TabIndex = 105
        Me.ButStart.TabStop = False
        Me.ButStart.Text = "開始"
        Me.ButStart.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(139, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "間　隔"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(20, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 15)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "初期セット　指示"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(17, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 103
        Me.Label27.Text = "縦材間隔"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadSTate)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.RadSyoko)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TextOkuSu)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.TextTateSu)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TextYokoSu)
        Me.GroupBox4.Controls.Add(Me.LabAmari2)
        Me.GroupBox4.Controls.Add(Me.LabAmari1)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ChkCell)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(11, 104)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(117, 223)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'RadSTate
        '
        Me.RadSTate.AutoSize = True
        Me.RadSTate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadSTate.Location = New System.Drawing.Point(3, 200)
        Me.RadSTate.Name = "RadSTate"
        Me.RadSTate.Size = New System.Drawing.Size(53, 16)
        Me.RadSTate.TabIndex = 0
        Me.RadSTate.TabStop = True
        Me.RadSTate.Text = "縦から"
        Me.RadSTate.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 178)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "1列です。"
        '
        'RadSyoko
        '
        Me.RadSyoko.AutoSize = True
        Me.RadSyoko.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadSyoko.Location = New System.Drawing.Point(58, 200)
        Me.RadSyoko.Name = "RadSyoko"
        Me.RadSyoko.Size = New System.Drawing.Size(53, 16)
        Me.RadSyoko.TabIndex = 0
        Me.RadSyoko.TabStop = True
        Me.RadSyoko.Text = "横から"
        Me.RadSyoko.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "奥行きは、縦横で"
        '
        'TextOkuSu
        '
        Me.TextOkuSu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextOkuSu.Location = New System.Drawing.Point(32, 141)
        Me.TextOkuSu.Name = "TextOkuSu"
        Me.TextOkuSu.Size = New System.Drawing.Size(59, 20)
        Me.TextOkuSu.TabIndex = 2
        Me.TextOkuSu.Text = "6"
        Me.TextOkuSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "奥行き数"
        '
        'TextTateSu
        '
        Me.TextTateSu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTateSu.Location = New System.Drawing.Point(29, 90)
        Me.TextTateSu.Name = "TextTateSu"
        Me.TextTateSu.Size = New System.Drawing.Size(62, 20)
        Me.TextTateSu.TabIndex = 1
        Me.TextTateSu.Text = "10"
        Me.TextTateSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "セルの数　縦"
        '
        'TextYokoSu
        '
        Me.TextYokoSu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextYokoSu.Location = New System.Drawing.Point(29, 37)
        Me.TextYokoSu.Name = "TextYokoSu"
        Me.TextYokoSu.Size = New System.Drawing.Size(62, 20)
        Me.TextYokoSu.TabIndex = 0
        Me.TextYokoSu.Text = "12"
        Me.TextYokoSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabAmari2
        '
        Me.LabAmari2.AutoSize = True
        Me.LabAmari2.Location = New System.Drawing.Point(28, 112)
        Me.LabAmari2.Name = "LabAmari2"
        Me.LabAmari2.Size = New System.Drawing.Size(36, 13)
        Me.LabAmari2.TabIndex = 2
        Me.LabAmari2.Text = "あまり"
        '
        'LabAmari1
        '
        Me.LabAmari1.AutoSize = True
        Me.LabAmari1.Location = New System.Drawing.Point(28, 59)
        Me.LabAmari1.Name = "LabAmari1"
        Me.LabAmari1.Size = New System.Drawing.Size(36, 13)
        Me.LabAmari1.TabIndex = 2
        Me.LabAmari1.Text = "あまり"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "セルの数　横"
        '
        'ChkCell
        '
        Me.ChkCell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCell.AutoSize = True
        Me.ChkCell.Checked = True
        Me.ChkCell.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCell.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkCell.Location = New System.Drawing.Point(4, 0)
        Me.ChkCell.Name = "ChkCell"
        Me.ChkCell.Size = New System.Drawing.Size(107, 17)
        Me.ChkCell.TabIndex = 69
        Me.ChkCell.TabStop = False
        Me.ChkCell.Text = "セル数から計算"
        Me.ChkCell.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextOkuyuki)
        Me.GroupBox2.Controls.Add(Me.TextZenTakasa)
        Me.GroupBox2.Controls.Add(Me.TextZenhaba)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ChkKabe)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(134, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(116, 179)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'TextOkuyuki
        '
        Me.TextOkuyuki.BackColor = System.Drawing.SystemColors.Window
        Me.TextOkuyuki.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextOkuyuki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOkuyuki.Location = New System.Drawing.Point(5, 118)
        Me.TextOkuyuki.Name = "TextOkuyuki"
        Me.TextOkuyuki.Size = New System.Drawing.Size(76, 20)
        Me.TextOkuyuki.TabIndex = 2
        Me.TextOkuyuki.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextZenTakasa
        '
        Me.TextZenTakasa.BackColor = System.Drawing.SystemColors.Window
        Me.TextZenTakasa.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextZenTakasa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextZenTakasa.Location = New System.Drawing.Point(7, 80)
        Me.TextZenTakasa.Name = "TextZenTakasa"
        Me.TextZenTakasa.Size = New System.Drawing.Size(76, 20)
        Me.TextZenTakasa.TabIndex = 1
        Me.TextZenTakasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextZenhaba
        '
        Me.TextZenhaba.BackColor = System.Drawing.SystemColors.Window
        Me.TextZenhaba.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextZenhaba.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextZenhaba.Location = New System.Drawing.Point(5, 42)
        Me.TextZenhaba.Name = "TextZenhaba"
        Me.TextZenhaba.Size = New System.Drawing.Size(76, 20)
        Me.TextZenhaba.TabIndex = 0
        Me.TextZenhaba.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 102)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "全奥行きサイズ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "全高さサイズ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 154)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "を含みます(mm)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 141)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "枠外の材の伸びを"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "全巾サイズ"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(82, 117)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "mm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(85, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "mm"
        '
        'ChkKabe
        '
        Me.ChkKabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKabe.AutoSize = True
        Me.ChkKabe.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkKabe.Location = New System.Drawing.Point(-2, 0)
        Me.ChkKabe.Name = "ChkKabe"
        Me.ChkKabe.Size = New System.Drawing.Size(111, 17)
        Me.ChkKabe.TabIndex = 68
        Me.ChkKabe.TabStop = False
        Me.ChkKabe.Text = "壁寸法から計算"
        Me.ChkKabe.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(82, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "mm"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(19, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 103
        Me.Label28.Text = "横材間隔"
        '
        'NuUpDT
        '
        Me.NuUpDT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NuUpDT.Location = New System.Drawing.Point(84, 45)
        Me.NuUpDT.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NuUpDT.Name = "NuUpDT"
        Me.NuUpDT.Size = New System.Drawing.Size(44, 20)
        Me.NuUpDT.TabIndex = 104
        Me.NuUpDT.TabStop = False
        Me.NuUpDT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NuUpDY
        '
        Me.NuUpDY.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NuUpDY.Location = New System.Drawing.Point(84, 69)
        Me.NuUpDY.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NuUpDY.Name = "NuUpDY"
        Me.NuUpDY.Size = New System.Drawing.Size(44, 20)
        Me.NuUpDY.TabIndex = 104
        Me.NuUpDY.TabStop = False
        Me.NuUpDY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RTextUserge
        '
        Me.RTextUserge.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RTextUserge.Location = New System.Drawing.Point(12, 12)
        Me.RTextUserge.Name = "RTextUserge"
        Me.RTextUserge.Size = New System.Drawing.Size(630, 561)
        Me.RTextUserge.TabIndex = 121
        Me.RTextUserge.Text = ""
        '
        'Labcontext
        '
        Me.Labcontext.AutoSize = True
        Me.Labcontext.Location = New System.Drawing.Point(660, 543)
        Me.Labcontext.Name = "Labcontext"
        Me.Labcontext.Size = New System.Drawing.Size(38, 12)
        Me.Labcontext.TabIndex = 122
        Me.Labcontext.Text = "Label1"
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButClose.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButClose.Location = New System.Drawing.Point(750, 12)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(138, 45)
        Me.ButClose.TabIndex = 123
        Me.ButClose.Text = "閉じる"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'FormTop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(942, 703)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Labcontext)
        Me.Controls.Add(Me.RTextUserge)
        Me.Controls.Add(Me.PanelKaishi)
        Me.Name = "FormTop"
        Me.Text = "初期画面"
        Me.PanelKaishi.ResumeLayout(False)
        Me.PanelKaishi.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NuUpDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NuUpDY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelKaishi As System.Windows.Forms.Panel
    Friend WithEvents ButStart As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents RadSTate As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents RadSyoko As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextOkuSu As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextTateSu As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextYokoSu As System.Windows.Forms.TextBox
    Friend WithEvents LabAmari2 As System.Windows.Forms.Label
    Friend WithEvents LabAmari1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkCell As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextOkuyuki As System.Windows.Forms.TextBox
    Friend WithEvents TextZenTakasa As System.Windows.Forms.TextBox
    Friend WithEvents TextZenhaba As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkKabe As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents NuUpDT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NuUpDY As System.Windows.Forms.NumericUpDown
    Friend WithEvents RTextUserge As System.Windows.Forms.RichTextBox
    Friend WithEvents Labcontext As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButLoad As System.Windows.Forms.Button
End Class
