Namespace RegistroReparto
    ''' <summary>
    ''' Small UI helpers of the delivery forms (in the style of CreacionCartaPorte.Utils, whose
    ''' members have other names): combos bound to id/descripcion tables, where "-01" means none.
    ''' </summary>
    Public Class Utils
        Public Sub New()
        End Sub

        Public Sub BindCombobox(ByRef cb As ComboBox, ByRef dt As DataTable)
            cb.DataSource = Nothing
            ' Members are set before DataSource, and dt must have "descripcion" and "id" columns.
            cb.DisplayMember = "descripcion"
            cb.ValueMember = "id"
            cb.DataSource = dt
            cb.Enabled = True
        End Sub

        ''' <summary>A one-row id/descripcion table: "-01", "-SELECCIONE-".</summary>
        Public Function TablaDefecto() As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(String))
            dt.Columns.Add("descripcion", GetType(String))
            dt.Rows.Add("-01", "-SELECCIONE-")
            Return dt
        End Function

        Public Sub ConfiguraGrid(ByRef dgv As DataGridView, ByRef autoGenerate As Boolean)
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            dgv.AllowUserToAddRows = False
            dgv.RowHeadersVisible = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.MultiSelect = False
            ' The designer's columns stay: the delivery forms map them by name after this call.
            dgv.AutoGenerateColumns = autoGenerate
        End Sub

        Public Sub ConfiguraGrid(ByRef dgv As DataGridView)
            ConfiguraGrid(dgv, False)
        End Sub

        Public Sub ReadOnlyGrid(ByRef dgv As DataGridView, ByVal soloLectura As Boolean)
            ' Column by column, so that a caller can reopen one column afterwards: the grid as a
            ' whole (read-only in the search dialog's designer) would keep every column shut.
            dgv.ReadOnly = False
            For Each c As DataGridViewColumn In dgv.Columns
                c.ReadOnly = soloLectura
            Next
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = Not soloLectura
        End Sub

        ''' <summary>The combo's value; "-01" when it is unbound, empty, disabled or has no selection.</summary>
        Public Function ObtenValor(ByRef cb As ComboBox) As String
            Return If(cb.DataSource IsNot Nothing AndAlso cb.Items.Count > 0 AndAlso cb.Enabled AndAlso cb.SelectedValue IsNot Nothing AndAlso
                      Not String.IsNullOrEmpty(CStr(cb.SelectedValue)), CStr(cb.SelectedValue), "-01")
        End Function

        Public Function ObtenValor(ByRef txt As TextBox) As String
            Return Trim(txt.Text)
        End Function

        Public Sub LimpiaActiva(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = True
        End Sub

        Public Sub LimpiaActiva(ByRef cb As ComboBox)
            If cb.Items.Count > 0 Then cb.SelectedIndex = 0
            cb.Enabled = True
        End Sub

        Public Sub LimpiaDesactiva(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = False
        End Sub

        Public Sub LimpiaDesactiva(ByRef cb As ComboBox)
            If cb.Items.Count > 0 Then cb.SelectedIndex = 0
            cb.Enabled = False
        End Sub

        ''' <summary>An information message when ok, else an error message.</summary>
        Public Sub MuestraMensaje(ByVal msg As String, ByVal titulo As String, ByVal ok As Boolean)
            MsgBox(msg, If(ok, MsgBoxStyle.Information, MsgBoxStyle.Critical), titulo)
        End Sub

        Public Sub MuestraMensajeAdvertencia(ByVal msg As String, ByVal titulo As String)
            MsgBox(msg, MsgBoxStyle.Exclamation, titulo)
        End Sub

        Public Function MsgDialogYesNo(ByVal msg As String, ByVal titulo As String) As MsgBoxResult
            Return MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, titulo)
        End Function
    End Class
End Namespace
