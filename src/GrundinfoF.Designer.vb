<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GrundinfoF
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
        Me.FirmanamnTB = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Postadress1TB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Postadress2TB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Postadress3TB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TelefonTB = New System.Windows.Forms.TextBox()
        Me.Spara = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Företagsnamn"
        '
        'FirmanamnTB
        '
        Me.FirmanamnTB.Location = New System.Drawing.Point(110, 15)
        Me.FirmanamnTB.Name = "FirmanamnTB"
        Me.FirmanamnTB.Size = New System.Drawing.Size(220, 20)
        Me.FirmanamnTB.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Postadress 1"
        '
        'Postadress1TB
        '
        Me.Postadress1TB.Location = New System.Drawing.Point(110, 41)
        Me.Postadress1TB.Name = "Postadress1TB"
        Me.Postadress1TB.Size = New System.Drawing.Size(220, 20)
        Me.Postadress1TB.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Postadress 2"
        '
        'Postadress2TB
        '
        Me.Postadress2TB.Location = New System.Drawing.Point(110, 67)
        Me.Postadress2TB.Name = "Postadress2TB"
        Me.Postadress2TB.Size = New System.Drawing.Size(220, 20)
        Me.Postadress2TB.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Postadress 3"
        '
        'Postadress3TB
        '
        Me.Postadress3TB.Location = New System.Drawing.Point(110, 93)
        Me.Postadress3TB.Name = "Postadress3TB"
        Me.Postadress3TB.Size = New System.Drawing.Size(220, 20)
        Me.Postadress3TB.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Telefon"
        '
        'TelefonTB
        '
        Me.TelefonTB.Location = New System.Drawing.Point(110, 119)
        Me.TelefonTB.Name = "TelefonTB"
        Me.TelefonTB.Size = New System.Drawing.Size(220, 20)
        Me.TelefonTB.TabIndex = 4
        '
        'Spara
        '
        Me.Spara.Location = New System.Drawing.Point(130, 150)
        Me.Spara.Name = "Spara"
        Me.Spara.Size = New System.Drawing.Size(98, 25)
        Me.Spara.TabIndex = 5
        Me.Spara.Text = "Spara"
        Me.Spara.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Location = New System.Drawing.Point(232, 150)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 6
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'GrundinfoF
        '
        Me.ClientSize = New System.Drawing.Size(350, 190)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Spara)
        Me.Controls.Add(Me.TelefonTB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Postadress3TB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Postadress2TB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Postadress1TB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FirmanamnTB)
        Me.Controls.Add(Me.Label1)
        Me.Name = "GrundinfoF"
        Me.Text = "Grundinfo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FirmanamnTB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Postadress1TB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Postadress2TB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Postadress3TB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TelefonTB As System.Windows.Forms.TextBox
    Friend WithEvents Spara As System.Windows.Forms.Button
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
End Class
