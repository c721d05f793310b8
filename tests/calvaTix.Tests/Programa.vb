<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its start does: the connection points at the SQL Server stand-in
''' (port in CALVATIX_SQL_PORT, default 1433) and the main window is shown, so the globals of
''' the session are set and the forms are reached through its menu.
''' </summary>
Public Module Programa

    Private _principal As MdiPrincipal

    Public Function Principal() As MdiPrincipal
        If _principal Is Nothing Then
            Dim puerto = If(Environment.GetEnvironmentVariable("CALVATIX_SQL_PORT"), "1433")
            Conexiones.CadenaConexion = "Data Source=127.0.0.1," & puerto & ";Initial Catalog=calvaTix;User ID=calvatix;Password=calvatix;Encrypt=False;MultipleActiveResultSets=True"
            IniciaReloj()
            _principal = Global.calvaTix.My.MyProject.Forms.MdiPrincipal
            _principal.Show()
            Application.DoEvents()
        End If
        Return _principal
    End Function

    ''' <summary>Clicks the menu entry with the given text and returns the form it opened.</summary>
    Public Function AbreDesdeMenu(ByVal Menu As String, ByVal Entrada As String) As Form
        Dim p = Principal()
        Dim m = p.MenuPrincipal.Items.Cast(Of ToolStripMenuItem).First(Function(x) x.Text.Replace("&", "") = Menu)
        Dim Antes = p.MdiChildren.ToList()
        m.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = Entrada).PerformClick()
        Application.DoEvents()
        Return If(p.MdiChildren.FirstOrDefault(Function(c) Not Antes.Contains(c)), p.ActiveMdiChild)
    End Function

    Private WithEvents Reloj As Timer
    Private Botones As New Queue(Of String)
    ''' <summary>The texts of the message boxes answered since the last Responde.</summary>
    Public Mensajes As New List(Of String)
    ''' <summary>Called for every other modal dialog the program opens while a test runs; it must close it.</summary>
    Public AlMostrar As Action(Of Form)
    ''' <summary>The dialogs being answered: one opened from another (nested) leaves its parent to its own answer.</summary>
    Private Atendidas As New HashSet(Of Form)

    ''' <summary>
    ''' Answers the program's message boxes as a user would: each with the next of the given
    ''' buttons ("Yes", "No", "OK", ...), and with its default button when none is left.
    ''' </summary>
    Public Sub Responde(ParamArray BotonesEnOrden() As String)
        Botones = New Queue(Of String)(BotonesEnOrden)
        Mensajes.Clear()
        AlMostrar = Nothing
        IniciaReloj()
    End Sub

    Private Sub IniciaReloj()
        If Reloj Is Nothing Then
            Reloj = New Timer With {.Interval = 50}
            Reloj.Start()
        End If
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                Dim campo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                Dim quiero = If(Botones.Count > 0, Botones.Dequeue(), "")
                Dim botonesForma = f.Controls.OfType(Of Button).ToList()
                Dim b = botonesForma.FirstOrDefault(Function(x) String.Equals(x.Text.Replace("&", ""), quiero, StringComparison.OrdinalIgnoreCase))
                If b Is Nothing Then b = If(TryCast(f.AcceptButton, Button), botonesForma.FirstOrDefault())
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
            ElseIf AlMostrar IsNot Nothing AndAlso Not Atendidas.Contains(f) Then
                ' Run outside the timer's tick, so that the message boxes the dialog opens are
                ' answered too.
                Atendidas.Add(f)
                ' A dialog closed from ShowDialog is only hidden: shown again (a default instance), it is answered again.
                AddHandler f.VisibleChanged, Sub() If Not f.Visible Then Atendidas.Remove(f)
                Dim Accion = AlMostrar
                f.BeginInvoke(Sub()
                                  Try
                                      Accion(f)
                                  Catch ex As Exception
                                      Mensajes.Add("Error: " & ex.ToString)
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>Clicks a button of the form, found by its name, as a user would.</summary>
    Public Sub Clic(ByVal Forma As Form, ByVal Boton As String)
        CType(Forma.Controls.Find(Boton, True)(0), IButtonControl).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>A control of a form by its name (the designers declare some of them Private).</summary>
    Public Function Ctl(Of T As Control)(ByVal F As Control, ByVal Nombre As String) As T
        Return CType(F.Controls.Find(Nombre, True).Single(), T)
    End Function

    ''' <summary>Calls a form's own (private) handler, as its control's event would.</summary>
    Public Sub Invoca(ByVal Obj As Object, ByVal Metodo As String, ByVal ParamArray Args() As Object)
        Obj.GetType().GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).Invoke(Obj, Args)
        Application.DoEvents()
    End Sub

    ''' <summary>Raises a control's event (LostFocus, KeyPress, CellClick, CellContentClick ...) as the user's action does.</summary>
    Public Sub Dispara(ByVal Control As Control, ByVal Evento As String, ByVal e As EventArgs)
        Control.GetType().GetMethod("On" & Evento, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType}, Nothing).Invoke(Control, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>A click on a grid's cell: it becomes the current cell, and its cell event is raised.</summary>
    Public Sub ClicCelda(ByVal Grid As DataGridView, ByVal Evento As String, ByVal Columna As String, ByVal Fila As Integer)
        ClicCelda(Grid, Evento, Grid.Columns(Columna).Index, Fila)
    End Sub

    Public Sub ClicCelda(ByVal Grid As DataGridView, ByVal Evento As String, ByVal Columna As Integer, ByVal Fila As Integer)
        Grid.CurrentCell = Grid.Rows(Fila).Cells(Columna)
        Dispara(Grid, Evento, New DataGridViewCellEventArgs(Columna, Fila))
    End Sub

    ''' <summary>The index of the grid's first row whose cell in the column holds the value (blanks trimmed).</summary>
    Public Function Fila(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Valor As String) As Integer
        Return Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells(Columna).Value)) = Valor).Index
    End Function

    ''' <summary>For AlMostrar: the supervisor SUPER types his key in frmSupervisor and accepts.</summary>
    Public Sub AutorizaSupervisor(ByVal d As Form)
        Dim s = CType(d, frmSupervisor)
        s.txtUsuario.Text = "SUPER"
        s.txtPassword.Text = "super"
        s.AcceptButton.PerformClick()
    End Sub

    ''' <summary>Ends a test of the windows it left open: no dialog is answered any more, the menu's windows are closed.</summary>
    Public Sub CierraVentanas()
        AlMostrar = Nothing
        For Each f In Principal().MdiChildren
            f.Close()
        Next
    End Sub

    ''' <summary>Answers a file dialog: the path typed in its file name box, then its accept button.</summary>
    Public Sub EligeArchivo(ByVal Dialogo As Form, ByVal Archivo As String)
        Dim Pila As New Stack(Of Control)({Dialogo})
        Do
            Dim c = Pila.Pop()
            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = Archivo : Exit Do
            For Each h As Control In c.Controls : Pila.Push(h) : Next
        Loop
        CType(Dialogo.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>One value read straight from the database.</summary>
    Public Function Valor(ByVal Sql As String, ParamArray Parametros() As Object) As Object
        Principal()
        Using cmd As New SqlCommand(Sql, Conexiones.Glb_cnnServer)
            For i = 0 To Parametros.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Parametros(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
