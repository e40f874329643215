Public Class Anställningsreg
End Class
