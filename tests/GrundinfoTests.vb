''' <summary>
''' Checks that company details saved in the Grundinfo form survive a restart, reaching both
''' Startmeny's name label and the Kodregister printout, and that a client with no saved row starts
''' blank. Each test body runs through Kor on its own UI thread. The constructor empties both test
''' clients' rows first, so nothing is left over from earlier runs.
''' </summary>
Public Class GrundinfoTests

    Sub New()
        Rensa()
    End Sub

    <Fact>
    Sub Sparat_foretagsnamn_visas_vid_nasta_start_och_pa_registrets_utskrift()
        Kor(Sub()
                Starta("TEST")
                Formular.Startmeny.Huvud.PerformClick()
                Dim info = Formular.GrundinfoF
                info.FirmanamnTB.Text = "Testbolaget AB"
                info.Postadress1TB.Text = "Storgatan 1"
                info.Postadress3TB.Text = "123 45 Lund"
                info.TelefonTB.Text = "046-123"
                info.Spara.PerformClick()
                info.AvslutaK.PerformClick()
                Assert.False(info.Visible)
            End Sub)
        ' A wage code is added between the two runs so the Kodregister printout has a row to print
        ' under the company heading.
        Sql("INSERT INTO lonkodreg (clientid, kkodid, kkodnamn) VALUES ('TEST', '10', 'Lön')")
        Kor(Sub()
                ' Firmanamn is cleared first, so the name shown after this start must have been
                ' read again and cannot be the first run's value left in memory.
                Firmanamn = ""
                Starta("TEST")
                Assert.Equal("Testbolaget AB", Formular.Startmeny.Gnamn.Text)
                Formular.Startmeny.KodregisterK.PerformClick()
                Dim text = Utskrift(Sub() Formular.Kodregister.DirektUtskriftToolStripMenuItem.PerformClick())
                Assert.Contains("Testbolaget AB", text)
                Assert.Contains("Storgatan 1", text)
                Assert.Contains("123 45 Lund", text)
                Assert.Contains("Telefon:046-123", text)
            End Sub)
    End Sub

    <Fact>
    Sub Klient_utan_rad_startar_med_tomma_uppgifter()
        Kor(Sub()
                ' Another client's values are planted first; the asserts then show that starting
                ' TEST without a grundinfo row clears them.
                Firmanamn = "Förra klienten AB"
                telefon = "08-1"
                Starta("TEST")
                Assert.Equal("", Formular.Startmeny.Gnamn.Text)
                Assert.Equal("", telefon)
            End Sub)
    End Sub
End Class
