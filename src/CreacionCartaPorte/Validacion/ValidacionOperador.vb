' Validates one operator's entries, read by key from a string dictionary, and records every
' failure as a line in a shared StringBuilder instead of stopping at the first one. Regex
' patterns, maximum lengths and message texts all come from the parameter table given to the
' constructor, looked up by clave through EncuentraParametroPorLlave. The national and foreign
' flags decide which identifier is demanded and whether the state, municipality, locality,
' postcode and colony fields are checked. Validar reports success only when the builder is empty
' at the end.
Namespace CreacionCartaPorte.Validacion
Public Class ValidacionOperador
    Implements IValidador

    Private _parametros As DataTable

    Private _llave As calvaTix.CreacionCartaPorte.Identificadores.Operador

    Public Sub New(ByVal parametros As DataTable)
        MyBase.New()
        _parametros = parametros
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns the valor of the first row whose clave text matches
    ''' exactly, case-sensitively; each call rescans the whole table. A key absent from the table
    ''' throws, so validation aborts with an exception rather than adding a message.
    ''' </summary>
    Private Function EncuentraParametroPorLlave(ByRef llave As String) As String

        For Each fila As DataRow In _parametros.Rows
            If fila("clave").ToString().Equals(llave) Then
                Return fila("valor")
            End If
        Next

        Throw New Exception("No se pudo encontrar el parámetro " & llave)
    End Function
    Public Function Validar(ByRef diccionarioValores As Generic.Dictionary(Of String, String), ByRef sb As Text.StringBuilder) As Boolean Implements IValidador.Validar
        _llave = New Identificadores.Operador

        ' Every key read here must exist in the dictionary, since a missing one throws
        ' KeyNotFoundException, and the flag entries must read True or False for Boolean.Parse.
        Dim esOperadorExt As Boolean = Boolean.Parse(diccionarioValores(_llave.EsOperadorExtranjero))
        Dim esOperadorNac As Boolean = Boolean.Parse(diccionarioValores(_llave.EsOperadorNacional))
        Dim rfc As String = diccionarioValores(_llave.Rfc)
        Dim numRegIdTrib As String = diccionarioValores(_llave.NumRegIdTrib)
        Dim nombre As String = diccionarioValores(_llave.Nombre)
        Dim apPaterno As String = diccionarioValores(_llave.ApPaterno)
        Dim apMaterno As String = diccionarioValores(_llave.ApMaterno)
        Dim tipoFigura As String = diccionarioValores(_llave.TipoFigura)
        Dim licencia As String = diccionarioValores(_llave.Licencia)
        Dim pais As String = diccionarioValores(_llave.Pais)
        Dim estado As String = diccionarioValores(_llave.Estado)
        Dim municipio As String = diccionarioValores(_llave.Municipio)
        Dim localidad As String = diccionarioValores(_llave.Localidad)
        Dim cp As String = diccionarioValores(_llave.CP)
        Dim colonia As String = diccionarioValores(_llave.Colonia)
        Dim calle As String = diccionarioValores(_llave.Calle)
        Dim referencia As String = diccionarioValores(_llave.Referencia)
        Dim numExterior As String = diccionarioValores(_llave.NumeroExterior)
        Dim sinNumExterior As Boolean = Boolean.Parse(diccionarioValores(_llave.SinNumeroExterior))
        Dim numInterior As String = diccionarioValores(_llave.NumeroInterior)
        Dim sinNumInterior As Boolean = Boolean.Parse(diccionarioValores(_llave.SinNumeroInterior))

        Dim regPatRfc As String = EncuentraParametroPorLlave("REGEXP_RFC")
        ' At most one identifier message is added: a national operator whose RFC fails the
        ' REGEXP_RFC pattern gets INGRESE_RFC, and only when that branch is not taken is a foreign
        ' operator with a blank registration number given INGRESE_NUMREGIDTRIB.
        If esOperadorNac And Not System.Text.RegularExpressions.Regex.IsMatch(rfc, regPatRfc) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_RFC"))
        ElseIf esOperadorExt And String.IsNullOrWhiteSpace(numRegIdTrib) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_NUMREGIDTRIB"))
        End If

        Dim maxNombre = Integer.Parse(EncuentraParametroPorLlave("MAXLON_NOMBRE"))
        Dim maxApps = Integer.Parse(EncuentraParametroPorLlave("MAXLON_APPS"))
        Dim msjApps As String = EncuentraParametroPorLlave("INGRESE_APELLIDOS")
        Dim msjIncAppNombre As String = EncuentraParametroPorLlave("INCORRECTO_APELLIDO")
        Dim msjIncNombre As String = EncuentraParametroPorLlave("INCORRECTO_NOMBRE")

        ' Blank names and over-long names share one message; with a MAXLON_NOMBRE of 40, a
        ' 41-character name is reported.
        If String.IsNullOrWhiteSpace(nombre) OrElse nombre.Length > maxNombre Then
            sb.AppendLine(msjIncNombre)
        End If

        ' One surname is enough, so the message appears only when both surnames are blank.
        If String.IsNullOrWhiteSpace(apPaterno) AndAlso String.IsNullOrWhiteSpace(apMaterno) Then
            sb.AppendLine(msjApps)
        End If

        ' Each surname is measured on its own, and the message receives the side ("paterno" or
        ' "materno") as argument 0 and the limit as argument 1.
        If apPaterno.Length > maxApps Then
            sb.AppendLine(String.Format(msjIncAppNombre, "paterno", maxApps))
        End If

        If apMaterno.Length > maxApps Then
            sb.AppendLine(String.Format(msjIncAppNombre, "materno", maxApps))
        End If

        ' Catalog fields are compared with the literal -01. The state-level ones are checked only
        ' for a national operator, so for a foreign operator the country is the only catalog field
        ' checked.
        If pais.Equals("-01") Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PAIS"))
        End If
        If esOperadorNac Then
            If estado.Equals("-01") Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_ESTADO"))
            End If
            If municipio.Equals("-01") Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_MUNLOC"))
            End If
            If localidad.Equals("-01") Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_MUNLOC"))
            End If
            If cp.Equals("-01") Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CP"))
            End If
            If colonia.Equals("-01") Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_COLONIA"))
            End If
        End If

        Dim maxCalle As Integer = Integer.Parse(EncuentraParametroPorLlave("MAXLON_CALLE"))
        Dim maxRef As Integer = Integer.Parse(EncuentraParametroPorLlave("MAXLON_REFERENCIA"))
        Dim msjCalle As String = EncuentraParametroPorLlave("INGRESE_CALLE")
        Dim msjRef As String = EncuentraParametroPorLlave("INCORRECTO_REFERENCIA")
        Dim msjNumInt = EncuentraParametroPorLlave("INGRESE_NOEXTINT")

        ' The street message is formatted with the limit as argument 0, both for a blank street
        ' and for an over-long one.
        If String.IsNullOrWhiteSpace(calle) OrElse calle.Length > maxCalle Then
            sb.AppendLine(String.Format(msjCalle, maxCalle))
        End If

        If referencia.Length > maxRef Then
            sb.AppendLine(String.Format(msjRef, maxRef))
        End If
        ' A missing number is accepted only when its "without number" flag is True; for example, a
        ' blank exterior number with SinNumeroExterior False adds the message formatted with
        ' "exterior".
        If String.IsNullOrWhiteSpace(numExterior) AndAlso Not sinNumExterior Then
            sb.AppendLine(String.Format(msjNumInt, "exterior"))
        End If
        If String.IsNullOrWhiteSpace(numInterior) AndAlso Not sinNumInterior Then
            sb.AppendLine(String.Format(msjNumInt, "interior"))
        End If

        If tipoFigura.Equals("-01") Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_TIPOFIGURA"))
        End If

        If String.IsNullOrWhiteSpace(licencia) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_NUMLICENCIA"))
        End If
        ' Because the builder can be shared, text already in it from an earlier caller makes this
        ' return False even when every check here passed.
        Return sb.Length = 0
    End Function
End Class
End Namespace
