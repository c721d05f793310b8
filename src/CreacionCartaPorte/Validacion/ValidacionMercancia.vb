' Checks the field values of one goods item and writes one message line per failed rule into the
' caller's StringBuilder. Field values come from a dictionary keyed by the
' Identificadores.Mercancia names. Message texts and the maximum description length come from
' "clave"/"valor" rows of the parameter table. Some rules are conditional: hazardous material
' requires its two descriptions, and imported goods require a tariff fraction and a pedimento.
Namespace CreacionCartaPorte.Validacion
    Public Class ValidacionMercancia : Implements IValidador
        ''' <summary>
        ''' Each row is expected to have "clave" and "valor" columns; the rows hold both message
        ''' texts and numeric limits.
        ''' </summary>
        Private _parametros As DataTable
        Private _llave As Identificadores.Mercancia

        Public Sub New(parametros As DataTable)
            Me._parametros = parametros
        End Sub

        ''' <summary>
        ''' Scans the rows linearly and returns the first exact, case-sensitive match. Message keys
        ''' are looked up only when a check fails, so a missing message row throws only then.
        ''' </summary>
        Private Function EncuentraParametroPorLlave(ByRef llave As String) As String
            For Each drParametro As DataRow In Me._parametros.Rows
                If drParametro("clave").ToString.Equals(llave) Then
                    Return CType(drParametro("valor"), String)
                End If
            Next
            Throw New Exception("No se pudo encontrar el parámetro " & llave)
        End Function

        Public Function Validar(ByRef diccionarioValores As Dictionary(Of String, String), ByRef sb As System.Text.StringBuilder) As Boolean Implements IValidador.Validar
            _llave = New Identificadores.Mercancia

            ' Boolean.Parse accepts only "True" or "False", ignoring case; any other text throws.
            ' A missing dictionary key throws KeyNotFoundException.
            Dim bForzarDescripcion = Boolean.Parse(diccionarioValores(_llave.ArticuloEnCatalogo))
            Dim desc As String = diccionarioValores(_llave.DescripcionArticulo)
            ' This lookup runs on every call. Example: with a limit of 100 and a 120-character
            ' description, the INGRESE_DESC_ART text is added with {0} filled as 100.
            Dim longitudDescripcionArticulo = Integer.Parse(EncuentraParametroPorLlave("LONGMAX_DESCART"))
            ' For a catalogue item, the description only needs to be non-blank; the length limit
            ' is skipped.
            If bForzarDescripcion Then
                If String.IsNullOrWhiteSpace(desc) = True Then
                    sb.AppendLine(EncuentraParametroPorLlave("IMPORTE_ART"))
                End If
            Else
                If String.IsNullOrWhiteSpace(desc) = True OrElse desc.Length > longitudDescripcionArticulo Then
                    sb.AppendLine(String.Format(EncuentraParametroPorLlave("INGRESE_DESC_ART"), longitudDescripcionArticulo))
                End If
            End If
            Dim unidad As String = diccionarioValores(_llave.Unidad)
            Dim cadProdServ As String = diccionarioValores(_llave.FamiliaSat)
            If String.IsNullOrWhiteSpace(unidad) = True Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CVEUNIDAD"))
            End If
            If String.IsNullOrWhiteSpace(cadProdServ) = True Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CADPRODSERV"))
            End If
            Dim valor As String = diccionarioValores(_llave.Valor)
            Dim cantidad As String = diccionarioValores(_llave.Cantidad)
            Dim peso As String = diccionarioValores(_llave.Peso)
            Dim valorNumerico As Decimal = 0.0D
            Dim cantidadNumerica As Decimal = 0.0D
            Dim pesoNumerico As Decimal = 0.0D
            ' Each value must parse under the current culture and be at least 1: "0.5" and "abc"
            ' fail, while "1" passes. Messages are added in the order valor, peso, cantidad.
            If Decimal.TryParse(valor, valorNumerico) = False OrElse valorNumerico < 1 Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_VALOR"))
            End If
            If Decimal.TryParse(peso, pesoNumerico) = False OrElse pesoNumerico < 1 Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PESO"))
            End If
            If Decimal.TryParse(cantidad, cantidadNumerica) = False OrElse cantidadNumerica < 1 Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CANTIDAD"))
            End If
            Dim bEsMaterialPeligroso As Boolean = Boolean.Parse(diccionarioValores(_llave.MaterialPeligroso))
            Dim descMatPel As String = diccionarioValores(_llave.DescripcionMaterialPeligroso)
            Dim descEmbalaje As String = diccionarioValores(_llave.DescripcionEmbalaje)
            ' Both descriptions are read in every case but checked only for hazardous material.
            If bEsMaterialPeligroso Then
                If String.IsNullOrWhiteSpace(descMatPel) = True Then
                    sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CVEMATPEL"))
                End If
                If String.IsNullOrWhiteSpace(descEmbalaje) = True Then
                    sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CVEEMB"))
                End If
            End If
            Dim bEsImportado As Boolean = Boolean.Parse(diccionarioValores(_llave.Importado))
            Dim frac As String = diccionarioValores(_llave.FraccionArancelaria)
            Dim ped As String = diccionarioValores(_llave.Pedimento)
            If bEsImportado Then
                If String.IsNullOrWhiteSpace(frac) = True Then
                    sb.AppendLine(EncuentraParametroPorLlave("INGRESE_FRA"))
                End If
                If String.IsNullOrWhiteSpace(ped) = True Then
                    sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PED"))
                End If
            End If
            ' Returns True only when sb is empty, so text the caller put there before the call
            ' also makes the result False.
            Return CType(IIf(sb.Length > 0, False, True), Boolean)
        End Function
    End Class
End Namespace
