Imports System.Data.Odbc
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs each test's body on a thread of its own, as the program's UI thread, starts the program as
''' it starts, answers its modal dialogs and reaches the test database.
''' </summary>
Module Hjalp
    ''' <summary>The button that each modal dialog is answered with; one without it is closed.</summary>
    Public Svar As String
    ''' <summary>Each dialog answered: its caption, a bar, its message.</summary>
    Public Dialoger As New List(Of String)

    Public ReadOnly Property Formular As Global.WindowsApplication1.My.MyProject.MyForms
        Get
            Return Global.WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Programmapp As String = IO.Path.GetDirectoryName(GetType(Foretag).Assembly.Location) & IO.Path.DirectorySeparatorChar

    Sub Kor(body As Action)
        Dim fel As Exception = Nothing
        Svar = "OK"
        Dialoger.Clear()
        Dim t As New Thread(Sub()
                                Dim klocka As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler klocka.Tick, AddressOf Svara
                                klocka.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    fel = ex
                                Finally
                                    klocka.Stop()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If fel IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(fel).Throw()
    End Sub

    ''' <summary>The dialogs shown at the last tick; a dialog is answered a tick after it shows, once it has drawn.</summary>
    Private Visade As New List(Of Form)

    Private Sub Svara(sender As Object, e As EventArgs)
        Dim nyss As New List(Of Form)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible Then
                If Not Visade.Contains(f) Then
                    nyss.Add(f)
                    Continue For
                End If
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
                Dialoger.Add(f.Text & "|" & text)
                Dim knapp = Knappar(f).FirstOrDefault(Function(b) b.Text = Svar)
                If knapp IsNot Nothing Then knapp.PerformClick() Else f.Close()
            End If
        Next
        Visade = nyss
    End Sub

    Private Function Knappar(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button).Concat(c.Controls.Cast(Of Control).SelectMany(Function(b) Knappar(b)))
    End Function

    ''' <summary>Lets the form's queued events run.</summary>
    Sub Vanta(Optional ms As Integer = 300)
        Dim slut = Now.AddMilliseconds(ms)
        Do While Now < slut
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Starts the program as its start form does, for this client ID in MenyInfo.cfg and any lines added last.</summary>
    Sub Starta(klient As String, Optional tillagg As String = "")
        Dim cfg = Programmapp & "MenyInfo.cfg"
        Dim orginal = IO.File.ReadAllText(cfg)
        IO.File.WriteAllText(cfg, orginal.Replace("ClientID=01", "ClientID=" & klient) & tillagg)
        Try
            Formular.Foretag.Show()
            Vanta()
        Finally
            IO.File.WriteAllText(cfg, orginal)
        End Try
    End Sub

    Function Sql(text As String, ParamArray varden() As Object) As DataTable
        Using cnn As New OdbcConnection("DSN=LonODBC;Database=Lon;Uid=v2000;Pwd=<db-password>")
            cnn.Open()
            Dim cmd As New OdbcCommand(text, cnn)
            For Each v In varden
                cmd.Parameters.AddWithValue("?", v)
            Next
            Dim tabell As New DataTable()
            tabell.Load(cmd.ExecuteReader())
            Return tabell
        End Using
    End Function

    ''' <summary>Empties the test client's rows, and those of the other client that tests use.</summary>
    Sub Rensa()
        For Each tabell In {"lonkodreg", "lonanstreg", "lonarkiv", "nummerserier", "grundinfo"}
            Sql("DELETE FROM " & tabell & " WHERE clientid IN ('TEST', 'ANNAN')")
        Next
    End Sub

    Sub KlickaEnter(ruta As TextBox, text As String)
        ruta.Text = text
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ruta, {New KeyEventArgs(Keys.Enter)})
    End Sub
End Module

Module Utskrifter
    ''' <summary>Runs what prints, waits for the PDF printer's new file and returns its text.</summary>
    Function Utskrift(skriv As Action) As String
        Dim mapp = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(mapp)
        Dim fore = IO.Directory.GetFiles(mapp, "*.pdf")
        skriv()
        For i = 1 To 300
            Vanta(100)
            Dim nya = IO.Directory.GetFiles(mapp, "*.pdf").Except(fore).ToList()
            If nya.Count > 0 Then
                Dim storlek As Long = -1
                Do While storlek <> New IO.FileInfo(nya(0)).Length
                    storlek = New IO.FileInfo(nya(0)).Length
                    Vanta(1000)
                Loop
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & nya(0) & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                Return p.StandardOutput.ReadToEnd()
            End If
        Next
        Return Nothing
    End Function
End Module
