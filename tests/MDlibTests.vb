''' <summary>
''' Tests the shared helpers: number series handed out by getnummer and LockNumber from the
''' nummerserier table, rounding, text and null helpers, and the timestamp and wait routines. The
''' series tests reset the tables and run inside Kor after Starta, because getnummer can show
''' message boxes that Kor's timer must answer. The pure helpers run directly on the test thread.
''' </summary>
Public Class MDlibTests

    Private Shared Function Serie() As DataRow
        ' Reads TEST's Faktura row afresh on each call, so each assertion sees what is stored at
        ' that moment.
        Return Sql("SELECT * FROM nummerserier WHERE clientid = 'TEST' AND serienamn = 'Faktura'").Rows(0)
    End Function

    <Fact>
    Sub Getnummer_Next_Backa_och_annan_typ()
        Rensa()
        Sql("INSERT INTO nummerserier VALUES ('TEST', 'Faktura', '1000', 'Unlocked')")
        Kor(Sub()
                Starta("TEST")
                ' Next returns the stored number and writes back the following one. The stored
                ' text gains a leading space, as " 1001" shows.
                Assert.Equal("1000", getnummer("Next", "Faktura"))
                Assert.Equal(" 1001", Serie()("next1"))
                ' Backa returns the stored value and steps it back by one. Any other type, here
                ' Visa, only reads it, and the status stays Unlocked throughout.
                Assert.Equal(" 1001", getnummer("Backa", "Faktura"))
                Assert.Equal(" 1000", Serie()("next1"))
                Assert.Equal(" 1000", getnummer("Visa", "Faktura"))
                Assert.Equal(" 1000", Serie()("next1"))
                Assert.Equal("Unlocked", Serie()("status"))
            End Sub)
    End Sub

    <Fact>
    Sub Getnummer_ger_inget_nummer_ur_last_serie_och_sager_till_nar_serien_saknas()
        Rensa()
        Sql("INSERT INTO nummerserier VALUES ('TEST', 'Faktura', '7', 'Unlocked')")
        Kor(Sub()
                Starta("TEST")
                ' Two stations at once: one gets the lock, the other not even after five seconds.
                Dim svar As New Concurrent.ConcurrentBag(Of String)
                ' Two parallel calls race for the same series, and exactly one of them gets OK.
                Threading.Tasks.Parallel.Invoke(Sub() svar.Add(LockNumber("Faktura")), Sub() svar.Add(LockNumber("Faktura")))
                Assert.Equal({"Locked", "OK"}, svar.OrderBy(Function(s) s))
                Dim klocka = Stopwatch.StartNew()
                ' With the series held locked, getnummer waits about five seconds, then gives up,
                ' returns empty and leaves both number 7 and the lock in place.
                Assert.Equal("", getnummer("Next", "Faktura"))
                Assert.InRange(klocka.Elapsed.TotalSeconds, 4.5, 20)
                Assert.Equal({"|Nummerserien är låst!"}, Dialoger)
                Assert.Equal({"7", "Locked"}, {Serie()("next1"), Serie()("status")})
                Dialoger.Clear()
                Assert.Equal("", getnummer("Next", "Saknas"))
                Assert.Equal({"|Posten finns inte!"}, Dialoger)
                ' A missing series is reported and not created.
                Assert.Empty(Sql("SELECT * FROM nummerserier WHERE serienamn = 'Saknas'").Rows)
            End Sub)
    End Sub

    <Fact>
    Sub Avrundning_halvan_avrundas_nedat_utom_med_ejavrund()
        ' An exact half rounds down: 2.5 gives 2 while 2.501 gives 3, and 12.345 to two decimals
        ' gives 12.34.
        Assert.Equal(2.0, avrund1(2.5))
        Assert.Equal(3.0, avrund1(2.501))
        Assert.Equal(12.34, avrund100(12.345), 6)
        Assert.Equal(12.35, avrund100(12.346), 6)
        ' ejavrund is shared state, so the Finally sets it back to 0 for later tests.
        ejavrund = 1
        Try
            Assert.Equal(2.5, avrund1(2.5))
        Finally
            ejavrund = 0
        End Try
    End Sub

    <Fact>
    Sub Texthjalparna()
        Assert.Equal("1.5", kommatillpunkt("1,5"))
        ' Only the first comma becomes a point: 1,000,5 gives 1.000,5.
        Assert.Equal("1.000,5", kommatillpunkt("1,000,5"))
        Assert.Equal("15", kommatillpunkt("15"))
        ' Leading and trailing spaces and tabs are removed, while inner ones stay.
        Assert.Equal("a b", BLANKBORT("  a b" & vbTab & " "))
        Assert.Equal("", BLANKBORT("   "))
        ' rightpad gives a width of 17 for inputs of different lengths.
        Assert.Equal(17, rightpad("125").Length)
        Assert.Equal(17, rightpad("1500").Length)
    End Sub

    <Fact>
    Sub Nullhantering_ger_tom_text_eller_noll()
        Assert.Equal("", nullhantering(DBNull.Value, "S"))
        Assert.Equal(0, nullhantering(DBNull.Value, "T"))
        ' For type T, empty or blank text reads as zero and 12,5 as 12.5. Type S returns a
        ' non-null value unchanged.
        Assert.Equal(0.0, nullhantering("", "T"))
        Assert.Equal(0.0, nullhantering(" ", "T"))
        Assert.Equal(12.5, nullhantering("12,5", "T"))
        Assert.Equal(5, nullhantering(5, "S"))
    End Sub

    <Fact>
    Sub Tidsstampel_okar_och_wait_vantar()
        Dim forsta As String = gettimestamp()
        ' Timestamps are compared as strings, so a later one must sort after an earlier one.
        Assert.True(gettimestamp() > forsta)
        Dim klocka = Stopwatch.StartNew()
        wait(0.3)
        Assert.True(klocka.Elapsed.TotalSeconds >= 0.29)
    End Sub
End Class
