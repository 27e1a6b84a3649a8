<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FoFlow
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
            Me.ButCut = New System.Windows.Forms.Button()
            Me.ButOpen = New System.Windows.Forms.Button()
            Me.ButSave = New System.Windows.Forms.Button()
            Me.ButMenC = New System.Windows.Forms.Button()
            Me.ButRetuC = New System.Windows.Forms.Button()
            Me.ButCellC = New System.Windows.Forms.Button()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.ButMenI = New System.Windows.Forms.Button()
            Me.ButMenD = New System.Windows.Forms.Button()
            Me.ButGyoI = New System.Windows.Forms.Button()
            Me.ButGyoD = New System.Windows.Forms.Button()
            Me.ButMenT = New System.Windows.Forms.Button()
            Me.ButMenY = New System.Windows.Forms.Button()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.ButDSokuT = New System.Windows.Forms.Button()
            Me.ButUeY = New System.Windows.Forms.Button()
            Me.ButHiroi = New System.Windows.Forms.Button()
            Me.ButPrt = New System.Windows.Forms.Button()
            Me.ButCulc = New System.Windows.Forms.Button()
            Me.ButName = New System.Windows.Forms.Button()
            Me.GroupBox1.SuspendLayout()
            Me.SuspendLayout()
            '
            'ButSonyu
            '
            Me.ButSonyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.ButSonyu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.ButSonyu.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
            Me.ButSonyu.Location = New System.Drawing.Point(1, 11)
            Me.ButSonyu.Name = "ButSonyu"
            Me.ButSonyu.Size = New System.Drawing.Size(60, 30)
            Me.ButSonyu.TabIndex = 72
            Me.ButSonyu.TabStop = False
            Me.ButSonyu.Text = "挿入"
            Me.ButSonyu.UseVisualStyleBackColor = False
            '
            'ButHann
            '
            Me.ButHann.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.ButHann.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.ButHann.Location = New System.Drawing.Point(67, 47)
            Me.ButHann.Name = "ButHann"
            Me.ButHann.Size = New System.Drawing.Size(60, 40)
            Me.ButHann.TabIndex = 71
            Me.ButHann.TabStop = False
            Me.ButHann.Text = "半割 /全幅"
            Me.ButHann.UseVisualStyleBackColor = False
            '
            'ButSakujo
            '
            Me.ButSakujo.BackColor = System.Drawing.SystemColors.ButtonFace
            Me.ButSakujo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.ButSakujo.Location = New System.Drawing.Point(67, 11)
            Me.ButSakujo.Name = "ButSakujo"
            Me.ButSakujo.Size = New System.Drawing.Size(60, 30)
            Me.ButSakujo.TabIndex = 70
            Me.ButSakujo.TabStop = False
            Me.ButSakujo.Text = "削除"
            Me.ButSakujo.UseVisualStyleBackColor = False
            '
            'GroupBox1
            '
            Me.GroupBox1.Controls.Add(Me.RadHukuHon)
            Me.GroupBox1.Controls.Add(Me.Rad1hon)
            Me.GroupBox1.Controls.Add(Me.RadAida)
            Me.GroupBox1.Controls.Add(Me.RadHukuRetu)
            Me.GroupBox1.Controls.Add(Me.RadRetu)
            Me.GroupBox1.Controls.Add(Me.radHukusu)
            Me.GroupBox1.Controls.Add(Me.RadOne)
            Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.GroupBox1.Location = New System.Drawing.Point(136, 0)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(173, 119)
            Me.GroupBox1.TabIndex = 69
            Me.GroupBox1.TabStop = False
            Me.GroupBox1.Text = "選択"
            '
            'RadHukuHon
            '
            Me.RadHukuHon.AutoSize = True
            Me.RadHukuHon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.RadHukuHon.Location = New System.Drawing.Point(90, 91)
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
            Me.Rad1hon.Location = New System.Drawing.Point(12, 91)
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
            Me.RadAida.Location = New System.Drawing.Point(12, 66)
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
            Me.RadHukuRetu.Location = New System.Drawing.Point(90, 39)
            Me.RadHukuRetu.Name = "RadHukuRetu"
            Me.RadHukuRetu.Size = New System.Drawing.Size(64, 17)
            Me.RadHukuRetu.TabIndex = 0
            Me.RadHukuRetu.Text = "複数列"
            Me.RadHukuRetu.UseVisualStyleBackColor = True
            '
            'RadRetu
            '
            Me.RadRetu.AutoSize = True
            Me.RadRetu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.RadRetu.Location = New System.Drawing.Point(12, 41)
            Me.RadRetu.Name = "RadRetu"
            Me.RadRetu.Size = New System.Drawing.Size(57, 17)
            Me.RadRetu.TabIndex = 0
            Me.RadRetu.Text = "１つ列"
            Me.RadRetu.UseVisualStyleBackColor = True
            '
            'radHukusu
            '
            Me.radHukusu.AutoSize = True
            Me.radHukusu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.radHukusu.Location = New System.Drawing.Point(90, 16)
            Me.radHukusu.Name = "radHukusu"
            Me.radHukusu.Size = New System.Drawing.Size(73, 17)
            Me.radHukusu.TabIndex = 0
            Me.radHukusu.Text = "複数セル"
            Me.radHukusu.UseVisualStyleBackColor = True
            '
            'RadOne
            '
            Me.RadOne.AutoSize = True
            Me.RadOne.Checked = True
            Me.RadOne.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.RadOne.Location = New System.Drawing.Point(12, 16)
            Me.RadOne.Name = "RadOne"
            Me.RadOne.Size = New System.Drawing.Size(66, 17)
            Me.RadOne.TabIndex = 0
            Me.RadOne.TabStop = True
            Me.RadOne.Text = "１つセル"
            Me.RadOne.UseVisualStyleBackColor = True
            '
            'ButCut
            '
            Me.ButCut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.ButCut.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.ButCut.Location = New System.Drawing.Point(-1, 47)
            Me.ButCut.Name = "ButCut"
            Me.ButCut.Size = New System.Drawing.Size(60, 40)
            Me.ButCut.TabIndex = 68
            Me.ButCut.TabStop = False
            Me.ButCut.Text = "カット  /つなぎ"
            Me.ButCut.UseVisualStyleBackColor = False
            '
            'ButOpen
            '
            Me.ButOpen.Location = New System.Drawing.Point(341, 11)
            Me.ButOpen.Name = "ButOpen"
            Me.ButOpen.Size = New System.Drawing.Size(80, 25)
            Me.ButOpen.TabIndex = 73
            Me.ButOpen.Text = "呼び出し"
            Me.ButOpen.UseVisualStyleBackColor = True
            '
            'ButSave
            '
            Me.ButSave.Location = New System.Drawing.Point(341, 47)
            Me.ButSave.Name = "ButSave"
            Me.ButSave.Size = New System.Drawing.Size(80, 25)
            Me.ButSave.TabIndex = 73
            Me.ButSave.Text = "保存"
            Me.ButSave.UseVisualStyleBackColor = True
            '
            'ButMenC
            '
            Me.ButMenC.Location = New System.Drawing.Point(12, 145)
            Me.ButMenC.Name = "ButMenC"
            Me.ButMenC.Size = New System.Drawing.Size(80, 25)
            Me.ButMenC.TabIndex = 73
            Me.ButMenC.Text = "面をコピー"
            Me.ButMenC.UseVisualStyleBackColor = True
            '
            'ButRetuC
            '
            Me.ButRetuC.Location = New System.Drawing.Point(12, 175)
            Me.ButRetuC.Name = "ButRetuC"
            Me.ButRetuC.Size = New System.Drawing.Size(80, 25)
            Me.ButRetuC.TabIndex = 73
            Me.ButRetuC.Text = "列をコピー"
            Me.ButRetuC.UseVisualStyleBackColor = True
            '
            'ButCellC
            '
            Me.ButCellC.Location = New System.Drawing.Point(12, 209)
            Me.ButCellC.Name = "ButCellC"
            Me.ButCellC.Size = New System.Drawing.Size(80, 25)
            Me.ButCellC.TabIndex = 73
            Me.ButCellC.Text = "セルをコピー"
            Me.ButCellC.UseVisualStyleBackColor = True
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(4, 121)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(126, 12)
            Me.Label1.TabIndex = 74
            Me.Label1.Text = "手前面が同じになります、"
            '
            'ButMenI
            '
            Me.ButMenI.Location = New System.Drawing.Point(121, 145)
            Me.ButMenI.Name = "ButMenI"
            Me.ButMenI.Size = New System.Drawing.Size(80, 25)
            Me.ButMenI.TabIndex = 73
            Me.ButMenI.Text = "面の追加"
            Me.ButMenI.UseVisualStyleBackColor = True
            '
            'ButMenD
            '
            Me.ButMenD.Location = New System.Drawing.Point(121, 175)
            Me.ButMenD.Name = "ButMenD"
            Me.ButMenD.Size = New System.Drawing.Size(80, 25)
            Me.ButMenD.TabIndex = 73
            Me.ButMenD.Text = "面の削除"
            Me.ButMenD.UseVisualStyleBackColor = True
            '
            'ButGyoI
            '
            Me.ButGyoI.Location = New System.Drawing.Point(225, 145)
            Me.ButGyoI.Name = "ButGyoI"
            Me.ButGyoI.Size = New System.Drawing.Size(80, 25)
            Me.ButGyoI.TabIndex = 73
            Me.ButGyoI.Text = "行列の追加"
            Me.ButGyoI.UseVisualStyleBackColor = True
            '
            'ButGyoD
            '
            Me.ButGyoD.Location = New System.Drawing.Point(225, 175)
            Me.ButGyoD.Name = "ButGyoD"
            Me.ButGyoD.Size = New System.Drawing.Size(80, 25)
            Me.ButGyoD.TabIndex = 73
            Me.ButGyoD.Text = "行列の削除"
            Me.ButGyoD.UseVisualStyleBackColor = True
            '
            'ButMenT
            '
            Me.ButMenT.Location = New System.Drawing.Point(219, 232)
            Me.ButMenT.Name = "ButMenT"
            Me.ButMenT.Size = New System.Drawing.Size(80, 25)
            Me.ButMenT.TabIndex = 73
            Me.ButMenT.Text = "正面縦全"
            Me.ButMenT.UseVisualStyleBackColor = True
            '
            'ButMenY
            '
            Me.ButMenY.Location = New System.Drawing.Point(128, 232)
            Me.ButMenY.Name = "ButMenY"
            Me.ButMenY.Size = New System.Drawing.Size(80, 25)
            Me.ButMenY.TabIndex = 73
            Me.ButMenY.Text = "正面横全"
            Me.ButMenY.UseVisualStyleBackColor = True
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(136, 122)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(51, 12)
            Me.Label2.TabIndex = 74
            Me.Label2.Text = "増　・　減"
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(134, 209)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(49, 12)
            Me.Label3.TabIndex = 74
            Me.Label3.Text = "材　選択"
            '
            'ButDSokuT
            '
            Me.ButDSokuT.Location = New System.Drawing.Point(128, 263)
            Me.ButDSokuT.Name = "ButDSokuT"
            Me.ButDSokuT.Size = New System.Drawing.Size(80, 25)
            Me.ButDSokuT.TabIndex = 73
            Me.ButDSokuT.Text = "側面　全"
            Me.ButDSokuT.UseVisualStyleBackColor = True
            '
            'ButUeY
            '
            Me.ButUeY.Location = New System.Drawing.Point(219, 263)
            Me.ButUeY.Name = "ButUeY"
            Me.ButUeY.Size = New System.Drawing.Size(80, 25)
            Me.ButUeY.TabIndex = 73
            Me.ButUeY.Text = "上面　全"
            Me.ButUeY.UseVisualStyleBackColor = True
            '
            'ButHiroi
            '
            Me.ButHiroi.Location = New System.Drawing.Point(341, 145)
            Me.ButHiroi.Name = "ButHiroi"
            Me.ButHiroi.Size = New System.Drawing.Size(80, 25)
            Me.ButHiroi.TabIndex = 73
            Me.ButHiroi.Text = "木拾い"
            Me.ButHiroi.UseVisualStyleBackColor = True
            '
            'ButPrt
            '
            Me.ButPrt.Location = New System.Drawing.Point(341, 175)
            Me.ButPrt.Name = "ButPrt"
            Me.ButPrt.Size = New System.Drawing.Size(80, 25)
            Me.ButPrt.TabIndex = 73
            Me.ButPrt.Text = "印刷"
            Me.ButPrt.UseVisualStyleBackColor = True
            '
            'ButCulc
            '
            Me.ButCulc.Location = New System.Drawing.Point(341, 225)
            Me.ButCulc.Name = "ButCulc"
            Me.ButCulc.Size = New System.Drawing.Size(80, 25)
            Me.ButCulc.TabIndex = 73
            Me.ButCulc.Text = "付録　計算"
            Me.ButCulc.UseVisualStyleBackColor = True
            '
            'ButName
            '
            Me.ButName.Location = New System.Drawing.Point(341, 256)
            Me.ButName.Name = "ButName"
            Me.ButName.Size = New System.Drawing.Size(80, 25)
            Me.ButName.TabIndex = 73
            Me.ButName.Text = "名前登録"
            Me.ButName.UseVisualStyleBackColor = True
            '
            'FoFlow
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(429, 293)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.ButCellC)
            Me.Controls.Add(Me.ButRetuC)
            Me.Controls.Add(Me.ButMenD)
            Me.Controls.Add(Me.ButGyoD)
            Me.Controls.Add(Me.ButGyoI)
            Me.Controls.Add(Me.ButUeY)
            Me.Controls.Add(Me.ButDSokuT)
            Me.Controls.Add(Me.ButMenY)
            Me.Controls.Add(Me.ButName)
            Me.Controls.Add(Me.ButCulc)
            Me.Controls.Add(Me.ButPrt)
            Me.Controls.Add(Me.ButHiroi)
            Me.Controls.Add(Me.ButMenT)
            Me.Controls.Add(Me.ButMenI)
            Me.Controls.Add(Me.ButMenC)
            Me.Controls.Add(Me.ButSave)
            Me.Controls.Add(Me.ButOpen)
            Me.Controls.Add(Me.ButSonyu)
            Me.Controls.Add(Me.ButHann)
            Me.Controls.Add(Me.ButSakujo)
            Me.Controls.Add(Me.GroupBox1)
            Me.Controls.Add(Me.ButCut)
            Me.Name = "FoFlow"
            Me.Text = "操作ボタン"
            Me.GroupBox1.ResumeLayout(False)
            Me.GroupBox1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents ButSonyu As System.Windows.Forms.Button
        Friend WithEvents ButHann As System.Windows.Forms.Button
        Friend WithEvents ButSakujo As System.Windows.Forms.Button
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Private WithEvents RadHukuHon As System.Windows.Forms.RadioButton
        Private WithEvents Rad1hon As System.Windows.Forms.RadioButton
        Friend WithEvents RadAida As System.Windows.Forms.RadioButton
        Friend WithEvents RadHukuRetu As System.Windows.Forms.RadioButton
        Friend WithEvents RadRetu As System.Windows.Forms.RadioButton
        Friend WithEvents radHukusu As System.Windows.Forms.RadioButton
        Friend WithEvents RadOne As System.Windows.Forms.RadioButton
        Friend WithEvents ButCut As System.Windows.Forms.Button
        Friend WithEvents ButOpen As System.Windows.Forms.Button
        Friend WithEvents ButSave As System.Windows.Forms.Button
        Friend WithEvents ButMenC As System.Windows.Forms.Button
        Friend WithEvents ButRetuC As System.Windows.Forms.Button
        Friend WithEvents ButCellC As System.Windows.Forms.Button
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents ButMenI As System.Windows.Forms.Button
        Friend WithEvents ButMenD As System.Windows.Forms.Button
        Friend WithEvents ButGyoI As System.Windows.Forms.Button
        Friend WithEvents ButGyoD As System.Windows.Forms.Button
        Friend WithEvents ButMenT As System.Windows.Forms.Button
        Friend WithEvents ButMenY As System.Windows.Forms.Button
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents ButDSokuT As System.Windows.Forms.Button
        Friend WithEvents ButUeY As System.Windows.Forms.Button
        Friend WithEvents ButHiroi As System.Windows.Forms.Button
        Friend WithEvents ButPrt As System.Windows.Forms.Button
        Friend WithEvents ButCulc As System.Windows.Forms.Button
        Friend WithEvents ButName As System.Windows.Forms.Button
    End Class
