<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusquedaRegRep
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFiltro1 = New System.Windows.Forms.Label()
        Me.cbFiltro1 = New System.Windows.Forms.ComboBox()
        Me.lblFiltro2 = New System.Windows.Forms.Label()
        Me.cbFiltro2 = New System.Windows.Forms.ComboBox()
        Me.lblFiltro3 = New System.Windows.Forms.Label()
        Me.cbFiltro3 = New System.Windows.Forms.ComboBox()
        Me.lblSugerencia = New System.Windows.Forms.Label()
        Me.txtSugerencia = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblFiltro1.Location = New System.Drawing.Point(12, 12)
        Me.lblFiltro1.Size = New System.Drawing.Size(200, 16)
        Me.cbFiltro1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro1.Location = New System.Drawing.Point(12, 30)
        Me.cbFiltro1.Name = "cbFiltro1"
        Me.cbFiltro1.Size = New System.Drawing.Size(200, 21)
        Me.lblFiltro2.Location = New System.Drawing.Point(222, 12)
        Me.lblFiltro2.Size = New System.Drawing.Size(200, 16)
        Me.cbFiltro2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro2.Location = New System.Drawing.Point(222, 30)
        Me.cbFiltro2.Name = "cbFiltro2"
        Me.cbFiltro2.Size = New System.Drawing.Size(200, 21)
        Me.lblFiltro3.Location = New System.Drawing.Point(432, 12)
        Me.lblFiltro3.Size = New System.Drawing.Size(200, 16)
        Me.cbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro3.Location = New System.Drawing.Point(432, 30)
        Me.cbFiltro3.Name = "cbFiltro3"
        Me.cbFiltro3.Size = New System.Drawing.Size(200, 21)
        Me.lblSugerencia.Location = New System.Drawing.Point(12, 58)
        Me.lblSugerencia.Size = New System.Drawing.Size(410, 16)
        Me.txtSugerencia.Location = New System.Drawing.Point(12, 76)
        Me.txtSugerencia.Name = "txtSugerencia"
        Me.txtSugerencia.Size = New System.Drawing.Size(510, 20)
        Me.btnBuscar.Location = New System.Drawing.Point(532, 73)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(100, 26)
        Me.btnBuscar.Text = "Buscar"
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid.Location = New System.Drawing.Point(12, 106)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(620, 270)
        Me.btnAceptar.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(436, 384)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(95, 26)
        Me.btnAceptar.Text = "Aceptar"
        Me.btnCancelar.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(537, 384)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(95, 26)
        Me.btnCancelar.Text = "Cancelar"
        Me.ClientSize = New System.Drawing.Size(644, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFiltro1, Me.cbFiltro1, Me.lblFiltro2, Me.cbFiltro2, Me.lblFiltro3, Me.cbFiltro3, Me.lblSugerencia, Me.txtSugerencia, Me.btnBuscar, Me.Grid, Me.btnAceptar, Me.btnCancelar})
        Me.Name = "frmBusquedaRegRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Búsqueda"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblFiltro1 As System.Windows.Forms.Label
    Friend WithEvents cbFiltro1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiltro2 As System.Windows.Forms.Label
    Friend WithEvents cbFiltro2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiltro3 As System.Windows.Forms.Label
    Friend WithEvents cbFiltro3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSugerencia As System.Windows.Forms.Label
    Friend WithEvents txtSugerencia As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class
