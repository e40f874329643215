''' <summary>
''' Holds the program's shared state in public fields, together with the helpers that fill and use
''' it. parserad sets printer, station and connection settings from settings lines. The database
''' functions load pay codes, employees, company details, number series and pay archive sums through
''' ODBC into those same fields. Each database function builds its connection from odbcsourcer,
''' databasnamn and odbclosen, so those settings must be parsed first, and each one filters on
''' KlientID. Lookups read their search key from the fields they overwrite, so repeated "Fram" or
''' "Bak" calls step through records. getnummer wraps its read and rewrite of a series in LockNumber
''' and UnLockNumber.
''' </summary>
Module MDlib
    ''' <summary>
    ''' Set by parserad from a line starting with Invoice. The two characters after the key and one
    ''' separator go through CInt and are kept as their string form, so "Invoice 03" stores "3". The
    ''' other printer fields down to timecardpr are filled the same way from their own keys.
    ''' </summary>
    Public invoicepr As String
    Public standardpr As String
    Public packpr As String
    Public deliverypr As String
    Public billpr As String
    Public postpr As String
    Public paminpr As String
    Public lonbeskpr As String
    Public telefaxpr As String
    Public bestpr As String
    Public timecardpr As String
    ''' <summary>
    ''' Filled by parserad with up to 20 characters after "DefaultRef ", trimmed of spaces and
    ''' control characters at both ends. defaultDoc, stationtype and calbok follow the same pattern
    ''' with their own keys.
    ''' </summary>
    Public defaultref As String
    Public defaultDoc As String
    Public stationtype As String
    Public calbok As String
    ''' <summary>
    ''' Set to "1" by any settings line that begins with Kvittorems, whatever follows. parserad
    ''' never clears it, so later lines cannot turn it off.
    ''' </summary>
    Public kvittorems As String
    Public fraktsedpr As String
    Public lolliadrpr As String
    Public farliggodspr As String
    ''' <summary>
    ''' Only the single character after "Stdmoms " is kept.
    ''' </summary>
    Public stdmoms As String
    Public databasnamn As String
    Public kolliadrpr As String
    Public offertpr As String
    ''' <summary>
    ''' All three ODBC source fields receive the same value from the ODBCSource line, at most 11
    ''' characters. Only odbcsourcer goes into the connection strings built in this module.
    ''' </summary>
    Public odbcsource As String
    Public odbcsourcerr As String
    Public stationsid As String
    Public odbcsourcer As String
    Public losen As String, tid As String, spar As String, sokvag As String, kordning As String, pdfpr As String
    ''' <summary>
    ''' Sent as the client filter in every query here. Most queries send a Nothing value as "",
    ''' while semesterutrakning and hamptakumskattochlon append a space to it.
    ''' </summary>
    Public KlientID As String
    Public vernr As String
    Public Prognamn As String
    ''' <summary>
    ''' semesterutrakning compares this as a string with a computed date and then parses it with
    ''' CDate, so it must hold a date text that both sorts and converts correctly.
    ''' </summary>
    Public today As String
    Public bibliotek As String
    ''' <summary>
    ''' Holds the last next1 value read by getnummer or LockNumber.
    ''' </summary>
    Public nummer As String
    Public ingmoms As String
    Public rakenskapID As String
    Public räkid As String
    Public logonamn As String
    'Anges som Dokumenttyp export mm
    Public Firmanamn As String    'Leverantörens beskrivning
    Public Postadress1 As String    'Leverantörens postadress
    Public Postadress2 As String    'Leverantörens postadress
    Public Postadress3 As String
    Public besad1 As String   'Leverantörens besöksadress
    Public besad2 As String   'Leverantörens besöksadress
    Public firmaland As String
    Public telefon As String    'Leverantörens telefon
    Public telefax As String    'Leverantörens fax
    Public gsm As String    'Leverantörens gsm-nummer
    Public epost As String    'Leverantörens E-postadress
    Public kontaktperson As String
    Public password1 As String, password2 As String, password3 As String, password4 As String, password5 As String, password6 As String
    Public momsv(10) As Decimal
    Public antkvitto As Integer, antalfolj As Integer, antfakt As Integer, antallonespec As Integer, antorderbekraft As Integer, grundlista As Integer, specialversion As String, moms1 As Integer, moms2 As Integer, moms3 As Integer, drojsmalsranta As Decimal, fortrycktpapper As Integer, fortrycktfot As Integer, bankgiro As String, postgiro As String, regnr As String, bankkonto As String, bankkonteringsnr As String, stdforsaljning As String, utmoms As String, lagerup As String, telebankgiro As Integer, expavgift As Integer, avgiftsgrans As Integer, ettlangd As Integer, ettbred As Integer, komponentup As Integer, komment1 As String, komment2 As String, sidolev As Integer, genast As Integer, EAN As Integer, Language As String, faktfolj As Integer, girolinknr As String, girolinkfil As String, rabradfakt As String
    ''' <summary>
    ''' Any nonzero ejavrund makes avrund1 and avrund100 return their input unchanged.
    ''' </summary>
    Public arbavgift As Integer, ejprissatt As Integer, rantdagar As Integer, rantbelopp As Integer, BasEU97 As Integer, ejavrund As Integer
    Public ordsok As Integer, ejcapri As Integer, lagerred As Integer, garantitext As String, a5kvitto As Integer, textradpos As Integer, orderformat As String
    Public meddelande As String
    Public nolllagerspar As Integer
    Public vsp As Integer
    ''' <summary>
    ''' The last stamp handed out by gettimestamp; each later stamp must compare greater than it as
    ''' a string.
    ''' </summary>
    Public timedummy As String
    Public SMTPservernamn As String
    Public SMTPUser As String
    Public SMTPPassW As String
    Public land As String
    Public webadress As String
    Public kp As Double
    Public antallonebesked As Integer
    Public banknamn As String
    '****************************************************************DRADARIA*******************************
    Public ipadress As String
    ''' <summary>
    ''' The current employee. hamptaanstalld reads aanstnr or anamn as its search key and then
    ''' overwrites them with the found row. semesterutrakning uses aanstnr and aanstdatum, and
    ''' hamptakumskattochlon fills aakumskatt and aakumlon.
    ''' </summary>
    Public aanstnr As String, anamn As String, aadress1 As String, aadress2 As String, apostnr As String, aort As String, aland As String, apersonnr As String, aanstdatum As String, aanstslut As String, aejaktiv As Integer, atele As String, atele2 As String, agsm As String, aepost As String, aanstform As String, aansttyp As String, aanststat As String, akonto As String, abokkonto As String, abank As String, akolumn As Integer, ajamkningstyp As String, ajamkningsvarde As Integer, aarbavgift As Decimal, alonperiod As String, afack As String, afackkod As String, asparsemdagar As String, asparsemkr As String, asemdagar As String, asemkr As String, afromdat As String, atomdat As String, akod As String, aakumskatt As Decimal, aakumlon As Decimal, asenastelon As String, aannat As String, akomunskatt As Integer, afronfron As String, afrontom As String, afronorsak As String
    Public sakerhet As Integer
    'lov
    Public intjdagar As Integer, intdagbelopp As Double, ksumma As Double, tot As Double
    Public checkmeny As String, menuversion As String
    ''' <summary>
    ''' The current pay code row filled by hamptakoder, whose kkodid and kkodnamn are also its
    ''' search keys. skattear is the year hamptakumskattochlon sums. kskattetyp and ksemestertyp are
    ''' reused as scratch by the two sum functions, which leave the last group's type in them.
    ''' </summary>
    Public kkodid As String, kkodnamn As String, kenhet As String, kantal As Decimal, kapris As Decimal, kskattetyp As String, ksemestertyp As String, kbetalningstyp As String, kgruppering As String, kbkonto As String, fran As String, skattear As String
    ''' <summary>
    ''' odbclosen is the password part of every connection string and comes from the settings line
    ''' that starts with L.
    ''' </summary>
    Public semesterarstart As String, odbclosen As String
    Public utbetdatum As String
    ''' <summary>
    ''' Filled by parserad from the FTPUser and FTPLösen lines, up to 50 characters each.
    ''' </summary>
    Public ftpanvandare As String, ftplosen As String
    ' The rows of the code register that earlier pages of a printout hold.
    Public utskriftsrad As Integer
    Public personligid As String = ""
    ''' <summary>
    ''' These drawing objects are created once, when the module is first used, and shared by every
    ''' caller that draws with them.
    ''' </summary>
    Public blackPen As New Pen(Color.Black, 1)
    Public BlackFont As New SolidBrush(Color.Black)
    Public SmallFontB As New Font("Times New Roman", 10, FontStyle.Bold)
    Public SmallFontR As New Font("Times New Roman", 10, FontStyle.Regular)
    Public OrdFontR As New Font("Times New Roman", 12, FontStyle.Regular)
    Public OrdFontB As New Font("Times New Roman", 12, FontStyle.Bold)
    Public LargeFontB As New Font("Times New Roman", 14, FontStyle.Bold)
    Public LargeFontR As New Font("Times New Roman", 14, FontStyle.Regular)
    ''' <summary>
    ''' Replaces only the first comma with a dot, so "1,5" becomes "1.5" and "1,234,5" becomes
    ''' "1.234,5". Text without a comma comes back unchanged.
    ''' </summary>
    Function kommatillpunkt(ByVal nummer As String)
        If InStr(nummer, ",", CompareMethod.Binary) > 0 Then
            Mid(nummer, InStr(nummer, ",", CompareMethod.Binary), 1) = "."
        End If
        kommatillpunkt = nummer

    End Function
    ''' <summary>
    ''' Trims characters with codes below 33, such as spaces, tabs and line ends, from both ends.
    ''' Each pass removes at most one character from each end, so 50 passes remove at most 50 per
    ''' side. Example: "  ab" followed by a tab gives "ab". On Error Resume Next lets a pass carry
    ''' on once the text has become empty partway through it.
    ''' </summary>
    Function BLANKBORT(ByVal blankkoll As String)
        On Error Resume Next
        For i = 1 To 50
            If blankkoll <> "" Then
                If Asc(Right(blankkoll, 1)) < 33 Then
                    blankkoll = Left(blankkoll, Len(blankkoll) - 1)
                End If
                If Asc(Left(blankkoll, 1)) < 33 Then
                    blankkoll = Right(blankkoll, Len(blankkoll) - 1)
                End If
            End If
        Next
        BLANKBORT = blankkoll
    End Function
    ''' <summary>
    ''' Handles one settings line. A line is recognized by the key at its start, and the value
    ''' begins one character after the key. The checks are independent, so every key that matches is
    ''' applied. A non-numeric value after a printer key makes CInt throw out of this function. The
    ''' result is always "1".
    ''' </summary>
    Function parserad(ByVal rad As String)
        If Left(rad, 11) = "MenyVersion" Then
            menuversion = BLANKBORT(Mid(rad, 13, 50))
        End If
        If Left(rad, 7) = "Invoice" Then
            invoicepr = CInt(Mid(rad, 9, 2))
        End If
        If Left(rad, 8) = "Standard" Then
            standardpr = CInt(Mid(rad, 10, 2))
        End If
        If Left(rad, 4) = "Pack" Then
            packpr = CInt(Mid(rad, 6, 2))
        End If
        If Left(rad, 8) = "Delivery" Then
            deliverypr = CInt(Mid(rad, 10, 2))
        End If
        If Left(rad, 4) = "Bill" Then
            billpr = CInt(Mid(rad, 6, 2))
        End If
        If Left(rad, 7) = "PostPak" Then
            postpr = CInt(Mid(rad, 9, 2))
        End If
        If Left(rad, 8) = "Reminder" Then
            paminpr = CInt(Mid(rad, 10, 2))
        End If
        If Left(rad, 8) = "Wagespec" Then
            lonbeskpr = CInt(Mid(rad, 10, 2))
        End If
        If Left(rad, 7) = "Telefax" Then
            telefaxpr = CInt(Mid(rad, 9, 2))
        End If
        If Left(rad, 7) = "Bestskr" Then
            bestpr = CInt(Mid(rad, 9, 2))
        End If

        If Left(rad, 8) = "Timecard" Then
            timecardpr = CInt(Mid(rad, 10, 2))
        End If

        If Left(rad, 10) = "DefaultRef" Then
            defaultref = BLANKBORT(Mid(rad, 12, 20))
        End If
        If Left(rad, 10) = "DefaultDoc" Then
            defaultDoc = BLANKBORT(Mid(rad, 12, 20))
        End If
        If Left(rad, 11) = "StationType" Then
            stationtype = BLANKBORT(Mid(rad, 13, 20))
        End If
        If Left(rad, 8) = "Calender" Then
            calbok = BLANKBORT(Mid(rad, 10, 20))
        End If
        If Left(rad, 10) = "Kvittorems" Then
            kvittorems = 1
        End If
        If Left(rad, 10) = "Fraktsedel" Then
            fraktsedpr = BLANKBORT(Mid(rad, 12, 20))
        End If
        If Left(rad, 11) = "Kolliadress" Then
            kolliadrpr = BLANKBORT(Mid(rad, 13, 20))
        End If
        If Left(rad, 10) = "Farliggods" Then
            farliggodspr = BLANKBORT(Mid(rad, 12, 20))
        End If
        If Left(rad, 7) = "Stdmoms" Then
            stdmoms = BLANKBORT(Mid(rad, 9, 1))
        End If
        If Left(rad, 12) = "Databasename" Then
            databasnamn = BLANKBORT(Mid(rad, 14, 20))
        End If
        If Left(rad, 6) = "Offert" Then
            offertpr = BLANKBORT(Mid(rad, 8, 2))
        End If
        If Left(rad, 10) = "ODBCSource" Then
            odbcsourcer = BLANKBORT(Mid(rad, 12, 11))
            odbcsourcerr = odbcsourcer
            odbcsource = odbcsourcer
        End If
        If Left(rad, 10) = "StationsID" Then
            stationsid = BLANKBORT(Mid(rad, 12, 20))
        End If
        ' The value position follows from the key length: "ClientID" has 8 characters, so the
        ' value starts at position 10, after one separator.
        If Left(rad, Len("ClientID")) = "ClientID" Then
            KlientID = BLANKBORT(Mid(rad, Len("ClientID") + 2, 20))
        End If
        ' Any line whose first character is L is taken as the password line. Its value starts at
        ' position 7, one separator after the five characters of "Lösen".
        If Left(rad, 1) = "L" Then
            odbclosen = BLANKBORT(Mid(rad, Len("Lösen") + 2, 20))
        End If
        If Left(rad, Len("Tid")) = "Tid" Then
            tid = BLANKBORT(Mid(rad, Len("Tid") + 2, 20))
        End If
        ' Only five characters are kept for Spar.
        If Left(rad, Len("Spar")) = "Spar" Then
            spar = BLANKBORT(Mid(rad, Len("Spar") + 2, 5))
        End If
        ' The update server's login.
        If Left(rad, Len("FTPUser")) = "FTPUser" Then
            ftpanvandare = BLANKBORT(Mid(rad, Len("FTPUser") + 2, 50))
        End If
        If Left(rad, Len("FTPLösen")) = "FTPLösen" Then
            ftplosen = BLANKBORT(Mid(rad, Len("FTPLösen") + 2, 50))
        End If

        Return "1"
    End Function
    ''' <summary>
    ''' Maps a database value onto a plain field value. Missing values (Empty, or DBNull, which
    ''' VarType reports as Null) become "" when typ is "S" and 0 otherwise. With any other typ, a
    ''' string goes through CDbl, with "" and a single space counting as 0. Numbers and other types
    ''' come back as they are, whatever typ says.
    ''' </summary>
    Function nullhantering(ByVal varde As Object, ByVal typ As String)
        On Error Resume Next
        Select Case VarType(varde)
            Case VariantType.Empty
                If typ = "S" Then
                    nullhantering = ""
                Else
                    nullhantering = 0
                End If
                Exit Function
            Case VariantType.Null
                If typ = "S" Then
                    nullhantering = ""
                Else
                    nullhantering = 0
                End If
            Case VariantType.String
                If typ = "S" Then
                    nullhantering = varde
                Else
                    If Len(varde) = 0 Then varde = "0"
                    If varde = " " Then varde = "0"
                    ' A string CDbl cannot read raises an error that On Error Resume Next skips.
                    ' The function then returns Nothing, which becomes 0 in a numeric field.
                    nullhantering = CDbl(varde)
                End If
            Case Else
                nullhantering = varde
        End Select
    End Function
    ''' <summary>
    ''' Left-pads a number string to a width that depends on its length. PadLeft takes the total
    ''' width, here 20 minus the length, plus one for values above 999. Example: "12" becomes 18
    ''' characters with 16 spaces, and "1234" becomes 17 characters with 13 spaces. A value CDbl
    ''' cannot read throws.
    ''' </summary>
    Function rightpad(ByVal siff As String)
        If CDbl(siff) > 999 Then
            rightpad = siff.PadLeft(21 - siff.Length)
        Else
            rightpad = siff.PadLeft(20 - siff.Length)
        End If
    End Function
    ''' <summary>
    ''' Loads one row of the pay code register for KlientID into the k fields. typ picks the row:
    ''' "Start" gives the lowest code, "Fram" the next code above kkodid, "Bak" the next below,
    ''' "LikaNr" an exact match, and "LikaNamn" the first name at or after kkodnamn. Any other typ
    ''' takes the first of the client's rows in no set order. Only the first row of the result is
    ''' read.
    ''' </summary>
    Function hamptakoder(ByVal typ As String)

        Dim myConn As ODBC.ODBCConnection
        Dim sSQL As String
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)
        myConn.Open()

        sSQL = "SELECT * FROM lonkodreg"
        sSQL &= " WHERE ClientID = ?"
        If typ = "Start" Then
            sSQL &= " ORDER BY kkodid asc "
        ElseIf typ = "Fram" Then
            sSQL &= " And kkodid > ? ORDER BY kkodid asc "
        ElseIf typ = "Bak" Then
            sSQL &= " And kkodid < ? ORDER BY kkodid desc "
        ElseIf typ = "LikaNr" Then
            sSQL &= " And kkodid = ? ORDER BY kkodid asc "
        ElseIf typ = "LikaNamn" Then
            sSQL &= " And kkodnamn  >= ? ORDER BY kkodnamn asc "
        End If
        Dim myCommand As New ODBC.ODBCCommand(sSQL, myConn)
        ' ODBC parameters are positional, so they must be added in the order of the question
        ' marks: client first, then the key. The names given are not used for matching.
        myCommand.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
        If typ = "Fram" Or typ = "Bak" Or typ = "LikaNr" Then
            myCommand.Parameters.AddWithValue("@kkodid", If(kkodid, ""))
        ElseIf typ = "LikaNamn" Then
            myCommand.Parameters.AddWithValue("@kkodnamn", If(kkodnamn, ""))
        End If
        Dim myReader As ODBC.ODBCDataReader
        myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        ' All fields are cleared before the read, so a miss leaves them empty instead of holding
        ' the previous code.
        kkodid = ""
        kkodnamn = ""
        kenhet = ""
        kantal = 0
        kapris = 0
        kskattetyp = ""
        ksemestertyp = ""
        kbetalningstyp = ""
        kbkonto = ""
        kgruppering = ""

        If myReader.HasRows = False Then
            ' Built and display the message box.
            MessageBox.Show("Posten finns inte!")
        Else
            myReader.Read()
            kkodid = nullhantering(myReader("kkodid"), "S")
            kkodnamn = nullhantering(myReader("kkodnamn"), "S")
            kenhet = nullhantering(myReader("kenhet"), "S")
            kantal = nullhantering(myReader("kantal"), "T")
            kapris = nullhantering(myReader("kapris"), "T")
            kskattetyp = nullhantering(myReader("kskattetyp"), "S")
            ksemestertyp = nullhantering(myReader("ksemestertyp"), "S")
            kbetalningstyp = nullhantering(myReader("kbetalningstyp"), "S")
            ' The account comes from column bkonto.
            kbkonto = nullhantering(myReader("bkonto"), "S")
            kgruppering = nullhantering(myReader("kgruppering"), "S")
        End If
        myConn.Close()

        Return "Yes"

    End Function
    ''' <summary>
    ''' Loads the client's company details into Firmanamn, Postadress1-3 and telefon. A client
    ''' without a row gets empty details.
    ''' </summary>
    Function hamptagrundinfo()

        Dim myConn As ODBC.ODBCConnection
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)
        myConn.Open()

        Dim myCommand As New ODBC.ODBCCommand("SELECT * FROM grundinfo WHERE clientid = ?", myConn)
        myCommand.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        Dim myReader As ODBC.ODBCDataReader
        myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        Firmanamn = ""
        Postadress1 = ""
        Postadress2 = ""
        Postadress3 = ""
        telefon = ""
        If myReader.Read() Then
            Firmanamn = nullhantering(myReader("firmanamn"), "S")
            Postadress1 = nullhantering(myReader("postadress1"), "S")
            Postadress2 = nullhantering(myReader("postadress2"), "S")
            Postadress3 = nullhantering(myReader("postadress3"), "S")
            telefon = nullhantering(myReader("telefon"), "S")
        End If
        myConn.Close()

        Return "Yes"

    End Function
    ''' <summary>
    ''' Loads one employee row for KlientID into the a fields, choosing it by typ exactly as
    ''' hamptakoder does, with aanstnr as the number key and anamn as the name key. Unlike
    ''' hamptakoder, a miss shows the message and leaves every field holding the previous employee.
    ''' </summary>
    Function hamptaanstalld(ByVal typ As String)

        Dim myConn As ODBC.ODBCConnection
        Dim sSQL As String
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)
        myConn.Open()

        sSQL = "SELECT * FROM lonanstreg"
        sSQL &= " WHERE ClientID = ?"
        If typ = "Start" Then
            sSQL &= " ORDER BY anstnr asc "
        ElseIf typ = "Fram" Then
            sSQL &= " And anstnr > ? ORDER BY anstnr asc "
        ElseIf typ = "Bak" Then
            sSQL &= " And anstnr < ? ORDER BY anstnr desc "
        ElseIf typ = "LikaNr" Then
            sSQL &= " And anstnr = ? ORDER BY anstnr asc "
        ElseIf typ = "LikaNamn" Then
            sSQL &= " And namn  >= ? ORDER BY namn asc "
        End If
        Dim myCommand As New ODBC.ODBCCommand(sSQL, myConn)
        myCommand.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
        If typ = "Fram" Or typ = "Bak" Or typ = "LikaNr" Then
            myCommand.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
        ElseIf typ = "LikaNamn" Then
            myCommand.Parameters.AddWithValue("@namn", If(anamn, ""))
        End If
        Dim myReader As ODBC.ODBCDataReader
        myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        If myReader.HasRows = False Then
            ' Built and display the message box.
            MessageBox.Show("Posten finns inte", "Upplysning", MessageBoxButtons.OK)
        Else
            myReader.Read()
            aanstnr = nullhantering(myReader("anstnr"), "S")
            anamn = nullhantering(myReader("namn"), "S")
            aadress1 = nullhantering(myReader("adress1"), "S")
            aadress2 = nullhantering(myReader("adress2"), "S")
            apostnr = nullhantering(myReader("postnr"), "S")
            aort = nullhantering(myReader("ort"), "S")
            aland = nullhantering(myReader("land"), "S")
            atele = nullhantering(myReader("Tele"), "S")
            agsm = nullhantering(myReader("gsm"), "S")
            aepost = nullhantering(myReader("epost"), "S")
            apersonnr = nullhantering(myReader("personnr"), "S")
            aanstdatum = nullhantering(myReader("anstdatum"), "S")
            aanstslut = nullhantering(myReader("anstslut"), "S")
            ' Numeric columns go through nullhantering with "T", so NULL becomes 0 before landing
            ' in Integer or Decimal fields.
            aejaktiv = nullhantering(myReader("ejaktiv"), "T")
            aanstform = nullhantering(myReader("anstform"), "S")
            aansttyp = nullhantering(myReader("ansttyp"), "S")
            aanststat = nullhantering(myReader("anststatus"), "S")
            akonto = nullhantering(myReader("bankkonto"), "S")
            afack = nullhantering(myReader("fack"), "S")
            afackkod = nullhantering(myReader("fackkod"), "S")
            akomunskatt = nullhantering(myReader("kommunskatt"), "T")
            akolumn = nullhantering(myReader("kolumn"), "T")
            ajamkningstyp = nullhantering(myReader("jamkningstyp"), "S")
            ajamkningsvarde = nullhantering(myReader("jamkningsvarde"), "T")
            aarbavgift = nullhantering(myReader("arbavgift"), "T")
            aakumlon = nullhantering(myReader("akumlon"), "T")
            aakumskatt = nullhantering(myReader("akumskatt"), "T")
            asenastelon = nullhantering(myReader("senastlon"), "S")
            alonperiod = nullhantering(myReader("loneperiod"), "S")
            asparsemdagar = nullhantering(myReader("sparsemdagar"), "S")
            asparsemkr = nullhantering(myReader("sparsemkr"), "S")
            asemdagar = nullhantering(myReader("semdagar"), "S")
            asemkr = nullhantering(myReader("semkr"), "S")
            afronfron = nullhantering(myReader("fronfron"), "S")
            afrontom = nullhantering(myReader("frontom"), "S")
            afronorsak = nullhantering(myReader("fronorsak"), "S")
            aannat = nullhantering(myReader("annat"), "S")
        End If
        myConn.Close()


        Return "Yes"

    End Function

    ''' <summary>
    ''' Hands out the current value of a number series and stores the next one. The series is locked
    ''' for the read, delete and insert, and unlocked afterwards. Example: next1 "1000" with typ
    ''' "Next" returns "1000" and stores " 1001". A series that is locked past the wait, or missing,
    ''' gives a message and "".
    ''' </summary>
    Function getnummer(ByVal typ As String, ByVal nummerserie As String)
        ' Läst holds the value written back as next1.
        Dim Läst As String
        ' Another station still held the series after five seconds: no number is handed out.
        If LockNumber(nummerserie) <> "OK" Then
            MessageBox.Show("Nummerserien är låst!")
            Return ""
        End If
        Try
            Dim myConn As ODBC.ODBCConnection
            Dim sSQL As String
            Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

            myConn = New ODBC.ODBCConnection(dbconn)
            myConn.Open()

            sSQL = "SELECT * FROM nummerserier "
            sSQL &= "Where serienamn = ?"
            sSQL &= " And clientid = ? "

            Dim myCommand As New ODBC.ODBCCommand(sSQL, myConn)
            myCommand.Parameters.AddWithValue("@serienamn", If(nummerserie, ""))
            myCommand.Parameters.AddWithValue("@clientid", If(KlientID, ""))
            Dim myReader As ODBC.ODBCDataReader
            myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            ' With no row, no number is handed out and nothing is written.
            If myReader.HasRows = False Then
                ' Built and display the message box.
                MessageBox.Show("Posten finns inte!")
                myConn.Close()
                Return ""
            Else
                myReader.Read()
                ' The value read becomes the module's nummer, which is also the function's result.
                nummer = nullhantering(myReader("next1"), "S")
            End If
            myConn.Close()

            ' Any typ other than "Next" or "Backa" writes the same value back.
            Läst = nummer
            If typ = "Next" Then
                ' Val reads a missing or non-numeric start as 0, so an empty next1 is stored as "
                ' 1". "Backa" on "1000" stores " 999".
                Läst = Str(Val(nummer) + 1)
            ElseIf typ = "Backa" Then
                Läst = Str(Val(nummer) - 1)
            End If


            ' A new connection is used because the first one was closed once the read ended.
            Dim myConndel As New ODBC.ODBCConnection(dbconn)
            myConndel.Open()
            ' The row is replaced rather than updated. The insert lists only clientid, serienamn, next1
            ' and the status Locked, which keeps the series locked until UnLockNumber.
            sSQL = "DELETE FROM nummerserier "
            sSQL &= " Where serienamn = ? "
            sSQL &= " And ClientID = ? "
            Dim myCommanddel As New ODBC.ODBCCommand(sSQL, myConndel)
            myCommanddel.Parameters.AddWithValue("@serienamn", If(nummerserie, ""))
            myCommanddel.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
            myCommanddel.ExecuteNonQuery()

            Dim strFieldList As String
            Dim strValueList As String ' All of the values that correspond to the field list.

            ' Always build the field list and values list together
            ' so that the fields and values are matched correctly!
            sSQL = "INSERT INTO nummerserier "

            strFieldList = ""
            strValueList = ""

            strFieldList &= "clientid,"
            strValueList &= "?,"

            strFieldList &= "serienamn,"
            strValueList &= "?,"

            strFieldList &= "next1,status"
            strValueList &= "?,'Locked'"

            sSQL &= "(" & strFieldList & ") VALUES (" & strValueList & ");"

            Dim myCommandIns As New ODBC.ODBCCommand(sSQL, myConndel)
            myCommandIns.Parameters.AddWithValue("@clientid", If(KlientID, ""))
            myCommandIns.Parameters.AddWithValue("@serienamn", If(nummerserie, ""))
            myCommandIns.Parameters.AddWithValue("@next1", If(Läst, ""))
            myCommandIns.ExecuteNonQuery()
            myConndel.Close()

            ' The value read before the step is returned; the next caller gets the stored one.
            getnummer = nummer

        Finally
            ' Reached only after LockNumber succeeded, since the lock check returns before Try.
            ' Every path inside Try, including the early Return and any exception, ends by setting
            ' the status to Unlocked.
            UnLockNumber(nummerserie)
        End Try
    End Function
    ''' <summary>
    ''' Tries up to five times, one second apart, to mark this client's series Locked. Only a series
    ''' not already locked is marked, in the same statement, so of two stations only one gets it.
    ''' Returns "OK" when it holds the lock, or when the client has no such series, and "Locked" when
    ''' another station still held it after the fifth try.
    ''' </summary>
    Function LockNumber(ByVal nummerSerie As String)
        ' i is declared outside the loop so its final value is still visible after Next.
        Dim i As Integer = 0

        Dim myConn As ODBC.ODBCConnection
        Dim sSQL As String
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)
        For i = 1 To 5

            ' The same connection object is opened at the start of each pass and closed before the
            ' wait.
            myConn.Open()

            sSQL = "Update nummerserier "

            ' The update matches this client's series only while it is not locked.
            sSQL &= "SET Status = 'Locked' "
            sSQL &= " Where serienamn = ?"
            sSQL &= " And clientid = ? And (status Is Null Or status <> 'Locked') "
            Dim myCommandIns As New ODBC.ODBCCommand(sSQL, myConn)
            myCommandIns.Parameters.AddWithValue("@serienamn", If(nummerSerie, ""))
            myCommandIns.Parameters.AddWithValue("@clientid", If(KlientID, ""))
            If myCommandIns.ExecuteNonQuery() > 0 Then
                myConn.Close()
                Return "OK"
            End If

            ' Not marked: the series is locked, or the client has none.
            sSQL = "SELECT * FROM nummerserier "
            sSQL &= "Where serienamn = ?"
            sSQL &= " And clientid = ? "

            Dim myCommand As New ODBC.ODBCCommand(sSQL, myConn)
            myCommand.Parameters.AddWithValue("@serienamn", If(nummerSerie, ""))
            myCommand.Parameters.AddWithValue("@clientid", If(KlientID, ""))
            Dim myReader As ODBC.ODBCDataReader
            myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            If myReader.HasRows = False Then
                myConn.Close()
                Exit For
            Else
                myReader.Read()
                ' While it waits, nummer is refreshed with the series' current next1.
                nummer = nullhantering(myReader("next1"), "S")
            End If
            myConn.Close()
            ' wait keeps forms responding during the one-second pause between tries.
            wait(1)
        Next

        ' Five failed passes leave i at 6. Exit For on a missing series stops it between 1 and 5,
        ' which falls through to "OK".
        If i > 5 Then Return "Locked"
        Return "OK"
    End Function
    ''' <summary>
    ''' Sets the series to Unlocked whatever its current status and whoever locked it. A series the
    ''' client lacks is left as it is, and the result is always "OK".
    ''' </summary>
    Function UnLockNumber(ByVal nummerSerie As String)

        Dim myConn As ODBC.ODBCConnection
        Dim sSQL As String
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)


        myConn.Open()

        sSQL = "Update nummerserier "

        ' Like the lock, this matches this client's series only.
        sSQL &= "SET Status = 'Unlocked' "
        sSQL &= " Where serienamn = ?"
        sSQL &= " And clientid = ? "
        Dim myCommandIns As New ODBC.ODBCCommand(sSQL, myConn)
        myCommandIns.Parameters.AddWithValue("@serienamn", If(nummerSerie, ""))
        myCommandIns.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        myCommandIns.ExecuteNonQuery()
        myConn.Close()

        Return "OK"
    End Function
    ''' <summary>
    ''' Computes earned vacation days and a daily vacation amount for the current employee over one
    ''' year, starting from tsemesterarstart or from aanstdatum when that is later. The dates are
    ''' compared as strings, so both must use a format that sorts by date. Results go to intjdagar
    ''' and intdagbelopp, and the function returns "Yes".
    ''' </summary>
    Function semesterutrakning(ByVal tsemesterarstart As String)
        Dim dagar As Integer

        Dim dan As String = tsemesterarstart
        If aanstdatum > dan Then dan = aanstdatum

        ' The end is one year after the start, or today when that is earlier. DateAdd's date
        ' becomes text here, and that text is also sent as the upper date in the query.
        Dim dtrs As String = DateAdd(DateInterval.Year, 1, CDate(dan))
        If dtrs > today Then dtrs = today
        dagar = DateDiff(DateInterval.Day, CDate(dan), CDate(dtrs))
        ' The Double result is rounded into the Integer field: 365 days give 25, and 183 days give
        ' 12.53, stored as 13.
        intjdagar = dagar / 365 * 25

        Dim sgrunden As Double

        Dim myConnbn As ODBC.ODBCConnection
        Dim sSQLbn As String
        Dim dbconnb As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConnbn = New ODBC.ODBCConnection(dbconnb)
        myConnbn.Open()

        sSQLbn = "Select ksemestertyp,sum(ksumma) as summabelopp"

        sSQLbn &= " FROM lonarkiv "
        sSQLbn &= "WHERE (utbetdatum >= ? and utbetdatum <= ?)"
        sSQLbn &= " AND clientid = ? "
        sSQLbn &= " AND anstnr = ? "
        sSQLbn &= " Group by ksemestertyp"
        sSQLbn &= " ORDER BY ksemestertyp asc "

        Dim myCommandbn As New ODBC.ODBCCommand(sSQLbn, myConnbn)
        myCommandbn.Parameters.AddWithValue("@fran", If(dan, ""))
        myCommandbn.Parameters.AddWithValue("@till", If(dtrs, ""))
        ' Client and employee number are sent with a space appended, so a Nothing value becomes a
        ' single space.
        myCommandbn.Parameters.AddWithValue("@clientid", KlientID & " ")
        myCommandbn.Parameters.AddWithValue("@anstnr", aanstnr & " ")
        Dim myReaderbn As ODBC.ODBCDataReader
        myReaderbn = myCommandbn.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        ' With no archive rows, the vacation base stays at 0.
        If myReaderbn.HasRows = False Then
            sgrunden = 0
            GoTo visaposten
        End If

        While myReaderbn.Read()
            ksemestertyp = nullhantering(myReaderbn("ksemestertyp"), "S")
            ' Only the group typed Semestergrundande feeds the base; other groups are read and
            ' skipped.
            If ksemestertyp = "Semestergrundande" Then
                sgrunden = nullhantering(myReaderbn("summabelopp"), "T")
            End If
        End While


