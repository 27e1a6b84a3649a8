' Shows a topmost message form whose layout depends on looptime, which must be set before loading:
' zero gives a large scrollable text view closed by Button1, any other value gives a small form
' without a button. Closing then blocks for looptime seconds.
Option Strict On        '警告をエラーとする      2018.09.11
Public Class FrmMSG
  Inherits System.Windows.Forms.Form

  Friend looptime As Double

  Private Sub FormMSG_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Dim starttime As Double
    starttime = DateAndTime.Timer
    Me.labmsg.ReadOnly = True
    ' Busy-waits on the UI thread; Math.Abs ends the wait early if Timer resets at midnight.
    Do
    Loop Until Math.Abs(DateAndTime.Timer - starttime) > looptime         '指定秒数まで待機する
  End Sub
  Private Sub FormMSG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.TopMost = True
    ' Exactly zero selects the button-closed mode.
    If looptime = 0.0 Then
      Me.Button1.Visible = True
      Me.Button1.Enabled = True
      Me.Size = New Size(400, 400)
      With Me.labmsg
        .ScrollBars = System.Windows.Forms.ScrollBars.Both
        .Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        .ReadOnly = True
      End With
    Else
      Me.Button1.Visible = False
      Me.Size = New Size(400, 120)
    End If
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Me.Close()
  End Sub
End Class
