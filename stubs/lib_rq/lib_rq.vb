' Stand-in for the outside helper libraries lib_r (R) and lib_q (Q) that ComercioDigitalCFDIv4
' imports, written from its calls only: reading an attribute out of XML text, the cadena of the
' TimbreFiscalDigital, text-to-date and text-to-integer conversions, and input checks.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace lib_r
    Public Module R
        ''' <summary>The value of the first attribute named attr in the XML text, or "".</summary>
        Public Function get_xml(xml As String, attr As String) As String
            If String.IsNullOrEmpty(xml) Then Return ""
            Dim m = Regex.Match(xml, "[\s:]" & Regex.Escape(attr) & "\s*=\s*(""([^""]*)""|'([^']*)')")
            If Not m.Success Then Return ""
            Dim v = If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(3).Value)
            Return System.Net.WebUtility.HtmlDecode(v)
        End Function

        ''' <summary>The cadena original of a TimbreFiscalDigital 1.1.</summary>
        Public Function gen_cadena_tim(uuid As String, fecha As Date, sello As String, noCertificadoSat As String) As String
            Return "||1.1|" & uuid & "|" & fecha.ToString("yyyy-MM-ddTHH:mm:ss") & "|" & sello & "|" & noCertificadoSat & "||"
        End Function

        ''' <summary>An ISO date-time text as Date (1900-01-01 when it is not one).</summary>
        Public Function str_dt(s As String) As Date
            Dim d As Date
            If Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return New Date(1900, 1, 1)
        End Function

        ''' <summary>The text as Integer, 0 when it is not a number.</summary>
        Public Function toi(s As String) As Integer
            Dim i As Integer
            If Integer.TryParse(If(s, "").Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, i) Then Return i
            Return 0
        End Function
    End Module
End Namespace

Namespace lib_q
    Public Module Q
        ''' <summary>True when the text carries SQL meta characters or keywords.</summary>
        Public Function checkForSQLInjection(s As String) As Boolean
            If String.IsNullOrEmpty(s) Then Return False
            Return Regex.IsMatch(s, "('|;|--|/\*|\*/|\b(select|insert|update|delete|drop|exec|union|xp_)\b)", RegexOptions.IgnoreCase)
        End Function

        Public Function valida_email(s As String) As Boolean
            Return Not String.IsNullOrEmpty(s) AndAlso Regex.IsMatch(s, "^[^@\s;,]+@[^@\s;,]+\.[^@\s;,]+$")
        End Function

        Public Function es_num(s As String) As Boolean
            Dim d As Decimal
            Return Decimal.TryParse(If(s, "").Trim(), NumberStyles.Number, CultureInfo.InvariantCulture, d)
        End Function
    End Module
End Namespace
