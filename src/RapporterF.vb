Imports System.Drawing.Printing

''' <summary>
''' A report form that works out one employee's year totals and earned vacation, and prints them
''' under the company header. The user enters an employee number and presses Enter to load that
''' employee's name. Berakna then calls the totals and vacation routines and copies the shared
''' results into four labels. Printing reads those label texts, so the page shows the last Berakna
''' result.
''' </summary>
Public Class RapporterF

    Private Sub RapporterF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' today is built as yyyy-MM-dd, so its first four characters are the year. The vacation
        ' year therefore defaults to the first of January of that year.
        SkattearTB.Text = Strings.Left(today, 4)
        SemesterarstartTB.Text = Strings.Left(today, 4) & "-01-01"
    End Sub

    Private Sub AnstnrTB_TextChanged(sender As Object, e As EventArgs) Handles AnstnrTB.TextChanged
        aanstnr = AnstnrTB.Text
    End Sub

    Private Sub AnstnrTB_KeyUp(sender As Object, e As KeyEventArgs) Handles AnstnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Sets aanstnr through TextChanged first. The lookup then reads it, and the name comes
            ' from anamn.
            hamptaanstalld("LikaNr")
            NamnL.Text = anamn
        End If
    End Sub

    Private Sub SkattearTB_TextChanged(sender As Object, e As EventArgs) Handles SkattearTB.TextChanged
        skattear = SkattearTB.Text
    End Sub

    Private Sub SemesterarstartTB_TextChanged(sender As Object, e As EventArgs) Handles SemesterarstartTB.TextChanged
        semesterarstart = SemesterarstartTB.Text
    End Sub

    ''' <summary>
    ''' Runs the year's totals and the vacation calculation for the shown employee.
    ''' </summary>
    Private Sub Berakna_Click(sender As Object, e As EventArgs) Handles Berakna.Click
        ' The totals are computed before the vacation calculation, which takes the start date
        ' typed in SemesterarstartTB. The labels read aakumlon, aakumskatt, intjdagar and
        ' intdagbelopp afterwards.
        hamptakumskattochlon()
        semesterutrakning(semesterarstart)
        ' "###,##0.00" groups thousands and keeps two decimals. For example, 1234567.5 shows as
        ' 1,234,567.50, with the current culture's separators.
        LonL.Text = "Skattepliktig lön: " & Format(aakumlon, "###,##0.00")
        SkattL.Text = "Preliminärskatt: " & Format(aakumskatt, "###,##0.00")
        DagarL.Text = "Intjänade semesterdagar: " & intjdagar
        DagbeloppL.Text = "Semesterlön per dag: " & Format(intdagbelopp, "###,##0.00")
    End Sub

    Private Sub AvslutaK_Click(sender As Object, e As EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub

    Private Sub FörhandsgranskningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FörhandsgranskningToolStripMenuItem.Click
        ' Mono's preview leaves its own print controller on the document, so the printer's is put back.
        Dim styrning = PrintDocument1.PrintController
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = styrning
    End Sub

    Private Sub DirektUtskriftToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DirektUtskriftToolStripMenuItem.Click
        ' Forces a single copy, whatever a previous print dialog set.
        PrintDocument1.PrinterSettings.Copies = 1
        PrintDocument1.Print()
    End Sub

    Private Sub VäljskrivareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VäljskrivareToolStripMenuItem.Click
        ' Mono's print dialog wraps the document's print controller in a new one, so the first is put back.
        Dim styrning = PrintDocument1.PrintController
        PrintDialog1.Document = PrintDocument1
        ' Prints only on OK. The controller is restored whether or not printing happened.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
        PrintDocument1.PrintController = styrning
    End Sub

    ''' <summary>
    ''' The company header as Kodregister prints it, then the employee and the four figures.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' fromrad is the left margin and decrad the running y position. The title sits at y 20.
        ' The date and Postadress1 are at 42, then the address lines follow at 62 and 82 and
        ' Telefon at 102. The employee line is at 182, and the four figures at 204, 226, 248 and
        ' 270.
        Dim fromrad As Integer = 40
        Dim decrad As Integer = 20

        e.Graphics.DrawString(Firmanamn, LargeFontB, BlackFont, fromrad, decrad)
        ' The right-hand column starts at x 580, for the title and the date.
        e.Graphics.DrawString("Rapport", LargeFontB, BlackFont, 580, decrad)
        decrad = decrad + 22
        e.Graphics.DrawString(today, OrdFontR, BlackFont, 580, decrad)
        e.Graphics.DrawString(Postadress1, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString(Postadress2, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString(Postadress3, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 20
        e.Graphics.DrawString("Telefon:" & telefon, OrdFontR, BlackFont, fromrad, decrad)
        decrad = decrad + 80

        e.Graphics.DrawString("Anställd: " & aanstnr & " " & anamn & "   År: " & skattear, OrdFontB, BlackFont, fromrad, decrad)
        ' The labels are printed in display order, each 22 units lower. Before any Berakna, they
        ' hold whatever text they started with.
        For Each rad As Label In {LonL, SkattL, DagarL, DagbeloppL}
            decrad = decrad + 22
            e.Graphics.DrawString(rad.Text, OrdFontR, BlackFont, fromrad, decrad)
        Next
    End Sub
End Class
