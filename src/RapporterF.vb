Public Class RapporterF
End Class
