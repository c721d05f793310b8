''' <summary>
''' Globals of the delivery orders: the invoice picked in frmSelFacturasPendEntrega, the refresh
''' flag frmCapturaKm hands back to frmOrdenReparto and the
''' pointer-over-Cancel flag of the catalogue forms.
''' </summary>
Partial Module NetVariables

    ' Invoice picked in frmSelFacturasPendEntrega.
    Public selFact_Movimiento As String = ""
    Public selFact_Sucursal As String = ""
    Public selFact_Fecha As String = ""
    Public selFact_Serie As String = ""
    Public selFact_Folio As String = ""
    Public selFact_Id_Cli As String = ""
    Public selFact_NomCli As String = ""
    Public selFact_UUId As String = ""
    Public selFact_Concepto As String = ""
    Public selFact_Total As Double
    Public selFact_Renglones As Integer

    ' 1 when frmCapturaKm saved a reading and the caller must refresh its list.
    Public iActualizaGrid As Integer

End Module
