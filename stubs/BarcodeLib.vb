' Replacement for BarcodeLib, the outside barcode library (no registry serves it): hands the
' drawing on to ZXing.Net, with only the members the program calls.
Imports System.Drawing
Imports ZXing

Namespace BarcodeLib
    Public Enum TYPE
        CODE39
        CODE128
    End Enum

    Public Class Barcode
        Public Property EncodedType As TYPE
        Public Property RawData As String

        ''' <summary>
        ''' The data drawn as a barcode of the given type and size.
        ''' </summary>
        Public Function Encode(type As TYPE, data As String, width As Integer, height As Integer) As Image
            EncodedType = type
            RawData = data
            Dim writer As New BarcodeWriter With {
                .Format = If(type = TYPE.CODE39, BarcodeFormat.CODE_39, BarcodeFormat.CODE_128),
                .Options = New Common.EncodingOptions With {.Width = width, .Height = height, .PureBarcode = True}}
            Return writer.Write(data)
        End Function
    End Class
End Namespace
