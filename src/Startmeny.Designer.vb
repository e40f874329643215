<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Startmeny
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
        Me.Huvud = New System.Windows.Forms.Button()
        Me.AnställningsregK = New System.Windows.Forms.Button()
        Me.Ver = New System.Windows.Forms.GroupBox()
        Me.Gnamn = New System.Windows.Forms.Label()
        Me.KlientIdl = New System.Windows.Forms.Label()
        Me.odbcsource = New System.Windows.Forms.Label()
        Me.databas = New System.Windows.Forms.Label()
        Me.datum = New System.Windows.Forms.Label()
        Me.Versionl = New System.Windows.Forms.Label()
        Me.KodregisterK = New System.Windows.Forms.Button()
        Me.UtbetalningarK = New System.Windows.Forms.Button()
        Me.RapporterK = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.TdTb = New System.Windows.Forms.TextBox()
        Me.Anstlabel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Ver.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Huvud
        '
        Me.Huvud.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Huvud.ForeColor = System.Drawing.Color.Maroon
        Me.Huvud.Location = New System.Drawing.Point(28, 15)
        Me.Huvud.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Huvud.Name = "Huvud"
        Me.Huvud.Size = New System.Drawing.Size(541, 46)
        Me.Huvud.TabIndex = 11
        Me.Huvud.Text = "Startmeny"
        Me.Huvud.UseVisualStyleBackColor = True
        '
        'AnställningsregK
        '
        Me.AnställningsregK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnställningsregK.ForeColor = System.Drawing.Color.Maroon
        Me.AnställningsregK.Location = New System.Drawing.Point(180, 180)
        Me.AnställningsregK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AnställningsregK.Name = "AnställningsregK"
        Me.AnställningsregK.Size = New System.Drawing.Size(269, 47)
        Me.AnställningsregK.TabIndex = 12
        Me.AnställningsregK.Text = "Anställningsregister"
        Me.AnställningsregK.UseVisualStyleBackColor = True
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
        Me.Ver.Location = New System.Drawing.Point(16, 562)
        Me.Ver.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Ver.Name = "Ver"
        Me.Ver.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Ver.Size = New System.Drawing.Size(263, 90)
        Me.Ver.TabIndex = 13
        Me.Ver.TabStop = False
        Me.Ver.Text = "Version"
        '
        'Gnamn
        '
        Me.Gnamn.Location = New System.Drawing.Point(12, 70)
        Me.Gnamn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Gnamn.Name = "Gnamn"
        Me.Gnamn.Size = New System.Drawing.Size(243, 16)
        Me.Gnamn.TabIndex = 17
        Me.Gnamn.Text = "Företagsnamn"
        Me.Gnamn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KlientIdl
        '
        Me.KlientIdl.Location = New System.Drawing.Point(8, 16)
        Me.KlientIdl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.KlientIdl.Name = "KlientIdl"
        Me.KlientIdl.Size = New System.Drawing.Size(247, 16)
        Me.KlientIdl.TabIndex = 4
        Me.KlientIdl.Text = "Klientid"
        Me.KlientIdl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'odbcsource
        '
        Me.odbcsource.Location = New System.Drawing.Point(8, 52)
        Me.odbcsource.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.odbcsource.Name = "odbcsource"
        Me.odbcsource.Size = New System.Drawing.Size(247, 16)
        Me.odbcsource.TabIndex = 3
        Me.odbcsource.Text = "Odbcsource"
        Me.odbcsource.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'databas
        '
        Me.databas.Location = New System.Drawing.Point(8, 32)
        Me.databas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.databas.Name = "databas"
        Me.databas.Size = New System.Drawing.Size(247, 16)
        Me.databas.TabIndex = 2
        Me.databas.Text = "Databas"
        Me.databas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datum
        '
        Me.datum.AutoSize = True
        Me.datum.Location = New System.Drawing.Point(160, 0)
        Me.datum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.datum.Name = "datum"
        Me.datum.Size = New System.Drawing.Size(49, 17)
        Me.datum.TabIndex = 1
        Me.datum.Text = "Datum"
        '
        'Versionl
        '
        Me.Versionl.AutoSize = True
        Me.Versionl.Location = New System.Drawing.Point(29, 20)
        Me.Versionl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Versionl.Name = "Versionl"
        Me.Versionl.Size = New System.Drawing.Size(0, 17)
        Me.Versionl.TabIndex = 0
        '
        'KodregisterK
        '
        Me.KodregisterK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KodregisterK.ForeColor = System.Drawing.Color.Maroon
        Me.KodregisterK.Location = New System.Drawing.Point(180, 260)
        Me.KodregisterK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KodregisterK.Name = "KodregisterK"
        Me.KodregisterK.Size = New System.Drawing.Size(269, 47)
        Me.KodregisterK.TabIndex = 14
        Me.KodregisterK.Text = "Kodregister"
        Me.KodregisterK.UseVisualStyleBackColor = True
        '
        'UtbetalningarK
        '
        Me.UtbetalningarK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtbetalningarK.ForeColor = System.Drawing.Color.Maroon
        Me.UtbetalningarK.Location = New System.Drawing.Point(180, 341)
        Me.UtbetalningarK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UtbetalningarK.Name = "UtbetalningarK"
        Me.UtbetalningarK.Size = New System.Drawing.Size(269, 47)
        Me.UtbetalningarK.TabIndex = 15
        Me.UtbetalningarK.Text = "Utbetalningsregister"
        Me.UtbetalningarK.UseVisualStyleBackColor = True
        '
        'RapporterK
        '
        Me.RapporterK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RapporterK.ForeColor = System.Drawing.Color.Maroon
        Me.RapporterK.Location = New System.Drawing.Point(180, 426)
        Me.RapporterK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RapporterK.Name = "RapporterK"
        Me.RapporterK.Size = New System.Drawing.Size(269, 47)
        Me.RapporterK.TabIndex = 16
        Me.RapporterK.Text = "Rapporter"
        Me.RapporterK.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvslutaK.ForeColor = System.Drawing.Color.Maroon
        Me.AvslutaK.Location = New System.Drawing.Point(417, 587)
        Me.AvslutaK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(131, 31)
        Me.AvslutaK.TabIndex = 17
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'TdTb
        '
        Me.TdTb.Location = New System.Drawing.Point(261, 102)
        Me.TdTb.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TdTb.Name = "TdTb"
        Me.TdTb.Size = New System.Drawing.Size(125, 22)
        Me.TdTb.TabIndex = 25
        '
        'Anstlabel
        '
        Me.Anstlabel.AutoSize = True
        Me.Anstlabel.Location = New System.Drawing.Point(272, 82)
        Me.Anstlabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Anstlabel.Name = "Anstlabel"
        Me.Anstlabel.Size = New System.Drawing.Size(100, 17)
        Me.Anstlabel.TabIndex = 26
        Me.Anstlabel.Text = "Dagens datum"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.Loner
        Me.PictureBox1.Location = New System.Drawing.Point(16, 82)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(135, 99)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'Startmeny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 667)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Anstlabel)
        Me.Controls.Add(Me.TdTb)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.RapporterK)
        Me.Controls.Add(Me.UtbetalningarK)
        Me.Controls.Add(Me.KodregisterK)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.AnställningsregK)
        Me.Controls.Add(Me.Huvud)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Startmeny"
        Me.Text = "Startmeny"
        Me.Ver.ResumeLayout(False)
        Me.Ver.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Huvud As System.Windows.Forms.Button
    Friend WithEvents AnställningsregK As System.Windows.Forms.Button
    Friend WithEvents Ver As System.Windows.Forms.GroupBox
    Friend WithEvents datum As System.Windows.Forms.Label
    Friend WithEvents Versionl As System.Windows.Forms.Label
    Friend WithEvents KodregisterK As System.Windows.Forms.Button
    Friend WithEvents UtbetalningarK As System.Windows.Forms.Button
    Friend WithEvents RapporterK As System.Windows.Forms.Button
    Friend WithEvents odbcsource As System.Windows.Forms.Label
    Friend WithEvents databas As System.Windows.Forms.Label
    Friend WithEvents KlientIdl As System.Windows.Forms.Label
    Friend WithEvents Gnamn As System.Windows.Forms.Label
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents TdTb As System.Windows.Forms.TextBox
    Friend WithEvents Anstlabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