visaposten:
        myConnbn.Close()

        semesterutrakning = "Yes"

        ' 12 percent of the vacation-based pay plus tot, spread over the earned days. Example:
        ' 200000 with tot 0 and 25 days gives 24000 / 25 = 960. With zero earned days there is no
        ' daily amount.
        intdagbelopp = 0
        If intjdagar > 0 Then intdagbelopp = ((sgrunden + tot) * 0.12) / intjdagar
    End Function

    ''' <summary>
    ''' Sums the current employee's archived pay amounts for calendar year skattear, grouped by tax
    ''' type, into aakumskatt for Preliminärskatt and aakumlon for Skattepliktig. Both are reset to
    ''' 0 first, so a year without such rows gives 0. The dates sent are skattear with "-01-01" and
    ''' "-12-31" appended, so utbetdatum must compare in that form. The result is always "".
    ''' </summary>
    Function hamptakumskattochlon()

        Dim myConn As ODBC.ODBCConnection
        Dim sSQL As String
        Dim dbconn As String = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen

        myConn = New ODBC.ODBCConnection(dbconn)
        myConn.Open()

        sSQL = "Select kskattetyp,sum(ksumma) as summabelopp"

        sSQL &= " FROM lonarkiv "
        sSQL &= "WHERE (utbetdatum >= ? and utbetdatum <= ?)"
        sSQL &= " AND clientid = ? "
        sSQL &= " AND anstnr = ? "
        sSQL &= " Group by kskattetyp"
        sSQL &= " ORDER BY kskattetyp asc "


        Dim myCommand As New ODBC.ODBCCommand(sSQL, myConn)
        myCommand.Parameters.AddWithValue("@fran", skattear & "-01-01")
        myCommand.Parameters.AddWithValue("@till", skattear & "-12-31")
        myCommand.Parameters.AddWithValue("@clientid", KlientID & " ")
        myCommand.Parameters.AddWithValue("@anstnr", aanstnr & " ")
        Dim myReader As ODBC.ODBCDataReader
        myReader = myCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
        aakumskatt = 0
        aakumlon = 0
        If myReader.HasRows = False Then
            GoTo visaposten
        End If

        While myReader.Read()
            kskattetyp = ""
            ksumma = 0

            kskattetyp = nullhantering(myReader("kskattetyp"), "S")
            ksumma = nullhantering(myReader("summabelopp"), "T")
            If kskattetyp = "Preliminärskatt" Then
                aakumskatt = nullhantering(myReader("summabelopp"), "T")
            End If
            If kskattetyp = "Skattepliktig" Then
                aakumlon = nullhantering(myReader("summabelopp"), "T")
            End If
        End While

