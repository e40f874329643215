Imports System.Data.Odbc

Public Class KodlistaF

    ''' <summary>
    ''' Lists the client's codes in kkodid order.
    ''' </summary>
    Private Sub KodlistaF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim konstr As String
        Dim cnn As OdbcConnection
        Dim SQL As String

        konstr = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        cnn = New OdbcConnection(konstr)
        cnn.Open()

        SQL = "SELECT kkodid, kkodnamn FROM lonkodreg WHERE ClientID = ? ORDER BY kkodid asc "
        Dim command As New OdbcCommand(SQL, cnn)
        command.Parameters.AddWithValue("@ClientID", If(KlientID, ""))
        Dim dr As OdbcDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
        While dr.Read()
            KodLV.Items.Add(nullhantering(dr("kkodid"), "S")).SubItems.Add(nullhantering(dr("kkodnamn"), "S"))
        End While
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Double-click or Enter chooses a code. Kodregister's Activated handler then closes the list
    ''' and loads that code.
    ''' </summary>
    Private Sub KodLV_ItemActivate(sender As Object, e As EventArgs) Handles KodLV.ItemActivate
        kkodid = KodLV.SelectedItems(0).Text
        fran = "Kodlista"
        Kodregister.Activate()
        Kodregister.BringToFront()
    End Sub
End Class
