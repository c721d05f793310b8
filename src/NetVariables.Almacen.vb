''' <summary>Globals of the warehouse forms.</summary>
Partial Public Module NetVariables

    ' Mode of the client/warehouse capture forms that read it to pick their tab: 0 browse.
    Public AccionClientes As Integer

End Module
