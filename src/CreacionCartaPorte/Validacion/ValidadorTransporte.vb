' Validates the vehicle section: the permit, vehicle data, insurance, environmental coverage when
' hazardous material is carried, up to two trailers, and the vehicle weight. Each failed check
' appends a message from the parameter table to the caller's StringBuilder, so all faults are
' reported together. VerificaPlaca and VerificaRemolques apply the per-trailer checks and number
' each message with the trailer index. Values come from a string dictionary keyed by the
' Transporte identifiers, and Validar succeeds only if the builder ends empty.
Namespace CreacionCartaPorte.Validacion
Public Class ValidadorTransporte
    Implements IValidador
    Private _parametros As DataTable

    Private _llave As calvaTix.CreacionCartaPorte.Identificadores.Transporte

    Public Sub New(ByVal parametros As DataTable)
        MyBase.New()
        _parametros = parametros
    End Sub
    ''' <summary>
    ''' First exact clave match wins, and an absent key throws instead of producing a message.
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
        _llave = New Identificadores.Transporte
        Dim numeroPermiso As String = diccionarioValores(_llave.NumPermSCT)
        Dim tipoPermiso As String = diccionarioValores(_llave.TipoPermSCT)
        Dim confVehicular As String = diccionarioValores(_llave.ConfVehicular)
        If String.IsNullOrWhiteSpace(numeroPermiso) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_NUMPERM"))
        End If
        If String.IsNullOrWhiteSpace(tipoPermiso) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_TIPOPERM"))
        End If
        If String.IsNullOrWhiteSpace(confVehicular) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_CONVEH"))
        End If
        Dim anioModeloVm As String = diccionarioValores(_llave.AnioModelo)
        Dim placaVm As String = diccionarioValores(_llave.Placa)
        Dim aseguradora As String = diccionarioValores(_llave.Aseguradora)
        Dim poliza As String = diccionarioValores(_llave.Poliza)
        Dim prima As String = diccionarioValores(_llave.Prima)
        If String.IsNullOrWhiteSpace(anioModeloVm) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_ANIO"))
        End If
        ' A plate must be non-blank and contain no hyphen, so "ABC-123" is rejected and "ABC123"
        ' passes.
        If String.IsNullOrWhiteSpace(placaVm) OrElse placaVm.Contains("-") Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PLACA"))
        End If
        If String.IsNullOrWhiteSpace(aseguradora) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_ASEGURADORA"))
        End If
        ' The policy text must be at least two characters long: "7" fails and "72" passes.
        If String.IsNullOrWhiteSpace(poliza) OrElse Not poliza.Length > 1 Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_POLIZA"))
        End If
        If String.IsNullOrWhiteSpace(prima) Then
            sb.AppendLine(EncuentraParametroPorLlave("INGRESE_PRIMA"))
        End If
        ' Integer.Parse throws on blank or non-numeric text, so the hazardous-material count must
        ' be numeric even when no material is carried.
        Dim cantMatPel As Integer = Integer.Parse(diccionarioValores(_llave.CantidadMaterialPeligroso))
        Dim aseguradoraMa As String = diccionarioValores(_llave.AseguradoraMedioAmbiente)
        Dim polizaMa As String = diccionarioValores(_llave.PolizaMedioAmbiente)
        ' The environmental insurer and policy matter only when the count is positive; if either
        ' is blank, the single INGRESE_DATOSMEDAMB message is added.
        If cantMatPel > 0 Then
            If String.IsNullOrWhiteSpace(aseguradoraMa) OrElse String.IsNullOrWhiteSpace(polizaMa) Then
                sb.AppendLine(EncuentraParametroPorLlave("INGRESE_DATOSMEDAMB"))
            End If
        End If

        Dim noRemolques As Integer = Integer.Parse(diccionarioValores(_llave.NoRemolques))
        Dim propRemolque1 As String = diccionarioValores(_llave.PropRemolque1)
        Dim propRemolque2 As String = diccionarioValores(_llave.PropRemolque2)
        Dim subtipoRemolque1 As String = diccionarioValores(_llave.SubtipoRemolque1)
        Dim subtipoRemolque2 As String = diccionarioValores(_llave.SubtipoRemolque2)
        Dim placaRemolque1 As String = diccionarioValores(_llave.PlacaRemolque1)
        Dim placaRemolque2 As String = diccionarioValores(_llave.PlacaRemolque2)

        ' The trailer messages are fetched before the count is tested, so these keys must exist in
        ' the table even when there are no trailers.
        Dim strPropRem As String = EncuentraParametroPorLlave("INGRESE_PROPREM")
        Dim strTipoRem As String = EncuentraParametroPorLlave("INGRESE_TIPOREM")
        Dim strPlacasRem As String = EncuentraParametroPorLlave("INGRESE_PLACASREM")

        ' Trailer 1 is checked for any count of 1 or more, and trailer 2 only for a count of
        ' exactly 2. A count of 0 skips both trailers, and a count of 3 checks trailer 1 alone.
        If noRemolques >= 1 Then
            VerificaPlaca(placaRemolque1, strPlacasRem, 1, sb)
            VerificaRemolques(propRemolque1, strPropRem, 1, sb)
            VerificaRemolques(subtipoRemolque1, strTipoRem, 1, sb)
        End If
        If noRemolques = 2 Then
            VerificaPlaca(placaRemolque2, strPlacasRem, 2, sb)
            VerificaRemolques(propRemolque2, strPropRem, 2, sb)
            VerificaRemolques(subtipoRemolque2, strTipoRem, 2, sb)
        End If
        Dim pesoVehicular = diccionarioValores(_llave.PesoVehicular)
        Dim num As Decimal = 0
        ' The weight is parsed with the current culture, and non-numeric text or any value below 1
        ' fails; for example, "0.5" parses to 0.5 and is reported.
        If Not Decimal.TryParse(pesoVehicular, num) OrElse num < 1 Then
            sb.AppendLine(EncuentraParametroPorLlave("PESO_VEHICULAR"))
        End If
        Return sb.Length = 0
    End Function

    ''' <summary>
    ''' Applies the vehicle's plate rule (non-blank, no hyphen), with the trailer number filled into
    ''' argument 0 of the message.
    ''' </summary>
    Private Sub VerificaPlaca(ByRef placa As String, ByRef mensaje As String, ByRef numero As Integer, ByRef sb As System.Text.StringBuilder)
        If String.IsNullOrWhiteSpace(placa) OrElse placa.Contains("-") Then
            sb.AppendLine(String.Format(mensaje, numero))
        End If
    End Sub
    ''' <summary>
    ''' A blank owner or subtype adds the message with the trailer number filled in as argument 0.
    ''' </summary>
    Private Sub VerificaRemolques(ByRef elemento As String, ByRef mensaje As String, ByRef numero As Integer, ByRef sb As System.Text.StringBuilder)
        If String.IsNullOrWhiteSpace(elemento) Then
            sb.AppendLine(String.Format(mensaje, numero))
        End If
    End Sub
End Class
End Namespace
