''' <summary>
''' Tests the yearly report form for one employee: taxable pay, preliminary tax and earned vacation.
''' The constructor seeds one employee, company details and four archive rows, one of them from 2024
''' and one belonging to ANNAN, so the sums show filtering by tax year and by client. Oppna drives
''' the form as a user would: employee number with Enter, then tax year and vacation year start,
''' then Berakna.
''' </summary>
Public Class RapporterTests

    Sub New()
        Rensa()
        Sql("INSERT INTO lonanstreg (clientid, anstnr, namn, anstdatum) VALUES ('TEST', '1', 'Anna', '2020-01-01')")
        Sql("INSERT INTO grundinfo (clientid, firmanamn) VALUES ('TEST', 'Testbolaget AB')")
        ' Each entry is split on spaces into client, date, tax type, vacation type and amount. The
        ' Preliminärskatt row uses - as its vacation type.
        For Each rad In {"TEST 2025-03-01 Skattepliktig Semestergrundande 30000", "TEST 2025-04-01 Preliminärskatt - 9000",
                         "TEST 2024-12-31 Skattepliktig Semestergrundande 1000", "ANNAN 2025-05-01 Skattepliktig Semestergrundande 500"}
            Dim f = rad.Split(" "c)
            Sql("INSERT INTO lonarkiv (clientid, anstnr, utbetdatum, kskattetyp, ksemestertyp, ksumma) VALUES (?, '1', ?, ?, ?, ?)", f(0), f(1), f(2), f(3), f(4))
        Next
    End Sub

    Private Shared Function Oppna() As RapporterF
        Starta("TEST")
        Formular.Startmeny.RapporterK.PerformClick()
        Dim rap = Formular.RapporterF
        ' The tax year starts as the current year; the test then sets it to 2025.
        Assert.Equal(Format(Now, "yyyy"), rap.SkattearTB.Text)
        KlickaEnter(rap.AnstnrTB, "1")
        rap.SkattearTB.Text = "2025"
        rap.SemesterarstartTB.Text = "2025-01-01"
        rap.Berakna.PerformClick()
        Return rap
    End Function

    <Fact>
    Sub Arets_summor_och_semestern_for_en_anstalld()
        Kor(Sub()
                Dim rap = Oppna()
                Assert.Equal("Anna", rap.NamnL.Text)
                ' Only TEST's 2025 row counts: 30 000, leaving out the 1 000 from 2024 and ANNAN's
                ' 500.
                Assert.Equal("Skattepliktig lön: " & Format(30000, "###,##0.00"), rap.LonL.Text)
                Assert.Equal("Preliminärskatt: " & Format(9000, "###,##0.00"), rap.SkattL.Text)
                ' 2025-01-01 to 2026-01-01 earns 25 days; 12 % of 30 000 over them is 144 a day.
                Assert.Equal("Intjänade semesterdagar: 25", rap.DagarL.Text)
                Assert.Equal("Semesterlön per dag: 144,00", rap.DagbeloppL.Text)
                rap.AvslutaK.PerformClick()
                Assert.False(rap.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Utskrift_skriver_ut_forhandsgranskar_och_later_valja_skrivare()
        Kor(Sub()
                Dim rap = Oppna()
                ' The printout carries the company name from grundinfo along with the same figures
                ' as the form.
                Dim text = Utskrift(Sub() rap.DirektUtskriftToolStripMenuItem.PerformClick())
                Assert.Contains("Testbolaget AB", text)
                Assert.Contains("Anställd: 1 Anna", text)
                Assert.Contains("Semesterlön per dag: 144,00", text)
                rap.FörhandsgranskningToolStripMenuItem.PerformClick()
                Assert.Single(Dialoger)
                text = Utskrift(Sub() rap.VäljskrivareToolStripMenuItem.PerformClick())
                Assert.Contains("Intjänade semesterdagar: 25", text)
                Assert.Equal(2, Dialoger.Count)
            End Sub)
    End Sub

    <Fact>
    Sub Okand_anstalld_sager_till()
        Kor(Sub()
                Starta("TEST")
                Formular.Startmeny.RapporterK.PerformClick()
                KlickaEnter(Formular.RapporterF.AnstnrTB, "9")
                ' Unlike Kodregister's message, this one has the caption Upplysning and no
                ' exclamation mark.
                Assert.Equal({"Upplysning|Posten finns inte"}, Dialoger)
            End Sub)
    End Sub
End Class
