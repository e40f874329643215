Imports System.Data.Odbc

''' <summary>
''' A Windows form for browsing, editing, saving and deleting the current client's employee records
''' in the lonanstreg table. Every text box has a TextChanged handler that copies its text into a
''' shared variable, such as aanstnr or anamn. The save and delete code reads only those variables,
''' never the boxes. Loading works the other way: hamptaanstalld is called with a mode string and
''' then fills the variables, and only after that does skrivatillform copy them into the boxes. That
''' order must be kept, because calling skrivatillform first would show the previous employee.
''' </summary>
Public Class Anställningsreg

    ''' <summary>
    ''' Saves the shown employee as sparakod saves a code: the client's row for this anstnr is
    ''' deleted, then one new row is inserted.
    ''' </summary>
    Private Sub sparaanstalld()
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        ' A new connection is opened for each save and closed at the end. An exception from Open
        ' or either ExecuteNonQuery propagates out to the Spara click handler.
        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' The delete is scoped by both anstnr and ClientID, so saving an existing number replaces
        ' its row and saving a new number just inserts one. The tests save twice and still find
        ' exactly one row for anstnr 4.
        SQL = "DELETE FROM lonanstreg Where anstnr = ? And ClientID = ? "
        Dim command As OdbcCommand
        command = New OdbcCommand(SQL, cnn)
        ' If(x, "") sends an empty string for a variable that was never set, since its box had no
        ' TextChanged yet.
        command.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
        command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
        ' The delete and the insert are separate statements with no transaction. If the insert
        ' fails, the old row is already gone.
        command.ExecuteNonQuery()

        ' ODBC binds "?" markers by position: the parameters follow the column list's order.
        SQL = "INSERT INTO lonanstreg (clientid,anstnr,namn,adress1,adress2,postnr,ort,land,Tele,gsm,epost,personnr,anstdatum,anstslut,ejaktiv,anstform,ansttyp,anststatus,bankkonto,fack,fackkod,kommunskatt,kolumn,jamkningstyp,jamkningsvarde,arbavgift,akumlon,akumskatt,senastlon,loneperiod,sparsemdagar,sparsemkr,semdagar,semkr,fronfron,frontom,fronorsak,annat) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
        command = New OdbcCommand(SQL, cnn)
        ' A column added to the list above needs its parameter added here at the same position, or
        ' every later value shifts into the wrong column.
        command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        command.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
        command.Parameters.AddWithValue("@namn", If(anamn, ""))
        command.Parameters.AddWithValue("@adress1", If(aadress1, ""))
        command.Parameters.AddWithValue("@adress2", If(aadress2, ""))
        command.Parameters.AddWithValue("@postnr", If(apostnr, ""))
        command.Parameters.AddWithValue("@ort", If(aort, ""))
        command.Parameters.AddWithValue("@land", If(aland, ""))
        command.Parameters.AddWithValue("@Tele", If(atele, ""))
        command.Parameters.AddWithValue("@gsm", If(agsm, ""))
        command.Parameters.AddWithValue("@epost", If(aepost, ""))
        command.Parameters.AddWithValue("@personnr", If(apersonnr, ""))
        command.Parameters.AddWithValue("@anstdatum", If(aanstdatum, ""))
        command.Parameters.AddWithValue("@anstslut", If(aanstslut, ""))
        ' ejaktiv, kommunskatt, kolumn and jamkningsvarde are filled by CInt, and arbavgift,
        ' akumlon and akumskatt by CDec. They are passed as they stand, without the empty-string
        ' fallback used for the text fields.
        command.Parameters.AddWithValue("@ejaktiv", aejaktiv)
        command.Parameters.AddWithValue("@anstform", If(aanstform, ""))
        command.Parameters.AddWithValue("@ansttyp", If(aansttyp, ""))
        command.Parameters.AddWithValue("@anststatus", If(aanststat, ""))
        command.Parameters.AddWithValue("@bankkonto", If(akonto, ""))
        command.Parameters.AddWithValue("@fack", If(afack, ""))
        command.Parameters.AddWithValue("@fackkod", If(afackkod, ""))
        command.Parameters.AddWithValue("@kommunskatt", akomunskatt)
        command.Parameters.AddWithValue("@kolumn", akolumn)
        command.Parameters.AddWithValue("@jamkningstyp", If(ajamkningstyp, ""))
        command.Parameters.AddWithValue("@jamkningsvarde", ajamkningsvarde)
        command.Parameters.AddWithValue("@arbavgift", aarbavgift)
        command.Parameters.AddWithValue("@akumlon", aakumlon)
        command.Parameters.AddWithValue("@akumskatt", aakumskatt)
        ' The last-salary, pay-period, vacation and absence fields are saved as text, even where
        ' they hold numbers.
        command.Parameters.AddWithValue("@senastlon", If(asenastelon, ""))
        command.Parameters.AddWithValue("@loneperiod", If(alonperiod, ""))
        command.Parameters.AddWithValue("@sparsemdagar", If(asparsemdagar, ""))
        command.Parameters.AddWithValue("@sparsemkr", If(asparsemkr, ""))
        command.Parameters.AddWithValue("@semdagar", If(asemdagar, ""))
        command.Parameters.AddWithValue("@semkr", If(asemkr, ""))
        command.Parameters.AddWithValue("@fronfron", If(afronfron, ""))
        command.Parameters.AddWithValue("@frontom", If(afrontom, ""))
        command.Parameters.AddWithValue("@fronorsak", If(afronorsak, ""))
        command.Parameters.AddWithValue("@annat", If(aannat, ""))
        command.ExecuteNonQuery()

        cnn.Close()
    End Sub

    ''' <summary>
    ''' Each assignment here raises that box's TextChanged, which writes the same value straight
    ''' back into its variable. So the numeric fields make a round trip through CInt or CDec.
    ''' </summary>
    Private Sub skrivatillform()
        aanstnrTB.Text = aanstnr
        anamnTB.Text = anamn
        aadress1TB.Text = aadress1
        aadress2TB.Text = aadress2
        apostnrTB.Text = apostnr
        aortTB.Text = aort
        alandTB.Text = aland
        ateleTB.Text = atele
        agsmTB.Text = agsm
        aepostTB.Text = aepost
        apersonnrTB.Text = apersonnr
        aanstdatumTB.Text = aanstdatum
        aanstslutTB.Text = aanstslut
        ' Numeric values are turned into text implicitly. In the tests, the decimal fields come
        ' back with a ",00" suffix after a reload.
        aejaktivTB.Text = aejaktiv
        aanstformTB.Text = aanstform
        aansttypTB.Text = aansttyp
        aanststatTB.Text = aanststat
        akontoTB.Text = akonto
        afackTB.Text = afack
        afackkodTB.Text = afackkod
        akomunskattTB.Text = akomunskatt
        akolumnTB.Text = akolumn
        ajamkningstypTB.Text = ajamkningstyp
        ajamkningsvardeTB.Text = ajamkningsvarde
        aarbavgiftTB.Text = aarbavgift
        aakumlonTB.Text = aakumlon
        aakumskattTB.Text = aakumskatt
        asenastelonTB.Text = asenastelon
        alonperiodTB.Text = alonperiod
        asparsemdagarTB.Text = asparsemdagar
        asparsemkrTB.Text = asparsemkr
        asemdagarTB.Text = asemdagar
        asemkrTB.Text = asemkr
        afronfronTB.Text = afronfron
        afrontomTB.Text = afrontom
        afronorsakTB.Text = afronorsak
        aannatTB.Text = aannat
    End Sub

    Private Sub Anställningsreg_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form is centred in the primary screen's working area. The divisions give a Double,
        ' which is rounded into Top. For example, a height of 1041 and a form of 600 give 520.5 -
        ' 300 = 220.5, which rounds to 220.
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Top = workingRectangle.Height / 2 - Me.Height / 2
        Me.Left = workingRectangle.Width / 2 - Me.Width / 2

        Ver.Text = "Version: " & vernr
        Huvud.Text = Prognamn & " - Anställningsregister"
        datum.Text = today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & databasnamn
        Gnamn.Text = Firmanamn

        ' The "Start" mode loads the first employee. In the tests this is anstnr 1, Anna.
        hamptaanstalld("Start")
        skrivatillform()
    End Sub

    ''' <summary>
    ''' Enter looks up the exact number typed. In the tests, "3" shows Cecilia and a missing "9"
    ''' brings up the "Posten finns inte" message.
    ''' </summary>
    Private Sub aanstnrTB_KeyUp(sender As Object, e As KeyEventArgs) Handles aanstnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            hamptaanstalld("LikaNr")
            skrivatillform()
        End If
    End Sub

    ''' <summary>
    ''' The name lookup accepts a leading fragment: in the tests, "B" finds Bertil, number 2.
    ''' </summary>
    Private Sub anamnTB_KeyUp(sender As Object, e As KeyEventArgs) Handles anamnTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            hamptaanstalld("LikaNamn")
            skrivatillform()
        End If
    End Sub

    ''' <summary>
    ''' Bak and Fram step from the shown employee. In the tests, starting at 1, two Fram clicks
    ''' reach 3 and one Bak returns to 2.
    ''' </summary>
    Private Sub Bak_Click(sender As Object, e As EventArgs) Handles Bak.Click
        hamptaanstalld("Bak")
        skrivatillform()
    End Sub

    Private Sub Fram_Click(sender As Object, e As EventArgs) Handles Fram.Click
        hamptaanstalld("Fram")
        skrivatillform()
    End Sub

    ''' <summary>
    ''' Saves whatever the shared variables hold. The TextChanged handlers keep those variables in
    ''' step with the boxes.
    ''' </summary>
    Private Sub Spara_Click(sender As Object, e As EventArgs) Handles Spara.Click
        sparaanstalld()
    End Sub

    ''' <summary>
    ''' Deletes the shown employee for this client only after OK.
    ''' </summary>
    Private Sub Radera_Click(sender As Object, e As EventArgs) Handles Radera.Click
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        ' Cancel returns without opening a connection. The tests check that all three rows remain.
        If MessageBox.Show("Vill du verkligen radera denna anställd permanent ?", "Kontrollfråga", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
            cnn = New OdbcConnection(konstr)
            cnn.Open()

            ' This uses the same condition as the delete in sparaanstalld. The boxes are not
            ' reloaded afterwards, so they keep showing the deleted employee's values.
            SQL = "DELETE FROM lonanstreg Where anstnr = ? And ClientID = ? "
            Dim command As New OdbcCommand(SQL, cnn)
            command.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
            command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
            command.ExecuteNonQuery()

            cnn.Close()
        End If
    End Sub

    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub

    Private Sub Huvud_Click(sender As Object, e As EventArgs) Handles Huvud.Click
        ' The form's default instance is used. BringToFront raises it if it is already open behind
        ' this form.
        GrundinfoF.Show()
        GrundinfoF.BringToFront()
    End Sub

    Private Sub aanstnrTB_TextChanged(sender As Object, e As EventArgs) Handles aanstnrTB.TextChanged
        ' Every text box below follows this pattern. Its variable changes on each keystroke, not
        ' only on Spara.
        aanstnr = aanstnrTB.Text
    End Sub

    Private Sub anamnTB_TextChanged(sender As Object, e As EventArgs) Handles anamnTB.TextChanged
        anamn = anamnTB.Text
    End Sub

    Private Sub aadress1TB_TextChanged(sender As Object, e As EventArgs) Handles aadress1TB.TextChanged
        aadress1 = aadress1TB.Text
    End Sub

    Private Sub aadress2TB_TextChanged(sender As Object, e As EventArgs) Handles aadress2TB.TextChanged
        aadress2 = aadress2TB.Text
    End Sub

    Private Sub apostnrTB_TextChanged(sender As Object, e As EventArgs) Handles apostnrTB.TextChanged
        apostnr = apostnrTB.Text
    End Sub

    Private Sub aortTB_TextChanged(sender As Object, e As EventArgs) Handles aortTB.TextChanged
        aort = aortTB.Text
    End Sub

    Private Sub alandTB_TextChanged(sender As Object, e As EventArgs) Handles alandTB.TextChanged
        aland = alandTB.Text
    End Sub

    Private Sub ateleTB_TextChanged(sender As Object, e As EventArgs) Handles ateleTB.TextChanged
        atele = ateleTB.Text
    End Sub

    Private Sub agsmTB_TextChanged(sender As Object, e As EventArgs) Handles agsmTB.TextChanged
        agsm = agsmTB.Text
    End Sub

    Private Sub aepostTB_TextChanged(sender As Object, e As EventArgs) Handles aepostTB.TextChanged
        aepost = aepostTB.Text
    End Sub

    Private Sub apersonnrTB_TextChanged(sender As Object, e As EventArgs) Handles apersonnrTB.TextChanged
        apersonnr = apersonnrTB.Text
    End Sub

    Private Sub aanstdatumTB_TextChanged(sender As Object, e As EventArgs) Handles aanstdatumTB.TextChanged
        aanstdatum = aanstdatumTB.Text
    End Sub

    Private Sub aanstslutTB_TextChanged(sender As Object, e As EventArgs) Handles aanstslutTB.TextChanged
        aanstslut = aanstslutTB.Text
    End Sub

    Private Sub aejaktivTB_TextChanged(sender As Object, e As EventArgs) Handles aejaktivTB.TextChanged
        ' When the text is not a valid integer (empty, "-", "12a"), CInt throws and execution
        ' resumes past the assignment. So aejaktiv keeps its last good value: typing "12" and then
        ' "12a" leaves it at 12.
        On Error Resume Next
        aejaktiv = CInt(aejaktivTB.Text)
    End Sub

    Private Sub aanstformTB_TextChanged(sender As Object, e As EventArgs) Handles aanstformTB.TextChanged
        aanstform = aanstformTB.Text
    End Sub

    Private Sub aansttypTB_TextChanged(sender As Object, e As EventArgs) Handles aansttypTB.TextChanged
        aansttyp = aansttypTB.Text
    End Sub

    Private Sub aanststatTB_TextChanged(sender As Object, e As EventArgs) Handles aanststatTB.TextChanged
        aanststat = aanststatTB.Text
    End Sub

    Private Sub akontoTB_TextChanged(sender As Object, e As EventArgs) Handles akontoTB.TextChanged
        akonto = akontoTB.Text
    End Sub

    Private Sub afackTB_TextChanged(sender As Object, e As EventArgs) Handles afackTB.TextChanged
        afack = afackTB.Text
    End Sub

    Private Sub afackkodTB_TextChanged(sender As Object, e As EventArgs) Handles afackkodTB.TextChanged
        afackkod = afackkodTB.Text
    End Sub

    Private Sub akomunskattTB_TextChanged(sender As Object, e As EventArgs) Handles akomunskattTB.TextChanged
        On Error Resume Next
        ' Same rule: an empty or unparsable box leaves akomunskatt at its previous value instead
        ' of zero.
        akomunskatt = CInt(akomunskattTB.Text)
    End Sub

    Private Sub akolumnTB_TextChanged(sender As Object, e As EventArgs) Handles akolumnTB.TextChanged
        On Error Resume Next
        akolumn = CInt(akolumnTB.Text)
    End Sub

    Private Sub ajamkningstypTB_TextChanged(sender As Object, e As EventArgs) Handles ajamkningstypTB.TextChanged
        ajamkningstyp = ajamkningstypTB.Text
    End Sub

    Private Sub ajamkningsvardeTB_TextChanged(sender As Object, e As EventArgs) Handles ajamkningsvardeTB.TextChanged
        On Error Resume Next
        ' The adjustment value is converted with CInt, so it is held as a whole number.
        ajamkningsvarde = CInt(ajamkningsvardeTB.Text)
    End Sub

    Private Sub aarbavgiftTB_TextChanged(sender As Object, e As EventArgs) Handles aarbavgiftTB.TextChanged
        On Error Resume Next
        ' CDec follows the same keep-the-last-value rule for the amount fields. Clearing the box
        ' does not reset aarbavgift.
        aarbavgift = CDec(aarbavgiftTB.Text)
    End Sub

    Private Sub aakumlonTB_TextChanged(sender As Object, e As EventArgs) Handles aakumlonTB.TextChanged
        On Error Resume Next
        aakumlon = CDec(aakumlonTB.Text)
    End Sub

    Private Sub aakumskattTB_TextChanged(sender As Object, e As EventArgs) Handles aakumskattTB.TextChanged
        On Error Resume Next
        aakumskatt = CDec(aakumskattTB.Text)
    End Sub

    Private Sub asenastelonTB_TextChanged(sender As Object, e As EventArgs) Handles asenastelonTB.TextChanged
        ' Kept as plain text, with no conversion, unlike the accumulated salary and tax.
        asenastelon = asenastelonTB.Text
    End Sub

    Private Sub alonperiodTB_TextChanged(sender As Object, e As EventArgs) Handles alonperiodTB.TextChanged
        alonperiod = alonperiodTB.Text
    End Sub

    Private Sub asparsemdagarTB_TextChanged(sender As Object, e As EventArgs) Handles asparsemdagarTB.TextChanged
        asparsemdagar = asparsemdagarTB.Text
    End Sub

    Private Sub asparsemkrTB_TextChanged(sender As Object, e As EventArgs) Handles asparsemkrTB.TextChanged
        asparsemkr = asparsemkrTB.Text
    End Sub

    Private Sub asemdagarTB_TextChanged(sender As Object, e As EventArgs) Handles asemdagarTB.TextChanged
        asemdagar = asemdagarTB.Text
    End Sub

    Private Sub asemkrTB_TextChanged(sender As Object, e As EventArgs) Handles asemkrTB.TextChanged
        asemkr = asemkrTB.Text
    End Sub

    Private Sub afronfronTB_TextChanged(sender As Object, e As EventArgs) Handles afronfronTB.TextChanged
        afronfron = afronfronTB.Text
    End Sub

    Private Sub afrontomTB_TextChanged(sender As Object, e As EventArgs) Handles afrontomTB.TextChanged
        afrontom = afrontomTB.Text
    End Sub

    Private Sub afronorsakTB_TextChanged(sender As Object, e As EventArgs) Handles afronorsakTB.TextChanged
        afronorsak = afronorsakTB.Text
    End Sub

    Private Sub aannatTB_TextChanged(sender As Object, e As EventArgs) Handles aannatTB.TextChanged
        ' This is the last field of the insert's column list, so every saved column has a box
        ' feeding it.
        aannat = aannatTB.Text
    End Sub
End Class
