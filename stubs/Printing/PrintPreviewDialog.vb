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

        ' Mono leaves the last preview's controller on a document, and a later preview of the same document
        ' (the barcode labels keep one for the run) then shows no page: each preview starts it afresh.
        Public Shadows Property Document As Printing.PrintDocument
            Get
                Return MyBase.Document
            End Get
            Set(ByVal Value As Printing.PrintDocument)
                Value.PrintController = New Printing.StandardPrintController
                MyBase.Document = Value
            End Set
        End Property

        Private Sub PrintClicked(ByVal Sender As Object, ByVal E As ToolBarButtonClickEventArgs)
            If Not Equals(E.Button.Tag, 0) OrElse Document Is Nothing Then Exit Sub
            ' The preview keeps its own controller on the document: print through the one below.
            Dim Preview As Printing.PrintController = Document.PrintController
            Document.PrintController = New PointPrintController
            Document.Print()
            Document.PrintController = Preview
        End Sub

        ' Mono prints text as if the page's units were points, while lines and images follow the page unit
        ' (1/100 inch): each page is drawn in points, scaled by 0.72, so text and lines land as previewed.
        ' Mono draws every page of a job on the same Graphics, so the scale is set afresh on each page.
        Private Class PointPrintController
            Inherits Printing.StandardPrintController

            Public Overrides Function OnStartPage(ByVal Document As Printing.PrintDocument, ByVal E As Printing.PrintPageEventArgs) As Graphics
                Dim Page As Graphics = MyBase.OnStartPage(Document, E)
                Page.PageUnit = GraphicsUnit.Point
                Page.ResetTransform()
                Page.ScaleTransform(0.72F, 0.72F)
                Return Page
            End Function
        End Class
    End Class
End Namespace
