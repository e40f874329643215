<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Anställningsreg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Huvud = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.aanstnrTB = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.anamnTB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.aadress1TB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.aadress2TB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.apostnrTB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.aortTB = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.alandTB = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ateleTB = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.agsmTB = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.aepostTB = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.apersonnrTB = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.aanstdatumTB = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.aanstslutTB = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.aejaktivTB = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.aanstformTB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.aansttypTB = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.aanststatTB = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.akontoTB = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.afackTB = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.afackkodTB = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.akomunskattTB = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.akolumnTB = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ajamkningstypTB = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ajamkningsvardeTB = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.aarbavgiftTB = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.aakumlonTB = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.aakumskattTB = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.asenastelonTB = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.alonperiodTB = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.asparsemdagarTB = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.asparsemkrTB = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.asemdagarTB = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.asemkrTB = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.afronfronTB = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.afrontomTB = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.afronorsakTB = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.aannatTB = New System.Windows.Forms.TextBox()
        Me.Bak = New System.Windows.Forms.Button()
        Me.Fram = New System.Windows.Forms.Button()
        Me.Spara = New System.Windows.Forms.Button()
        Me.Radera = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.KlientIdl = New System.Windows.Forms.Label()
        Me.databas = New System.Windows.Forms.Label()
        Me.odbcsource = New System.Windows.Forms.Label()
        Me.Gnamn = New System.Windows.Forms.Label()
        Me.datum = New System.Windows.Forms.Label()
        Me.Ver = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Huvud
        '
        Me.Huvud.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Huvud.ForeColor = System.Drawing.Color.Maroon
        Me.Huvud.Location = New System.Drawing.Point(10, 10)
        Me.Huvud.Name = "Huvud"
        Me.Huvud.Size = New System.Drawing.Size(860, 40)
        Me.Huvud.TabIndex = 0
        Me.Huvud.Text = "Anställningsregister"
        Me.Huvud.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anställningsnr"
        '
        'aanstnrTB
        '
        Me.aanstnrTB.Location = New System.Drawing.Point(150, 62)
        Me.aanstnrTB.Name = "aanstnrTB"
        Me.aanstnrTB.Size = New System.Drawing.Size(140, 20)
        Me.aanstnrTB.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Namn"
        '
        'anamnTB
        '
        Me.anamnTB.Location = New System.Drawing.Point(150, 88)
        Me.anamnTB.Name = "anamnTB"
        Me.anamnTB.Size = New System.Drawing.Size(140, 20)
        Me.anamnTB.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Adress 1"
        '
        'aadress1TB
        '
        Me.aadress1TB.Location = New System.Drawing.Point(150, 114)
        Me.aadress1TB.Name = "aadress1TB"
        Me.aadress1TB.Size = New System.Drawing.Size(140, 20)
        Me.aadress1TB.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Adress 2"
        '
        'aadress2TB
        '
        Me.aadress2TB.Location = New System.Drawing.Point(150, 140)
        Me.aadress2TB.Name = "aadress2TB"
        Me.aadress2TB.Size = New System.Drawing.Size(140, 20)
        Me.aadress2TB.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Postnr"
        '
        'apostnrTB
        '
        Me.apostnrTB.Location = New System.Drawing.Point(150, 166)
        Me.apostnrTB.Name = "apostnrTB"
        Me.apostnrTB.Size = New System.Drawing.Size(140, 20)
        Me.apostnrTB.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Ort"
        '
        'aortTB
        '
        Me.aortTB.Location = New System.Drawing.Point(150, 192)
        Me.aortTB.Name = "aortTB"
        Me.aortTB.Size = New System.Drawing.Size(140, 20)
        Me.aortTB.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Land"
        '
        'alandTB
        '
        Me.alandTB.Location = New System.Drawing.Point(150, 218)
        Me.alandTB.Name = "alandTB"
        Me.alandTB.Size = New System.Drawing.Size(140, 20)
        Me.alandTB.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Telefon"
        '
        'ateleTB
        '
        Me.ateleTB.Location = New System.Drawing.Point(150, 244)
        Me.ateleTB.Name = "ateleTB"
        Me.ateleTB.Size = New System.Drawing.Size(140, 20)
        Me.ateleTB.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 273)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Mobil"
        '
        'agsmTB
        '
        Me.agsmTB.Location = New System.Drawing.Point(150, 270)
        Me.agsmTB.Name = "agsmTB"
        Me.agsmTB.Size = New System.Drawing.Size(140, 20)
        Me.agsmTB.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 299)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "E-post"
        '
        'aepostTB
        '
        Me.aepostTB.Location = New System.Drawing.Point(150, 296)
        Me.aepostTB.Name = "aepostTB"
        Me.aepostTB.Size = New System.Drawing.Size(140, 20)
        Me.aepostTB.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 325)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Personnr"
        '
        'apersonnrTB
        '
        Me.apersonnrTB.Location = New System.Drawing.Point(150, 322)
        Me.apersonnrTB.Name = "apersonnrTB"
        Me.apersonnrTB.Size = New System.Drawing.Size(140, 20)
        Me.apersonnrTB.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 351)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Anställningsdatum"
        '
        'aanstdatumTB
        '
        Me.aanstdatumTB.Location = New System.Drawing.Point(150, 348)
        Me.aanstdatumTB.Name = "aanstdatumTB"
        Me.aanstdatumTB.Size = New System.Drawing.Size(140, 20)
        Me.aanstdatumTB.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 377)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Anställning slut"
        '
        'aanstslutTB
        '
        Me.aanstslutTB.Location = New System.Drawing.Point(150, 374)
        Me.aanstslutTB.Name = "aanstslutTB"
        Me.aanstslutTB.Size = New System.Drawing.Size(140, 20)
        Me.aanstslutTB.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(300, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Ej aktiv"
        '
        'aejaktivTB
        '
        Me.aejaktivTB.Location = New System.Drawing.Point(440, 62)
        Me.aejaktivTB.Name = "aejaktivTB"
        Me.aejaktivTB.Size = New System.Drawing.Size(140, 20)
        Me.aejaktivTB.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(300, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Anställningsform"
        '
        'aanstformTB
        '
        Me.aanstformTB.Location = New System.Drawing.Point(440, 88)
        Me.aanstformTB.Name = "aanstformTB"
        Me.aanstformTB.Size = New System.Drawing.Size(140, 20)
        Me.aanstformTB.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(300, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Anställningstyp"
        '
        'aansttypTB
        '
        Me.aansttypTB.Location = New System.Drawing.Point(440, 114)
        Me.aansttypTB.Name = "aansttypTB"
        Me.aansttypTB.Size = New System.Drawing.Size(140, 20)
        Me.aansttypTB.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(300, 143)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Anställningsstatus"
        '
        'aanststatTB
        '
        Me.aanststatTB.Location = New System.Drawing.Point(440, 140)
        Me.aanststatTB.Name = "aanststatTB"
        Me.aanststatTB.Size = New System.Drawing.Size(140, 20)
        Me.aanststatTB.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(300, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Bankkonto"
        '
        'akontoTB
        '
        Me.akontoTB.Location = New System.Drawing.Point(440, 166)
        Me.akontoTB.Name = "akontoTB"
        Me.akontoTB.Size = New System.Drawing.Size(140, 20)
        Me.akontoTB.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(300, 195)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Fack"
        '
        'afackTB
        '
        Me.afackTB.Location = New System.Drawing.Point(440, 192)
        Me.afackTB.Name = "afackTB"
        Me.afackTB.Size = New System.Drawing.Size(140, 20)
        Me.afackTB.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(300, 221)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Fackkod"
        '
        'afackkodTB
        '
        Me.afackkodTB.Location = New System.Drawing.Point(440, 218)
        Me.afackkodTB.Name = "afackkodTB"
        Me.afackkodTB.Size = New System.Drawing.Size(140, 20)
        Me.afackkodTB.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(300, 247)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Kommunskatt"
        '
        'akomunskattTB
        '
        Me.akomunskattTB.Location = New System.Drawing.Point(440, 244)
        Me.akomunskattTB.Name = "akomunskattTB"
        Me.akomunskattTB.Size = New System.Drawing.Size(140, 20)
        Me.akomunskattTB.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(300, 273)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Skattekolumn"
        '
        'akolumnTB
        '
        Me.akolumnTB.Location = New System.Drawing.Point(440, 270)
        Me.akolumnTB.Name = "akolumnTB"
        Me.akolumnTB.Size = New System.Drawing.Size(140, 20)
        Me.akolumnTB.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(300, 299)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Jämkningstyp"
        '
        'ajamkningstypTB
        '
        Me.ajamkningstypTB.Location = New System.Drawing.Point(440, 296)
        Me.ajamkningstypTB.Name = "ajamkningstypTB"
        Me.ajamkningstypTB.Size = New System.Drawing.Size(140, 20)
        Me.ajamkningstypTB.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(300, 325)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Jämkningsvärde"
        '
        'ajamkningsvardeTB
        '
        Me.ajamkningsvardeTB.Location = New System.Drawing.Point(440, 322)
        Me.ajamkningsvardeTB.Name = "ajamkningsvardeTB"
        Me.ajamkningsvardeTB.Size = New System.Drawing.Size(140, 20)
        Me.ajamkningsvardeTB.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(300, 351)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Arbetsgivaravgift"
        '
        'aarbavgiftTB
        '
        Me.aarbavgiftTB.Location = New System.Drawing.Point(440, 348)
        Me.aarbavgiftTB.Name = "aarbavgiftTB"
        Me.aarbavgiftTB.Size = New System.Drawing.Size(140, 20)
        Me.aarbavgiftTB.TabIndex = 25
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(300, 377)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Ackumulerad lön"
        '
        'aakumlonTB
        '
        Me.aakumlonTB.Location = New System.Drawing.Point(440, 374)
        Me.aakumlonTB.Name = "aakumlonTB"
        Me.aakumlonTB.Size = New System.Drawing.Size(140, 20)
        Me.aakumlonTB.TabIndex = 26
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(590, 65)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Ackumulerad skatt"
        '
        'aakumskattTB
        '
        Me.aakumskattTB.Location = New System.Drawing.Point(730, 62)
        Me.aakumskattTB.Name = "aakumskattTB"
        Me.aakumskattTB.Size = New System.Drawing.Size(140, 20)
        Me.aakumskattTB.TabIndex = 27
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(590, 91)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Senaste lön"
        '
        'asenastelonTB
        '
        Me.asenastelonTB.Location = New System.Drawing.Point(730, 88)
        Me.asenastelonTB.Name = "asenastelonTB"
        Me.asenastelonTB.Size = New System.Drawing.Size(140, 20)
        Me.asenastelonTB.TabIndex = 28
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(590, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Löneperiod"
        '
        'alonperiodTB
        '
        Me.alonperiodTB.Location = New System.Drawing.Point(730, 114)
        Me.alonperiodTB.Name = "alonperiodTB"
        Me.alonperiodTB.Size = New System.Drawing.Size(140, 20)
        Me.alonperiodTB.TabIndex = 29
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(590, 143)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Sparade semesterdagar"
        '
        'asparsemdagarTB
        '
        Me.asparsemdagarTB.Location = New System.Drawing.Point(730, 140)
        Me.asparsemdagarTB.Name = "asparsemdagarTB"
        Me.asparsemdagarTB.Size = New System.Drawing.Size(140, 20)
        Me.asparsemdagarTB.TabIndex = 30
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(590, 169)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Sparad semester kr"
        '
        'asparsemkrTB
        '
        Me.asparsemkrTB.Location = New System.Drawing.Point(730, 166)
        Me.asparsemkrTB.Name = "asparsemkrTB"
        Me.asparsemkrTB.Size = New System.Drawing.Size(140, 20)
        Me.asparsemkrTB.TabIndex = 31
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(590, 195)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Semesterdagar"
        '
        'asemdagarTB
        '
        Me.asemdagarTB.Location = New System.Drawing.Point(730, 192)
        Me.asemdagarTB.Name = "asemdagarTB"
        Me.asemdagarTB.Size = New System.Drawing.Size(140, 20)
        Me.asemdagarTB.TabIndex = 32
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(590, 221)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Semester kr"
        '
        'asemkrTB
        '
        Me.asemkrTB.Location = New System.Drawing.Point(730, 218)
        Me.asemkrTB.Name = "asemkrTB"
        Me.asemkrTB.Size = New System.Drawing.Size(140, 20)
        Me.asemkrTB.TabIndex = 33
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(590, 247)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Frånvaro från"
        '
        'afronfronTB
        '
        Me.afronfronTB.Location = New System.Drawing.Point(730, 244)
        Me.afronfronTB.Name = "afronfronTB"
        Me.afronfronTB.Size = New System.Drawing.Size(140, 20)
        Me.afronfronTB.TabIndex = 34
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(590, 273)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Frånvaro tom"
        '
        'afrontomTB
        '
        Me.afrontomTB.Location = New System.Drawing.Point(730, 270)
        Me.afrontomTB.Name = "afrontomTB"
        Me.afrontomTB.Size = New System.Drawing.Size(140, 20)
        Me.afrontomTB.TabIndex = 35
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(590, 299)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Frånvaroorsak"
        '
        'afronorsakTB
        '
        Me.afronorsakTB.Location = New System.Drawing.Point(730, 296)
        Me.afronorsakTB.Name = "afronorsakTB"
        Me.afronorsakTB.Size = New System.Drawing.Size(140, 20)
        Me.afronorsakTB.TabIndex = 36
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(590, 325)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Annat"
        '
        'aannatTB
        '
        Me.aannatTB.Location = New System.Drawing.Point(730, 322)
        Me.aannatTB.Name = "aannatTB"
        Me.aannatTB.Size = New System.Drawing.Size(140, 20)
        Me.aannatTB.TabIndex = 37
        '
        'Bak
        '
        Me.Bak.Location = New System.Drawing.Point(10, 410)
        Me.Bak.Name = "Bak"
        Me.Bak.Size = New System.Drawing.Size(46, 25)
        Me.Bak.TabIndex = 38
        Me.Bak.Text = "Bak"
        Me.Bak.UseVisualStyleBackColor = True
        '
        'Fram
        '
        Me.Fram.Location = New System.Drawing.Point(60, 410)
        Me.Fram.Name = "Fram"
        Me.Fram.Size = New System.Drawing.Size(47, 25)
        Me.Fram.TabIndex = 39
        Me.Fram.Text = "Fram"
        Me.Fram.UseVisualStyleBackColor = True
        '
        'Spara
        '
        Me.Spara.Location = New System.Drawing.Point(300, 410)
        Me.Spara.Name = "Spara"
        Me.Spara.Size = New System.Drawing.Size(98, 25)
        Me.Spara.TabIndex = 40
        Me.Spara.Text = "Spara"
        Me.Spara.UseVisualStyleBackColor = True
        '
        'Radera
        '
        Me.Radera.Location = New System.Drawing.Point(402, 410)
        Me.Radera.Name = "Radera"
        Me.Radera.Size = New System.Drawing.Size(70, 25)
        Me.Radera.TabIndex = 41
        Me.Radera.Text = "Radera"
        Me.Radera.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Location = New System.Drawing.Point(772, 410)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 42
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'KlientIdl
        '
        Me.KlientIdl.ForeColor = System.Drawing.Color.Gray
        Me.KlientIdl.AutoSize = True
        Me.KlientIdl.Location = New System.Drawing.Point(10, 445)
        Me.KlientIdl.Name = "KlientIdl"
        '
        'databas
        '
        Me.databas.ForeColor = System.Drawing.Color.Gray
        Me.databas.AutoSize = True
        Me.databas.Location = New System.Drawing.Point(10, 460)
        Me.databas.Name = "databas"
        '
        'odbcsource
        '
        Me.odbcsource.ForeColor = System.Drawing.Color.Gray
        Me.odbcsource.AutoSize = True
        Me.odbcsource.Location = New System.Drawing.Point(10, 475)
        Me.odbcsource.Name = "odbcsource"
        '
        'Gnamn
        '
        Me.Gnamn.ForeColor = System.Drawing.Color.Gray
        Me.Gnamn.AutoSize = True
        Me.Gnamn.Location = New System.Drawing.Point(10, 490)
        Me.Gnamn.Name = "Gnamn"
        '
        'datum
        '
        Me.datum.ForeColor = System.Drawing.Color.Gray
        Me.datum.AutoSize = True
        Me.datum.Location = New System.Drawing.Point(300, 445)
        Me.datum.Name = "datum"
        '
        'Ver
        '
        Me.Ver.ForeColor = System.Drawing.Color.Gray
        Me.Ver.AutoSize = True
        Me.Ver.Location = New System.Drawing.Point(300, 460)
        Me.Ver.Name = "Ver"
        '
        'Anställningsreg
        '
        Me.ClientSize = New System.Drawing.Size(880, 510)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.datum)
        Me.Controls.Add(Me.Gnamn)
        Me.Controls.Add(Me.odbcsource)
        Me.Controls.Add(Me.databas)
        Me.Controls.Add(Me.KlientIdl)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Radera)
        Me.Controls.Add(Me.Spara)
        Me.Controls.Add(Me.Fram)
        Me.Controls.Add(Me.Bak)
        Me.Controls.Add(Me.aannatTB)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.afronorsakTB)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.afrontomTB)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.afronfronTB)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.asemkrTB)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.asemdagarTB)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.asparsemkrTB)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.asparsemdagarTB)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.alonperiodTB)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.asenastelonTB)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.aakumskattTB)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.aakumlonTB)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.aarbavgiftTB)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ajamkningsvardeTB)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ajamkningstypTB)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.akolumnTB)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.akomunskattTB)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.afackkodTB)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.afackTB)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.akontoTB)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.aanststatTB)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.aansttypTB)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.aanstformTB)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.aejaktivTB)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.aanstslutTB)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.aanstdatumTB)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.apersonnrTB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.aepostTB)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.agsmTB)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ateleTB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.alandTB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.aortTB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.apostnrTB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.aadress2TB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.aadress1TB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.anamnTB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.aanstnrTB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Huvud)
        Me.Name = "Anställningsreg"
        Me.Text = "Anställningsregister"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Huvud As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aanstnrTB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents anamnTB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents aadress1TB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents aadress2TB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents apostnrTB As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents aortTB As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents alandTB As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ateleTB As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents agsmTB As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents aepostTB As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents apersonnrTB As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents aanstdatumTB As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents aanstslutTB As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents aejaktivTB As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents aanstformTB As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents aansttypTB As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents aanststatTB As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents akontoTB As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents afackTB As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents afackkodTB As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents akomunskattTB As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents akolumnTB As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ajamkningstypTB As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ajamkningsvardeTB As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents aarbavgiftTB As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents aakumlonTB As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents aakumskattTB As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents asenastelonTB As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents alonperiodTB As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents asparsemdagarTB As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents asparsemkrTB As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents asemdagarTB As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents asemkrTB As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents afronfronTB As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents afrontomTB As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents afronorsakTB As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents aannatTB As System.Windows.Forms.TextBox
    Friend WithEvents Bak As System.Windows.Forms.Button
    Friend WithEvents Fram As System.Windows.Forms.Button
    Friend WithEvents Spara As System.Windows.Forms.Button
    Friend WithEvents Radera As System.Windows.Forms.Button
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents KlientIdl As System.Windows.Forms.Label
    Friend WithEvents databas As System.Windows.Forms.Label
    Friend WithEvents odbcsource As System.Windows.Forms.Label
    Friend WithEvents Gnamn As System.Windows.Forms.Label
    Friend WithEvents datum As System.Windows.Forms.Label
    Friend WithEvents Ver As System.Windows.Forms.Label
End Class
