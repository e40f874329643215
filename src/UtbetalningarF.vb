Public Class UtbetalningarF
End Class
