<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificaDomicilioAlmacen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModificaDomicilioAlmacen))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.cbTipo = New System.Windows.Forms.ComboBox()
        Me.cbEstado = New System.Windows.Forms.ComboBox()
        Me.cbMunicipio = New System.Windows.Forms.ComboBox()
        Me.cbCodigoPostal = New System.Windows.Forms.ComboBox()
        Me.cbColonia = New System.Windows.Forms.ComboBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.txtNumExt = New System.Windows.Forms.TextBox()
        Me.txtNumInt = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtRfc = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.cbxSinNumeroExterior = New System.Windows.Forms.CheckBox()
        Me.cbxSinNumeroInterior = New System.Windows.Forms.CheckBox()
        Me.cbxDomicilioConocido = New System.Windows.Forms.CheckBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbEmpresa = New System.Windows.Forms.ComboBox()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.txtEntreCallesA = New System.Windows.Forms.TextBox()
        Me.txtEntreCallesB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtLatitud = New System.Windows.Forms.TextBox()
        Me.txtLongitud = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tlpPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 20
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Controls.Add(Me.Label1, 2, 0)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 2, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 2, 3)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 2, 4)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 2, 5)
        Me.tlpPrincipal.Controls.Add(Me.Label6, 2, 6)
        Me.tlpPrincipal.Controls.Add(Me.Label7, 2, 7)
        Me.tlpPrincipal.Controls.Add(Me.Label8, 2, 8)
        Me.tlpPrincipal.Controls.Add(Me.Label9, 2, 10)
        Me.tlpPrincipal.Controls.Add(Me.Label10, 2, 11)
        Me.tlpPrincipal.Controls.Add(Me.Label11, 2, 12)
        Me.tlpPrincipal.Controls.Add(Me.Label12, 2, 13)
        Me.tlpPrincipal.Controls.Add(Me.Label13, 2, 14)
        Me.tlpPrincipal.Controls.Add(Me.btnGuardar, 5, 18)
        Me.tlpPrincipal.Controls.Add(Me.btnCancelar, 10, 18)
        Me.tlpPrincipal.Controls.Add(Me.cbTipo, 6, 0)
        Me.tlpPrincipal.Controls.Add(Me.cbEstado, 6, 6)
        Me.tlpPrincipal.Controls.Add(Me.cbMunicipio, 6, 7)
        Me.tlpPrincipal.Controls.Add(Me.cbCodigoPostal, 6, 8)
        Me.tlpPrincipal.Controls.Add(Me.cbColonia, 6, 10)
        Me.tlpPrincipal.Controls.Add(Me.txtCalle, 6, 11)
        Me.tlpPrincipal.Controls.Add(Me.txtNumExt, 6, 12)
        Me.tlpPrincipal.Controls.Add(Me.txtNumInt, 6, 13)
        Me.tlpPrincipal.Controls.Add(Me.txtDescripcion, 6, 14)
        Me.tlpPrincipal.Controls.Add(Me.txtRfc, 6, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtNombre, 6, 4)
        Me.tlpPrincipal.Controls.Add(Me.cbxSinNumeroExterior, 11, 12)
        Me.tlpPrincipal.Controls.Add(Me.cbxSinNumeroInterior, 11, 13)
        Me.tlpPrincipal.Controls.Add(Me.cbxDomicilioConocido, 10, 9)
        Me.tlpPrincipal.Controls.Add(Me.btnBuscar, 14, 3)
        Me.tlpPrincipal.Controls.Add(Me.Label14, 2, 1)
        Me.tlpPrincipal.Controls.Add(Me.Label15, 9, 1)
        Me.tlpPrincipal.Controls.Add(Me.cbEmpresa, 4, 1)
        Me.tlpPrincipal.Controls.Add(Me.cbSucursal, 12, 1)
        Me.tlpPrincipal.Controls.Add(Me.txtEntreCallesA, 5, 16)
        Me.tlpPrincipal.Controls.Add(Me.txtEntreCallesB, 11, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label16, 2, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label17, 10, 16)
        Me.tlpPrincipal.Controls.Add(Me.txtLatitud, 5, 17)
        Me.tlpPrincipal.Controls.Add(Me.txtLongitud, 11, 17)
        Me.tlpPrincipal.Controls.Add(Me.Label18, 2, 17)
        Me.tlpPrincipal.Controls.Add(Me.Label19, 9, 17)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 20
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(968, 734)
        Me.tlpPrincipal.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 4)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(100, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 36)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 10)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(100, 72)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(472, 36)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Datos del propietario:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 4)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(100, 108)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 36)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "RFC:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 4)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(100, 144)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 36)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Nombre:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 10)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(100, 180)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(472, 36)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Datos del domicilio:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label6, 4)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(100, 216)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 36)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Estado:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label7, 4)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(100, 252)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 36)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Municipio:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label8, 4)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(100, 288)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 36)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "CP:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label9, 4)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(100, 360)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(184, 36)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Colonia:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label10, 4)
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(100, 396)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 36)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Calle:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label11, 4)
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(100, 432)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 36)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Num. ext:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label12, 4)
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(100, 468)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 36)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Num. int:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label13, 4)
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(100, 504)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(184, 36)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Descripción:"
        '
        'btnGuardar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnGuardar, 4)
        Me.btnGuardar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGuardar.Location = New System.Drawing.Point(244, 652)
        Me.btnGuardar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnGuardar.Name = "btnGuardar"
        Me.tlpPrincipal.SetRowSpan(Me.btnGuardar, 2)
        Me.btnGuardar.Size = New System.Drawing.Size(184, 78)
        Me.btnGuardar.TabIndex = 13
        Me.btnGuardar.Text = "&Guardar"
        Me.btnGuardar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnCancelar, 4)
        Me.btnCancelar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancelar.Location = New System.Drawing.Point(484, 652)
        Me.btnCancelar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancelar.Name = "btnCancelar"
        Me.tlpPrincipal.SetRowSpan(Me.btnCancelar, 2)
        Me.btnCancelar.Size = New System.Drawing.Size(184, 78)
        Me.btnCancelar.TabIndex = 14
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'cbTipo
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbTipo, 10)
        Me.cbTipo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipo.FormattingEnabled = True
        Me.cbTipo.Location = New System.Drawing.Point(292, 4)
        Me.cbTipo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbTipo.Name = "cbTipo"
        Me.cbTipo.Size = New System.Drawing.Size(472, 24)
        Me.cbTipo.TabIndex = 15
        '
        'cbEstado
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbEstado, 10)
        Me.cbEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEstado.FormattingEnabled = True
        Me.cbEstado.Location = New System.Drawing.Point(292, 220)
        Me.cbEstado.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbEstado.Name = "cbEstado"
        Me.cbEstado.Size = New System.Drawing.Size(472, 24)
        Me.cbEstado.TabIndex = 16
        '
        'cbMunicipio
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbMunicipio, 10)
        Me.cbMunicipio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbMunicipio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMunicipio.FormattingEnabled = True
        Me.cbMunicipio.Location = New System.Drawing.Point(292, 256)
        Me.cbMunicipio.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMunicipio.Name = "cbMunicipio"
        Me.cbMunicipio.Size = New System.Drawing.Size(472, 24)
        Me.cbMunicipio.TabIndex = 17
        '
        'cbCodigoPostal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbCodigoPostal, 10)
        Me.cbCodigoPostal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbCodigoPostal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCodigoPostal.FormattingEnabled = True
        Me.cbCodigoPostal.Location = New System.Drawing.Point(292, 292)
        Me.cbCodigoPostal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbCodigoPostal.Name = "cbCodigoPostal"
        Me.cbCodigoPostal.Size = New System.Drawing.Size(472, 24)
        Me.cbCodigoPostal.TabIndex = 18
        '
        'cbColonia
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbColonia, 10)
        Me.cbColonia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbColonia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColonia.FormattingEnabled = True
        Me.cbColonia.Location = New System.Drawing.Point(292, 364)
        Me.cbColonia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbColonia.Name = "cbColonia"
        Me.cbColonia.Size = New System.Drawing.Size(472, 24)
        Me.cbColonia.TabIndex = 19
        '
        'txtCalle
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtCalle, 10)
        Me.txtCalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCalle.Location = New System.Drawing.Point(292, 400)
        Me.txtCalle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(472, 22)
        Me.txtCalle.TabIndex = 20
        '
        'txtNumExt
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtNumExt, 4)
        Me.txtNumExt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNumExt.Location = New System.Drawing.Point(292, 436)
        Me.txtNumExt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumExt.Name = "txtNumExt"
        Me.txtNumExt.Size = New System.Drawing.Size(184, 22)
        Me.txtNumExt.TabIndex = 21
        '
        'txtNumInt
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtNumInt, 4)
        Me.txtNumInt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNumInt.Location = New System.Drawing.Point(292, 472)
        Me.txtNumInt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumInt.Name = "txtNumInt"
        Me.txtNumInt.Size = New System.Drawing.Size(184, 22)
        Me.txtNumInt.TabIndex = 22
        '
        'txtDescripcion
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtDescripcion, 10)
        Me.txtDescripcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcion.Location = New System.Drawing.Point(292, 508)
        Me.txtDescripcion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.tlpPrincipal.SetRowSpan(Me.txtDescripcion, 2)
        Me.txtDescripcion.Size = New System.Drawing.Size(472, 64)
        Me.txtDescripcion.TabIndex = 23
        '
        'txtRfc
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtRfc, 7)
        Me.txtRfc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRfc.Location = New System.Drawing.Point(292, 112)
        Me.txtRfc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRfc.Name = "txtRfc"
        Me.txtRfc.Size = New System.Drawing.Size(328, 22)
        Me.txtRfc.TabIndex = 24
        '
        'txtNombre
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtNombre, 10)
        Me.txtNombre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombre.Location = New System.Drawing.Point(292, 148)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(472, 22)
        Me.txtNombre.TabIndex = 25
        '
        'cbxSinNumeroExterior
        '
        Me.cbxSinNumeroExterior.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxSinNumeroExterior, 5)
        Me.cbxSinNumeroExterior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxSinNumeroExterior.Location = New System.Drawing.Point(532, 436)
        Me.cbxSinNumeroExterior.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSinNumeroExterior.Name = "cbxSinNumeroExterior"
        Me.cbxSinNumeroExterior.Size = New System.Drawing.Size(232, 28)
        Me.cbxSinNumeroExterior.TabIndex = 26
        Me.cbxSinNumeroExterior.Text = "Sin número exterior"
        Me.cbxSinNumeroExterior.UseVisualStyleBackColor = True
        '
        'cbxSinNumeroInterior
        '
        Me.cbxSinNumeroInterior.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxSinNumeroInterior, 5)
        Me.cbxSinNumeroInterior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxSinNumeroInterior.Location = New System.Drawing.Point(532, 472)
        Me.cbxSinNumeroInterior.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSinNumeroInterior.Name = "cbxSinNumeroInterior"
        Me.cbxSinNumeroInterior.Size = New System.Drawing.Size(232, 28)
        Me.cbxSinNumeroInterior.TabIndex = 27
        Me.cbxSinNumeroInterior.Text = "Sin número interior"
        Me.cbxSinNumeroInterior.UseVisualStyleBackColor = True
        '
        'cbxDomicilioConocido
        '
        Me.cbxDomicilioConocido.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxDomicilioConocido, 6)
        Me.cbxDomicilioConocido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxDomicilioConocido.Location = New System.Drawing.Point(484, 328)
        Me.cbxDomicilioConocido.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDomicilioConocido.Name = "cbxDomicilioConocido"
        Me.cbxDomicilioConocido.Size = New System.Drawing.Size(280, 28)
        Me.cbxDomicilioConocido.TabIndex = 28
        Me.cbxDomicilioConocido.Text = "Domicilio conocido"
        Me.cbxDomicilioConocido.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnBuscar, 2)
        Me.btnBuscar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.Location = New System.Drawing.Point(676, 112)
        Me.btnBuscar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(88, 28)
        Me.btnBuscar.TabIndex = 29
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(100, 36)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 36)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Empresa:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label15, 3)
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(436, 36)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 36)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Sucursal más cercana:"
        '
        'cbEmpresa
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbEmpresa, 4)
        Me.cbEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmpresa.FormattingEnabled = True
        Me.cbEmpresa.Location = New System.Drawing.Point(196, 40)
        Me.cbEmpresa.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbEmpresa.Name = "cbEmpresa"
        Me.cbEmpresa.Size = New System.Drawing.Size(184, 24)
        Me.cbEmpresa.TabIndex = 32
        '
        'cbSucursal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbSucursal, 4)
        Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(580, 40)
        Me.cbSucursal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(184, 24)
        Me.cbSucursal.TabIndex = 33
        '
        'txtEntreCallesA
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtEntreCallesA, 4)
        Me.txtEntreCallesA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEntreCallesA.Location = New System.Drawing.Point(244, 580)
        Me.txtEntreCallesA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtEntreCallesA.Name = "txtEntreCallesA"
        Me.txtEntreCallesA.Size = New System.Drawing.Size(184, 22)
        Me.txtEntreCallesA.TabIndex = 34
        '
        'txtEntreCallesB
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtEntreCallesB, 5)
        Me.txtEntreCallesB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEntreCallesB.Location = New System.Drawing.Point(532, 580)
        Me.txtEntreCallesB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtEntreCallesB.Name = "txtEntreCallesB"
        Me.txtEntreCallesB.Size = New System.Drawing.Size(232, 22)
        Me.txtEntreCallesB.TabIndex = 35
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label16, 3)
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(100, 576)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 36)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Entre calles:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(484, 576)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 17)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Y:"
        '
        'txtLatitud
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtLatitud, 4)
        Me.txtLatitud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLatitud.Location = New System.Drawing.Point(244, 616)
        Me.txtLatitud.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLatitud.Name = "txtLatitud"
        Me.txtLatitud.Size = New System.Drawing.Size(184, 22)
        Me.txtLatitud.TabIndex = 38
        '
        'txtLongitud
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtLongitud, 5)
        Me.txtLongitud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLongitud.Location = New System.Drawing.Point(532, 616)
        Me.txtLongitud.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLongitud.Name = "txtLongitud"
        Me.txtLongitud.Size = New System.Drawing.Size(232, 22)
        Me.txtLongitud.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label18, 2)
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(100, 612)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 36)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "Latitud:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label19, 2)
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Location = New System.Drawing.Point(436, 612)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 36)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Longitud:"
        '
        'frmModificaDomicilioAlmacen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 734)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmModificaDomicilio"
        Me.Text = "Captura de domicilios"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btnGuardar As Button
    Friend WithEvents btnCancelar As Button
    Friend WithEvents cbTipo As ComboBox
    Friend WithEvents cbEstado As ComboBox
    Friend WithEvents cbMunicipio As ComboBox
    Friend WithEvents cbCodigoPostal As ComboBox
    Friend WithEvents cbColonia As ComboBox
    Friend WithEvents txtCalle As TextBox
    Friend WithEvents txtNumExt As TextBox
    Friend WithEvents txtNumInt As TextBox
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents txtRfc As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents cbxSinNumeroExterior As CheckBox
    Friend WithEvents cbxSinNumeroInterior As CheckBox
    Friend WithEvents cbxDomicilioConocido As CheckBox
    Friend WithEvents btnBuscar As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents cbEmpresa As ComboBox
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents txtEntreCallesA As TextBox
    Friend WithEvents txtEntreCallesB As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtLatitud As TextBox
    Friend WithEvents txtLongitud As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
End Class
