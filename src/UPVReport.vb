''' <summary>
''' The report Form1 prints: a PrintDocument whose PrintPage and EndPrint Form1 handles, with the
''' dialogs that act on it. Print is PrintDocument's own.
''' </summary>
Public Class UPVReport
    Inherits System.Drawing.Printing.PrintDocument

    Public Sub PrintDialog()
        'Prints the report on the printer chosen in the dialog, after OK
        Using Dialog As New PrintDialog
            Dialog.Document = Me
            If Dialog.ShowDialog() = DialogResult.OK Then
                Print()
            End If
        End Using
    End Sub

    Public Sub PageSetup()
        'What is set here goes into the document's page settings and holds for later printouts
        Using Dialog As New PageSetupDialog
            Dialog.Document = Me
            Dialog.ShowDialog()
        End Using
    End Sub

    Public Sub PrintPreview()
        'The preview puts its own print controller into the document; the printouts after it need theirs
        Dim Controller As System.Drawing.Printing.PrintController = PrintController
        Using Dialog As New PrintPreviewDialog
            Dialog.Document = Me
            Dialog.ShowDialog()
        End Using
        PrintController = Controller
    End Sub
End Class
