' Provisional stand-ins for the shared pieces (issue 4, branch `shared`) that the delivery-order
' forms call and that have not landed yet. Same signatures as the callers use; the lead drops this
' file at merge in favour of the shared ones.
Imports System.Data.SqlClient

Public Class frmSupervisor
    Inherits Form
    Public txtPermisoAutorizacion As New TextBox
End Class

Public Class frmSelEmpleado
    Inherits Form
    Public txtSucursal As New TextBox
End Class

Public Class frmSelCliente
    Inherits Form
End Class

Partial Public Class dsAlmacen
    Inherits DataSet
End Class

