Partial Friend Class Form1

End Class
