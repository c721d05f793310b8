' Provisional stand-in for frmSelCliente (its file comes into the build with issue 5, branch
' `articulos`), so that the delivery forms that open it compile. The lead drops this file at merge.

Public Class frmSelCliente
    Inherits Form
End Class
