''' <summary>
''' Quick "new department" dialog opened from the article forms (frmArticulos, frmArticulosSinInv,
''' frmNuevoArticulo): a code and a name saved in alm.Departamentos. On closing, aDepartamento holds the
''' new department's name, which the caller selects in its reloaded combo.
''' </summary>
Public Class frmNuevoDepartamento
    Inherits frmNuevaClave

    Public Sub New()
        MyBase.New("Nuevo Departamento", "Depto", "Departamento", "El Departamento", "alm.Departamentos", "Depto")
    End Sub

    Protected Overrides Function Existe(ByVal Clave As String) As Integer
        Return ExisteDeptos(Clave)
    End Function

    Protected Overrides Sub Guardada(ByVal Nombre As String)
        aDepartamento = Nombre
    End Sub

End Class
