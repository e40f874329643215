Public Class Foretag

    ''' <summary>
    ''' The start form. It sets the globals that Startmeny and every database call read, then opens
    ''' Startmeny and stays hidden behind it. Closing it ends the program.
    ''' </summary>
    Private Sub Foretag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim info As New ApplicationServices.AssemblyInfo(GetType(Foretag).Assembly)

        today = Format(Now, "yyyy-MM-dd")
        sokvag = info.DirectoryPath & IO.Path.DirectorySeparatorChar
        vernr = info.Version.ToString()
        Prognamn = info.Title
        Startmeny.lasmenyversion()
        hamptagrundinfo()

        AddHandler Startmeny.FormClosed, AddressOf Startmeny_FormClosed
        Startmeny.Show()
    End Sub

    Private Sub Foretag_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Hide()
    End Sub

    Private Sub Startmeny_FormClosed(sender As Object, e As FormClosedEventArgs)
        Me.Close()
    End Sub
End Class
