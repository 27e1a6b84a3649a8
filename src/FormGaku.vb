' An empty form class with no members or code of its own.
Imports CallaRix.Module1
Imports CallaRix.Module2
Public Class FormGaku

End Class
