<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntregasVendedor
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvEntregaVendedor = New System.Windows.Forms.DataGridView()
        Me.DgvVendedorRecoge = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvVendedorMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVendedorFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVendedorVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVendedorIdVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVendedorCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVendedorEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupBoxSucursales = New System.Windows.Forms.GroupBox()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvEntregaVendedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxSucursales.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dgvEntregaVendedor, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.groupBoxSucursales, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 450)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'dgvEntregaVendedor
        '
        Me.dgvEntregaVendedor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEntregaVendedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntregaVendedor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvVendedorRecoge, Me.DgvVendedorMovimiento, Me.DgvVendedorFolio, Me.DgvVendedorVendedor, Me.DgvVendedorIdVendedor, Me.DgvVendedorCliente, Me.DgvVendedorEntrega})
        Me.dgvEntregaVendedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEntregaVendedor.Location = New System.Drawing.Point(3, 3)
        Me.dgvEntregaVendedor.Name = "dgvEntregaVendedor"
        Me.dgvEntregaVendedor.RowHeadersVisible = False
        Me.dgvEntregaVendedor.Size = New System.Drawing.Size(794, 376)
        Me.dgvEntregaVendedor.TabIndex = 2
        '
        'DgvVendedorRecoge
        '
        Me.DgvVendedorRecoge.HeaderText = "Salida"
        Me.DgvVendedorRecoge.Name = "DgvVendedorRecoge"
        Me.DgvVendedorRecoge.ReadOnly = True
        '
        'DgvVendedorMovimiento
        '
        Me.DgvVendedorMovimiento.HeaderText = "Movimiento"
        Me.DgvVendedorMovimiento.Name = "DgvVendedorMovimiento"
        Me.DgvVendedorMovimiento.ReadOnly = True
        Me.DgvVendedorMovimiento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVendedorMovimiento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DgvVendedorMovimiento.Visible = False
        '
        'DgvVendedorFolio
        '
        Me.DgvVendedorFolio.HeaderText = "Folio"
        Me.DgvVendedorFolio.Name = "DgvVendedorFolio"
        Me.DgvVendedorFolio.ReadOnly = True
        Me.DgvVendedorFolio.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVendedorFolio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DgvVendedorVendedor
        '
        Me.DgvVendedorVendedor.HeaderText = "Vendedor"
        Me.DgvVendedorVendedor.Name = "DgvVendedorVendedor"
        Me.DgvVendedorVendedor.ReadOnly = True
        Me.DgvVendedorVendedor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVendedorVendedor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DgvVendedorIdVendedor
        '
        Me.DgvVendedorIdVendedor.HeaderText = "Id"
        Me.DgvVendedorIdVendedor.Name = "DgvVendedorIdVendedor"
        Me.DgvVendedorIdVendedor.ReadOnly = True
        Me.DgvVendedorIdVendedor.Visible = False
        '
        'DgvVendedorCliente
        '
        Me.DgvVendedorCliente.HeaderText = "Cliente"
        Me.DgvVendedorCliente.Name = "DgvVendedorCliente"
        Me.DgvVendedorCliente.ReadOnly = True
        Me.DgvVendedorCliente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVendedorCliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DgvVendedorEntrega
        '
        Me.DgvVendedorEntrega.HeaderText = "Entregar en:"
        Me.DgvVendedorEntrega.Name = "DgvVendedorEntrega"
        Me.DgvVendedorEntrega.ReadOnly = True
        Me.DgvVendedorEntrega.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVendedorEntrega.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'groupBoxSucursales
        '
        Me.groupBoxSucursales.Controls.Add(Me.cbSucursal)
        Me.groupBoxSucursales.Controls.Add(Me.Label1)
        Me.groupBoxSucursales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBoxSucursales.Location = New System.Drawing.Point(3, 385)
        Me.groupBoxSucursales.Name = "groupBoxSucursales"
        Me.groupBoxSucursales.Size = New System.Drawing.Size(794, 62)
        Me.groupBoxSucursales.TabIndex = 3
        Me.groupBoxSucursales.TabStop = False
        Me.groupBoxSucursales.Text = "GroupBox1"
        '
        'cbSucursal
        '
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(602, 19)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(183, 21)
        Me.cbSucursal.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(531, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sucursal:"
        '
        'frmEntregasVendedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEntregasVendedor"
        Me.Text = "frmEntregasVendedor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvEntregaVendedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxSucursales.ResumeLayout(False)
        Me.groupBoxSucursales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents dgvEntregaVendedor As DataGridView
    Friend WithEvents DgvVendedorRecoge As DataGridViewCheckBoxColumn
    Friend WithEvents DgvVendedorMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents DgvVendedorFolio As DataGridViewTextBoxColumn
    Friend WithEvents DgvVendedorVendedor As DataGridViewTextBoxColumn
    Friend WithEvents DgvVendedorIdVendedor As DataGridViewTextBoxColumn
    Friend WithEvents DgvVendedorCliente As DataGridViewTextBoxColumn
    Friend WithEvents DgvVendedorEntrega As DataGridViewTextBoxColumn
    Friend WithEvents groupBoxSucursales As GroupBox
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents Label1 As Label
End Class
