<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KodlistaF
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
        Me.KodIDCH = New System.Windows.Forms.ColumnHeader()
        Me.KodnamnCH = New System.Windows.Forms.ColumnHeader()
        Me.KodLV = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'KodIDCH
        '
        Me.KodIDCH.Text = "KodID"
        Me.KodIDCH.Width = 80
        '
        'KodnamnCH
        '
        Me.KodnamnCH.Text = "Kodnamn"
        Me.KodnamnCH.Width = 220
        '
        'KodLV
        '
        Me.KodLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KodIDCH, Me.KodnamnCH})
        Me.KodLV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KodLV.FullRowSelect = True
        Me.KodLV.HideSelection = False
        Me.KodLV.MultiSelect = False
        Me.KodLV.View = System.Windows.Forms.View.Details
        Me.KodLV.Name = "KodLV"
        Me.KodLV.TabIndex = 0
        '
        'KodlistaF
        '
        Me.ClientSize = New System.Drawing.Size(330, 300)
        Me.Controls.Add(Me.KodLV)
        Me.Name = "KodlistaF"
        Me.Text = "Kodlista"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KodIDCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents KodnamnCH As System.Windows.Forms.ColumnHeader
    Friend WithEvents KodLV As System.Windows.Forms.ListView
End Class
