''' <summary>
''' Carta Porte data of a transfer's CFDI de traslado (FrmTraspasos opens it): the truck, its
''' permit and insurance, the driver and the distance. Aceptar creates the traslado record with
''' Carta Porte (CFDI_INSERTAR_TRASLADO, option 1), saves the data and sets Movimiento.
''' </summary>
Public Class FrmTrasladoCartaPorte

    ''' <summary>True once the record and its Carta Porte data were saved.</summary>
    Public Movimiento As Boolean = False

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        For Each t As TextBox In {TxtPlaca, TxtConfigVehicular, TxtAnio, TxtPermSCT, TxtNumPermiso, TxtAseguradora, TxtPoliza, TxtRfcOperador, TxtNombreOperador, TxtLicencia, TxtDistancia}
            If Trim(t.Text) = "" Then
                MsgBox("Capture " & t.Tag, MsgBoxStyle.Exclamation, "Carta Porte")
                t.Focus()
                Exit Sub
            End If
        Next
        If Not IsNumeric(TxtAnio.Text) OrElse Not IsNumeric(TxtDistancia.Text) Then
            MsgBox("El año del modelo y la distancia deben ser numéricos", MsgBoxStyle.Exclamation, "Carta Porte")
            Exit Sub
        End If
        If Not CFDI_INSERTAR_TRASLADO(lblid_cliente.Text, lblMovimiento.Text, 1, lblTipoCartaPorte.Text) Then Exit Sub
        GuardaCartaPorteTraslado(lblMovimiento.Text, New Dictionary(Of String, Object) From {
            {"PlacaVM", Trim(TxtPlaca.Text)}, {"ConfigVehicular", Trim(TxtConfigVehicular.Text)}, {"AnioModeloVM", CInt(TxtAnio.Text)},
            {"PermSCT", Trim(TxtPermSCT.Text)}, {"NumPermisoSCT", Trim(TxtNumPermiso.Text)}, {"AseguraResp", Trim(TxtAseguradora.Text)},
            {"PolizaResp", Trim(TxtPoliza.Text)}, {"RfcOperador", Trim(TxtRfcOperador.Text)}, {"NombreOperador", Trim(TxtNombreOperador.Text)},
            {"NumLicencia", Trim(TxtLicencia.Text)}, {"Distancia", CDec(TxtDistancia.Text)}})
        Movimiento = True
        Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Movimiento = False
        Hide()
    End Sub

End Class
