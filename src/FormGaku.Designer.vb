<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGaku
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGaku))
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCansel = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Col1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Cells = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.CellYobi = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.CellKakakuF = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.CellKakakuH = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.CellComment = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(12, 443)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(149, 31)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCansel
        '
        Me.ButtonCansel.Location = New System.Drawing.Point(543, 443)
        Me.ButtonCansel.Name = "ButtonCansel"
        Me.ButtonCansel.Size = New System.Drawing.Size(149, 31)
        Me.ButtonCansel.TabIndex = 2
        Me.ButtonCansel.Text = "Cansel"
        Me.ButtonCansel.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col1, Me.Col2, Me.Col3})
        Me.ListView1.Location = New System.Drawing.Point(31, 276)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(391, 149)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Col1
        '
        Me.Col1.Text = "部材"
        '
        'Col2
        '
        Me.Col2.Text = "途中"
        '
        'Col3
        '
        Me.Col3.Text = "エンド"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cells, Me.CellYobi, Me.CellKakakuF, Me.CellKakakuH, Me.CellComment})
        Me.DataGridView1.Location = New System.Drawing.Point(63, 41)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(334, 181)
        Me.DataGridView1.TabIndex = 4
        '
        'Cells
        '
        Me.Cells.HeaderText = "Cells"
        Me.Cells.Name = "Cells"
        '
        'CellYobi
        '
        Me.CellYobi.HeaderText = "Yobi"
        Me.CellYobi.Name = "CellYobi"
        '
        'CellKakakuF
        '
        Me.CellKakakuF.HeaderText = "KakakuF"
        Me.CellKakakuF.Name = "CellKakakuF"
        '
        'CellKakakuH
        '
        Me.CellKakakuH.HeaderText = "KakakuH"
        Me.CellKakakuH.Name = "CellKakakuH"
        '
        'CellComment
        '
        Me.CellComment.HeaderText = "Comment"
        Me.CellComment.Name = "CellComment"
        '
        'FormGaku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 503)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ButtonCansel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGaku"
        Me.Text = "FormGaku"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ButtonOK As System.Windows.Forms.Button
    Private WithEvents ButtonCansel As System.Windows.Forms.Button
    Private WithEvents ListView1 As System.Windows.Forms.ListView
    Private WithEvents Col1 As System.Windows.Forms.ColumnHeader
    Private WithEvents Col2 As System.Windows.Forms.ColumnHeader
    Private WithEvents Col3 As System.Windows.Forms.ColumnHeader
    Private WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents Cells As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CellYobi As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CellKakakuF As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CellKakakuH As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CellComment As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
