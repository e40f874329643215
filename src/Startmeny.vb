Imports System.Data.Odbc
Imports System.IO
Imports System.Net
Public Class Startmeny
 
    Private Sub Startmeny_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim screenBounds As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Centres the form in the working area, which leaves out the taskbar: with a
        ' 1040-pixel-high area and a 400-pixel form, Top = 520 - 200 = 320, and CInt rounds any
        ' half-pixel result.
        Me.Top = CInt(screenBounds.Height / 2 - Me.Height / 2)
        Me.Left = CInt(screenBounds.Width / 2 - Me.Width / 2)
        Ver.Text = "Version: " & vernr
        Huvud.Text = Prognamn & " - " & "Startmeny"
        datum.Text = MDlib.today
        KlientIdl.Text = "KlientID:" & MDlib.KlientID
        odbcsource.Text = "ODBCsource:" & MDlib.odbcsourcer
        databas.Text = "Databasnamn:" & MDlib.databasnamn
        Gnamn.Text = Firmanamn
        TdTb.Text = MDlib.today
        'hampta menyversion
        checkmeny = hamptaversion("DradariaMENY")

        Cursor.Current = Cursors.WaitCursor
        ' MenyInfo.cfg is read after the database version is fetched and before the comparison
        ' below, so the comparison sees the result of this read.
        lasmenyversion()
        ' jämför versioner
        If checkmeny > menuversion Then
            uppdateramenyprogram()

        End If
        Cursor.Current = Cursors.Default
        ' The two KlientID tests are exclusive: "LS" skips the message lookup and downloads its
        ' menu text instead, and no error handler in this method catches a failure in that
        ' download.
        If KlientID <> "LS" Then
            hamptamessage()
        End If
        If KlientID = "LS" Then
            uppdateramenytext()
        End If
              

    End Sub
    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        ' Starts the menu program from the sokvag folder, then closes Foretag and this form.
        Process.Start(sokvag & "DradariaMeny.exe")
        Foretag.Close()
        Me.Close()
    End Sub

    Private Sub KodregisterK_Click(sender As Object, e As EventArgs) Handles KodregisterK.Click
        ' Show on the default form instance reuses that single instance, so a second click does
        ' not open a second copy.
        Kodregister.Show()
    End Sub

    Private Sub AnställningsregK_Click(sender As Object, e As EventArgs) Handles AnställningsregK.Click
        Anställningsreg.Show()
    End Sub

    Private Sub RapporterK_Click(sender As Object, e As EventArgs) Handles RapporterK.Click
        RapporterF.Show()
    End Sub

    Private Sub UtbetalningarK_Click(sender As Object, e As EventArgs) Handles UtbetalningarK.Click
        UtbetalningarF.Show()
    End Sub

    Private Sub TdTb_LostFocus(sender As Object, e As EventArgs) Handles TdTb.LostFocus
        On Error GoTo L0
        ' Assigning the text to a Date forces a conversion; if it fails, On Error jumps to L0, so
        ' Test serves only as a check.
        Dim Test As Date = TdTb.Text
        Exit Sub
