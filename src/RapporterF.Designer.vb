<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RapporterF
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.UtskriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VäljskrivareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FörhandsgranskningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DirektUtskriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AnstnrTB = New System.Windows.Forms.TextBox()
        Me.NamnL = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SkattearTB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SemesterarstartTB = New System.Windows.Forms.TextBox()
        Me.Berakna = New System.Windows.Forms.Button()
        Me.LonL = New System.Windows.Forms.Label()
        Me.SkattL = New System.Windows.Forms.Label()
        Me.DagarL = New System.Windows.Forms.Label()
        Me.DagbeloppL = New System.Windows.Forms.Label()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UtskriftToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'UtskriftToolStripMenuItem
        '
        Me.UtskriftToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DirektUtskriftToolStripMenuItem, Me.FörhandsgranskningToolStripMenuItem, Me.VäljskrivareToolStripMenuItem})
        Me.UtskriftToolStripMenuItem.Name = "UtskriftToolStripMenuItem"
        Me.UtskriftToolStripMenuItem.Text = "Utskrift"
        '
        'VäljskrivareToolStripMenuItem
        '
        Me.VäljskrivareToolStripMenuItem.Name = "VäljskrivareToolStripMenuItem"
        Me.VäljskrivareToolStripMenuItem.Text = "Väljskrivare"
        '
        'FörhandsgranskningToolStripMenuItem
        '
        Me.FörhandsgranskningToolStripMenuItem.Name = "FörhandsgranskningToolStripMenuItem"
        Me.FörhandsgranskningToolStripMenuItem.Text = "Förhandsgranskning"
        '
        'DirektUtskriftToolStripMenuItem
        '
        Me.DirektUtskriftToolStripMenuItem.Name = "DirektUtskriftToolStripMenuItem"
        Me.DirektUtskriftToolStripMenuItem.Text = "DirektUtskrift"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anställningsnr"
        '
        'AnstnrTB
        '
        Me.AnstnrTB.Location = New System.Drawing.Point(130, 35)
        Me.AnstnrTB.Name = "AnstnrTB"
        Me.AnstnrTB.Size = New System.Drawing.Size(120, 20)
        Me.AnstnrTB.TabIndex = 0
        '
        'NamnL
        '
        Me.NamnL.AutoSize = True
        Me.NamnL.Location = New System.Drawing.Point(260, 38)
        Me.NamnL.Name = "NamnL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "År"
        '
        'SkattearTB
        '
        Me.SkattearTB.Location = New System.Drawing.Point(130, 61)
        Me.SkattearTB.Name = "SkattearTB"
        Me.SkattearTB.Size = New System.Drawing.Size(120, 20)
        Me.SkattearTB.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Semesterårets start"
        '
        'SemesterarstartTB
        '
        Me.SemesterarstartTB.Location = New System.Drawing.Point(130, 87)
        Me.SemesterarstartTB.Name = "SemesterarstartTB"
        Me.SemesterarstartTB.Size = New System.Drawing.Size(120, 20)
        Me.SemesterarstartTB.TabIndex = 2
        '
        'Berakna
        '
        Me.Berakna.Location = New System.Drawing.Point(130, 115)
        Me.Berakna.Name = "Berakna"
        Me.Berakna.Size = New System.Drawing.Size(98, 25)
        Me.Berakna.TabIndex = 3
        Me.Berakna.Text = "Beräkna"
        Me.Berakna.UseVisualStyleBackColor = True
        '
        'LonL
        '
        Me.LonL.AutoSize = True
        Me.LonL.Location = New System.Drawing.Point(12, 155)
        Me.LonL.Name = "LonL"
        '
        'SkattL
        '
        Me.SkattL.AutoSize = True
        Me.SkattL.Location = New System.Drawing.Point(12, 177)
        Me.SkattL.Name = "SkattL"
        '
        'DagarL
        '
        Me.DagarL.AutoSize = True
        Me.DagarL.Location = New System.Drawing.Point(12, 199)
        Me.DagarL.Name = "DagarL"
        '
        'DagbeloppL
        '
        Me.DagbeloppL.AutoSize = True
        Me.DagbeloppL.Location = New System.Drawing.Point(12, 221)
        Me.DagbeloppL.Name = "DagbeloppL"
        '
        'AvslutaK
        '
        Me.AvslutaK.Location = New System.Drawing.Point(300, 250)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 4
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        '
        'PrintDialog1
        '
        '
        'RapporterF
        '
        Me.ClientSize = New System.Drawing.Size(420, 290)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.DagbeloppL)
        Me.Controls.Add(Me.DagarL)
        Me.Controls.Add(Me.SkattL)
        Me.Controls.Add(Me.LonL)
        Me.Controls.Add(Me.Berakna)
        Me.Controls.Add(Me.SemesterarstartTB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SkattearTB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NamnL)
        Me.Controls.Add(Me.AnstnrTB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "RapporterF"
        Me.Text = "Rapporter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents UtskriftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VäljskrivareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FörhandsgranskningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirektUtskriftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AnstnrTB As System.Windows.Forms.TextBox
    Friend WithEvents NamnL As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SkattearTB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SemesterarstartTB As System.Windows.Forms.TextBox
    Friend WithEvents Berakna As System.Windows.Forms.Button
    Friend WithEvents LonL As System.Windows.Forms.Label
    Friend WithEvents SkattL As System.Windows.Forms.Label
    Friend WithEvents DagarL As System.Windows.Forms.Label
    Friend WithEvents DagbeloppL As System.Windows.Forms.Label
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
