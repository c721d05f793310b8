''' <summary>Globals that the shared pickers hand back (frmSelEmpleado).</summary>
Partial Module NetVariables

    Public iId_EmpleadoSel As Integer
    Public sNombreEmpleadoSel As String = ""
    Public sClave_EmpleadoSel As String = ""

End Module
