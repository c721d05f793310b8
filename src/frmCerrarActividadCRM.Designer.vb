<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCerrarActividadCRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCerrarActividadCRM))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtEstatus = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTitulo = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OptCancelado = New System.Windows.Forms.RadioButton()
        Me.OptFinalizado = New System.Windows.Forms.RadioButton()
        Me.txtFolioCaso = New System.Windows.Forms.TextBox()
        Me.txtIdActividad = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtFum = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdCancela = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.TxtRespuesta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DpFechaCreacion = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtEstatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtTitulo)
        Me.GroupBox1.Controls.Add(Me.TxtDescripcion)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.OptCancelado)
        Me.GroupBox1.Controls.Add(Me.OptFinalizado)
        Me.GroupBox1.Controls.Add(Me.txtFolioCaso)
        Me.GroupBox1.Controls.Add(Me.txtIdActividad)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxtUsuario)
        Me.GroupBox1.Controls.Add(Me.TxtFum)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmdCancela)
        Me.GroupBox1.Controls.Add(Me.cmdAceptar)
        Me.GroupBox1.Controls.Add(Me.TxtRespuesta)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DpFechaCreacion)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 307)
        Me.GroupBox1.TabIndex = 489
        Me.GroupBox1.TabStop = False
        '
        'TxtEstatus
        '
        Me.TxtEstatus.BackColor = System.Drawing.Color.White
        Me.TxtEstatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEstatus.Enabled = False
        Me.TxtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatus.Location = New System.Drawing.Point(231, 27)
        Me.TxtEstatus.Multiline = True
        Me.TxtEstatus.Name = "TxtEstatus"
        Me.TxtEstatus.Size = New System.Drawing.Size(97, 21)
        Me.TxtEstatus.TabIndex = 488
        Me.TxtEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(338, 13)
        Me.Label3.TabIndex = 487
        Me.Label3.Text = "Asunto y Detalle de la Actividad a Marcar Como Actividad Finalizada :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 13)
        Me.Label1.TabIndex = 486
        Me.Label1.Text = "Id De la Actividad        :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTitulo
        '
        Me.TxtTitulo.BackColor = System.Drawing.Color.White
        Me.TxtTitulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TxtTitulo.Enabled = False
        Me.TxtTitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTitulo.Location = New System.Drawing.Point(12, 99)
        Me.TxtTitulo.MaxLength = 300
        Me.TxtTitulo.Multiline = True
        Me.TxtTitulo.Name = "TxtTitulo"
        Me.TxtTitulo.Size = New System.Drawing.Size(414, 24)
        Me.TxtTitulo.TabIndex = 484
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.BackColor = System.Drawing.Color.White
        Me.TxtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TxtDescripcion.Enabled = False
        Me.TxtDescripcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescripcion.Location = New System.Drawing.Point(12, 129)
        Me.TxtDescripcion.MaxLength = 300
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(414, 49)
        Me.TxtDescripcion.TabIndex = 483
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 482
        Me.Label5.Text = "Marcar Estatus Como  :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OptCancelado
        '
        Me.OptCancelado.AutoSize = True
        Me.OptCancelado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptCancelado.Location = New System.Drawing.Point(134, 53)
        Me.OptCancelado.Name = "OptCancelado"
        Me.OptCancelado.Size = New System.Drawing.Size(93, 17)
        Me.OptCancelado.TabIndex = 9
        Me.OptCancelado.TabStop = True
        Me.OptCancelado.Text = "CANCELADO "
        Me.OptCancelado.UseVisualStyleBackColor = False
        '
        'OptFinalizado
        '
        Me.OptFinalizado.AutoSize = True
        Me.OptFinalizado.BackColor = System.Drawing.Color.White
        Me.OptFinalizado.Location = New System.Drawing.Point(233, 53)
        Me.OptFinalizado.Name = "OptFinalizado"
        Me.OptFinalizado.Size = New System.Drawing.Size(88, 17)
        Me.OptFinalizado.TabIndex = 11
        Me.OptFinalizado.TabStop = True
        Me.OptFinalizado.Text = "FINALIZADO"
        Me.OptFinalizado.UseVisualStyleBackColor = False
        '
        'txtFolioCaso
        '
        Me.txtFolioCaso.BackColor = System.Drawing.Color.White
        Me.txtFolioCaso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioCaso.Enabled = False
        Me.txtFolioCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioCaso.Location = New System.Drawing.Point(374, 51)
        Me.txtFolioCaso.Multiline = True
        Me.txtFolioCaso.Name = "txtFolioCaso"
        Me.txtFolioCaso.Size = New System.Drawing.Size(52, 21)
        Me.txtFolioCaso.TabIndex = 5
        Me.txtFolioCaso.Text = "0"
        Me.txtFolioCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdActividad
        '
        Me.txtIdActividad.BackColor = System.Drawing.Color.White
        Me.txtIdActividad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdActividad.Enabled = False
        Me.txtIdActividad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdActividad.Location = New System.Drawing.Point(134, 27)
        Me.txtIdActividad.Multiline = True
        Me.txtIdActividad.Name = "txtIdActividad"
        Me.txtIdActividad.Size = New System.Drawing.Size(93, 21)
        Me.txtIdActividad.TabIndex = 4
        Me.txtIdActividad.Text = "0"
        Me.txtIdActividad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 283)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 449
        Me.Label13.Text = "Id_Usuario           :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 258)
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
        Me.TxtUsuario.Location = New System.Drawing.Point(111, 279)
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
        Me.TxtFum.Location = New System.Drawing.Point(111, 255)
        Me.TxtFum.Multiline = True
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(80, 21)
        Me.TxtFum.TabIndex = 11
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(328, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 442
        Me.Label10.Text = "Fecha Modificacion :"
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
        Me.cmdCancela.Location = New System.Drawing.Point(331, 255)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(233, 255)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 45)
        Me.cmdAceptar.TabIndex = 15
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'TxtRespuesta
        '
        Me.TxtRespuesta.BackColor = System.Drawing.Color.White
        Me.TxtRespuesta.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TxtRespuesta.Enabled = False
        Me.TxtRespuesta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRespuesta.Location = New System.Drawing.Point(12, 199)
        Me.TxtRespuesta.MaxLength = 300
        Me.TxtRespuesta.Multiline = True
        Me.TxtRespuesta.Name = "TxtRespuesta"
        Me.TxtRespuesta.Size = New System.Drawing.Size(414, 49)
        Me.TxtRespuesta.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 424
        Me.Label2.Text = "Respuesta a la Actividad Solicitada :"
        '
        'DpFechaCreacion
        '
        Me.DpFechaCreacion.Enabled = False
        Me.DpFechaCreacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaCreacion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaCreacion.Location = New System.Drawing.Point(331, 27)
        Me.DpFechaCreacion.Name = "DpFechaCreacion"
        Me.DpFechaCreacion.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaCreacion.TabIndex = 3
        '
        'frmCerrarActividadCRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 307)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCerrarActividadCRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cerrar la Actividad :"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents OptCancelado As RadioButton
    Friend WithEvents OptFinalizado As RadioButton
    Friend WithEvents txtFolioCaso As TextBox
    Friend WithEvents txtIdActividad As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtUsuario As TextBox
    Friend WithEvents TxtFum As TextBox
    Friend WithEvents Label10 As Label
    Private WithEvents cmdCancela As Button
    Private WithEvents cmdAceptar As Button
    Friend WithEvents TxtRespuesta As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DpFechaCreacion As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtTitulo As TextBox
    Friend WithEvents TxtDescripcion As TextBox
    Friend WithEvents TxtEstatus As TextBox
End Class
