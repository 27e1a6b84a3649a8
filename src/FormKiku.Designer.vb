<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormKiku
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabKiku = New System.Windows.Forms.Label()
        Me.ButYes = New System.Windows.Forms.Button()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabKiku
        '
        Me.LabKiku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabKiku.Location = New System.Drawing.Point(12, 15)
        Me.LabKiku.Name = "LabKiku"
        Me.LabKiku.Size = New System.Drawing.Size(310, 40)
        Me.LabKiku.TabIndex = 0
        Me.LabKiku.Text = "増/減です。"
        '
        'ButYes
        '
        Me.ButYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.ButYes.Location = New System.Drawing.Point(12, 70)
        Me.ButYes.Name = "ButYes"
        Me.ButYes.Size = New System.Drawing.Size(96, 35)
        Me.ButYes.TabIndex = 1
        Me.ButYes.Text = "増やす"
        Me.ButYes.UseVisualStyleBackColor = True
        '
        'ButNo
        '
        Me.ButNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.ButNo.Location = New System.Drawing.Point(119, 70)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(96, 35)
        Me.ButNo.TabIndex = 2
        Me.ButNo.Text = "減らす"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(226, 70)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(96, 35)
        Me.ButCancel.TabIndex = 3
        Me.ButCancel.Text = "キャンセル"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'FormKiku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(334, 117)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButYes)
        Me.Controls.Add(Me.LabKiku)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormKiku"
        Me.Text = "確認"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabKiku As System.Windows.Forms.Label
    Friend WithEvents ButYes As System.Windows.Forms.Button
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
End Class
