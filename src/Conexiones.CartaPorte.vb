Imports ZXing

''' <summary>Carta Porte helpers of the data module: the QR image of a stamped CFDI.</summary>
Partial Public Module Conexiones

    ''' <summary>The QR code (as the SAT prints it on a CFDI) of the given text.</summary>
    Public Function GeneraQR(ByVal Texto As String) As Image
        Dim w As New BarcodeWriter With {.Format = BarcodeFormat.QR_CODE,
            .Options = New Common.EncodingOptions With {.Width = 300, .Height = 300, .Margin = 1}}
        Return w.Write(Texto)
    End Function

End Module
