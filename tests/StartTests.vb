''' <summary>
''' Checks that starting through Foretag opens Startmeny with the settings read for the client, and
''' that parserad sets each shared setting from a key=value line.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Foretag_oppnar_Startmeny_med_installningarna()
        Kor(Sub()
                Starta("TEST")
                Dim meny = Formular.Startmeny
                Assert.True(meny.Visible)
                Assert.False(Formular.Foretag.Visible)
                Assert.Equal("KlientID:TEST", meny.KlientIdl.Text)
                Assert.Equal("ODBCsource:LonODBC", meny.odbcsource.Text)
                Assert.Equal("Databasnamn:Lon", meny.databas.Text)
                Assert.Equal("Version: 1.0.0.0", meny.Ver.Text)
                Assert.Equal(Format(Now, "yyyy-MM-dd"), meny.TdTb.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Parserad_laser_varje_nyckel()
        ' Each call sets one shared setting, taking the value from the text after the key.
        parserad("ClientID=K7")
        parserad("ODBCSource=EnMycketLangKalla")
        parserad("Databasename=Lon")
        parserad("Lösen=hemligt")
        parserad("MenyVersion= 3 ")
        Assert.Equal("K7", KlientID)
        ' The ODBC source is cut to eleven characters: EnMycketLangKalla becomes EnMycketLan.
        Assert.Equal("EnMycketLan", odbcsourcer)
        Assert.Equal("Lon", databasnamn)
        Assert.Equal("hemligt", odbclosen)
        ' Spaces around the value are trimmed, so " 3 " gives 3.
        Assert.Equal("3", menuversion)
        ' A line shorter than its key sets nothing.
        parserad("Ti")
        parserad("")
        Assert.Equal("K7", KlientID)
    End Sub
End Class
