<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCerrarCasoCRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCerrarCasoCRM))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNuevoEstatus = New System.Windows.Forms.TextBox()
        Me.txtGeneraCaso = New System.Windows.Forms.TextBox()
        Me.txtId_Genera = New System.Windows.Forms.TextBox()
        Me.OptFinalizado = New System.Windows.Forms.RadioButton()
        Me.OptCancelado = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtEstatus = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OptActivo = New System.Windows.Forms.RadioButton()
        Me.txtFolioCaso = New System.Windows.Forms.TextBox()
        Me.txtIdCliente = New System.Windows.Forms.TextBox()
        Me.CmbFolioCaso = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtFum = New System.Windows.Forms.TextBox()
        Me.CmbGenero = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMovimiento = New System.Windows.Forms.TextBox()
        Me.cmdCancela = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DpFechaCreacion = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Controls.Add(Me.txtNuevoEstatus)
        Me.GroupBox1.Controls.Add(Me.txtGeneraCaso)
        Me.GroupBox1.Controls.Add(Me.txtId_Genera)
        Me.GroupBox1.Controls.Add(Me.OptFinalizado)
        Me.GroupBox1.Controls.Add(Me.OptCancelado)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtEstatus)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.OptActivo)
        Me.GroupBox1.Controls.Add(Me.txtFolioCaso)
        Me.GroupBox1.Controls.Add(Me.txtIdCliente)
        Me.GroupBox1.Controls.Add(Me.CmbFolioCaso)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxtUsuario)
        Me.GroupBox1.Controls.Add(Me.TxtFum)
        Me.GroupBox1.Controls.Add(Me.CmbGenero)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtMovimiento)
        Me.GroupBox1.Controls.Add(Me.cmdCancela)
        Me.GroupBox1.Controls.Add(Me.cmdAceptar)
        Me.GroupBox1.Controls.Add(Me.TxtDescripcion)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DpFechaCreacion)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 307)
        Me.GroupBox1.TabIndex = 488
        Me.GroupBox1.TabStop = False
        '
        'txtNuevoEstatus
        '
        Me.txtNuevoEstatus.BackColor = System.Drawing.Color.White
        Me.txtNuevoEstatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNuevoEstatus.Enabled = False
        Me.txtNuevoEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNuevoEstatus.Location = New System.Drawing.Point(192, 276)
        Me.txtNuevoEstatus.Multiline = True
        Me.txtNuevoEstatus.Name = "txtNuevoEstatus"
        Me.txtNuevoEstatus.Size = New System.Drawing.Size(90, 21)
        Me.txtNuevoEstatus.TabIndex = 488
        Me.txtNuevoEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNuevoEstatus.Visible = False
        '
        'txtGeneraCaso
        '
        Me.txtGeneraCaso.BackColor = System.Drawing.Color.White
        Me.txtGeneraCaso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGeneraCaso.Enabled = False
        Me.txtGeneraCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGeneraCaso.Location = New System.Drawing.Point(220, 251)
        Me.txtGeneraCaso.Multiline = True
        Me.txtGeneraCaso.Name = "txtGeneraCaso"
        Me.txtGeneraCaso.Size = New System.Drawing.Size(29, 21)
        Me.txtGeneraCaso.TabIndex = 487
        Me.txtGeneraCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGeneraCaso.Visible = False
        '
        'txtId_Genera
        '
        Me.txtId_Genera.BackColor = System.Drawing.Color.White
        Me.txtId_Genera.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtId_Genera.Enabled = False
        Me.txtId_Genera.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Genera.Location = New System.Drawing.Point(338, 51)
        Me.txtId_Genera.Multiline = True
        Me.txtId_Genera.Name = "txtId_Genera"
        Me.txtId_Genera.Size = New System.Drawing.Size(50, 21)
        Me.txtId_Genera.TabIndex = 486
        Me.txtId_Genera.Text = "0"
        Me.txtId_Genera.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OptFinalizado
        '
        Me.OptFinalizado.AutoSize = True
        Me.OptFinalizado.BackColor = System.Drawing.Color.White
        Me.OptFinalizado.ForeColor = System.Drawing.Color.Black
        Me.OptFinalizado.Location = New System.Drawing.Point(382, 126)
        Me.OptFinalizado.Name = "OptFinalizado"
        Me.OptFinalizado.Size = New System.Drawing.Size(102, 17)
        Me.OptFinalizado.TabIndex = 11
        Me.OptFinalizado.TabStop = True
        Me.OptFinalizado.Text = "FINALIZADO "
        Me.OptFinalizado.UseVisualStyleBackColor = False
        '
        'OptCancelado
        '
        Me.OptCancelado.AutoSize = True
        Me.OptCancelado.BackColor = System.Drawing.Color.Red
        Me.OptCancelado.ForeColor = System.Drawing.Color.Black
        Me.OptCancelado.Location = New System.Drawing.Point(273, 126)
        Me.OptCancelado.Name = "OptCancelado"
        Me.OptCancelado.Size = New System.Drawing.Size(103, 17)
        Me.OptCancelado.TabIndex = 9
        Me.OptCancelado.TabStop = True
        Me.OptCancelado.Text = "CANCELADO "
        Me.OptCancelado.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(187, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 485
        Me.Label4.Text = "Estatus Actual Caso:"
        '
        'TxtEstatus
        '
        Me.TxtEstatus.BackColor = System.Drawing.Color.White
        Me.TxtEstatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEstatus.Enabled = False
        Me.TxtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatus.Location = New System.Drawing.Point(289, 27)
        Me.TxtEstatus.Multiline = True
        Me.TxtEstatus.Name = "TxtEstatus"
        Me.TxtEstatus.Size = New System.Drawing.Size(90, 21)
        Me.TxtEstatus.TabIndex = 2
        Me.TxtEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(110, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 13)
        Me.Label5.TabIndex = 482
        Me.Label5.Text = "Selecciona el Estatus Con El Cual Deseas Establecer el Caso :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OptActivo
        '
        Me.OptActivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.OptActivo.ForeColor = System.Drawing.Color.Black
        Me.OptActivo.Location = New System.Drawing.Point(181, 126)
        Me.OptActivo.Name = "OptActivo"
        Me.OptActivo.Size = New System.Drawing.Size(90, 17)
        Me.OptActivo.TabIndex = 7
        Me.OptActivo.TabStop = True
        Me.OptActivo.Text = "ACTIVO         "
        Me.OptActivo.UseVisualStyleBackColor = False
        '
        'txtFolioCaso
        '
        Me.txtFolioCaso.BackColor = System.Drawing.Color.White
        Me.txtFolioCaso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioCaso.Enabled = False
        Me.txtFolioCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioCaso.Location = New System.Drawing.Point(438, 51)
        Me.txtFolioCaso.Multiline = True
        Me.txtFolioCaso.Name = "txtFolioCaso"
        Me.txtFolioCaso.Size = New System.Drawing.Size(42, 21)
        Me.txtFolioCaso.TabIndex = 5
        Me.txtFolioCaso.Text = "0"
        Me.txtFolioCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdCliente
        '
        Me.txtIdCliente.BackColor = System.Drawing.Color.White
        Me.txtIdCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdCliente.Enabled = False
        Me.txtIdCliente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdCliente.Location = New System.Drawing.Point(385, 51)
        Me.txtIdCliente.Multiline = True
        Me.txtIdCliente.Name = "txtIdCliente"
        Me.txtIdCliente.Size = New System.Drawing.Size(50, 21)
        Me.txtIdCliente.TabIndex = 4
        Me.txtIdCliente.Text = "0"
        Me.txtIdCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbFolioCaso
        '
        Me.CmbFolioCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbFolioCaso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFolioCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFolioCaso.FormattingEnabled = True
        Me.CmbFolioCaso.Location = New System.Drawing.Point(12, 78)
        Me.CmbFolioCaso.Name = "CmbFolioCaso"
        Me.CmbFolioCaso.Size = New System.Drawing.Size(468, 21)
        Me.CmbFolioCaso.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(252, 13)
        Me.Label3.TabIndex = 459
        Me.Label3.Text = "Selecciona El Caso Que Deseas Modificar El Estatus"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 284)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 449
        Me.Label13.Text = "Id_Usuario           :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 259)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 448
        Me.Label12.Text = "Fum                     :"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.BackColor = System.Drawing.Color.White
        Me.TxtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsuario.Enabled = False
        Me.TxtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(106, 280)
        Me.TxtUsuario.Multiline = True
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(80, 21)
        Me.TxtUsuario.TabIndex = 12
        Me.TxtUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFum
        '
        Me.TxtFum.BackColor = System.Drawing.Color.White
        Me.TxtFum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFum.Enabled = False
        Me.TxtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFum.Location = New System.Drawing.Point(106, 256)
        Me.TxtFum.Multiline = True
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(80, 21)
        Me.TxtFum.TabIndex = 11
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbGenero
        '
        Me.CmbGenero.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbGenero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGenero.Enabled = False
        Me.CmbGenero.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbGenero.FormattingEnabled = True
        Me.CmbGenero.Location = New System.Drawing.Point(106, 227)
        Me.CmbGenero.Name = "CmbGenero"
        Me.CmbGenero.Size = New System.Drawing.Size(374, 21)
        Me.CmbGenero.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 231)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 444
        Me.Label1.Text = "Genero el Caso :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(382, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 442
        Me.Label10.Text = "Fecha Modificacion :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 441
        Me.Label9.Text = "Folio Modificacion:"
        '
        'TxtMovimiento
        '
        Me.TxtMovimiento.BackColor = System.Drawing.Color.White
        Me.TxtMovimiento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMovimiento.Enabled = False
        Me.TxtMovimiento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMovimiento.Location = New System.Drawing.Point(107, 27)
        Me.TxtMovimiento.Multiline = True
        Me.TxtMovimiento.Name = "TxtMovimiento"
        Me.TxtMovimiento.Size = New System.Drawing.Size(79, 21)
        Me.TxtMovimiento.TabIndex = 1
        Me.TxtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCancela
        '
        Me.cmdCancela.BackColor = System.Drawing.Color.White
        Me.cmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancela.ForeColor = System.Drawing.Color.Black
        Me.cmdCancela.Image = CType(resources.GetObject("cmdCancela.Image"), System.Drawing.Image)
        Me.cmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancela.Location = New System.Drawing.Point(385, 256)
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Size = New System.Drawing.Size(95, 45)
        Me.cmdCancela.TabIndex = 16
        Me.cmdCancela.Text = "Cancelar"
        Me.cmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancela.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptar.Location = New System.Drawing.Point(286, 256)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 45)
        Me.cmdAceptar.TabIndex = 15
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDescripcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescripcion.Location = New System.Drawing.Point(12, 170)
        Me.TxtDescripcion.MaxLength = 300
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(468, 49)
        Me.TxtDescripcion.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(425, 13)
        Me.Label2.TabIndex = 424
        Me.Label2.Text = "Describe Brevemente El Motivo Para La Modificacion de Estatus del Caso Seleccion" &
    "ado :"
        '
        'DpFechaCreacion
        '
        Me.DpFechaCreacion.Enabled = False
        Me.DpFechaCreacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaCreacion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaCreacion.Location = New System.Drawing.Point(385, 27)
        Me.DpFechaCreacion.Name = "DpFechaCreacion"
        Me.DpFechaCreacion.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaCreacion.TabIndex = 3
        '
        'frmCerrarCasoCRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 307)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCerrarCasoCRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Estatus Actual del Caso Seleccionado :"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtEstatus As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OptActivo As System.Windows.Forms.RadioButton
    Friend WithEvents OptCancelado As System.Windows.Forms.RadioButton
    Friend WithEvents OptFinalizado As System.Windows.Forms.RadioButton
    Friend WithEvents txtFolioCaso As System.Windows.Forms.TextBox
    Friend WithEvents txtIdCliente As System.Windows.Forms.TextBox
    Friend WithEvents CmbFolioCaso As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFum As System.Windows.Forms.TextBox
    Friend WithEvents CmbGenero As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMovimiento As System.Windows.Forms.TextBox
    Private WithEvents cmdCancela As System.Windows.Forms.Button
    Private WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DpFechaCreacion As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtId_Genera As TextBox
    Friend WithEvents txtGeneraCaso As TextBox
    Friend WithEvents txtNuevoEstatus As TextBox
End Class
