' Helpers that drive WinForms controls for the forms: they flag labels as required or optional,
' reset text boxes and combos, bind combos to tables, read values back, set up grids and ask for a
' save path. A combo is first reset to an unbound "-SELECCIONE-" placeholder and later bound with
' BindCombobox. ObtenValorCombobox reports "-01" until a table is bound and a row is selected.
Namespace CreacionCartaPorte
    Public Class Utils
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each call appends another " *", so calling it twice gives "Nombre * *". MarcaOpcional
        ''' removes all of them in one call.
        ''' </summary>
        Public Sub MarcaObligatorio(ByRef lbl As Label)
            lbl.Text = lbl.Text & " " & "*"
            lbl.ForeColor = Color.FromName("IndianRed")
        End Sub

        Public Sub MarcaOpcional(ByRef lbl As Label)
            ' Replace also strips any asterisk that was part of the original caption.
            lbl.Text = lbl.Text.Replace("*", "").Trim
            lbl.ForeColor = Color.FromName("ControlText")
        End Sub

        Public Sub LimpiaDesactivaTextbox(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = False
        End Sub
        ''' <summary>
        ''' The DataSource must be cleared before Items.Clear, because WinForms will not let the
        ''' Items collection change while it is bound.
        ''' </summary>
        Public Sub LimpiaDesactivaCombobox(ByRef cb As ComboBox)
            cb.DataSource = Nothing
            If cb.Items IsNot Nothing Then cb.Items.Clear()
            cb.DisplayMember = "Value"
            cb.ValueMember = "Key"
            ' The placeholder shows "-SELECCIONE-" through DisplayMember "Value". The combo stays
            ' unbound, so ObtenValorCombobox returns "-01" for it.
            cb.Items.Add(New System.Collections.DictionaryEntry("-01", "-SELECCIONE-"))
            cb.Enabled = False
        End Sub

        ''' <summary>
        ''' The table must have "id" and "descripcion" columns. The old source is dropped first so
        ''' the new member names are applied when the table is bound.
        ''' </summary>
        Public Sub BindCombobox(ByRef cb As ComboBox, ByRef dt As DataTable)
            cb.DataSource = Nothing
            cb.DisplayMember = "descripcion"
            cb.ValueMember = "id"
            cb.DataSource = dt
            cb.Enabled = True
        End Sub
        Public Sub LimpiaActivaTextbox(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = True
        End Sub
        Public Function ObtenValorCombobox(ByRef cb As ComboBox) As String
            ' Returns "-01" when the combo is unbound, empty, disabled or has no selection. An
            ' unbound placeholder therefore always gives "-01". Mono disables the whole form while
            ' a search dialog is open over it: the combo is not disabled by that.
            Return If(cb.DataSource IsNot Nothing AndAlso cb.Items.Count > 0 AndAlso (cb.Enabled OrElse Not cb.FindForm().Enabled),
                CType(IIf(String.IsNullOrEmpty(CStr(cb.SelectedValue)), "-01", cb.SelectedValue), String),
                "-01")
        End Function
        Public Function ObtenValorTextbox(ByRef txt As TextBox) As String
            ' Leading and trailing spaces are dropped, so "  ABC " gives "ABC"; an empty box gives
            ' an empty string.
            Return Trim(txt.Text)
        End Function
        ''' <summary>
        ''' The grid is unbound before its columns and rows are cleared, because a bound grid's rows
        ''' cannot be cleared directly. When autoGenerate is False, the caller must add columns
        ''' before binding.
        ''' </summary>
        Public Sub ConfiguraGrid(ByRef dgv As DataGridView, ByRef autoGenerate As Boolean)
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            dgv.AllowUserToAddRows = False
            dgv.RowHeadersVisible = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.MultiSelect = False
            dgv.AutoGenerateColumns = autoGenerate
            dgv.DataSource = Nothing
            If dgv.Columns IsNot Nothing Then dgv.Columns.Clear()
            If dgv.Rows IsNot Nothing Then dgv.Rows.Clear()
        End Sub
        Public Sub ConfiguraGrid(ByRef dgv As DataGridView)
            ConfiguraGrid(dgv, False)
        End Sub
        Public Function ObtenPath(ByRef filtro As String) As String
            ' Returns the chosen path, or String.Empty on cancel. The dialog is disposed when the
            ' Using block exits, on either return.
            Using diagSave As New SaveFileDialog

            diagSave.Filter = filtro
            diagSave.FilterIndex = 0

            If diagSave.ShowDialog() = DialogResult.OK Then
                Return diagSave.FileName
            Else
                Return String.Empty
            End If
            End Using
        End Function
    End Class

End Namespace
