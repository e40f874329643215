Imports System.Data.Odbc

''' <summary>
''' A form for recording payments for one employee on one payment date in the lonarkiv table. Typing
''' an employee number or a date and pressing Enter lists the matching rows through visarader.
''' Entering a code loads its defaults into the quantity and price boxes. Spara inserts a row with
''' the computed sum, and Radera deletes the chosen row; both then relist. All values travel through
''' shared variables set by the boxes' TextChanged handlers.
''' </summary>
Public Class UtbetalningarF

    ''' <summary>
    ''' Lists the employee's lonarkiv rows for the payment date. Each item's Name holds the row's
    ''' radid, which Radera deletes by.
    ''' </summary>
    Private Sub visarader()
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' All three filters must match. utbetdatum is compared as the text typed in DatumTB, so a
        ' date written in another form finds no rows.
        SQL = "SELECT * FROM lonarkiv WHERE clientid = ? AND anstnr = ? AND utbetdatum = ? ORDER BY radid asc "
        Dim command As New OdbcCommand(SQL, cnn)
        command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        command.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
        command.Parameters.AddWithValue("@utbetdatum", If(utbetdatum, ""))
        Dim dr As OdbcDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)

        ' The list is cleared before refilling, so repeated Enter presses or a relist after Spara
        ' do not duplicate rows.
        RaderLV.Items.Clear()
        While dr.Read()
            Dim rad As ListViewItem = RaderLV.Items.Add(nullhantering(dr("kkodid"), "S"))
            ' The list shows kkodid, but the row's key rides in Name, which is what Radera reads.
            rad.Name = nullhantering(dr("radid"), "S")
            rad.SubItems.Add(nullhantering(dr("kkodnamn"), "S"))
            ' "0.00" keeps two decimals without grouping; 1.5 becomes 1.50. Price and sum use the
            ' grouped format.
            rad.SubItems.Add(Format(nullhantering(dr("kantal"), "T"), "0.00"))
            rad.SubItems.Add(Format(nullhantering(dr("kapris"), "T"), "###,##0.00"))
            rad.SubItems.Add(Format(nullhantering(dr("ksumma"), "T"), "###,##0.00"))
        End While
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Adds one lonarkiv row for the shown employee, date and code. ksumma is antal times ápris,
    ''' rounded by avrund100.
    ''' </summary>
    Private Sub sparautbetalning()
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        ' The sum is computed before connecting. For example, 2.5 × 199.9 = 499.75, and that
        ' product is passed to avrund100.
        ksumma = avrund100(kantal * kapris)

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' ODBC binds "?" markers by position: the parameters follow the column list's order.
        SQL = "INSERT INTO lonarkiv (radid,utbetdatum,clientid,anstnr,kkodid,kkodnamn,kantal,kapris,kskattetyp,ksemestertyp,kbetalningstyp,ksumma)"
        SQL = SQL & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?);"
        Dim command As New OdbcCommand(SQL, cnn)
        ' gettimestamp supplies the radid key that visarader stores in each item's Name.
        command.Parameters.AddWithValue("@radid", gettimestamp())
        command.Parameters.AddWithValue("@utbetdatum", If(utbetdatum, ""))
        command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        command.Parameters.AddWithValue("@anstnr", If(aanstnr, ""))
        command.Parameters.AddWithValue("@kkodid", If(kkodid, ""))
        command.Parameters.AddWithValue("@kkodnamn", If(kkodnamn, ""))
        command.Parameters.AddWithValue("@kantal", kantal)
        command.Parameters.AddWithValue("@kapris", kapris)
        command.Parameters.AddWithValue("@kskattetyp", If(kskattetyp, ""))
        command.Parameters.AddWithValue("@ksemestertyp", If(ksemestertyp, ""))
        command.Parameters.AddWithValue("@kbetalningstyp", If(kbetalningstyp, ""))
        command.Parameters.AddWithValue("@ksumma", ksumma)
        command.ExecuteNonQuery()

        cnn.Close()
    End Sub

    Private Sub UtbetalningarF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the text raises DatumTB_TextChanged, so utbetdatum starts as today's date.
        DatumTB.Text = today
    End Sub

    Private Sub AnstnrTB_TextChanged(sender As Object, e As EventArgs) Handles AnstnrTB.TextChanged
        aanstnr = AnstnrTB.Text
    End Sub

    Private Sub AnstnrTB_KeyUp(sender As Object, e As KeyEventArgs) Handles AnstnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Loads the employee, shows the name, then lists that employee's rows for the current
            ' date.
            hamptaanstalld("LikaNr")
            NamnL.Text = anamn
            visarader()
        End If
    End Sub

    Private Sub DatumTB_TextChanged(sender As Object, e As EventArgs) Handles DatumTB.TextChanged
        utbetdatum = DatumTB.Text
    End Sub

    Private Sub DatumTB_KeyUp(sender As Object, e As KeyEventArgs) Handles DatumTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            visarader()
        End If
    End Sub

    Private Sub KodIDTB_TextChanged(sender As Object, e As EventArgs) Handles KodIDTB.TextChanged
        kkodid = KodIDTB.Text
    End Sub

    Private Sub KodIDTB_KeyUp(sender As Object, e As KeyEventArgs) Handles KodIDTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' After the code lookup, the code's quantity and price go into the boxes. Those
            ' assignments raise their TextChanged handlers, which parse them back into kantal and
            ' kapris, and the user can overwrite either one.
            hamptakoder("LikaNr")
            KodnamnL.Text = kkodnamn
            AntalTB.Text = kantal
            AprisTB.Text = kapris
            TyperL.Text = kskattetyp & " " & ksemestertyp & " " & kbetalningstyp
        End If
    End Sub

    Private Sub AntalTB_TextChanged(sender As Object, e As EventArgs) Handles AntalTB.TextChanged
        On Error Resume Next
        ' A non-numeric quantity leaves kantal at its previous value, and that value goes into the
        ' next saved sum.
        kantal = CDec(AntalTB.Text)
    End Sub

    Private Sub AprisTB_TextChanged(sender As Object, e As EventArgs) Handles AprisTB.TextChanged
        On Error Resume Next
        kapris = CDec(AprisTB.Text)
    End Sub

    Private Sub Spara_Click(sender As Object, e As EventArgs) Handles Spara.Click
        ' Relisting after the insert makes the new row appear at once.
        sparautbetalning()
        visarader()
    End Sub

    ''' <summary>
    ''' Deletes the chosen row for this client only after OK.
    ''' </summary>
    Private Sub Radera_Click(sender As Object, e As EventArgs) Handles Radera.Click
        Dim konstr As String
        Dim cnn As OdbcConnection

        ' With nothing selected, the handler leaves before the confirmation dialog.
        If RaderLV.SelectedItems.Count = 0 Then Exit Sub
        If MessageBox.Show("Vill du verkligen radera denna rad permanent ?", "Kontrollfråga", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
            cnn = New OdbcConnection(konstr)
            cnn.Open()

            Dim command As New OdbcCommand("DELETE FROM lonarkiv Where radid = ? And clientid = ? ", cnn)
            ' The key is the radid kept in the item's Name. The clientid condition limits the
            ' delete to the current client.
            command.Parameters.AddWithValue("@radid", RaderLV.SelectedItems(0).Name)
            command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
            command.ExecuteNonQuery()

            cnn.Close()
            ' Relisting removes the deleted row from the view.
            visarader()
        End If
    End Sub

    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub
End Class
