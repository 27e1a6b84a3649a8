<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGrid))
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ButBuzai = New System.Windows.Forms.Button()
        Me.Butsyukei = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButCSV = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButPrt = New System.Windows.Forms.Button()
        Me.ButKidori = New System.Windows.Forms.Button()
        Me.GrpB1 = New System.Windows.Forms.GroupBox()
        Me.ChkList2 = New System.Windows.Forms.CheckBox()
        Me.Chkkidori = New System.Windows.Forms.CheckBox()
        Me.ChkList1 = New System.Windows.Forms.CheckBox()
        Me.ChkGraph = New System.Windows.Forms.CheckBox()
        Me.ButPrtSet = New System.Windows.Forms.Button()
        Me.ButPreview = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.TextBCom = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGV2 = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButcClose = New System.Windows.Forms.Button()
        Me.chkToroku = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButShot = New System.Windows.Forms.Button()
        Me.SaveDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButTanka = New System.Windows.Forms.Button()
        Me.Chknara = New System.Windows.Forms.CheckBox()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpB1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.AllowUserToResizeColumns = False
        Me.DataGrid1.AllowUserToResizeRows = False
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid1.Location = New System.Drawing.Point(3, 3)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowTemplate.Height = 21
        Me.DataGrid1.Size = New System.Drawing.Size(392, 157)
        Me.DataGrid1.TabIndex = 0
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButClose.Location = New System.Drawing.Point(369, 372)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(48, 46)
        Me.ButClose.TabIndex = 1
        Me.ButClose.Text = "閉じる"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'ButBuzai
        '
        Me.ButBuzai.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButBuzai.Location = New System.Drawing.Point(3, 348)
        Me.ButBuzai.Name = "ButBuzai"
        Me.ButBuzai.Size = New System.Drawing.Size(74, 24)
        Me.ButBuzai.TabIndex = 2
        Me.ButBuzai.Text = "部材  一覧"
        Me.ButBuzai.UseVisualStyleBackColor = True
        '
        'Butsyukei
        '
        Me.Butsyukei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Butsyukei.Location = New System.Drawing.Point(3, 372)
        Me.Butsyukei.Name = "Butsyukei"
        Me.Butsyukei.Size = New System.Drawing.Size(74, 24)
        Me.Butsyukei.TabIndex = 3
        Me.Butsyukei.Text = "長さ　集計"
        Me.Butsyukei.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(28, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Label1"
        '
        'ButCSV
        '
        Me.ButCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButCSV.Location = New System.Drawing.Point(277, 395)
        Me.ButCSV.Name = "ButCSV"
        Me.ButCSV.Size = New System.Drawing.Size(86, 23)
        Me.ButCSV.TabIndex = 8
        Me.ButCSV.Text = "エクセル出力"
        Me.ButCSV.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(213, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Label2"
        '
        'ButPrt
        '
        Me.ButPrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPrt.Location = New System.Drawing.Point(91, 395)
        Me.ButPrt.Name = "ButPrt"
        Me.ButPrt.Size = New System.Drawing.Size(91, 22)
        Me.ButPrt.TabIndex = 8
        Me.ButPrt.Text = "印刷"
        Me.ButPrt.UseVisualStyleBackColor = True
        '
        'ButKidori
        '
        Me.ButKidori.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButKidori.Location = New System.Drawing.Point(3, 396)
        Me.ButKidori.Name = "ButKidori"
        Me.ButKidori.Size = New System.Drawing.Size(74, 22)
        Me.ButKidori.TabIndex = 3
        Me.ButKidori.Text = "木取り"
        Me.ButKidori.UseVisualStyleBackColor = True
        '
        'GrpB1
        '
        Me.GrpB1.Controls.Add(Me.ChkList2)
        Me.GrpB1.Controls.Add(Me.Chkkidori)
        Me.GrpB1.Controls.Add(Me.ChkList1)
        Me.GrpB1.Location = New System.Drawing.Point(518, 339)
        Me.GrpB1.Name = "GrpB1"
        Me.GrpB1.Size = New System.Drawing.Size(105, 96)
        Me.GrpB1.TabIndex = 12
        Me.GrpB1.TabStop = False
        Me.GrpB1.Text = "印字指定"
        Me.GrpB1.Visible = False
        '
        'ChkList2
        '
        Me.ChkList2.AutoSize = True
        Me.ChkList2.Location = New System.Drawing.Point(6, 65)
        Me.ChkList2.Name = "ChkList2"
        Me.ChkList2.Size = New System.Drawing.Size(80, 16)
        Me.ChkList2.TabIndex = 2
        Me.ChkList2.Text = "一覧　印刷"
        Me.ChkList2.UseVisualStyleBackColor = True
        Me.ChkList2.Visible = False
        '
        'Chkkidori
        '
        Me.Chkkidori.AutoSize = True
        Me.Chkkidori.Location = New System.Drawing.Point(6, 43)
        Me.Chkkidori.Name = "Chkkidori"
        Me.Chkkidori.Size = New System.Drawing.Size(88, 16)
        Me.Chkkidori.TabIndex = 2
        Me.Chkkidori.Text = "木取り　印刷"
        Me.Chkkidori.UseVisualStyleBackColor = True
        '
        'ChkList1
        '
        Me.ChkList1.AutoSize = True
        Me.ChkList1.Checked = True
        Me.ChkList1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkList1.Location = New System.Drawing.Point(6, 22)
        Me.ChkList1.Name = "ChkList1"
        Me.ChkList1.Size = New System.Drawing.Size(80, 16)
        Me.ChkList1.TabIndex = 2
        Me.ChkList1.Text = "集計　印刷"
        Me.ChkList1.UseVisualStyleBackColor = True
        '
        'ChkGraph
        '
        Me.ChkGraph.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkGraph.AutoSize = True
        Me.ChkGraph.Location = New System.Drawing.Point(105, 373)
        Me.ChkGraph.Name = "ChkGraph"
        Me.ChkGraph.Size = New System.Drawing.Size(72, 16)
        Me.ChkGraph.TabIndex = 2
        Me.ChkGraph.Text = "図面印刷"
        Me.ChkGraph.UseVisualStyleBackColor = True
        '
        'ButPrtSet
        '
        Me.ButPrtSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPrtSet.Location = New System.Drawing.Point(186, 396)
        Me.ButPrtSet.Name = "ButPrtSet"
        Me.ButPrtSet.Size = New System.Drawing.Size(91, 23)
        Me.ButPrtSet.TabIndex = 11
        Me.ButPrtSet.Text = "印刷設定"
        Me.ButPrtSet.UseVisualStyleBackColor = True
        '
        'ButPreview
        '
        Me.ButPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPreview.Location = New System.Drawing.Point(186, 351)
        Me.ButPreview.Name = "ButPreview"
        Me.ButPreview.Size = New System.Drawing.Size(91, 44)
        Me.ButPreview.TabIndex = 10
        Me.ButPreview.Text = "印字プレビュー"
        Me.ButPreview.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'TextBCom
        '
        Me.TextBCom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBCom.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBCom.Location = New System.Drawing.Point(6, 30)
        Me.TextBCom.Name = "TextBCom"
        Me.TextBCom.Size = New System.Drawing.Size(464, 93)
        Me.TextBCom.TabIndex = 13
        Me.TextBCom.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.DataGV2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ButCancel)
        Me.Panel1.Controls.Add(Me.ButcClose)
        Me.Panel1.Controls.Add(Me.chkToroku)
        Me.Panel1.Controls.Add(Me.TextBCom)
        Me.Panel1.Location = New System.Drawing.Point(3, -5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(473, 425)
        Me.Panel1.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "コメントの挿入"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(154, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 12)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "画面と印字に現れます。"
        '
        'DataGV2
        '
        Me.DataGV2.AllowUserToAddRows = False
        Me.DataGV2.AllowUserToDeleteRows = False
        Me.DataGV2.AllowUserToResizeColumns = False
        Me.DataGV2.AllowUserToResizeRows = False
        Me.DataGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGV2.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DataGV2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGV2.Location = New System.Drawing.Point(3, 178)
        Me.DataGV2.Name = "DataGV2"
        Me.DataGV2.RowTemplate.Height = 21
        Me.DataGV2.Size = New System.Drawing.Size(464, 232)
        Me.DataGV2.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(206, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "チェックして保存"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(123, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "印字されます"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "登録情報 F2 で変更"
        '
        'ButCancel
        '
        Me.ButCancel.Location = New System.Drawing.Point(313, 139)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(65, 29)
        Me.ButCancel.TabIndex = 14
        Me.ButCancel.Text = "キャンセル"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'ButcClose
        '
        Me.ButcClose.Location = New System.Drawing.Point(384, 139)
        Me.ButcClose.Name = "ButcClose"
        Me.ButcClose.Size = New System.Drawing.Size(65, 28)
        Me.ButcClose.TabIndex = 15
        Me.ButcClose.Text = "保存"
        Me.ButcClose.UseVisualStyleBackColor = True
        '
        'chkToroku
        '
        Me.chkToroku.AutoSize = True
        Me.chkToroku.Location = New System.Drawing.Point(196, 156)
        Me.chkToroku.Name = "chkToroku"
        Me.chkToroku.Size = New System.Drawing.Size(99, 16)
        Me.chkToroku.TabIndex = 2
        Me.chkToroku.Text = "変更、更新する"
        Me.chkToroku.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(103, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.Location = New System.Drawing.Point(28, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Label5"
        '
        'ButShot
        '
        Me.ButShot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButShot.Location = New System.Drawing.Point(277, 372)
        Me.ButShot.Name = "ButShot"
        Me.ButShot.Size = New System.Drawing.Size(86, 23)
        Me.ButShot.TabIndex = 1
        Me.ButShot.Text = "画面保存"
        Me.ButShot.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.PeachPuff
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DataGrid1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(269, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(400, 200)
        Me.Panel2.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(212, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "F　は、全幅。　H　は半割りを示す"
        '
        'ButTanka
        '
        Me.ButTanka.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButTanka.Location = New System.Drawing.Point(277, 349)
        Me.ButTanka.Name = "ButTanka"
        Me.ButTanka.Size = New System.Drawing.Size(86, 23)
        Me.ButTanka.TabIndex = 1
        Me.ButTanka.Text = "単価表"
        Me.ButTanka.UseVisualStyleBackColor = True
        '
        'Chknara
        '
        Me.Chknara.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chknara.AutoSize = True
        Me.Chknara.Location = New System.Drawing.Point(105, 351)
        Me.Chknara.Name = "Chknara"
        Me.Chknara.Size = New System.Drawing.Size(80, 16)
        Me.Chknara.TabIndex = 2
        Me.Chknara.Text = "集計と木取"
        Me.Chknara.UseVisualStyleBackColor = True
        '
        'FGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PeachPuff
        Me.ClientSize = New System.Drawing.Size(810, 424)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GrpB1)
        Me.Controls.Add(Me.ButPrt)
        Me.Controls.Add(Me.ButPrtSet)
        Me.Controls.Add(Me.ButCSV)
        Me.Controls.Add(Me.Chknara)
        Me.Controls.Add(Me.ChkGraph)
        Me.Controls.Add(Me.ButPreview)
        Me.Controls.Add(Me.ButKidori)
        Me.Controls.Add(Me.Butsyukei)
        Me.Controls.Add(Me.ButBuzai)
        Me.Controls.Add(Me.ButTanka)
        Me.Controls.Add(Me.ButShot)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "部材一覧"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpB1.ResumeLayout(False)
        Me.GrpB1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButBuzai As System.Windows.Forms.Button
    Friend WithEvents Butsyukei As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButCSV As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButPrt As System.Windows.Forms.Button
    Friend WithEvents ButKidori As System.Windows.Forms.Button
    Friend WithEvents GrpB1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkList2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkkidori As System.Windows.Forms.CheckBox
    Friend WithEvents ChkList1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGraph As System.Windows.Forms.CheckBox
    Friend WithEvents ButPrtSet As System.Windows.Forms.Button
    Friend WithEvents ButPreview As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TextBCom As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButcClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButShot As System.Windows.Forms.Button
    Friend WithEvents SaveDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButTanka As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkToroku As System.Windows.Forms.CheckBox
    Friend WithEvents DataGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Chknara As System.Windows.Forms.CheckBox
End Class
