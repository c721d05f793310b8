' Shows a table of rejected rows in the form's grid and, on load, a message box naming which field
' was found incorrect. The caller must fill DT and set opc before the form loads, because the Load
' handler reads both only once.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class FrmSKUIncorrectos

    Public DT As New DataTable
    Public opc As Integer

    Private Sub FrmSKUIncorrectos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' Clearing the columns first lets the grid rebuild its columns from DT's schema instead of
        ' keeping any defined at design time.
        Grid.Columns.Clear()
        Grid.DataSource = DT

        MensajedeError()

    End Sub
    Private Sub MensajedeError()
        ' Only values 1 to 6 produce a message; any other opc shows the grid with no warning.
        Select Case opc
            Case 1
                MsgBox("Se encontraron ->SKU<- incorrectos.")
            Case 2
                MsgBox("Se encontraron ->SUCURSAL<- incorrectos.")
            Case 3
                MsgBox("Se encontraron ->NUEVA ASIGNACION<- incorrectos.")
            Case 4
                MsgBox("Se encontraron ->ESTATUS ASIGNACION<- incorrectos.")
            Case 5
                MsgBox("Se encontraron ->INV MINIMO<- incorrectos.")
            Case 6
                MsgBox("Se encontraron ->ESTATUS INV MIN<- incorrectos.")

        End Select
    End Sub
End Class
