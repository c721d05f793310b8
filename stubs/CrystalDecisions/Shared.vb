' A plain stand-in for the Crystal Reports runtime (CrystalDecisions.Shared), which is not
' rebuilt: the parameter values that a report was given, by name.
Namespace CrystalDecisions.Shared

    Public Class ParameterValues
        Inherits Dictionary(Of String, Object)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
    End Class

End Namespace
