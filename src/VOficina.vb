Imports System.Data.SqlClient

''' <summary>
''' Helpers of the office forms: permissions of the user's profile and the small UI helpers
''' that several forms share.
''' </summary>
Public Module VOficina

    ''' <summary>
    ''' Enables each button from the actions that the user's profile may do on the form
    ''' (NUEVO, MODIFICAR, CONSULTAR, ELIMINAR). A button may be Nothing.
    ''' </summary>
    Public Sub EvaluarAcciones(ByVal Forma As String, ByVal BtnNuevo As Object, ByVal BtnModificar As Object,
                               ByVal BtnConsultar As Object, ByVal BtnEliminar As Object)
        Dim acciones As New List(Of String)
        Using cmd As New SqlCommand("SELECT A.Accion FROM Gob_Usuarios U INNER JOIN Gob_PerfilesAcciones A ON A.Id_Perfil = U.Id_Perfil " &
                                    "WHERE U.Usuario = @Usuario AND A.Forma = @Forma", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            cmd.Parameters.AddWithValue("@Forma", Trim(Forma))
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    acciones.Add(UCase(Trim(dr("Accion").ToString)))
                End While
            End Using
        End Using
        If BtnNuevo IsNot Nothing Then BtnNuevo.Enabled = acciones.Contains("NUEVO")
        If BtnModificar IsNot Nothing Then BtnModificar.Enabled = acciones.Contains("MODIFICAR")
        If BtnConsultar IsNot Nothing Then BtnConsultar.Enabled = acciones.Contains("CONSULTAR")
        If BtnEliminar IsNot Nothing Then BtnEliminar.Enabled = acciones.Contains("ELIMINAR")
    End Sub

    ''' <summary>Lets only digits and the control keys (backspace, ...) through.</summary>
    Public Sub Key_SoloNumeros(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>Lets digits, one decimal point and the control keys through.</summary>
    Public Sub Key_NumerosyDecimal(ByVal Caja As TextBox, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Exit Sub
        If e.KeyChar = "."c AndAlso Not Caja.Text.Contains(".") Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>Selects the box's whole text.</summary>
    Public Sub pubResalta(ByVal Caja As TextBox)
        Caja.SelectionStart = 0
        Caja.SelectionLength = Len(Caja.Text)
    End Sub

    ''' <summary>Selects every item of a list.</summary>
    Public Sub seleccionarTodo(ByVal Lista As ListBox)
        Lista.BeginUpdate()
        For i = 0 To Lista.Items.Count - 1
            Lista.SetSelected(i, True)
        Next
        Lista.EndUpdate()
    End Sub

    ''' <summary>Shows the refresh button and lets it be used.</summary>
    Public Sub btnMostrar(ByVal Boton As Button)
        Boton.Visible = True
        Boton.Enabled = True
    End Sub

    ''' <summary>Rounds half to even (banker's rounding) to the given decimals.</summary>
    Public Function RoundToEven(ByVal Valor As Decimal, ByVal Decimales As Integer) As Decimal
        Return Math.Round(Valor, Decimales, MidpointRounding.ToEven)
    End Function

End Module
