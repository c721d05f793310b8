' Provisional (part Reportes): pieces that other parts write; the lead drops this file at merge.
Imports System.Windows.Forms


' Provisional (part Reportes): two
' globals several parts set (BtnCancelar, selImagen), same signatures; dropped at merge.
Partial Module NetVariables
    Public BtnCancelar As Boolean
    Public selImagen As Byte()
End Module



' Provisional (part Reportes): pickers of the article part (issue 5) that these forms open.
Public Class FrmSelArtTaldedex
    Inherits Form
End Class

Public Class frmSelArticulo
    Inherits Form
    Public cmbEstatus As New ComboBox
End Class

Public Class frmSelPedimento
    Inherits Form
End Class

Public Class FrmSelImagen
    Inherits Form
End Class

' Provisional (part Reportes): the article part's customer picker.
Public Class frmSelCliente
    Inherits Form
End Class

