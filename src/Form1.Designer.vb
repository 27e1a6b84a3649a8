<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Labnob = New System.Windows.Forms.Label
        Me.Labsharp = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButClose = New System.Windows.Forms.Button
        Me.ButF = New System.Windows.Forms.Button
        Me.ButR = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButOpen = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ButSave = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ChkDTL = New System.Windows.Forms.CheckBox
        Me.ChkMoji = New System.Windows.Forms.CheckBox
        Me.Chkx10 = New System.Windows.Forms.CheckBox
        Me.ButtT = New System.Windows.Forms.Button
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid3
        '
        Me.DataGrid3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid3.Location = New System.Drawing.Point(384, 66)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.RowTemplate.Height = 21
        Me.DataGrid3.Size = New System.Drawing.Size(180, 345)
        Me.DataGrid3.TabIndex = 0
        '
        'DataGrid2
        '
        Me.DataGrid2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid2.Location = New System.Drawing.Point(198, 66)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.RowTemplate.Height = 21
        Me.DataGrid2.Size = New System.Drawing.Size(180, 345)
        Me.DataGrid2.TabIndex = 0
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.Location = New System.Drawing.Point(12, 66)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowTemplate.Height = 21
        Me.DataGrid1.Size = New System.Drawing.Size(180, 345)
        Me.DataGrid1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(196, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cadデータ"
        '
        'Labnob
        '
        Me.Labnob.AutoSize = True
        Me.Labnob.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Labnob.Location = New System.Drawing.Point(69, 4)
        Me.Labnob.Name = "Labnob"
        Me.Labnob.Size = New System.Drawing.Size(27, 12)
        Me.Labnob.TabIndex = 1
        Me.Labnob.Text = "* 行"
        '
        'Labsharp
        '
        Me.Labsharp.AutoSize = True
        Me.Labsharp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Labsharp.Location = New System.Drawing.Point(69, 22)
        Me.Labsharp.Name = "Labsharp"
        Me.Labsharp.Size = New System.Drawing.Size(27, 12)
        Me.Labsharp.TabIndex = 1
        Me.Labsharp.Text = "* 行"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(405, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "* 行"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "加工データ"
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(479, 31)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(70, 32)
        Me.ButClose.TabIndex = 2
        Me.ButClose.Text = "close"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'ButF
        '
        Me.ButF.Location = New System.Drawing.Point(492, 3)
        Me.ButF.Name = "ButF"
        Me.ButF.Size = New System.Drawing.Size(40, 22)
        Me.ButF.TabIndex = 3
        Me.ButF.Text = "次"
        Me.ButF.UseVisualStyleBackColor = True
        '
        'ButR
        '
        Me.ButR.Location = New System.Drawing.Point(395, 3)
        Me.ButR.Name = "ButR"
        Me.ButR.Size = New System.Drawing.Size(37, 22)
        Me.ButR.TabIndex = 3
        Me.ButR.Text = "前"
        Me.ButR.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(538, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Max"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(447, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "0"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fullname:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "nam data:"
        '
        'ButOpen
        '
        Me.ButOpen.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ButOpen.Location = New System.Drawing.Point(344, 35)
        Me.ButOpen.Name = "ButOpen"
        Me.ButOpen.Size = New System.Drawing.Size(46, 25)
        Me.ButOpen.TabIndex = 3
        Me.ButOpen.Text = "その他"
        Me.ButOpen.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButSave.Location = New System.Drawing.Point(120, 37)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(59, 25)
        Me.ButSave.TabIndex = 3
        Me.ButSave.Text = "保存"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(393, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "のファイルを開く"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(78, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "変更の"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkDTL
        '
        Me.ChkDTL.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkDTL.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ChkDTL.Location = New System.Drawing.Point(333, 0)
        Me.ChkDTL.Name = "ChkDTL"
        Me.ChkDTL.Size = New System.Drawing.Size(58, 28)
        Me.ChkDTL.TabIndex = 5
        Me.ChkDTL.Text = "加工図"
        Me.ChkDTL.UseVisualStyleBackColor = False
        '
        'ChkMoji
        '
        Me.ChkMoji.AutoSize = True
        Me.ChkMoji.Location = New System.Drawing.Point(250, 40)
        Me.ChkMoji.Name = "ChkMoji"
        Me.ChkMoji.Size = New System.Drawing.Size(91, 16)
        Me.ChkMoji.TabIndex = 6
        Me.ChkMoji.Text = "フラグを文字に"
        Me.ChkMoji.UseVisualStyleBackColor = True
        '
        'Chkx10
        '
        Me.Chkx10.AutoSize = True
        Me.Chkx10.Location = New System.Drawing.Point(537, 0)
        Me.Chkx10.Name = "Chkx10"
        Me.Chkx10.Size = New System.Drawing.Size(42, 16)
        Me.Chkx10.TabIndex = 7
        Me.Chkx10.Text = "x10"
        Me.Chkx10.UseVisualStyleBackColor = True
        '
        'ButtT
        '
        Me.ButtT.Location = New System.Drawing.Point(559, 13)
        Me.ButtT.Name = "ButtT"
        Me.ButtT.Size = New System.Drawing.Size(20, 17)
        Me.ButtT.TabIndex = 8
        Me.ButtT.Text = "T"
        Me.ButtT.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 422)
        Me.Controls.Add(Me.ButtT)
        Me.Controls.Add(Me.Chkx10)
        Me.Controls.Add(Me.ChkMoji)
        Me.Controls.Add(Me.ChkDTL)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButOpen)
        Me.Controls.Add(Me.ButR)
        Me.Controls.Add(Me.ButF)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Labsharp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Labnob)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.DataGrid2)
        Me.Controls.Add(Me.DataGrid3)
        Me.Name = "Form1"
        Me.Text = "データチェック"
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Labnob As System.Windows.Forms.Label
    Friend WithEvents Labsharp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButF As System.Windows.Forms.Button
    Friend WithEvents ButR As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButOpen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChkDTL As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMoji As System.Windows.Forms.CheckBox
    Friend WithEvents Chkx10 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtT As System.Windows.Forms.Button

End Class
