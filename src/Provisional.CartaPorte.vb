' Provisional: Conexiones.ImageToByteArray is written by the articles part (branch articulos,
' src/Conexiones.Articulos.vb); this minimal copy with the same signature lets the Carta Porte
' report code compile until that lands, and is dropped at merge.
Partial Public Module Conexiones
    Public Function ImageToByteArray(ByVal Imagen As Image) As Byte()
        Using ms As New IO.MemoryStream()
            Imagen.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function
End Module
