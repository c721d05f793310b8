<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticulosFincados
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
        Me.lblTxtArticulo = New System.Windows.Forms.Label()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.lbltxtNombreArticulo = New System.Windows.Forms.Label()
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.lbltxt_Id_Sucursal = New System.Windows.Forms.Label()
        Me.txt_Id_Sucursal = New System.Windows.Forms.TextBox()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblTxtArticulo.Location = New System.Drawing.Point(12, 15)
        Me.lblTxtArticulo.Size = New System.Drawing.Size(95, 20)
        Me.lblTxtArticulo.Text = "Artículo:"
        Me.TxtArticulo.Location = New System.Drawing.Point(112, 12)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(195, 20)
        Me.TxtArticulo.ReadOnly = True
        Me.lbltxtNombreArticulo.Location = New System.Drawing.Point(322, 15)
        Me.lbltxtNombreArticulo.Size = New System.Drawing.Size(95, 20)
        Me.lbltxtNombreArticulo.Text = "Nombre:"
        Me.txtNombreArticulo.Location = New System.Drawing.Point(422, 12)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(195, 20)
        Me.txtNombreArticulo.ReadOnly = True
        Me.lbltxt_Id_Sucursal.Location = New System.Drawing.Point(12, 43)
        Me.lbltxt_Id_Sucursal.Size = New System.Drawing.Size(95, 20)
        Me.lbltxt_Id_Sucursal.Text = "Sucursal:"
        Me.txt_Id_Sucursal.Location = New System.Drawing.Point(112, 40)
        Me.txt_Id_Sucursal.Name = "txt_Id_Sucursal"
        Me.txt_Id_Sucursal.Size = New System.Drawing.Size(195, 20)
        Me.txt_Id_Sucursal.ReadOnly = True
        Me.cmdCerrar.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.Location = New System.Drawing.Point(653, 342)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(90, 26)
        Me.cmdCerrar.Text = "Cerrar"
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid.Location = New System.Drawing.Point(12, 72)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(736, 260)
        Me.ClientSize = New System.Drawing.Size(760, 380)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTxtArticulo, Me.TxtArticulo, Me.lbltxtNombreArticulo, Me.txtNombreArticulo, Me.lbltxt_Id_Sucursal, Me.txt_Id_Sucursal, Me.cmdCerrar, Me.Grid})
        Me.Name = "frmArticulosFincados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artículos fincados en pedidos"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTxtArticulo As System.Windows.Forms.Label
    Friend WithEvents TxtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtNombreArticulo As System.Windows.Forms.Label
    Friend WithEvents txtNombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt_Id_Sucursal As System.Windows.Forms.Label
    Friend WithEvents txt_Id_Sucursal As System.Windows.Forms.TextBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
End Class
