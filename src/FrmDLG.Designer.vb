<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDLG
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextAtsu = New System.Windows.Forms.TextBox
        Me.TextOku = New System.Windows.Forms.TextBox
        Me.Textcel = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextGaiSun = New System.Windows.Forms.TextBox
        Me.TextLNobi = New System.Windows.Forms.TextBox
        Me.TextSotoSun = New System.Windows.Forms.TextBox
        Me.TextRnobi = New System.Windows.Forms.TextBox
        Me.TextUtiSun = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextKSu = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextCSu = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextOkuSun = New System.Windows.Forms.TextBox
        Me.TextOkuSu = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ButClose = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextSnobiL = New System.Windows.Forms.TextBox
        Me.TextSunpoLO = New System.Windows.Forms.TextBox
        Me.TextsunpoSO = New System.Windows.Forms.TextBox
        Me.TextSnobiR = New System.Windows.Forms.TextBox
        Me.TextSunpoLI = New System.Windows.Forms.TextBox
        Me.TextsunpoSI = New System.Windows.Forms.TextBox
        Me.TextSunpoL = New System.Windows.Forms.TextBox
        Me.TextSunpoS = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextSunpo = New System.Windows.Forms.TextBox
        Me.ButJob = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "セル内寸"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "材厚"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "他方の延び"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "片側の延び"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextAtsu)
        Me.Panel1.Controls.Add(Me.TextOku)
        Me.Panel1.Controls.Add(Me.Textcel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(12, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 103)
        Me.Panel1.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "基本寸法"
        '
        'TextAtsu
        '
        Me.TextAtsu.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextAtsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextAtsu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextAtsu.Location = New System.Drawing.Point(82, 45)
        Me.TextAtsu.Name = "TextAtsu"
        Me.TextAtsu.Size = New System.Drawing.Size(62, 19)
        Me.TextAtsu.TabIndex = 1
        Me.TextAtsu.TabStop = False
        Me.TextAtsu.Text = "0"
        Me.TextAtsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextOku
        '
        Me.TextOku.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextOku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextOku.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextOku.Location = New System.Drawing.Point(82, 67)
        Me.TextOku.Name = "TextOku"
        Me.TextOku.Size = New System.Drawing.Size(62, 19)
        Me.TextOku.TabIndex = 1
        Me.TextOku.TabStop = False
        Me.TextOku.Text = "0"
        Me.TextOku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Textcel
        '
        Me.Textcel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Textcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textcel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Textcel.Location = New System.Drawing.Point(82, 24)
        Me.Textcel.Name = "Textcel"
        Me.Textcel.Size = New System.Drawing.Size(62, 19)
        Me.Textcel.TabIndex = 1
        Me.Textcel.TabStop = False
        Me.Textcel.Text = "0"
        Me.Textcel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "奥行き寸"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(150, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(114, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "厚さ　＝　欠き幅です、"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(152, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "材巾　＋　空隙です。"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(162, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "一つの内寸です、"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextGaiSun)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextLNobi)
        Me.Panel2.Controls.Add(Me.TextSotoSun)
        Me.Panel2.Controls.Add(Me.TextRnobi)
        Me.Panel2.Controls.Add(Me.TextUtiSun)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.TextKSu)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TextCSu)
        Me.Panel2.Location = New System.Drawing.Point(11, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(290, 197)
        Me.Panel2.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "巾、高さ計算"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(21, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "外寸法"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "内寸法"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "切り欠き数"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(21, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "材外寸"
        '
        'TextGaiSun
        '
        Me.TextGaiSun.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextGaiSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextGaiSun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextGaiSun.Location = New System.Drawing.Point(82, 149)
        Me.TextGaiSun.Name = "TextGaiSun"
        Me.TextGaiSun.Size = New System.Drawing.Size(62, 19)
        Me.TextGaiSun.TabIndex = 1
        Me.TextGaiSun.Text = "0"
        Me.TextGaiSun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextLNobi
        '
        Me.TextLNobi.Location = New System.Drawing.Point(82, 128)
        Me.TextLNobi.Name = "TextLNobi"
        Me.TextLNobi.Size = New System.Drawing.Size(62, 19)
        Me.TextLNobi.TabIndex = 3
        Me.TextLNobi.Text = "0"
        Me.TextLNobi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSotoSun
        '
        Me.TextSotoSun.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextSotoSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSotoSun.Location = New System.Drawing.Point(83, 83)
        Me.TextSotoSun.Name = "TextSotoSun"
        Me.TextSotoSun.Size = New System.Drawing.Size(62, 19)
        Me.TextSotoSun.TabIndex = 1
        Me.TextSotoSun.Text = "0"
        Me.TextSotoSun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextRnobi
        '
        Me.TextRnobi.Location = New System.Drawing.Point(82, 106)
        Me.TextRnobi.Name = "TextRnobi"
        Me.TextRnobi.Size = New System.Drawing.Size(62, 19)
        Me.TextRnobi.TabIndex = 2
        Me.TextRnobi.Text = "0"
        Me.TextRnobi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextUtiSun
        '
        Me.TextUtiSun.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextUtiSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextUtiSun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextUtiSun.Location = New System.Drawing.Point(83, 61)
        Me.TextUtiSun.Name = "TextUtiSun"
        Me.TextUtiSun.Size = New System.Drawing.Size(62, 19)
        Me.TextUtiSun.TabIndex = 1
        Me.TextUtiSun.Text = "0"
        Me.TextUtiSun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(156, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(109, 12)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "内寸法＋左右の延び"
        '
        'TextKSu
        '
        Me.TextKSu.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextKSu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextKSu.Location = New System.Drawing.Point(83, 40)
        Me.TextKSu.Name = "TextKSu"
        Me.TextKSu.Size = New System.Drawing.Size(62, 19)
        Me.TextKSu.TabIndex = 1
        Me.TextKSu.TabStop = False
        Me.TextKSu.Text = "1"
        Me.TextKSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(156, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "欠き幅数=セル数－１"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(156, 132)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "片側の材外寸法"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "片側の材外寸法"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(156, 86)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "内寸法＋材厚×２"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(156, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 12)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "囲まれた内寸法"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(156, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "含まれるセル数"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "セル数"
        '
        'TextCSu
        '
        Me.TextCSu.Location = New System.Drawing.Point(83, 19)
        Me.TextCSu.Name = "TextCSu"
        Me.TextCSu.Size = New System.Drawing.Size(62, 19)
        Me.TextCSu.TabIndex = 0
        Me.TextCSu.Text = "1"
        Me.TextCSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.TextOkuSun)
        Me.Panel3.Controls.Add(Me.TextOkuSu)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Location = New System.Drawing.Point(11, 323)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(290, 77)
        Me.Panel3.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "奥行き計算"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "奥行き寸法"
        '
        'TextOkuSun
        '
        Me.TextOkuSun.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextOkuSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextOkuSun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextOkuSun.Location = New System.Drawing.Point(84, 44)
        Me.TextOkuSun.Name = "TextOkuSun"
        Me.TextOkuSun.Size = New System.Drawing.Size(62, 19)
        Me.TextOkuSun.TabIndex = 1
        Me.TextOkuSun.Text = "0"
        Me.TextOkuSun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextOkuSu
        '
        Me.TextOkuSu.Location = New System.Drawing.Point(84, 23)
        Me.TextOkuSu.Name = "TextOkuSu"
        Me.TextOkuSu.Size = New System.Drawing.Size(62, 19)
        Me.TextOkuSu.TabIndex = 1
        Me.TextOkuSu.Text = "0"
        Me.TextOkuSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "奥行き数"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(151, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(129, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "縦、横どちらか多い方の数"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(150, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 12)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "縦、横どちらか多い方の数"
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(496, 346)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(86, 45)
        Me.ButClose.TabIndex = 4
        Me.ButClose.Text = "閉じる"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.TextSnobiL)
        Me.Panel4.Controls.Add(Me.TextSunpoLO)
        Me.Panel4.Controls.Add(Me.TextsunpoSO)
        Me.Panel4.Controls.Add(Me.TextSnobiR)
        Me.Panel4.Controls.Add(Me.TextSunpoLI)
        Me.Panel4.Controls.Add(Me.TextsunpoSI)
        Me.Panel4.Controls.Add(Me.TextSunpoL)
        Me.Panel4.Controls.Add(Me.TextSunpoS)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.TextSunpo)
        Me.Panel4.Location = New System.Drawing.Point(317, 12)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(290, 305)
        Me.Panel4.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "巾、高さ計算"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(31, 266)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(41, 12)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "外寸法"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(28, 181)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 12)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "外寸法"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(32, 243)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(41, 12)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "内寸法"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(29, 158)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(41, 12)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "内寸法"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(32, 73)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "他方の延び"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(13, 218)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "寸法＜セル数"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(32, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 12)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "片側の延び"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 134)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(73, 12)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "寸法＞セル数"
        '
        'TextSnobiL
        '
        Me.TextSnobiL.Location = New System.Drawing.Point(93, 69)
        Me.TextSnobiL.Name = "TextSnobiL"
        Me.TextSnobiL.Size = New System.Drawing.Size(62, 19)
        Me.TextSnobiL.TabIndex = 3
        Me.TextSnobiL.Text = "0"
        Me.TextSnobiL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSunpoLO
        '
        Me.TextSunpoLO.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextSunpoLO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSunpoLO.Location = New System.Drawing.Point(93, 263)
        Me.TextSunpoLO.Name = "TextSunpoLO"
        Me.TextSunpoLO.Size = New System.Drawing.Size(62, 19)
        Me.TextSunpoLO.TabIndex = 1
        Me.TextSunpoLO.Text = "0"
        Me.TextSunpoLO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextsunpoSO
        '
        Me.TextsunpoSO.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextsunpoSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextsunpoSO.Location = New System.Drawing.Point(91, 178)
        Me.TextsunpoSO.Name = "TextsunpoSO"
        Me.TextsunpoSO.Size = New System.Drawing.Size(62, 19)
        Me.TextsunpoSO.TabIndex = 1
        Me.TextsunpoSO.Text = "0"
        Me.TextsunpoSO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSnobiR
        '
        Me.TextSnobiR.Location = New System.Drawing.Point(93, 47)
        Me.TextSnobiR.Name = "TextSnobiR"
        Me.TextSnobiR.Size = New System.Drawing.Size(62, 19)
        Me.TextSnobiR.TabIndex = 2
        Me.TextSnobiR.Text = "0"
        Me.TextSnobiR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSunpoLI
        '
        Me.TextSunpoLI.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextSunpoLI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSunpoLI.Location = New System.Drawing.Point(93, 240)
        Me.TextSunpoLI.Name = "TextSunpoLI"
        Me.TextSunpoLI.Size = New System.Drawing.Size(62, 19)
        Me.TextSunpoLI.TabIndex = 1
        Me.TextSunpoLI.Text = "0"
        Me.TextSunpoLI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextsunpoSI
        '
        Me.TextsunpoSI.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextsunpoSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextsunpoSI.Location = New System.Drawing.Point(91, 155)
        Me.TextsunpoSI.Name = "TextsunpoSI"
        Me.TextsunpoSI.Size = New System.Drawing.Size(62, 19)
        Me.TextsunpoSI.TabIndex = 1
        Me.TextsunpoSI.Text = "0"
        Me.TextsunpoSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSunpoL
        '
        Me.TextSunpoL.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextSunpoL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSunpoL.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextSunpoL.Location = New System.Drawing.Point(92, 217)
        Me.TextSunpoL.Name = "TextSunpoL"
        Me.TextSunpoL.Size = New System.Drawing.Size(62, 19)
        Me.TextSunpoL.TabIndex = 1
        Me.TextSunpoL.Text = "0"
        Me.TextSunpoL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextSunpoS
        '
        Me.TextSunpoS.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextSunpoS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSunpoS.Location = New System.Drawing.Point(91, 131)
        Me.TextSunpoS.Name = "TextSunpoS"
        Me.TextSunpoS.Size = New System.Drawing.Size(62, 19)
        Me.TextSunpoS.TabIndex = 1
        Me.TextSunpoS.TabStop = False
        Me.TextSunpoS.Text = "1"
        Me.TextSunpoS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(162, 134)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(115, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "指定寸法に入るセル数"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(167, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 12)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "片側の材外寸法"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(166, 266)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(97, 12)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "内寸法＋材厚×２"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(167, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "片側の材外寸法"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(164, 181)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(97, 12)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "内寸法＋材厚×２"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(164, 243)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "内寸法"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(162, 158)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 12)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "内寸法"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(163, 220)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 12)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "指定寸法の外のセル数"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(164, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 12)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "知りたい長さ"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 12)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "寸法"
        '
        'TextSunpo
        '
        Me.TextSunpo.Location = New System.Drawing.Point(91, 19)
        Me.TextSunpo.Name = "TextSunpo"
        Me.TextSunpo.Size = New System.Drawing.Size(62, 19)
        Me.TextSunpo.TabIndex = 0
        Me.TextSunpo.Text = "1"
        Me.TextSunpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButJob
        '
        Me.ButJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButJob.Location = New System.Drawing.Point(322, 329)
        Me.ButJob.Name = "ButJob"
        Me.ButJob.Size = New System.Drawing.Size(160, 61)
        Me.ButJob.TabIndex = 5
        Me.ButJob.Text = "計　算"
        Me.ButJob.UseVisualStyleBackColor = True
        '
        'FrmDLG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 402)
        Me.Controls.Add(Me.ButJob)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmDLG"
        Me.Text = "寸法の計算"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextAtsu As System.Windows.Forms.TextBox
    Friend WithEvents Textcel As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextKSu As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextCSu As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextOkuSun As System.Windows.Forms.TextBox
    Friend WithEvents TextOkuSu As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextOku As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextSotoSun As System.Windows.Forms.TextBox
    Friend WithEvents TextUtiSun As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextGaiSun As System.Windows.Forms.TextBox
    Friend WithEvents TextLNobi As System.Windows.Forms.TextBox
    Friend WithEvents TextRnobi As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextSunpoL As System.Windows.Forms.TextBox
    Friend WithEvents TextSunpoS As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextSunpo As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextsunpoSO As System.Windows.Forms.TextBox
    Friend WithEvents TextsunpoSI As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextSunpoLO As System.Windows.Forms.TextBox
    Friend WithEvents TextSunpoLI As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextSnobiL As System.Windows.Forms.TextBox
    Friend WithEvents TextSnobiR As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ButJob As System.Windows.Forms.Button
End Class
