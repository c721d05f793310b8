''' <summary>Globals of the stock reports and stock maintenance.</summary>
Partial Module NetVariables

    ''' <summary>Set by frmReprocesoExistencias when it rebuilt the stock.</summary>
    Public ActualizoExistencias As Boolean

End Module
