Imports System.Data.Odbc

''' <summary>
''' A form for editing the current client's company details: name, three postal address lines and
''' phone number. On load, the boxes are filled from the shared variables. Each TextChanged handler
''' writes its variable back immediately. Other forms that read these variables, such as the
''' report's printed header, therefore see edits before Spara is pressed. Spara replaces the
''' grundinfo row for the client.
''' </summary>
Public Class GrundinfoF

    ''' <summary>
    ''' Saves the client's company details the way sparakod saves a code: the row for this client is
    ''' deleted and one new row inserted.
    ''' </summary>
    Private Sub sparagrundinfo()
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        ' The row is matched on clientid alone, so each client holds at most one grundinfo row
        ' after a save.
        SQL = "DELETE FROM grundinfo Where clientid = ? "
        Dim command As OdbcCommand
        command = New OdbcCommand(SQL, cnn)
        command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        command.ExecuteNonQuery()

        ' Six markers for six columns, bound in order. There is no transaction, so a failed insert
        ' leaves the client with no row.
        SQL = "INSERT INTO grundinfo (clientid,firmanamn,postadress1,postadress2,postadress3,telefon) VALUES (?,?,?,?,?,?);"
        command = New OdbcCommand(SQL, cnn)
        command.Parameters.AddWithValue("@clientid", If(KlientID, ""))
        command.Parameters.AddWithValue("@firmanamn", If(Firmanamn, ""))
        command.Parameters.AddWithValue("@postadress1", If(Postadress1, ""))
        command.Parameters.AddWithValue("@postadress2", If(Postadress2, ""))
        command.Parameters.AddWithValue("@postadress3", If(Postadress3, ""))
        command.Parameters.AddWithValue("@telefon", If(telefon, ""))
        command.ExecuteNonQuery()

        cnn.Close()
    End Sub

    Private Sub GrundinfoF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each assignment raises the matching TextChanged, which writes the same value back into
        ' its variable.
        FirmanamnTB.Text = Firmanamn
        Postadress1TB.Text = Postadress1
        Postadress2TB.Text = Postadress2
        Postadress3TB.Text = Postadress3
        TelefonTB.Text = telefon
    End Sub

    Private Sub FirmanamnTB_TextChanged(sender As Object, e As EventArgs) Handles FirmanamnTB.TextChanged
        Firmanamn = FirmanamnTB.Text
    End Sub

    Private Sub Postadress1TB_TextChanged(sender As Object, e As EventArgs) Handles Postadress1TB.TextChanged
        Postadress1 = Postadress1TB.Text
    End Sub

    Private Sub Postadress2TB_TextChanged(sender As Object, e As EventArgs) Handles Postadress2TB.TextChanged
        Postadress2 = Postadress2TB.Text
    End Sub

    Private Sub Postadress3TB_TextChanged(sender As Object, e As EventArgs) Handles Postadress3TB.TextChanged
        Postadress3 = Postadress3TB.Text
    End Sub

    Private Sub TelefonTB_TextChanged(sender As Object, e As EventArgs) Handles TelefonTB.TextChanged
        telefon = TelefonTB.Text
    End Sub

    Private Sub Spara_Click(sender As Object, e As EventArgs) Handles Spara.Click
        ' Saves the shared variables, which mirror the boxes through the handlers above.
        sparagrundinfo()
    End Sub

    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub
End Class
