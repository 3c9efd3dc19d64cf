' Stand-in for the Print button of Mono's PrintPreviewDialog, which only writes "do print here" to the
' console: here it prints the previewed document to the printer, as the button does on Windows. Declared
' in the root namespace, so the program's own "New PrintPreviewDialog" (barcode labels, receipt) takes it.
Namespace Global.GalnoTix
    Public Class PrintPreviewDialog
        Inherits Global.System.Windows.Forms.PrintPreviewDialog

        Public Sub New()
            For Each Bar As ToolBar In Controls.OfType(Of ToolBar)()
                AddHandler Bar.ButtonClick, AddressOf PrintClicked
            Next
        End Sub

        Private Sub PrintClicked(ByVal Sender As Object, ByVal E As ToolBarButtonClickEventArgs)
            If Not Equals(E.Button.Tag, 0) OrElse Document Is Nothing Then Exit Sub
            ' The preview keeps its own controller on the document: print through the standard one.
            Dim Preview As Printing.PrintController = Document.PrintController
            Document.PrintController = New Printing.StandardPrintController
            Document.Print()
            Document.PrintController = Preview
        End Sub
    End Class
End Namespace
