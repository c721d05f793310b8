''' <summary>
''' Quick "new division" dialog opened from the article forms (frmArticulos, frmArticulosSinInv,
''' frmNuevoArticulo): a code and a name saved in alm.Divisiones. On closing, aDivision holds the
''' new division's name, which the caller selects in its reloaded combo.
''' </summary>
Public Class frmNuevaDivision
    Inherits frmNuevaClave

    Public Sub New()
        MyBase.New("Nueva Division", "Division", "Division", "La Division", "alm.Divisiones", "Division")
    End Sub

    Protected Overrides Function Existe(ByVal Clave As String) As Integer
        Return ExisteDivisiones(Clave)
    End Function

    Protected Overrides Sub Guardada(ByVal Nombre As String)
        aDivision = Nombre
    End Sub

End Class
