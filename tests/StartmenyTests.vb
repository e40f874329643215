Imports System.Threading

Public Class StartmenyTests

    Private Shared Sub Version(aktuell As String)
        ' Sets the menu program's current version in the site database. The tests set 2 to trigger
        ' a fetch and restore 1 afterwards.
        Sql("UPDATE SiteInfo.ProgramVersionReg SET AktuellVersion = ? WHERE Programnamn = 'DradariaMENY'", aktuell)
    End Sub

    <Fact>
    Sub Hogre_version_hamtas_over_FTP_lika_version_inte()
        Dim meny = Programmapp & "DradariaMeny.exe"
        Try
            ' The menu program is deleted first, so the test can tell whether a start fetched it.
            IO.File.Delete(meny)
            Kor(Sub() Starta("TEST"))
            Assert.False(IO.File.Exists(meny))
            ' With equal versions, nothing is fetched and no message appears.
            Assert.Empty(Dialoger)

            ' The update server's user and password are the settings file's.
            Version("2")
            ' A wrong FTP password appended to the settings makes the fetch fail. The user is
            ' asked to close the menu, and no file arrives.
            Kor(Sub() Starta("TEST", "FTPLösen=fel" & vbLf))
            Assert.False(IO.File.Exists(meny))
            Assert.Contains("|Var god och stäng 'DradariaDotNet startmeny' fönstret, för att möjliggör programuppdatering!", Dialoger)

            ' With the settings' own password, the same version gap leads to a download and a
            ' completion message.
            Kor(Sub() Starta("TEST"))
            Assert.True(IO.File.Exists(meny))
            Assert.Contains("|Meny uppdateringen utfört!", Dialoger)

            ' The site database's password is the settings file's too.
            Kor(Sub()
                    Starta("TEST")
                    ' Overwriting odbclosen after the start makes the version lookup against the
                    ' site database throw.
                    odbclosen = "fel"
                    Assert.ThrowsAny(Of Exception)(Function() Formular.Startmeny.hamptaversion("DradariaMENY"))
                End Sub)
        Finally
            ' The version is put back even on failure, so later starts do not try to update.
            Version("1")
        End Try
    End Sub

    <Fact>
    Sub Misslyckad_hamtning_visar_felet_och_stanger_Startmeny()
        ' The FTP server's copy of the menu program, four folders above the program folder. Moving
        ' it away makes the download fail.
        Dim serverfil = IO.Path.GetFullPath(Programmapp & "../../../../stubs/ftp/downloads/DradariaMeny.exe")
        Try
            Version("2")
            IO.File.Move(serverfil, serverfil & ".borta")
            Kor(Sub()
                    Starta("TEST")
                    ' A failed fetch leaves Startmeny hidden after the start.
                    Assert.False(Formular.Startmeny.Visible)
                End Sub)
            Assert.Contains("|Var god och stäng 'DradariaDotNet startmeny' fönstret, för att möjliggör programuppdatering!", Dialoger)
        Finally
            Version("1")
            ' The server file is moved back even if the test fails.
            IO.File.Move(serverfil & ".borta", serverfil)
        End Try
    End Sub

    <Fact>
    Sub Meddelande_visas_bara_inom_sina_datum_och_for_sin_klient()
        Dim idag = Now
        Rensa()
        Sql("INSERT INTO grundinfo (clientid, firmanamn) VALUES ('TEST', 'Testbolaget AB')")
        Try
            ' The message is addressed to TEST and shown from today through tomorrow, with dates
            ' stored as yyyy-MM-dd text.
            Sql("INSERT INTO SiteInfo.MessagesDradaria VALUES ('TEST', 'Hej', ?, ?)", Format(idag, "yyyy-MM-dd"), Format(idag.AddDays(1), "yyyy-MM-dd"))
            Kor(Sub() Starta("TEST"))
            ' The caption joins the company name from grundinfo with the end date, and the body is
            ' the message text.
            Assert.Equal({"System meddelande till Testbolaget AB- Visas tom " & Format(idag.AddDays(1), "yyyy-MM-dd") & "|Hej"}, Dialoger)

            ' An end date already past hides the message.
            Sql("UPDATE SiteInfo.MessagesDradaria SET DateTom = ? WHERE Mottagare = 'TEST'", Format(idag.AddDays(-1), "yyyy-MM-dd"))
            Kor(Sub() Starta("TEST"))
            Assert.Empty(Dialoger)

            ' Addressed to another client, the message stays hidden even with a far-off end date.
            Sql("UPDATE SiteInfo.MessagesDradaria SET Mottagare = 'ANNAN', DateTom = '2999-12-31' WHERE Mottagare = 'TEST'")
            Kor(Sub() Starta("TEST"))
            Assert.Empty(Dialoger)
        Finally
            Sql("DELETE FROM SiteInfo.MessagesDradaria WHERE Mottagare IN ('TEST', 'ANNAN')")
        End Try
    End Sub

    <Fact>
    Sub Klient_LS_far_menytexten_over_FTP()
        ' Client LS gets its menu text over FTP at start. Deleting the file first shows it was
        ' written again.
        IO.File.Delete(Programmapp & "MENU.txt")
        Kor(Sub() Starta("LS"))
        Assert.Equal("Meny för klient LS", IO.File.ReadAllText(Programmapp & "MENU.txt").Trim())
    End Sub

    <Fact>
    Sub Datumfaltet_satter_dagens_datum_och_ett_ogiltigt_aterstalls()
        Kor(Sub()
                Starta("TEST")
                Dim falt = Formular.Startmeny.TdTb
                falt.Text = "2026-01-31"
                ' Typing a valid date updates the shared today at once.
                Assert.Equal("2026-01-31", today)
                falt.Text = "2026-13-45"
                ' Leaving the field with an invalid date resets both the field and today to the
                ' current date.
                GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(falt, {EventArgs.Empty})
                Assert.Equal(Format(Now, "yyyy-MM-dd"), falt.Text)
                Assert.Equal(Format(Now, "yyyy-MM-dd"), today)
            End Sub)
    End Sub

    <Fact>
    Sub Knapparna_oppnar_sina_formular()
        Rensa()
        Kor(Sub()
                Starta("TEST")
                Dim meny = Formular.Startmeny
                meny.KodregisterK.PerformClick()
                Assert.True(Formular.Kodregister.Visible)
                meny.AnställningsregK.PerformClick()
                Assert.True(Formular.Anställningsreg.Visible)
                meny.UtbetalningarK.PerformClick()
                Assert.True(Formular.UtbetalningarF.Visible)
                meny.RapporterK.PerformClick()
                Assert.True(Formular.RapporterF.Visible)
                meny.Huvud.PerformClick()
                Assert.True(Formular.GrundinfoF.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Avsluta_startar_menyprogrammet_och_avslutar()
        Dim mapp = IO.Path.Combine(IO.Path.GetTempPath(), "lontest" & IO.Path.DirectorySeparatorChar)
        IO.Directory.CreateDirectory(mapp)
        IO.File.Delete(mapp & "startad")
        ' A shell script under the menu program's name touches a marker file when run, so the test
        ' can see that it was started.
        IO.File.WriteAllText(mapp & "DradariaMeny.exe", "#!/bin/sh" & vbLf & "touch " & mapp & "startad" & vbLf)
        Process.Start("chmod", "+x " & mapp & "DradariaMeny.exe").WaitForExit()
        Kor(Sub()
                Starta("TEST")
                ' sokvag is pointed at the temp folder so that Avsluta runs this script.
                sokvag = mapp
                Formular.Startmeny.AvslutaK.PerformClick()
                Vanta()
                Assert.False(Formular.Startmeny.Visible)
                Assert.False(Formular.Foretag.Visible)
            End Sub)
        ' The script runs in its own process, so the test waits up to five seconds for the marker.
        For i = 1 To 50
            If IO.File.Exists(mapp & "startad") Then Exit For
            Thread.Sleep(100)
        Next
        Assert.True(IO.File.Exists(mapp & "startad"))
    End Sub
End Class
