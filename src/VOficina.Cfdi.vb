Imports System.Text.RegularExpressions

Partial Public Module VOficina

    ''' <summary>
    ''' A name as CFDI 4.0 wants it for Emisor/Receptor Nombre: upper case, single spaces, and
    ''' without the trailing company-regime suffix (SA DE CV, S DE RL DE CV, SC, AC, ...).
    ''' </summary>
    Public Function RazonSocialV4(ByVal Nombre As String) As String
        Dim s = Regex.Replace(UCase(Trim(Nombre)), "\s+", " ")
        s = Regex.Replace(s, "[,\s]+(S\.?\s?A\.?\s?P\.?\s?I\.?|S\.?\s?A\.?\s?B\.?|S\.?\s?A\.?|S\.?\s?DE\s?R\.?\s?L\.?|S\.?\s?C\.?|A\.?\s?C\.?|S\.?\s?A\.?\s?S\.?)(\s+DE\s+C\.?\s?V\.?)?\.?$", "")
        Return s.Trim
    End Function

End Module
