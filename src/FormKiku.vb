''' <summary>
''' Asks whether to add (Yes) or remove (No); the buttons' DialogResult ends ShowDialog.
''' </summary>
Public Class FormKiku

End Class