L0:
        ' Setting Text here also fires TdTb_TextChanged, which writes the same yyyy-MM-dd value to
        ' today.
        TdTb.Text = Format(Now, "yyyy-MM-dd")
        today =Format(Now, "yyyy-MM-dd")
    End Sub

    Private Sub TdTb_TextChanged(sender As Object, e As EventArgs) Handles TdTb.TextChanged
        ' Runs on every keystroke, so today can hold a partial or invalid date until LostFocus
        ' checks it.
        today = TdTb.Text
    End Sub
    Private Sub Huvud_Click(sender As Object, e As EventArgs) Handles Huvud.Click
        GrundinfoF.Show()
        ' BringToFront lifts the form above others when it was already open behind them.
        GrundinfoF.BringToFront()
    End Sub
    ''' <summary>
    ''' Returns AktuellVersion for the given Programnamn, or an empty string when no row matches;
    ''' with several matching rows the last one read wins. The DSN is fixed here rather than taken
    ''' from MDlib.odbcsourcer.
    ''' </summary>
    Public Function hamptaversion(ByVal kod As String)
        Dim Logindatavadmin As String = "DradariaODBC"
        Dim hittad As Object = ""

        Dim myconnectionstring As String
        Dim MyConnection As Odbc.OdbcConnection
        Dim Dr As Data.Odbc.OdbcDataReader
        Dim MyCommand As Data.Odbc.OdbcCommand
        Dim SqlCmd As String


        ' The password is the settings file's, as for every other connection.
        myconnectionstring = "DSN=" & Logindatavadmin & "; Database=SiteInfo" & ";Uid=v2000" _
            & ";Pwd=" & odbclosen
        MyConnection = New Data.Odbc.OdbcConnection(myconnectionstring)

        MyConnection.Open()

        SqlCmd = "SELECT * FROM ProgramVersionReg"
        SqlCmd = SqlCmd & " WHERE "

        SqlCmd = SqlCmd & " Programnamn = ?  "

        MyCommand = New Data.Odbc.OdbcCommand(SqlCmd, MyConnection)
        ' ODBC markers are positional, so the "?" name is not used for matching and the value
        ' binds to the single marker in the WHERE clause.
        MyCommand.Parameters.AddWithValue("?", kod)
        ' CloseConnection closes the connection when the reader is closed; the reader is never
        ' closed here, and the connection is closed directly after the loop.
        Dr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
        If Dr.HasRows = False Then

        Else
            Do While Dr.Read()
                hittad = Dr("AktuellVersion")
            Loop

        End If
        MyConnection.Close()
        Return hittad

    End Function
    Public Shared Sub lasmenyversion()
        Try
            ' Open the file to read from.
            Using sr As New System.IO.StreamReader(sokvag & "MenyInfo.cfg")
                Dim s As String
                Do
                    ' ReadLine returns Nothing at end of file, and parserad is still called once
                    ' with that Nothing before Loop Until ends the loop.
                    s = sr.ReadLine()
                    parserad(s)

                Loop Until s Is Nothing
            End Using
        Catch e As Exception

            ' Let the user know what went wrong.
            Console.WriteLine("The file could not be read:")
            Console.WriteLine(e.Message)
        End Try

    End Sub
    Public Sub uppdateramenyprogram()
        ' Any failure while connecting, downloading or writing jumps to UpdateError, which shows
        ' the close-window message and closes this form.
        On Error GoTo UpdateError
        Dim ftpfullpath As String
        Dim ftplokalpath As String
        ftpfullpath = "ftp://ftp.updates.example/downloads/DradariaMeny.exe"
        ' FileMode.Create below truncates an existing DradariaMeny.exe in sokvag before the
        ' download is written into it.
        ftplokalpath = sokvag & "\DradariaMeny.exe"
        Dim request As FtpWebRequest = CType(WebRequest.Create(ftpfullpath), FtpWebRequest)
        Console.WriteLine("Downloading: " & ftpfullpath)
        ' The login comes from the settings file, and goes over TLS to the server whose certificate
        ' is checked.
        request.Credentials = New NetworkCredential(ftpanvandare, ftplosen)
        request.EnableSsl = True
        request.KeepAlive = False
        request.UseBinary = True
        request.Method = WebRequestMethods.Ftp.DownloadFile
        Using response2 As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Using responseStream As Stream = response2.GetResponseStream()
                Using fs As New FileStream(ftplokalpath, FileMode.Create)
                    ' Copies in 2048-byte chunks; the final Read returns 0, so one zero-length
                    ' write happens before the loop stops.
                    Dim buffer As Byte() = New Byte(2047) {}
                    Dim read As Integer = 0
                    Do
                        read = responseStream.Read(buffer, 0, buffer.Length)
                        fs.Write(buffer, 0, read)
                        Console.Write(".")
                    Loop While read <> 0
                    responseStream.Close()
                    fs.Flush()
                    fs.Close()
                End Using
                responseStream.Close()
            End Using
        End Using
        MessageBox.Show("Meny uppdateringen utfört!")
        Exit Sub
UpdateError:
        MessageBox.Show("Var god och stäng 'DradariaDotNet startmeny' fönstret, för att möjliggör programuppdatering!")

        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the message addressed to this KlientID when today's date lies within its DateFrom to
    ''' DateTom range. Only the last row read is used, and the method returns quietly when there are
    ''' no rows.
    ''' </summary>
    Public Sub hamptamessage()
        Dim Meddelande As String = ""
        Dim Dateftom As String = ""
        Dim Datetom As String = ""
        Dim tididag As String


        Dim myconnectionstring As String
        Dim MyConnection As Odbc.OdbcConnection
        Dim Dr As Data.Odbc.OdbcDataReader
        Dim MyCommand As Data.Odbc.OdbcCommand
        Dim SqlCmd As String


        myconnectionstring = "DSN=" & MDlib.odbcsourcer & "; Database=SiteInfo" & ";Uid=v2000" _
            & ";Pwd=" & MDlib.odbclosen
        MyConnection = New Data.Odbc.OdbcConnection(myconnectionstring)

        MyConnection.Open()

        SqlCmd = "SELECT * FROM MessagesDradaria"
        SqlCmd = SqlCmd & " WHERE "

        SqlCmd = SqlCmd & " Mottagare = ?  "

        MyCommand = New Data.Odbc.OdbcCommand(SqlCmd, MyConnection)
        MyCommand.Parameters.AddWithValue("?", MDlib.KlientID)
        Dr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
        If Dr.HasRows = False Then
            MyConnection.Close()
            Exit Sub

        Else
            Do While Dr.Read()
                Meddelande = Dr("Meddelande")
                Dateftom = Dr("DateFrom")
                Datetom = Dr("DateTom")
            Loop

        End If
        MyConnection.Close()
        ' Today's date is formatted as a yyyy-MM-dd string so that it can be compared with
        ' DateFrom and DateTom as text.
        tididag = Format(Now, "yyyy-MM-dd")

        Dim titel As String = "System meddelande till " & Firmanamn & "- Visas tom " & Datetom
        Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
        Dim icon As MessageBoxIcon = MessageBoxIcon.Information

        ' The dates are compared as strings, which orders them correctly only because yyyy-MM-dd
        ' puts year, then month, then day. DateFrom and DateTom must be stored in the same form,
        ' and both ends of the range are inclusive.
        If tididag >= Dateftom And tididag <= Datetom Then
            MessageBox.Show(Meddelande, titel, buttons, icon)
            Return

        End If

    End Sub
    ''' <summary>
    ''' Downloads MENULS.txt and stores it as MENU.txt in sokvag, overwriting any earlier copy.
    ''' Unlike uppdateramenyprogram, it has no error handler, so FTP or file errors pass to the
    ''' caller.
    ''' </summary>
    Public Sub uppdateramenytext()
        Dim ftpfullpath As String
        Dim ftplokalpath As String
        ftpfullpath = "ftp://ftp.updates.example/downloads/MENULS.txt"
        ftplokalpath = MDlib.sokvag & "\MENU.txt"
        Dim request As FtpWebRequest = CType(WebRequest.Create(ftpfullpath), FtpWebRequest)
        Console.WriteLine("Downloading: " & ftpfullpath)
        ' The login comes from the settings file, and goes over TLS to the server whose certificate
        ' is checked.
        request.Credentials = New NetworkCredential(ftpanvandare, ftplosen)
        request.EnableSsl = True
        request.KeepAlive = False
        request.UseBinary = True
        request.Method = WebRequestMethods.Ftp.DownloadFile

        Using response2 As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Using responseStream As Stream = response2.GetResponseStream()
                Using fs As New FileStream(ftplokalpath, FileMode.Create)
                    Dim buffer As Byte() = New Byte(2047) {}
                    Dim read As Integer = 0
                    Do
                        read = responseStream.Read(buffer, 0, buffer.Length)
                        fs.Write(buffer, 0, read)
                        Console.Write(".")

                    Loop While read <> 0
                    responseStream.Close()
                    fs.Flush()
                    fs.Close()
                End Using
                responseStream.Close()
            End Using
        End Using

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
