' Provisional: the shared branch (issue 4) writes VOficina.RoundToEven; this minimal copy with the
' same signature lets the CFDI part compile until it lands, and is dropped at merge.
Partial Public Module VOficina
    Public Function RoundToEven(ByVal Valor As Double, ByVal Decimales As Integer) As Double
        Return Math.Round(Valor, Decimales, MidpointRounding.ToEven)
    End Function
End Module
