' Shows and edits one pay code at a time, stored in the lonkodreg table for the current client,
' and prints the client's whole code list. The boxes and the shared code fields (kkodid, kkodnamn,
' kantal and the rest) are kept in step in both directions. Each edit handler copies its box into
' its field, and skrivatillform copies every field back into the boxes after each hamptakoder
' lookup. Spara, Radera and the printout each open their own ODBC connection from the shared
' source, database and login values. Saving and deleting both act on the row whose kkodid and
' ClientID match the fields.
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Windows.Forms

Public Class Kodregister

    ''' <summary>
    ''' Saves the fields as a delete followed by an insert, so a code that already exists is
    ''' replaced and a new one is added. Errors are not caught here; they reach Spara_Click, which
    ''' reports them.
    ''' </summary>
    Private Sub sparakod()
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String
        Dim SQLx As String
        Dim Kod As String

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' The delete and the insert are one transaction: when the insert fails, closing the
        ' connection rolls the delete back and the old row stays.
        Dim trans As OdbcTransaction = cnn.BeginTransaction()
        Try
            ' lagra värdena

            SQL = "DELETE FROM lonkodreg "
            SQL = SQL & " Where kkodid = ? "
            SQL = SQL & " And ClientID = ? "

            Dim command As OdbcCommand
            command = New OdbcCommand(SQL, cnn, trans)
            ' A Nothing field is sent as an empty string, so a code that was never filled in
            ' matches rows with an empty kkodid.
            command.Parameters.AddWithValue("@kkodid", If(kkodid, ""))
            command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
            command.ExecuteNonQuery()

            SQLx = ""
            Kod = ""

            ' The column list (SQLx) and the marker list (Kod) are built side by side. ODBC binds
            ' each ? by position, not by the @ names, so every AddWithValue must come in the same
            ' order as its column. For example, clientid is the first column, so KlientID must be
            ' the first value.
            SQL = "INSERT INTO lonkodreg "
            command = New OdbcCommand()
            command.Connection = cnn
            command.Transaction = trans

            SQLx = SQLx & "clientid,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@clientid", If(KlientID, ""))

            SQLx = SQLx & "kkodid,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kkodid", If(kkodid, ""))

            SQLx = SQLx & "kkodnamn,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kkodnamn", If(kkodnamn, ""))

            SQLx = SQLx & "kenhet,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kenhet", If(kenhet, ""))

            SQLx = SQLx & "kantal,"
            Kod = Kod & "?,"
            ' The Decimal fields are sent as they are. The string fields below are sent as an
            ' empty string when they are Nothing.
            command.Parameters.AddWithValue("@kantal", kantal)

            SQLx = SQLx & "kapris,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kapris", kapris)

            SQLx = SQLx & "kskattetyp,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kskattetyp", If(kskattetyp, ""))

            SQLx = SQLx & "ksemestertyp,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@ksemestertyp", If(ksemestertyp, ""))

            SQLx = SQLx & "kbetalningstyp,"
            Kod = Kod & "?,"
            command.Parameters.AddWithValue("@kbetalningstyp", If(kbetalningstyp, ""))

            SQLx = SQLx & "bkonto,"
            Kod = Kod & "?,"
            ' The field kbkonto is stored in the column bkonto.
            command.Parameters.AddWithValue("@bkonto", If(kbkonto, ""))

            ' The last column has no trailing comma. Its marker ends with a space, so the list
            ' closes cleanly.
            SQLx = SQLx & "kgruppering"
            Kod = Kod & "? "
            command.Parameters.AddWithValue("@kgruppering", If(kgruppering, ""))

            ' With the 11 columns this gives INSERT INTO lonkodreg
            ' (clientid,kkodid,...,kgruppering) VALUES (?,?,...,? );.
            SQL = SQL & "(" & SQLx & ") VALUES (" & Kod & ");"

            command.CommandText = SQL
            command.ExecuteNonQuery()
            trans.Commit()
        Finally
            ' Runs whether or not the statements succeed. If the commit was never reached, the
            ' delete is undone as well.
            cnn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Setting each Text raises that box's TextChanged handler, which writes the same value
    ''' straight back into its field.
    ''' </summary>
    Private Sub skrivatillform()
        KkodIDTB.Text = kkodid
        kkodnamnTB.Text = kkodnamn
        KenhetTB.Text = kenhet
        KantalTB.Text = kantal
        KaprisTB.Text = kapris
        KskattetypTB.Text = kskattetyp
        KsemestertypTB.Text = ksemestertyp
        KbetalningstypTB.Text = kbetalningstyp
        KgrupperingTB.Text = kgruppering
        kbkontoTB.Text = kbkonto
    End Sub

    ''' <summary>
    ''' fran is cleared on every activation, so the code list is closed and the lookup by number
    ''' runs only on the first activation after fran was set to Kodlista. The form is refreshed
    ''' every time either way.
    ''' </summary>
    Private Sub Kodregister_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If fran = "Kodlista" Then
            KodlistaF.Close()
            hamptakoder("LikaNr")
        End If
        fran = ""
        skrivatillform()
    End Sub

    Private Sub Kodregister_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Centres the form on the primary screen's working area. For example, with a height of
        ' 1080 and a form height of 400, Top is 540 − 200 = 340.
        Me.Top = workingRectangle.Height / 2 - Me.Height / 2
        Me.Left = workingRectangle.Width / 2 - Me.Width / 2

        Ver.Text = "Version: " & vernr

        Huvud.Text = Prognamn & " - Kodregister"
        datum.Text = today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & databasnamn
        Gnamn.Text = Firmanamn


        ' After the start lookup, skrivatillform shows whatever the shared fields hold.
        hamptakoder("Start")

        skrivatillform()

    End Sub

    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub


    Private Sub KkodIDTB_KeyUp(sender As Object, e As KeyEventArgs) Handles KkodIDTB.KeyUp
        On Error Resume Next

        ' Enter runs a lookup by code number. The other keys only change the text, which
        ' TextChanged has already copied into kkodid.
        If e.KeyCode = Keys.Enter Then
            hamptakoder("LikaNr")
            skrivatillform()
        End If

    End Sub

    Private Sub KkodIDTB_TextChanged(sender As Object, e As EventArgs) Handles KkodIDTB.TextChanged
        kkodid = KkodIDTB.Text
    End Sub

    Private Sub kkodnamnTB_KeyUp(sender As Object, e As KeyEventArgs) Handles kkodnamnTB.KeyUp
        On Error Resume Next

        ' Enter in the name box runs the lookup by name instead of by number.
        If e.KeyCode = Keys.Enter Then
            hamptakoder("LikaNamn")
            skrivatillform()
        End If
    End Sub

    Private Sub kkodnamnTB_TextChanged(sender As Object, e As EventArgs) Handles kkodnamnTB.TextChanged
        On Error Resume Next
        kkodnamn = kkodnamnTB.Text
    End Sub

    Private Sub KenhetTB_TextChanged(sender As Object, e As EventArgs) Handles KenhetTB.TextChanged
        On Error Resume Next
        kenhet = KenhetTB.Text
    End Sub

    Private Sub KantalTB_TextChanged(sender As Object, e As EventArgs) Handles KantalTB.TextChanged
        ' CDec throws on text that is not a number, such as an empty box or "12x". The error is
        ' skipped, so kantal keeps its last valid value. For example, typing 1, 12, 12x leaves
        ' kantal at 12.
        On Error Resume Next
        kantal = CDec(KantalTB.Text)
    End Sub

    Private Sub KaprisTB_TextChanged(sender As Object, e As EventArgs) Handles KaprisTB.TextChanged
        On Error Resume Next
        kapris = CDec(KaprisTB.Text)
    End Sub

    Private Sub KgrupperingTB_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        kgruppering = KgrupperingTB.Text
    End Sub

    Private Sub Bak_Click(sender As Object, e As EventArgs) Handles Bak.Click
        On Error Resume Next

        hamptakoder("Bak")
        skrivatillform()

    End Sub

    Private Sub Fram_Click(sender As Object, e As EventArgs) Handles Fram.Click
        On Error Resume Next

        hamptakoder("Fram")
        skrivatillform()

    End Sub

    Private Sub KskattetypTB_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        kskattetyp = KskattetypTB.Text

    End Sub

    Private Sub Spara_Click(sender As Object, e As EventArgs) Handles Spara.Click
        ' Exit Sub keeps a successful save from falling into the message below. Any error in
        ' sparakod, such as a failed connection or insert, shows its description.
        On Error GoTo SparaFel

        sparakod()
        Exit Sub
SparaFel:
        MessageBox.Show("Koden kunde inte sparas!" & vbCrLf & Err.Description)
    End Sub

    Private Sub KsemestertypTB_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        ksemestertyp = KsemestertypTB.Text
    End Sub

    Private Sub KbetalningstypTB_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        kbetalningstyp = KbetalningstypTB.Text
    End Sub

    Private Sub ListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListToolStripMenuItem.Click
        KodlistaF.Show()

    End Sub

    Private Sub FörhandsgranskningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FörhandsgranskningToolStripMenuItem.Click
        On Error Resume Next
        ' Mono's preview leaves its own print controller on the document, so the printer's is put back.
        Dim styrning = PrintDocument1.PrintController
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = styrning
    End Sub

    Private Sub DirektUtskriftToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DirektUtskriftToolStripMenuItem.Click
        On Error Resume Next
        ' Resets the copy count so a count picked earlier in the printer dialog is not reused.
        ' Printing goes straight to the current printer settings without a dialog.
        PrintDocument1.PrinterSettings.Copies = 1
        PrintDocument1.Print()
    End Sub


    ''' <summary>
    ''' Draws the header and the rows that fit above the bottom margin. The rows left over go on the
    ''' next page, which skips the utskriftsrad rows already printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next

        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String
        Dim fromrad As Integer
        Dim decrad As Integer
        ' The rows are read into these locals, so the shared code fields keep the code that the form
        ' shows for Spara and Radera.
        Dim kkodid, kkodnamn, kenhet, kskattetyp, ksemestertyp, kbetalningstyp, kgruppering As String, kantal, kapris As Decimal
        ' radnr counts every row read on this page, including the ones skipped. utskriftsrad is
        ' shared between the PrintPage calls of one print job.
        Dim radnr As Integer = 0
        ' Mono draws a printed page in points rather than hundredths of an inch.
        Dim sidslut As Single = e.MarginBounds.Bottom
        If Type.GetType("Mono.Runtime") IsNot Nothing Then sidslut = sidslut * 72 / 100

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' Each page runs the query again from the first row, sorted by kkodid. The same order on
        ' every page lets the skip count find where the last page stopped.
        SQL = "SELECT * FROM lonkodreg"
        SQL = SQL & " WHERE ClientID = ?"
        SQL = SQL & " ORDER BY kkodid asc "


        Dim command As OdbcCommand
        Dim dr As OdbcDataReader

        command = New OdbcCommand(SQL, cnn)
        command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
        dr = command.ExecuteReader(CommandBehavior.CloseConnection)


        ' fromrad is the left x position and decrad the current y position. The header moves
        ' decrad from 20 to 182, where the column titles are drawn.
        fromrad = 40
        decrad = 20

        e.Graphics.DrawString(Firmanamn, LargeFontB, BlackFont, fromrad, decrad)
        e.Graphics.DrawString("Kodregister", LargeFontB, BlackFont, 580, decrad)
        decrad = decrad + 22
        e.Graphics.DrawString(today, OrdFontR, BlackFont, 580, decrad)
        e.Graphics.DrawString(Postadress1, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString(Postadress2, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString(Postadress3, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString("Telefon:" & telefon, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 30

        decrad = decrad + 50

        e.Graphics.DrawString("KodID:", SmallFontB, BlackFont, fromrad, decrad)
        e.Graphics.DrawString("Kodnamn", SmallFontB, BlackFont, 100, decrad)
        e.Graphics.DrawString("Antal", SmallFontB, BlackFont, 242, decrad)
        e.Graphics.DrawString("ápris", SmallFontB, BlackFont, 327, decrad)

        ' With no codes for the client, a message box is shown and only the header is printed.
        If dr.HasRows = False Then
            MessageBox.Show("Posten finns inte!")
        Else
            While (dr.Read())
                radnr = radnr + 1
                ' Rows already printed on earlier pages are counted but not drawn.
                If radnr <= utskriftsrad Then Continue While
                ' nullhantering is given each column together with the letter S or T, and its
                ' result is assigned to the local of that type.
                kkodid = nullhantering(dr("kkodid"), "S")
                kkodnamn = nullhantering(dr("kkodnamn"), "S")
                kenhet = nullhantering(dr("kenhet"), "S")
                kantal = nullhantering(dr("kantal"), "T")
                kapris = nullhantering(dr("kapris"), "T")
                kskattetyp = nullhantering(dr("kskattetyp"), "S")
                ksemestertyp = nullhantering(dr("ksemestertyp"), "S")
                kbetalningstyp = nullhantering(dr("kbetalningstyp"), "S")
                kgruppering = nullhantering(dr("kgruppering"), "S")


                ' Each row goes 20 below the last, so the first one is at y 202. Suppose sidslut
                ' is 1000, as on a letter page with one-inch margins. Row n sits at 182 + 20n, and
                ' the test fails first at n = 40 (982 + 20 > 1000). So 39 rows are printed,
                ' utskriftsrad becomes 39, and the next page starts with row 40 at y 202.
                decrad = decrad + 20
                If decrad + 20 > sidslut Then
                    utskriftsrad = radnr - 1
                    e.HasMorePages = True
                    Exit While
                End If
                e.Graphics.DrawString(kkodid, SmallFontR, BlackFont, fromrad, decrad)
                e.Graphics.DrawString(kkodnamn, SmallFontR, BlackFont, 100, decrad)
                ' "#####" prints a whole number with no decimals, so 12.6 shows as 13 and 0 shows
                ' as an empty string. The price uses the current culture's separators, so 1234.5
                ' shows as 1 234,50 in Swedish.
                e.Graphics.DrawString(rightpad(Format(kantal, "#####")), SmallFontR, BlackFont, 190, decrad)
                e.Graphics.DrawString(rightpad(Format(kapris, "###,##0.00")), SmallFontR, BlackFont, 290, decrad)

            End While
        End If
        ' Resets the counter once the last page is done, so the next preview or print starts from
        ' the first row.
        If Not e.HasMorePages Then utskriftsrad = 0

        cnn.Close()



    End Sub

    Private Sub VäljskrivareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VäljskrivareToolStripMenuItem.Click
        On Error Resume Next
        ' Mono's print dialog wraps the document's print controller in a new one, so the first is put back.
        Dim styrning = PrintDocument1.PrintController
        PrintDialog1.Document = PrintDocument1
        ' The printer chosen in the dialog stays in PrintDocument1's settings and is used by later
        ' direct prints.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
        PrintDocument1.PrintController = styrning

    End Sub

    Private Sub kbkontoTB_TextChanged(sender As Object, e As EventArgs) Handles kbkontoTB.TextChanged
        On Error Resume Next
        ' The account box fills kbkonto, which sparakod saves in the bkonto column.
        kbkonto = kbkontoTB.Text
    End Sub

    Private Sub KskattetypTB_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Deletes only the row that matches both the code and the client. The fields and boxes keep
    ''' the deleted values, so pressing Spara straight afterwards stores the same code again.
    ''' </summary>
    Private Sub Radera_Click(sender As Object, e As EventArgs) Handles Radera.Click
        On Error Resume Next
        ' Radera posten

        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String
        Dim fraga As String
        Dim svara As DialogResult

        fraga = "Vill du verkligen radera detta kodid permanent ?"

        Dim kodid As String
        ' The code is copied before the confirmation dialog is shown, so the row deleted is the
        ' one that was shown when Radera was pressed.
        kodid = kkodid

        svara = MessageBox.Show(fraga, "Kontrollfråga", MessageBoxButtons.OKCancel)
        If svara = Windows.Forms.DialogResult.OK Then

            konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
            cnn = New OdbcConnection(konstr)
            cnn.Open()

            SQL = "DELETE FROM lonkodreg "
            SQL = SQL & " Where kkodid = ? "
            SQL = SQL & " And ClientID = ? "

            Dim command As OdbcCommand
            command = New OdbcCommand(SQL, cnn)
            command.Parameters.AddWithValue("@kkodid", If(kodid, ""))
            command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
            command.ExecuteNonQuery()

            cnn.Close()

        End If
    End Sub

    Private Sub Huvud_Click(sender As Object, e As EventArgs) Handles Huvud.Click
        On Error Resume Next

        ' BringToFront raises the form if it is already open behind others.
        GrundinfoF.Show()
        GrundinfoF.BringToFront()

    End Sub

    Private Sub KskattetypTB_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles KskattetypTB.SelectedIndexChanged
        ' For these combo boxes, Text is the item just picked, so the field follows the selection.
        kskattetyp = KskattetypTB.Text
    End Sub

    Private Sub KsemestertypTB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KsemestertypTB.SelectedIndexChanged
        ksemestertyp = KsemestertypTB.Text
    End Sub

    Private Sub KbetalningstypTB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KbetalningstypTB.SelectedIndexChanged
        kbetalningstyp = KbetalningstypTB.Text
    End Sub

    Private Sub KgrupperingTB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KgrupperingTB.SelectedIndexChanged
        kgruppering = KgrupperingTB.Text
    End Sub

    Private Sub KskattetypTB_SelectedValueChanged(sender As Object, e As EventArgs) Handles KskattetypTB.SelectedValueChanged

    End Sub
End Class
