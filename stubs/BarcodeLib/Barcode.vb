' Stands in for the BarcodeLib library (not served here): the members BarCodePrint.vb calls,
' drawing through the ZXing.Net package.
Namespace Global.BarcodeLib

    Public Enum TYPE
        CODE39
    End Enum

    Public Enum AlignmentPositions
        CENTER
    End Enum

    Public Enum LabelPositions
        TOPCENTER
    End Enum

    Public Class Barcode
        ' ZXing centres the bars and puts a label below them; the project sets CENTER and no label.
        Public Property Alignment As AlignmentPositions
        Public Property LabelPosition As LabelPositions
        Public Property IncludeLabel As Boolean
        Public Property RotateFlipType As RotateFlipType

        Public Function Encode(ByVal iType As TYPE, ByVal StringToEncode As String, ByVal ForeColor As Color, ByVal BackColor As Color, ByVal Width As Integer, ByVal Height As Integer) As Image
            Dim writer As New ZXing.BarcodeWriter With {
                .Format = ZXing.BarcodeFormat.CODE_39,
                .Options = New ZXing.Common.EncodingOptions With {.Width = Width, .Height = Height, .Margin = 0, .PureBarcode = Not IncludeLabel},
                .Renderer = New ZXing.Rendering.BitmapRenderer With {.Foreground = ForeColor, .Background = BackColor}}
            Dim img As Image = writer.Write(StringToEncode)
            img.RotateFlip(RotateFlipType)
            Return img
        End Function
    End Class

End Namespace
