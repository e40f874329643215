''' <summary>
''' Exercises the Kodregister form for wage codes: opening and stepping through codes, lookups on
''' Enter, saving, deleting, the code list and printing. Each test seeds lonkodreg rows through Sql,
''' then drives the form inside Kor. It checks the form's fields, the stored rows and the dialogs
''' that Kor's timer answered and logged in Dialoger. A code under the ANNAN client sits beside
''' TEST's, so the tests can show that lookups, lists and deletes stay within the started client.
''' The constructor runs Rensa before each test.
''' </summary>
Public Class KodregisterTests

    Private Shared Sub Kod(klient As String, id As String, namn As String)
        ' Quantity and price are fixed at 1 and 100. Client, ID and name go in as positional ODBC
        ' parameters, in that order.
        Sql("INSERT INTO lonkodreg (clientid, kkodid, kkodnamn, kantal, kapris) VALUES (?, ?, ?, 1, 100)", klient, id, namn)
    End Sub

    ''' <summary>Opens Kodregister from Startmeny, on the test client with codes 10 Lön, 20 Bonus and 30 Avdrag.</summary>
    Private Shared Function Oppna(Optional koder As Boolean = True) As Kodregister
        ' The codes are inserted after the start but before the form is opened below, so they are
        ' in place when Kodregister loads.
        Starta("TEST")
        If koder Then
            Kod("TEST", "10", "Lön")
            Kod("TEST", "20", "Bonus")
            Kod("TEST", "30", "Avdrag")
            ' ANNAN's code 15 falls between TEST's IDs, so stepping and lookups that never reach
            ' it show the client filter at work.
            Kod("ANNAN", "15", "Annan klients kod")
        End If
        Formular.Startmeny.KodregisterK.PerformClick()
        Return Formular.Kodregister
    End Function

    Sub New()
        Rensa()
    End Sub

    <Fact>
    Sub Tomt_register_sager_att_posten_inte_finns()
        Kor(Sub()
                Dim reg = Oppna(False)
                ' With no codes for TEST, opening gives one message with an empty caption. Each
                ' Dialoger entry is caption, bar, text, which is why the entry starts with a bar.
                Assert.Equal({"|Posten finns inte!"}, Dialoger)
                Assert.Equal("", reg.KkodIDTB.Text)
                Assert.Equal("", reg.kkodnamnTB.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Visar_forsta_koden_och_stegar_bak_och_fram()
        Kor(Sub()
                Dim reg = Oppna()
                Assert.Equal("10", reg.KkodIDTB.Text)
                ' Fram and Bak step in ID order: 10, then 20, then 30, and back to 20.
                reg.Fram.PerformClick()
                Assert.Equal("20", reg.KkodIDTB.Text)
                reg.Fram.PerformClick()
                Assert.Equal("Avdrag", reg.kkodnamnTB.Text)
                reg.Bak.PerformClick()
                Assert.Equal("Bonus", reg.kkodnamnTB.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Enter_hittar_kod_och_namn_och_sager_till_nar_koden_saknas()
        Kor(Sub()
                Dim reg = Oppna()
                KlickaEnter(reg.KkodIDTB, "30")
                Assert.Equal("Avdrag", reg.kkodnamnTB.Text)
                ' "Be" matches no name exactly. The expected result is Bonus (20), the first name
                ' that sorts after it (Avdrag < Be < Bonus).
                KlickaEnter(reg.kkodnamnTB, "Be")
                Assert.Equal("20", reg.KkodIDTB.Text)
                Assert.Empty(Dialoger)
                ' Code 15 exists only for ANNAN, so the lookup for TEST fails and empties the name
                ' field.
                KlickaEnter(reg.KkodIDTB, "15")
                Assert.Equal({"|Posten finns inte!"}, Dialoger)
                Assert.Equal("", reg.kkodnamnTB.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Spara_sparar_alla_falt_och_ersatter_vid_ny_sparning()
        Kor(Sub()
                Dim reg = Oppna()
                ' ID 40 is new. The first Spara below inserts it, and the second saves it again
                ' under a changed name.
                reg.KkodIDTB.Text = "40"
                reg.kkodnamnTB.Text = "Timlön"
                reg.KenhetTB.Text = "tim"
                reg.KantalTB.Text = "1,5"
                reg.KantalTB.Text = "ett"
                reg.KaprisTB.Text = "200,25"
                ' Each combo box is set through SelectedItem, so each string has to be one of that
                ' box's items for the stored values to match.
                reg.KskattetypTB.SelectedItem = "Skattepliktig"
                reg.KsemestertypTB.SelectedItem = "Semestergrundande"
                reg.KbetalningstypTB.SelectedItem = "Utbetald"
                reg.KgrupperingTB.SelectedItem = "AMF"
                reg.kbkontoTB.Text = "7010"
                reg.Spara.PerformClick()
                reg.kkodnamnTB.Text = "Timlön ny"
                reg.Spara.PerformClick()
                Assert.Empty(Dialoger)
                ' A name longer than its column fails the insert: the message says so and the saved row stays.
                reg.kkodnamnTB.Text = New String("x"c, 61)
                reg.Spara.PerformClick()
            End Sub)
        ' Read after Kor has returned: the only message is the one from the over-long third save,
        ' since the first two raised none.
        Assert.StartsWith("|Koden kunde inte sparas!", Assert.Single(Dialoger))
        Dim rader = Sql("SELECT * FROM lonkodreg WHERE clientid = 'TEST' AND kkodid = '40'")
        ' A single row for ID 40 shows that the second save replaced the first instead of adding a
        ' second row, and that the failed third save left it unchanged.
        Assert.Equal(1, rader.Rows.Count)
        Dim rad = rader.Rows(0)
        Assert.Equal({"Timlön ny", "tim", "Skattepliktig", "Semestergrundande", "Utbetald", "7010", "AMF"},
                     {rad("kkodnamn"), rad("kenhet"), rad("kskattetyp"), rad("ksemestertyp"), rad("kbetalningstyp"), rad("bkonto"), rad("kgruppering")})
        ' "ett" is no number: Antal keeps the 1,5 typed before it.
        Assert.Equal(1.5D, CDec(rad("kantal")))
        ' 200,25, typed with a decimal comma, is stored as the number 200.25.
        Assert.Equal(200.25D, CDec(rad("kapris")))
    End Sub

    <Fact>
    Sub Radera_tar_bort_efter_OK_bara_for_klienten_och_Avbryt_behaller()
        ' ANNAN gets the same ID 10 as TEST, so a delete that ignored the client would hit both
        ' rows.
        Kod("ANNAN", "10", "Annan klients kod")
        Kor(Sub()
                Dim reg = Oppna()
                ' Svar names the button Kor's timer clicks in the confirmation dialog. Cancel
                ' comes first and must keep the row.
                Svar = "Cancel"
                reg.Radera.PerformClick()
                Assert.Equal(1, Sql("SELECT * FROM lonkodreg WHERE clientid = 'TEST' AND kkodid = '10'").Rows.Count)
                Svar = "OK"
                reg.Radera.PerformClick()
            End Sub)
        ' Both clicks showed the same confirmation, so the question is asked before the answer
        ' decides anything.
        Assert.Equal({"Kontrollfråga|Vill du verkligen radera detta kodid permanent ?", "Kontrollfråga|Vill du verkligen radera detta kodid permanent ?"}, Dialoger)
        Assert.Equal(0, Sql("SELECT * FROM lonkodreg WHERE clientid = 'TEST' AND kkodid = '10'").Rows.Count)
        ' ANNAN's code 10 survives, so the delete is keyed on the client as well as the ID.
        Assert.Equal(1, Sql("SELECT * FROM lonkodreg WHERE clientid = 'ANNAN' AND kkodid = '10'").Rows.Count)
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

    <Fact>
    Sub Lista_visar_klientens_koder_och_valet_laddas_i_Kodregister()
        Kor(Sub()
                Dim reg = Oppna()
                reg.ListToolStripMenuItem.PerformClick()
                Dim lista = Formular.KodlistaF
                ' The list holds only TEST's three codes, in ID order, with ANNAN's 15 left out.
                ' Each entry joins the item text with its first subitem.
                Assert.Equal({"10 Lön", "20 Bonus", "30 Avdrag"}, lista.KodLV.Items.Cast(Of ListViewItem).Select(Function(r) r.Text & " " & r.SubItems(1).Text))
                lista.KodLV.Items(2).Selected = True
                ' OnItemActivate is protected, so reflection raises the activation a double-click
                ' would. Vanta then lets the queued handling run.
                GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.KodLV, {EventArgs.Empty})
                Vanta()
                Assert.Equal("Avdrag", reg.kkodnamnTB.Text)
                ' Activating a code loads it into Kodregister and disposes the list form.
                Assert.True(lista.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Utskrift_skriver_ut_forhandsgranskar_och_later_valja_skrivare()
        Kor(Sub()
                Dim reg = Oppna()
                ' Direct print goes to the PDF printer, and Utskrift reads the new file back as
                ' text.
                Dim text = Utskrift(Sub() reg.DirektUtskriftToolStripMenuItem.PerformClick())
                Assert.Contains("KodID:", text)
                Assert.Contains("Avdrag", text)
                Assert.Contains("Bonus", text)
                reg.FörhandsgranskningToolStripMenuItem.PerformClick()
                ' The preview opens one modal window, which the timer closes and logs. The printer
                ' choice below adds the second entry.
                Assert.Single(Dialoger)
                text = Utskrift(Sub() reg.VäljskrivareToolStripMenuItem.PerformClick())
                Assert.Contains("Lön", text)
                Assert.Equal(2, Dialoger.Count)
                ' After printing, Spara saves the code that the form shows.
                reg.kkodnamnTB.Text = "Lön ny"
                reg.Spara.PerformClick()
            End Sub)
        ' Code 10 took the new name and code 30 kept Avdrag, so the printing left the form on the
        ' code it shows.
        Assert.Equal("Lön ny", Sql("SELECT kkodnamn FROM lonkodreg WHERE clientid = 'TEST' AND kkodid = '10'").Rows(0)(0))
        Assert.Equal("Avdrag", Sql("SELECT kkodnamn FROM lonkodreg WHERE clientid = 'TEST' AND kkodid = '30'").Rows(0)(0))
    End Sub

    <Fact>
    Sub Utskrift_fortsatter_pa_nasta_sida_nar_koderna_inte_ryms()
        ' Sixty more codes, 101 to 160, are added so the list cannot fit on one page. Each integer
        ' ID is converted to text for the parameter.
        For i = 101 To 160
            Kod("TEST", i, "Kod " & i)
        Next
        Kor(Sub()
                Dim text = Utskrift(Sub() Oppna().DirektUtskriftToolStripMenuItem.PerformClick())
                ' pdftotext separates pages with form feeds. Only pages carrying the KodID:
                ' heading count as code pages.
                Dim sidor = text.Split(vbFormFeed).Where(Function(sida) sida.Contains("KodID:")).ToList()
                Assert.True(sidor.Count > 1)
                Assert.Contains("Kod 101", sidor(0))
                ' The expected pages follow the text order of the IDs (10, 101 … 160, 20, 30), so
                ' Kod 101 lands on the first page and Avdrag (30) on the last.
                Assert.Contains("Avdrag", sidor.Last())
                ' Each of the sixty codes appears on exactly one page, so none is lost or printed
                ' twice at a page break.
                Assert.All(Enumerable.Range(101, 60), Sub(i) Assert.Single(sidor, Function(sida) sida.Contains("Kod " & i)))
            End Sub)
    End Sub
End Class
