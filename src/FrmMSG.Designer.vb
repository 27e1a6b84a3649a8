<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMSG
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  Friend WithEvents labmsg As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.labmsg = New System.Windows.Forms.TextBox()
    Me.SuspendLayout()
    '
    'Button1
    '
    Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button1.Location = New System.Drawing.Point(324, 45)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(68, 43)
    Me.Button1.TabIndex = 1
    Me.Button1.Text = "閉じる"
    Me.Button1.Visible = False
    '
    'labmsg
    '
    Me.labmsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.labmsg.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.labmsg.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.labmsg.Location = New System.Drawing.Point(24, 12)
    Me.labmsg.Multiline = True
    Me.labmsg.Name = "labmsg"
    Me.labmsg.Size = New System.Drawing.Size(285, 65)
    Me.labmsg.TabIndex = 0
    Me.labmsg.TabStop = False
    Me.labmsg.Text = "終わります。"
    Me.labmsg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'FrmMSG
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(392, 93)
    Me.ControlBox = False
    Me.Controls.Add(Me.labmsg)
    Me.Controls.Add(Me.Button1)
    Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.Name = "FrmMSG"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "メッセージ"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
