''' <summary>
''' Tests that drive Anställningsreg through its own controls against lonanstreg rows for client
''' TEST. The constructor calls Rensa and then inserts employees 1 Anna, 2 Bertil and 3 Cecilia.
''' Each test runs its body through Kor and opens the form from Startmeny's button. The tests check
''' the boxes and count rows with Sql. Dialoger holds the message boxes shown, and Svar is set
''' before Radera to pick the answer.
''' </summary>
Public Class AnstallningsregTests

    Sub New()
        Rensa()
        For Each rad In {"1 Anna", "2 Bertil", "3 Cecilia"}
            ' Each entry splits into a number and a name, bound to the two markers.
            Sql("INSERT INTO lonanstreg (clientid, anstnr, namn) VALUES ('TEST', ?, ?)", rad.Split(" "c)(0), rad.Split(" "c)(1))
        Next
    End Sub

    Private Shared Function Oppna() As Anställningsreg
        Starta("TEST")
        ' The form is opened through the menu button, the same way a user reaches it.
        Formular.Startmeny.AnställningsregK.PerformClick()
        Return Formular.Anställningsreg
    End Function

    <Fact>
    Sub Visar_forsta_anstallda_och_stegar_bak_och_fram()
        Kor(Sub()
                Dim reg = Oppna()
                Assert.Equal("Anna", reg.anamnTB.Text)
                ' From Anna (1), two Fram clicks reach 3, and Bak then returns to Bertil (2).
                reg.Fram.PerformClick()
                reg.Fram.PerformClick()
                Assert.Equal("3", reg.aanstnrTB.Text)
                reg.Bak.PerformClick()
                Assert.Equal("Bertil", reg.anamnTB.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Enter_hittar_nummer_och_namn_och_sager_till_nar_den_anstallda_saknas()
        Kor(Sub()
                Dim reg = Oppna()
                KlickaEnter(reg.aanstnrTB, "3")
                Assert.Equal("Cecilia", reg.anamnTB.Text)
                KlickaEnter(reg.anamnTB, "B")
                Assert.Equal("2", reg.aanstnrTB.Text)
                Assert.Empty(Dialoger)
                KlickaEnter(reg.aanstnrTB, "9")
                Assert.Equal({"Upplysning|Posten finns inte"}, Dialoger)
            End Sub)
    End Sub

    <Fact>
    Sub Spara_sparar_varje_falt_och_ersatter_vid_ny_sparning()
        Kor(Sub()
                Dim reg = Oppna()
                Dim falt = reg.Controls.OfType(Of TextBox)().ToList()
                ' Every box gets a distinct number, i + 10, except the number box, which gets "4".
                ' So a value landing in the wrong column would show up on reload.
                Dim varden = falt.Select(Function(f, i) If(f Is reg.aanstnrTB, "4", (i + 10).ToString())).ToList()
                For i = 0 To falt.Count - 1
                    falt(i).Text = varden(i)
                Next
                reg.Spara.PerformClick()
                ' A second save must still leave exactly one row, which the count after Kor
                ' confirms.
                reg.Spara.PerformClick()
                reg.Bak.PerformClick()
                Assert.Equal("3", reg.aanstnrTB.Text)
                KlickaEnter(reg.aanstnrTB, "4")
                ' ",00" is stripped because the decimal fields reload with two decimals.
                Assert.Equal(varden, falt.Select(Function(f) f.Text.Replace(",00", "")).ToList())
            End Sub)
        Assert.Equal(1, Sql("SELECT * FROM lonanstreg WHERE clientid = 'TEST' AND anstnr = '4'").Rows.Count)
    End Sub

    <Fact>
    Sub Radera_tar_bort_efter_OK_och_Avbryt_behaller()
        Kor(Sub()
                Dim reg = Oppna()
                Svar = "Cancel"
                reg.Radera.PerformClick()
                ' Cancel leaves all three rows. The OK that follows deletes Anna, the employee
                ' shown at start.
                Assert.Equal(3, Sql("SELECT * FROM lonanstreg WHERE clientid = 'TEST'").Rows.Count)
                Svar = "OK"
                reg.Radera.PerformClick()
            End Sub)
        ' Both clicks showed the confirmation, once answered Cancel and once OK.
        Assert.Equal(2, Dialoger.Count)
        Assert.Equal(0, Sql("SELECT * FROM lonanstreg WHERE clientid = 'TEST' AND anstnr = '1'").Rows.Count)
    End Sub

    <Fact>
    Sub Huvudet_oppnar_Grundinfo_och_Avsluta_stanger()
        Kor(Sub()
                Dim reg = Oppna()
                reg.Huvud.PerformClick()
                Assert.True(Formular.GrundinfoF.Visible)
                reg.AvslutaK.PerformClick()
                Assert.False(reg.Visible)
            End Sub)
    End Sub
End Class
