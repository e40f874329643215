''' <summary>
''' Tests the payments form: looking up employee and code, saving payment rows to lonarkiv and
''' deleting one. The constructor seeds employee 1 Anna and code 10 Timlön with quantity 2 and unit
''' price 150.5, which the form offers as defaults once the code is found.
''' </summary>
Public Class UtbetalningarTests

    Sub New()
        Rensa()
        Sql("INSERT INTO lonanstreg (clientid, anstnr, namn) VALUES ('TEST', '1', 'Anna')")
        Sql("INSERT INTO lonkodreg (clientid, kkodid, kkodnamn, kantal, kapris, kskattetyp, ksemestertyp, kbetalningstyp) VALUES ('TEST', '10', 'Timlön', 2, 150.5, 'Skattepliktig', 'Semestergrundande', 'Utbetald')")
    End Sub

    Private Shared Function Oppna() As UtbetalningarF
        Starta("TEST")
        Formular.Startmeny.UtbetalningarK.PerformClick()
        Return Formular.UtbetalningarF
    End Function

    <Fact>
    Sub Spara_lagger_till_raden_med_avrundad_summa_och_Radera_tar_bort_vald_rad()
        Kor(Sub()
                Dim utb = Oppna()
                Assert.Equal(Format(Now, "yyyy-MM-dd"), utb.DatumTB.Text)
                ' The date typed here is the one the saved row must carry.
                utb.DatumTB.Text = "2026-11-25"
                KlickaEnter(utb.AnstnrTB, "1")
                Assert.Equal("Anna", utb.NamnL.Text)
                KlickaEnter(utb.KodIDTB, "10")
                Assert.Equal("Timlön", utb.KodnamnL.Text)
                ' The code's stored quantity and price are shown with two decimals and a decimal
                ' comma.
                Assert.Equal("2,00", utb.AntalTB.Text)
                Assert.Equal("150,50", utb.AprisTB.Text)
                ' The first row sums 3,333 × 150,50 = 501.6165, rounded to 501,62. The second, at
                ' quantity 1, sums 150,50.
                utb.AntalTB.Text = "3,333"
                utb.Spara.PerformClick()
                utb.AntalTB.Text = "1"
                utb.Spara.PerformClick()
                Assert.Equal({"501,62", "150,50"}, utb.RaderLV.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(4).Text))
                utb.RaderLV.Items(0).Selected = True
                ' Cancel in the confirmation keeps the selected row; OK then deletes it.
                Svar = "Cancel"
                utb.Radera.PerformClick()
                Assert.Equal(2, utb.RaderLV.Items.Count)
                Svar = "OK"
                utb.Radera.PerformClick()
                Assert.Equal(1, utb.RaderLV.Items.Count)
                utb.AvslutaK.PerformClick()
                Assert.False(utb.Visible)
            End Sub)
        ' Only the 150,50 row remains in lonarkiv, so deleting from the list also deletes the
        ' stored row.
        Dim rad = Sql("SELECT * FROM lonarkiv WHERE clientid = 'TEST'").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"2026-11-25", "1", "10", "Timlön", "Skattepliktig", "Semestergrundande", "Utbetald"},
                     {rad("utbetdatum"), rad("anstnr"), rad("kkodid"), rad("kkodnamn"), rad("kskattetyp"), rad("ksemestertyp"), rad("kbetalningstyp")})
        Assert.Equal(150.5D, CDec(rad("ksumma")))
    End Sub

    <Fact>
    Sub Okand_anstalld_och_kod_sager_till()
        Kor(Sub()
                Dim utb = Oppna()
                KlickaEnter(utb.AnstnrTB, "9")
                KlickaEnter(utb.KodIDTB, "99")
                ' The two misses give different messages: the employee lookup's has the caption
                ' Upplysning and no exclamation mark, the code lookup's has an empty caption and
                ' ends with one.
                Assert.Equal({"Upplysning|Posten finns inte", "|Posten finns inte!"}, Dialoger)
                ' The failed code lookup leaves the code name empty.
                Assert.Equal("", utb.KodnamnL.Text)
            End Sub)
    End Sub
End Class
