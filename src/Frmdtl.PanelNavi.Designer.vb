Partial Class Frmdtl
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButOku2 As Button
    Friend WithEvents TextGaku As TextBox
    Friend WithEvents Textnarabi2 As TextBox
    Friend WithEvents PanelNavi As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBar As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadOne As RadioButton
    Friend WithEvents RadRetu As RadioButton
    Friend WithEvents radHukusu As RadioButton
    Friend WithEvents ButSakujo As Button
    Friend WithEvents ButSonyu As Button
    Friend WithEvents RadHukuRetu As RadioButton
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents TextCellSize As TextBox
    Private WithEvents Rad1hon As RadioButton
    Friend WithEvents ChkMenV As CheckBox
    Friend WithEvents ButHorF As Button
    Friend WithEvents ButHorB As Button
    Friend WithEvents TextHoriz As TextBox
    Friend WithEvents Label34 As Label
End Class
