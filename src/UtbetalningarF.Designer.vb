<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UtbetalningarF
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AnstnrTB = New System.Windows.Forms.TextBox()
        Me.NamnL = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DatumTB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KodIDTB = New System.Windows.Forms.TextBox()
        Me.KodnamnL = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AntalTB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AprisTB = New System.Windows.Forms.TextBox()
        Me.TyperL = New System.Windows.Forms.Label()
        Me.Spara = New System.Windows.Forms.Button()
        Me.KodCH = New System.Windows.Forms.ColumnHeader()
        Me.KodnamnCH = New System.Windows.Forms.ColumnHeader()
        Me.AntalCH = New System.Windows.Forms.ColumnHeader()
        Me.AprisCH = New System.Windows.Forms.ColumnHeader()
        Me.SummaCH = New System.Windows.Forms.ColumnHeader()
        Me.RaderLV = New System.Windows.Forms.ListView()
        Me.Radera = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anställningsnr"
        '
        'AnstnrTB
        '
        Me.AnstnrTB.Location = New System.Drawing.Point(130, 15)
        Me.AnstnrTB.Name = "AnstnrTB"
        Me.AnstnrTB.Size = New System.Drawing.Size(120, 20)
        Me.AnstnrTB.TabIndex = 0
        '
        'NamnL
        '
        Me.NamnL.AutoSize = True
        Me.NamnL.Location = New System.Drawing.Point(260, 18)
        Me.NamnL.Name = "NamnL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Utbetalningsdatum"
        '
        'DatumTB
        '
        Me.DatumTB.Location = New System.Drawing.Point(130, 41)
        Me.DatumTB.Name = "DatumTB"
        Me.DatumTB.Size = New System.Drawing.Size(120, 20)
        Me.DatumTB.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "KodID"
        '
        'KodIDTB
        '
        Me.KodIDTB.Location = New System.Drawing.Point(130, 67)
        Me.KodIDTB.Name = "KodIDTB"
        Me.KodIDTB.Size = New System.Drawing.Size(120, 20)
        Me.KodIDTB.TabIndex = 2
        '
        'KodnamnL
        '
        Me.KodnamnL.AutoSize = True
        Me.KodnamnL.Location = New System.Drawing.Point(260, 70)
        Me.KodnamnL.Name = "KodnamnL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Antal"
        '
        'AntalTB
        '
        Me.AntalTB.Location = New System.Drawing.Point(130, 93)
        Me.AntalTB.Name = "AntalTB"
        Me.AntalTB.Size = New System.Drawing.Size(120, 20)
        Me.AntalTB.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "ápris"
        '
        'AprisTB
        '
        Me.AprisTB.Location = New System.Drawing.Point(130, 119)
        Me.AprisTB.Name = "AprisTB"
        Me.AprisTB.Size = New System.Drawing.Size(120, 20)
        Me.AprisTB.TabIndex = 4
        '
        'TyperL
        '
        Me.TyperL.AutoSize = True
        Me.TyperL.Location = New System.Drawing.Point(260, 96)
        Me.TyperL.Name = "TyperL"
        '
        'Spara
        '
        Me.Spara.Location = New System.Drawing.Point(130, 145)
        Me.Spara.Name = "Spara"
        Me.Spara.Size = New System.Drawing.Size(98, 25)
        Me.Spara.TabIndex = 5
        Me.Spara.Text = "Spara"
        Me.Spara.UseVisualStyleBackColor = True
        '
        'KodCH
        '
        Me.KodCH.Text = "KodID"
        Me.KodCH.Width = 70
        '
        'KodnamnCH
        '
        Me.KodnamnCH.Text = "Kodnamn"
        Me.KodnamnCH.Width = 160
        '
        'AntalCH
        '
        Me.AntalCH.Text = "Antal"
        Me.AntalCH.Width = 70
        '
        'AprisCH
        '
        Me.AprisCH.Text = "ápris"
        Me.AprisCH.Width = 80
        '
        'SummaCH
        '
        Me.SummaCH.Text = "Summa"
        Me.SummaCH.Width = 90
        '
        'RaderLV
        '
        Me.RaderLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KodCH, Me.KodnamnCH, Me.AntalCH, Me.AprisCH, Me.SummaCH})
        Me.RaderLV.FullRowSelect = True
        Me.RaderLV.HideSelection = False
        Me.RaderLV.MultiSelect = False
        Me.RaderLV.View = System.Windows.Forms.View.Details
        Me.RaderLV.Location = New System.Drawing.Point(12, 180)
        Me.RaderLV.Name = "RaderLV"
        Me.RaderLV.Size = New System.Drawing.Size(490, 160)
        Me.RaderLV.TabIndex = 6
        '
        'Radera
        '
        Me.Radera.Location = New System.Drawing.Point(300, 350)
        Me.Radera.Name = "Radera"
        Me.Radera.Size = New System.Drawing.Size(98, 25)
        Me.Radera.TabIndex = 7
        Me.Radera.Text = "Radera"
        Me.Radera.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Location = New System.Drawing.Point(404, 350)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 8
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'UtbetalningarF
        '
        Me.ClientSize = New System.Drawing.Size(515, 390)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Radera)
        Me.Controls.Add(Me.RaderLV)
        Me.Controls.Add(Me.Spara)
        Me.Controls.Add(Me.TyperL)
        Me.Controls.Add(Me.AprisTB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AntalTB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.KodnamnL)
        Me.Controls.Add(Me.KodIDTB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DatumTB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NamnL)
        Me.Controls.Add(Me.AnstnrTB)
        Me.Controls.Add(Me.Label1)
        Me.Name = "UtbetalningarF"
        Me.Text = "Utbetalningsregister"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AnstnrTB As System.Windows.Forms.TextBox
    Friend WithEvents NamnL As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DatumTB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KodIDTB As System.Windows.Forms.TextBox
    Friend WithEvents KodnamnL As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AntalTB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AprisTB As System.Windows.Forms.TextBox
    Friend WithEvents TyperL As System.Windows.Forms.Label
    Friend WithEvents Spara As System.Windows.Forms.Button
    Friend WithEvents KodCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents KodnamnCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents AntalCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents AprisCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents SummaCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents RaderLV As System.Windows.Forms.ListView
    Friend WithEvents Radera As System.Windows.Forms.Button
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
End Class
