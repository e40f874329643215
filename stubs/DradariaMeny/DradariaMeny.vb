' Stand-in for DradariaMeny.exe, the separate menu program that Startmeny's Avsluta starts and
' that the update server hands out. It only shows that it was started.
Module DradariaMeny
    Sub Main()
        System.Console.WriteLine("DradariaMeny")
    End Sub
End Module
