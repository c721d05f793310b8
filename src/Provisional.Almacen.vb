' Provisional stand-ins for the members of the CFDI / Carta Porte helper that FrmTraspasos calls
' (its files CFDI_x4*, CfdiTimbrar, FrmTrasladoCartaPorte). Same signatures as the callers use; the
' lead drops this file at merge.

Partial Module Conexiones
    Public Function CFDI_INSERTAR_TRASLADO(ByVal Cliente As String, ByVal Movimiento As String, ByVal Opcion As Integer, ByVal Tipo As String) As Boolean
        Return False
    End Function
    Public Sub CFDI_CREAR_XML_TCP(ByVal Movimiento As String)
    End Sub
End Module

Public Class FrmTrasladoCartaPorte
    Inherits Form
    Public lblMovimiento As New Label, lblTipoCartaPorte As New Label, lblid_cliente As New Label
    Public Movimiento As Boolean
End Class
