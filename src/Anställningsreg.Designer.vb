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
        Me.SuspendLayout()
        '
        'Anställningsreg
        '
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.Name = "Anställningsreg"
        Me.Text = "Anställningsreg"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
