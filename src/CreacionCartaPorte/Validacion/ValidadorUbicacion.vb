' Validates one stop of the route: its party, its timing and distance, and its address, read from
' a string dictionary keyed by the Ubicacion identifiers. Faults become lines in the caller's
' StringBuilder, while texts, patterns and limits come from the parameter table. The stop's date
' and hour are combined into one moment and compared with the bounding moments that MomentoDe
' builds from the start and end entries. The stop type (OR, DI) decides which distance rules
' apply.
Namespace CreacionCartaPorte.Validacion
Public Class ValidadorUbicacion
    Implements IValidador
    Private _parametros As DataTable
    Private _llave As calvaTix.CreacionCartaPorte.Identificadores.Ubicacion

    Public Sub New(ByVal parametros As DataTable)
        _parametros = parametros
        ' The identifier set is built once here and reused by every call to Validar.
        _llave = New calvaTix.CreacionCartaPorte.Identificadores.Ubicacion
    End Sub

    ''' <summary>
    ''' Performs a linear, case-sensitive search on clave, and throws when the key is absent instead
    ''' of adding a message.
    ''' </summary>
    Private Function EncuentraParametroPorLlave(ByRef llave As String) As String
        For Each fila As DataRow In _parametros.Rows
            If fila("clave").ToString().Equals(llave) Then
                Return fila("valor")
            End If
        Next
        Throw New Exception("No se pudo encontrar el parámetro " & llave)
    End Function

    ''' <summary>
    ''' Checks a location as frmUbicacion hands it (PreparaDiccionario): the party (RFC or foreign
    ''' registration, name, regime and fiscal postcode), the date, hour and distance (after the
    ''' previous stop and, for an intermediate stop, before the next one and within the distance
    ''' left), and the address. One message a fault, from the UBICACION parameters. True when sb
    ''' is empty afterwards.
    ''' </summary>
    Public Function Validar(ByRef diccionarioValores As Dictionary(Of String, String), ByRef sb As System.Text.StringBuilder) As Boolean Implements IValidador.Validar
        Dim d = diccionarioValores
        Dim esFisica As Boolean = Boolean.Parse(d(_llave.EsPersonaFisica))
        Dim esExtranjero As Boolean = Boolean.Parse(d(_llave.EsExtranjero))
        Dim tipo As String = d(_llave.Tipo)

        ' A foreign party needs a registration number and a residence value other than -01.
        ' Otherwise the RFC must match REGEXP_RFC, and both the regime and the fiscal postcode
        ' must be filled.
        If esExtranjero Then
            If String.IsNullOrWhiteSpace(d(_llave.NumRegIdTrib)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_NUMREGIDTRIB"))
            If d(_llave.ResFis) = "-01" Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_RESFIS"))
        Else
            If Not System.Text.RegularExpressions.Regex.IsMatch(d(_llave.RFC), EncuentraParametroPorLlave("REGEXP_RFC")) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_RFC"))
            If String.IsNullOrWhiteSpace(d(_llave.RegimenFiscal)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_REGIMEN"))
            If String.IsNullOrWhiteSpace(d(_llave.DomicilioFiscal)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CPFISCAL"))
        End If
        Dim maxNombre = Integer.Parse(EncuentraParametroPorLlave("MAXLON_NOMBRE"))
        ' The name message is formatted with the MAXLON_NOMBRE limit as argument 0.
        If String.IsNullOrWhiteSpace(d(_llave.NombreRazonSocial)) OrElse d(_llave.NombreRazonSocial).Length > maxNombre Then
            sb.AppendLine(String.Format(EncuentraParametroPorLlave("INCORRECTO_NOMBRE"), maxNombre))
        End If
        If esFisica AndAlso String.IsNullOrWhiteSpace(d(_llave.ApellidoPaterno)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_APELLIDOS"))

        Dim hora As Date
        ' Exact formats with two-digit minutes are required: "7:05" and "07:05:30" parse, while
        ' "7:5" does not.
        Dim horaValida = Date.TryParseExact(d(_llave.HoraLlegadaSalida), {"HH:mm", "H:mm", "HH:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, hora)
        If Not horaValida Then sb.AppendLine(EncuentraParametroPorLlave("INCORRECTO_HORA"))
        ' Decimal.Parse throws on a non-numeric distance. Type OR is exempt from needing a
        ' positive distance. Type DI, when KmDisponible is supplied, may not exceed it; for
        ' example, 120 against 100 adds EXCEDE_KM formatted with "100".
        Dim km As Decimal = Decimal.Parse(d(_llave.KmRecorridos))
        If Not tipo.Equals("OR") AndAlso km <= 0 Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_KM"))
        If tipo.Equals("DI") AndAlso d.ContainsKey(_llave.KmDisponible) AndAlso km > Decimal.Parse(d(_llave.KmDisponible)) Then
            sb.AppendLine(String.Format(EncuentraParametroPorLlave("EXCEDE_KM"), d(_llave.KmDisponible)))
        End If
        ' Date checks run only when the hour is valid. The moment is the date's midnight plus the
        ' hour, so 14:30 gives that day at 14:30. Equality with a bound counts as a fault on both
        ' sides, because the comparisons are <= and >=.
        If horaValida Then
            Dim momento As Date = Date.Parse(d(_llave.FechaLlegadaSalida)).Date.Add(hora.TimeOfDay)
            ' A bound is compared only when its key exists and holds text, and Date.Parse throws
            ' if that text is not a date.
            If d.ContainsKey(_llave.FechaInicio) AndAlso Not String.IsNullOrWhiteSpace(d(_llave.FechaInicio)) Then
                If momento <= MomentoDe(d(_llave.FechaInicio), d(_llave.HoraInicio)) Then sb.AppendLine(EncuentraParametroPorLlave("FECHA_ANTERIOR"))
            End If
            If d.ContainsKey(_llave.FechaFin) AndAlso Not String.IsNullOrWhiteSpace(d(_llave.FechaFin)) Then
                If momento >= MomentoDe(d(_llave.FechaFin), d(_llave.HoraFin)) Then sb.AppendLine(EncuentraParametroPorLlave("FECHA_POSTERIOR"))
            End If
        End If

        If d(_llave.Pais) = "-01" Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PAIS"))
        If d(_llave.Estado) = "-01" Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_ESTADO"))
        If d(_llave.CP) = "-01" Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CP"))
        If String.IsNullOrWhiteSpace(d(_llave.Calle)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CALLE"))
        ' The exterior number may be blank only when SNExt reads True, and Boolean.Parse throws on
        ' any other text.
        If Not Boolean.Parse(d(_llave.SNExt)) AndAlso String.IsNullOrWhiteSpace(d(_llave.noExt)) Then sb.AppendLine(EncuentraParametroPorLlave("INGRESE_NOEXT"))
        Return sb.Length = 0
    End Function

    ''' <summary>A stop's date (any date text) and hour ("HH:mm") as one moment.</summary>
    Private Function MomentoDe(ByVal fecha As String, ByVal hora As String) As Date
        ' An hour that fails to parse leaves h at its default value, so the moment falls at
        ' midnight of the date.
        Dim h As Date
        Date.TryParseExact(hora, {"HH:mm", "H:mm", "HH:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, h)
        Return Date.Parse(fecha).Date.Add(h.TimeOfDay)
    End Function

End Class
End Namespace
