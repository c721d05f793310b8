''' <summary>
''' Globals of the articles and catalogues: the mode flags of the ABC forms, the values the
''' quick-add dialogs hand back, and the choices the selector dialogs hand to their callers.
''' </summary>
Partial Public Module NetVariables

    ' Mode of the ABC forms: 1 new, 2 modify, 3 view, 4 delete.
    Public AccionArticulos As Integer
    Public AccionDeptosArticulos As Integer
    Public AccionDivisiones As Integer
    Public AccionFamilias As Integer

    ' Quick-add dialogs (frmNuevaDivision, frmNuevoDepartamento, frmNuevaFamila, frmNuevaMarca).
    Public aDivision As String = ""
    Public aDepartamento As String = ""
    Public aMarca As String = ""
    Public aFamilia As String = ""
    Public sArticuloNew As String = ""

    ' True while the mouse is over a form's Cancel/Exit button, so LostFocus checks are skipped.
    Public BtnCancelar As Boolean

    ' Picker results.
    Public selImagen As Image
    Public iId_MaquinariaSel As Integer
    Public sMarca As String = ""
    Public sModelo As String = ""
    Public sSerieMaquinaria As String = ""
    Public sTipoMaquinaria As String = ""
    Public sOC_Sel As String = ""
    Public sConcepto_OC_Sel As String = ""
    Public selMovtoRecPed As String = ""
    Public selConceptoRecPed As String = ""
    Public sPedidoServicioTaller As String = ""
    Public sDesripcionMO As String = ""
    Public sCodigoArticuloMO As String = ""
    Public sTraEnv_Sel As String = ""
    Public sConceptoTraEnv_Sel As String = ""
    Public dFechaTraEnv_Sel As Date = Date.Now
    Public sClave_ca_t_e As String = ""

End Module
