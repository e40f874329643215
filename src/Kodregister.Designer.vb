<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kodregister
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kodregister))
        Me.Ver = New System.Windows.Forms.GroupBox()
        Me.Gnamn = New System.Windows.Forms.Label()
        Me.KlientIdl = New System.Windows.Forms.Label()
        Me.odbcsource = New System.Windows.Forms.Label()
        Me.databas = New System.Windows.Forms.Label()
        Me.datum = New System.Windows.Forms.Label()
        Me.Versionl = New System.Windows.Forms.Label()
        Me.Huvud = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.KkodIDTB = New System.Windows.Forms.TextBox()
        Me.Anstlabel = New System.Windows.Forms.Label()
        Me.kkodnamnTB = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KenhetTB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.KantalTB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.KaprisTB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Spara = New System.Windows.Forms.Button()
        Me.Bak = New System.Windows.Forms.Button()
        Me.Fram = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.UtskriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DirektUtskriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FörhandsgranskningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VäljskrivareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.kbkontoTB = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Radera = New System.Windows.Forms.Button()
        Me.KskattetypTB = New System.Windows.Forms.ComboBox()
        Me.KsemestertypTB = New System.Windows.Forms.ComboBox()
        Me.KbetalningstypTB = New System.Windows.Forms.ComboBox()
        Me.KgrupperingTB = New System.Windows.Forms.ComboBox()
        Me.Ver.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ver
        '
        Me.Ver.Controls.Add(Me.Gnamn)
        Me.Ver.Controls.Add(Me.KlientIdl)
        Me.Ver.Controls.Add(Me.odbcsource)
        Me.Ver.Controls.Add(Me.databas)
        Me.Ver.Controls.Add(Me.datum)
        Me.Ver.Controls.Add(Me.Versionl)
        Me.Ver.ForeColor = System.Drawing.Color.Gray
        Me.Ver.Location = New System.Drawing.Point(5, 369)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(197, 73)
        Me.Ver.TabIndex = 14
        Me.Ver.TabStop = False
        Me.Ver.Text = "Version"
        '
        'Gnamn
        '
        Me.Gnamn.Location = New System.Drawing.Point(9, 57)
        Me.Gnamn.Name = "Gnamn"
        Me.Gnamn.Size = New System.Drawing.Size(182, 13)
        Me.Gnamn.TabIndex = 17
        Me.Gnamn.Text = "Företagsnamn"
        Me.Gnamn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KlientIdl
        '
        Me.KlientIdl.Location = New System.Drawing.Point(9, 13)
        Me.KlientIdl.Name = "KlientIdl"
        Me.KlientIdl.Size = New System.Drawing.Size(185, 13)
        Me.KlientIdl.TabIndex = 4
        Me.KlientIdl.Text = "Klientid"
        Me.KlientIdl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'odbcsource
        '
        Me.odbcsource.Location = New System.Drawing.Point(9, 39)
        Me.odbcsource.Name = "odbcsource"
        Me.odbcsource.Size = New System.Drawing.Size(185, 13)
        Me.odbcsource.TabIndex = 3
        Me.odbcsource.Text = "Odbcsource"
        Me.odbcsource.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'databas
        '
        Me.databas.Location = New System.Drawing.Point(12, 26)
        Me.databas.Name = "databas"
        Me.databas.Size = New System.Drawing.Size(180, 13)
        Me.databas.TabIndex = 2
        Me.databas.Text = "Databas"
        Me.databas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datum
        '
        Me.datum.AutoSize = True
        Me.datum.Location = New System.Drawing.Point(120, 0)
        Me.datum.Name = "datum"
        Me.datum.Size = New System.Drawing.Size(38, 13)
        Me.datum.TabIndex = 1
        Me.datum.Text = "Datum"
        '
        'Versionl
        '
        Me.Versionl.AutoSize = True
        Me.Versionl.Location = New System.Drawing.Point(22, 16)
        Me.Versionl.Name = "Versionl"
        Me.Versionl.Size = New System.Drawing.Size(0, 13)
        Me.Versionl.TabIndex = 0
        '
        'Huvud
        '
        Me.Huvud.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Huvud.ForeColor = System.Drawing.Color.Maroon
        Me.Huvud.Location = New System.Drawing.Point(5, 21)
        Me.Huvud.Name = "Huvud"
        Me.Huvud.Size = New System.Drawing.Size(406, 42)
        Me.Huvud.TabIndex = 15
        Me.Huvud.Text = "Kodregister"
        Me.Huvud.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvslutaK.ForeColor = System.Drawing.Color.Maroon
        Me.AvslutaK.Location = New System.Drawing.Point(296, 414)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 18
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'KkodIDTB
        '
        Me.KkodIDTB.Location = New System.Drawing.Point(99, 92)
        Me.KkodIDTB.Name = "KkodIDTB"
        Me.KkodIDTB.Size = New System.Drawing.Size(97, 20)
        Me.KkodIDTB.TabIndex = 24
        '
        'Anstlabel
        '
        Me.Anstlabel.AutoSize = True
        Me.Anstlabel.Location = New System.Drawing.Point(57, 95)
        Me.Anstlabel.Name = "Anstlabel"
        Me.Anstlabel.Size = New System.Drawing.Size(37, 13)
        Me.Anstlabel.TabIndex = 23
        Me.Anstlabel.Text = "KodID"
        '
        'kkodnamnTB
        '
        Me.kkodnamnTB.Location = New System.Drawing.Point(100, 118)
        Me.kkodnamnTB.Name = "kkodnamnTB"
        Me.kkodnamnTB.Size = New System.Drawing.Size(217, 20)
        Me.kkodnamnTB.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "KodNamn"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(40, 250)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "Skattetyp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Semestertyp"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Betalningstyp"
        '
        'KenhetTB
        '
        Me.KenhetTB.Location = New System.Drawing.Point(100, 144)
        Me.KenhetTB.Name = "KenhetTB"
        Me.KenhetTB.Size = New System.Drawing.Size(97, 20)
        Me.KenhetTB.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Enhet"
        '
        'KantalTB
        '
        Me.KantalTB.Location = New System.Drawing.Point(100, 170)
        Me.KantalTB.Name = "KantalTB"
        Me.KantalTB.Size = New System.Drawing.Size(97, 20)
        Me.KantalTB.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(63, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Antal"
        '
        'KaprisTB
        '
        Me.KaprisTB.Location = New System.Drawing.Point(100, 197)
        Me.KaprisTB.Name = "KaprisTB"
        Me.KaprisTB.Size = New System.Drawing.Size(97, 20)
        Me.KaprisTB.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(63, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Apris"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Gruppering"
        '
        'Spara
        '
        Me.Spara.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spara.ForeColor = System.Drawing.Color.Maroon
        Me.Spara.Location = New System.Drawing.Point(296, 357)
        Me.Spara.Name = "Spara"
        Me.Spara.Size = New System.Drawing.Size(98, 25)
        Me.Spara.TabIndex = 65
        Me.Spara.Text = "Spara"
        Me.Spara.UseVisualStyleBackColor = True
        '
        'Bak
        '
        Me.Bak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bak.ForeColor = System.Drawing.Color.Maroon
        Me.Bak.Location = New System.Drawing.Point(296, 312)
        Me.Bak.Name = "Bak"
        Me.Bak.Size = New System.Drawing.Size(46, 25)
        Me.Bak.TabIndex = 79
        Me.Bak.Text = "Bak"
        Me.Bak.UseVisualStyleBackColor = True
        '
        'Fram
        '
        Me.Fram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fram.ForeColor = System.Drawing.Color.Maroon
        Me.Fram.Location = New System.Drawing.Point(347, 312)
        Me.Fram.Name = "Fram"
        Me.Fram.Size = New System.Drawing.Size(47, 25)
        Me.Fram.TabIndex = 78
        Me.Fram.Text = "Fram"
        Me.Fram.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UtskriftToolStripMenuItem, Me.ListToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(427, 24)
        Me.MenuStrip1.TabIndex = 80
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'UtskriftToolStripMenuItem
        '
        Me.UtskriftToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DirektUtskriftToolStripMenuItem, Me.FörhandsgranskningToolStripMenuItem, Me.VäljskrivareToolStripMenuItem})
        Me.UtskriftToolStripMenuItem.Name = "UtskriftToolStripMenuItem"
        Me.UtskriftToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.UtskriftToolStripMenuItem.Text = "Utskrift"
        '
        'DirektUtskriftToolStripMenuItem
        '
        Me.DirektUtskriftToolStripMenuItem.Name = "DirektUtskriftToolStripMenuItem"
        Me.DirektUtskriftToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DirektUtskriftToolStripMenuItem.Text = "DirektUtskrift"
        '
        'FörhandsgranskningToolStripMenuItem
        '
        Me.FörhandsgranskningToolStripMenuItem.Name = "FörhandsgranskningToolStripMenuItem"
        Me.FörhandsgranskningToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.FörhandsgranskningToolStripMenuItem.Text = "Förhandsgranskning"
        '
        'VäljskrivareToolStripMenuItem
        '
        Me.VäljskrivareToolStripMenuItem.Name = "VäljskrivareToolStripMenuItem"
        Me.VäljskrivareToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VäljskrivareToolStripMenuItem.Text = "Väljskrivare"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListToolStripMenuItem.Text = "Lista"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'kbkontoTB
        '
        Me.kbkontoTB.Location = New System.Drawing.Point(100, 223)
        Me.kbkontoTB.Name = "kbkontoTB"
        Me.kbkontoTB.Size = New System.Drawing.Size(97, 20)
        Me.kbkontoTB.TabIndex = 82
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "Bokföringskonto"
        '
        'Radera
        '
        Me.Radera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radera.ForeColor = System.Drawing.Color.Maroon
        Me.Radera.Location = New System.Drawing.Point(227, 414)
        Me.Radera.Name = "Radera"
        Me.Radera.Size = New System.Drawing.Size(56, 25)
        Me.Radera.TabIndex = 99
        Me.Radera.Text = "Radera"
        Me.Radera.UseVisualStyleBackColor = True
        '
        'KskattetypTB
        '
        Me.KskattetypTB.FormattingEnabled = True
        Me.KskattetypTB.Items.AddRange(New Object() {"Skattepliktig", "Skattebefriad", "Preliminärskatt", "Skatt"})
        Me.KskattetypTB.Location = New System.Drawing.Point(100, 247)
        Me.KskattetypTB.Name = "KskattetypTB"
        Me.KskattetypTB.Size = New System.Drawing.Size(183, 21)
        Me.KskattetypTB.TabIndex = 100
        '
        'KsemestertypTB
        '
        Me.KsemestertypTB.FormattingEnabled = True
        Me.KsemestertypTB.Items.AddRange(New Object() {"Semestergrundande", "Ej semestergrundande", "Semesterersättning", ""})
        Me.KsemestertypTB.Location = New System.Drawing.Point(99, 270)
        Me.KsemestertypTB.Name = "KsemestertypTB"
        Me.KsemestertypTB.Size = New System.Drawing.Size(183, 21)
        Me.KsemestertypTB.TabIndex = 101
        '
        'KbetalningstypTB
        '
        Me.KbetalningstypTB.FormattingEnabled = True
        Me.KbetalningstypTB.Items.AddRange(New Object() {"Utbetald", "Avdrag", "Notering"})
        Me.KbetalningstypTB.Location = New System.Drawing.Point(99, 293)
        Me.KbetalningstypTB.Name = "KbetalningstypTB"
        Me.KbetalningstypTB.Size = New System.Drawing.Size(183, 21)
        Me.KbetalningstypTB.TabIndex = 102
        '
        'KgrupperingTB
        '
        Me.KgrupperingTB.FormattingEnabled = True
        Me.KgrupperingTB.Items.AddRange(New Object() {"AMF", "Annat"})
        Me.KgrupperingTB.Location = New System.Drawing.Point(98, 317)
        Me.KgrupperingTB.Name = "KgrupperingTB"
        Me.KgrupperingTB.Size = New System.Drawing.Size(183, 21)
        Me.KgrupperingTB.TabIndex = 103
        '
        'Kodregister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 467)
        Me.Controls.Add(Me.KgrupperingTB)
        Me.Controls.Add(Me.KbetalningstypTB)
        Me.Controls.Add(Me.KsemestertypTB)
        Me.Controls.Add(Me.KskattetypTB)
        Me.Controls.Add(Me.Radera)
        Me.Controls.Add(Me.kbkontoTB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Bak)
        Me.Controls.Add(Me.Fram)
        Me.Controls.Add(Me.Spara)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.KaprisTB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.KantalTB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.KenhetTB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.kkodnamnTB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.KkodIDTB)
        Me.Controls.Add(Me.Anstlabel)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Huvud)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Kodregister"
        Me.Text = "Kodregister"
        Me.Ver.ResumeLayout(False)
        Me.Ver.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ver As System.Windows.Forms.GroupBox
    Friend WithEvents Gnamn As System.Windows.Forms.Label
    Friend WithEvents KlientIdl As System.Windows.Forms.Label
    Friend WithEvents odbcsource As System.Windows.Forms.Label
    Friend WithEvents databas As System.Windows.Forms.Label
    Friend WithEvents datum As System.Windows.Forms.Label
    Friend WithEvents Versionl As System.Windows.Forms.Label
    Friend WithEvents Huvud As System.Windows.Forms.Button
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents KkodIDTB As System.Windows.Forms.TextBox
    Friend WithEvents Anstlabel As System.Windows.Forms.Label
    Friend WithEvents kkodnamnTB As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KenhetTB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents KantalTB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents KaprisTB As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Spara As System.Windows.Forms.Button
    Friend WithEvents Bak As System.Windows.Forms.Button
    Friend WithEvents Fram As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents UtskriftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirektUtskriftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FörhandsgranskningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VäljskrivareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents kbkontoTB As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Radera As System.Windows.Forms.Button
    Friend WithEvents KskattetypTB As System.Windows.Forms.ComboBox
    Friend WithEvents KsemestertypTB As System.Windows.Forms.ComboBox
    Friend WithEvents KbetalningstypTB As System.Windows.Forms.ComboBox
    Friend WithEvents KgrupperingTB As System.Windows.Forms.ComboBox
End Class