visaposten:
        myConn.Close()

        Return ""

    End Function
    ''' <summary>
    ''' Rounds to a whole number by adding 0.499 and taking Int, which rounds down: 2.5 gives 2,
    ''' 2.51 gives 3, and -2.6 gives -3. A value that cannot be multiplied comes back unchanged
    ''' because the error is skipped.
    ''' </summary>
    Function avrund1(ByVal PRIS)
        On Error Resume Next
        If ejavrund = 0 Then PRIS = Int((PRIS * 1) + 0.499) / 1
        Return PRIS
    End Function
    ''' <summary>
    ''' Rounds to two decimals the same way: 12.344 gives 12.34 and 12.3451 gives 12.35, while a
    ''' half cent such as 12.345 is rounded down.
    ''' </summary>
    Function avrund100(ByVal PRIS)
        On Error Resume Next
        If ejavrund = 0 Then PRIS = Int((PRIS * 100) + 0.499) / 100
        Return PRIS
    End Function
    ''' <summary>
    ''' Returns the current tick count as text, repeating the read until it compares greater than
    ''' timedummy, so calls within one process get distinct, rising stamps. The comparison is on
    ''' strings, which follows number order while the tick count keeps the same number of digits. An
    ''' unset timedummy counts as empty, so the first call returns at once.
    ''' </summary>
    Function gettimestamp()

        Dim stampel As String

        stampel = CStr(System.DateTime.Now.Ticks)
        Do While stampel <= timedummy
            stampel = CStr(System.DateTime.Now.Ticks)
            If stampel > timedummy Then Exit Do
        Loop
        timedummy = stampel

        Return stampel
    End Function
    ''' <summary>
    ''' Busy-waits for the given number of seconds, measured with Timer. It calls DoEvents so forms
    ''' repaint and event handlers can run during the wait.
    ''' </summary>
    Public Sub wait(ByVal seconds As Single)
        Static startTime As Single

        startTime = Microsoft.VisualBasic.DateAndTime.Timer()
        Do While Microsoft.VisualBasic.DateAndTime.Timer() < startTime + seconds
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Sub
End Module
