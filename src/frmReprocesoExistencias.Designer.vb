<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReprocesoExistencias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReprocesoExistencias))
        Me.FrameParametros = New System.Windows.Forms.GroupBox()
        Me.TxtAccion = New System.Windows.Forms.TextBox()
        Me.Txt_Registro = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Msk_Periodo = New System.Windows.Forms.ComboBox()
        Me.Msk_Ejercicio = New System.Windows.Forms.ComboBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmd_Recalcular = New System.Windows.Forms.Button()
        Me.Cmd_Salir = New System.Windows.Forms.Button()
        Me.Txt_NombreArticulo = New System.Windows.Forms.TextBox()
        Me.Txt_Articulo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Cmd_BuscaArt = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cbo_Id_Sucursal = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cbo_id_Empresa = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrameParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameParametros
        '
        Me.FrameParametros.Controls.Add(Me.TxtAccion)
        Me.FrameParametros.Controls.Add(Me.Txt_Registro)
        Me.FrameParametros.Controls.Add(Me.Label7)
        Me.FrameParametros.Controls.Add(Me.Msk_Periodo)
        Me.FrameParametros.Controls.Add(Me.Msk_Ejercicio)
        Me.FrameParametros.Controls.Add(Me.Barra)
        Me.FrameParametros.Controls.Add(Me.Label3)
        Me.FrameParametros.Controls.Add(Me.Cmd_Recalcular)
        Me.FrameParametros.Controls.Add(Me.Cmd_Salir)
        Me.FrameParametros.Controls.Add(Me.Txt_NombreArticulo)
        Me.FrameParametros.Controls.Add(Me.Txt_Articulo)
        Me.FrameParametros.Controls.Add(Me.Label14)
        Me.FrameParametros.Controls.Add(Me.Cmd_BuscaArt)
        Me.FrameParametros.Controls.Add(Me.Label6)
        Me.FrameParametros.Controls.Add(Me.Cbo_Id_Sucursal)
        Me.FrameParametros.Controls.Add(Me.Label5)
        Me.FrameParametros.Controls.Add(Me.Cbo_id_Empresa)
        Me.FrameParametros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameParametros.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameParametros.Location = New System.Drawing.Point(0, 47)
        Me.FrameParametros.Name = "FrameParametros"
        Me.FrameParametros.Size = New System.Drawing.Size(404, 170)
        Me.FrameParametros.TabIndex = 0
        Me.FrameParametros.TabStop = False
        Me.FrameParametros.Text = "Selecciona los Parametros para Generar el Reporte"
        '
        'TxtAccion
        '
        Me.TxtAccion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAccion.Location = New System.Drawing.Point(3, 146)
        Me.TxtAccion.Name = "TxtAccion"
        Me.TxtAccion.Size = New System.Drawing.Size(83, 21)
        Me.TxtAccion.TabIndex = 563
        '
        'Txt_Registro
        '
        Me.Txt_Registro.BackColor = System.Drawing.Color.White
        Me.Txt_Registro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Registro.Location = New System.Drawing.Point(215, 95)
        Me.Txt_Registro.Name = "Txt_Registro"
        Me.Txt_Registro.ReadOnly = True
        Me.Txt_Registro.Size = New System.Drawing.Size(180, 21)
        Me.Txt_Registro.TabIndex = 7
        Me.Txt_Registro.TabStop = False
        Me.Txt_Registro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 562
        Me.Label7.Text = "Ejercicio Act  :"
        '
        'Msk_Periodo
        '
        Me.Msk_Periodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Msk_Periodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Msk_Periodo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk_Periodo.FormattingEnabled = True
        Me.Msk_Periodo.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.Msk_Periodo.Location = New System.Drawing.Point(188, 70)
        Me.Msk_Periodo.Name = "Msk_Periodo"
        Me.Msk_Periodo.Size = New System.Drawing.Size(101, 21)
        Me.Msk_Periodo.TabIndex = 4
        '
        'Msk_Ejercicio
        '
        Me.Msk_Ejercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Msk_Ejercicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Msk_Ejercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk_Ejercicio.FormattingEnabled = True
        Me.Msk_Ejercicio.Location = New System.Drawing.Point(95, 70)
        Me.Msk_Ejercicio.Name = "Msk_Ejercicio"
        Me.Msk_Ejercicio.Size = New System.Drawing.Size(90, 21)
        Me.Msk_Ejercicio.TabIndex = 3
        '
        'Barra
        '
        Me.Barra.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Barra.Location = New System.Drawing.Point(3, 146)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(398, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 551
        Me.Label3.Text = "Nombre         :"
        '
        'Cmd_Recalcular
        '
        Me.Cmd_Recalcular.BackColor = System.Drawing.Color.White
        Me.Cmd_Recalcular.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Recalcular.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Recalcular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Recalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Recalcular.Image = CType(resources.GetObject("Cmd_Recalcular.Image"), System.Drawing.Image)
        Me.Cmd_Recalcular.Location = New System.Drawing.Point(295, 21)
        Me.Cmd_Recalcular.Name = "Cmd_Recalcular"
        Me.Cmd_Recalcular.Size = New System.Drawing.Size(100, 45)
        Me.Cmd_Recalcular.TabIndex = 11
        Me.Cmd_Recalcular.Text = "ReCalcular"
        Me.Cmd_Recalcular.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_Recalcular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Recalcular.UseVisualStyleBackColor = False
        '
        'Cmd_Salir
        '
        Me.Cmd_Salir.BackColor = System.Drawing.Color.White
        Me.Cmd_Salir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cmd_Salir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Salir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Salir.Image = CType(resources.GetObject("Cmd_Salir.Image"), System.Drawing.Image)
        Me.Cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cmd_Salir.Location = New System.Drawing.Point(295, 68)
        Me.Cmd_Salir.Name = "Cmd_Salir"
        Me.Cmd_Salir.Size = New System.Drawing.Size(100, 23)
        Me.Cmd_Salir.TabIndex = 12
        Me.Cmd_Salir.Text = "&Salir "
        Me.Cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Salir.UseVisualStyleBackColor = False
        '
        'Txt_NombreArticulo
        '
        Me.Txt_NombreArticulo.BackColor = System.Drawing.Color.White
        Me.Txt_NombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NombreArticulo.Location = New System.Drawing.Point(95, 120)
        Me.Txt_NombreArticulo.Name = "Txt_NombreArticulo"
        Me.Txt_NombreArticulo.ReadOnly = True
        Me.Txt_NombreArticulo.Size = New System.Drawing.Size(300, 21)
        Me.Txt_NombreArticulo.TabIndex = 8
        Me.Txt_NombreArticulo.TabStop = False
        '
        'Txt_Articulo
        '
        Me.Txt_Articulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Articulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Articulo.Location = New System.Drawing.Point(95, 95)
        Me.Txt_Articulo.Name = "Txt_Articulo"
        Me.Txt_Articulo.Size = New System.Drawing.Size(90, 21)
        Me.Txt_Articulo.TabIndex = 5
        Me.Txt_Articulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 548
        Me.Label14.Text = "Articulo          :"
        '
        'Cmd_BuscaArt
        '
        Me.Cmd_BuscaArt.Image = CType(resources.GetObject("Cmd_BuscaArt.Image"), System.Drawing.Image)
        Me.Cmd_BuscaArt.Location = New System.Drawing.Point(188, 94)
        Me.Cmd_BuscaArt.Name = "Cmd_BuscaArt"
        Me.Cmd_BuscaArt.Size = New System.Drawing.Size(25, 23)
        Me.Cmd_BuscaArt.TabIndex = 6
        Me.Cmd_BuscaArt.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 530
        Me.Label6.Text = "Sucursal        :"
        '
        'Cbo_Id_Sucursal
        '
        Me.Cbo_Id_Sucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Id_Sucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Id_Sucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Id_Sucursal.FormattingEnabled = True
        Me.Cbo_Id_Sucursal.Location = New System.Drawing.Point(95, 45)
        Me.Cbo_Id_Sucursal.Name = "Cbo_Id_Sucursal"
        Me.Cbo_Id_Sucursal.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_Id_Sucursal.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 528
        Me.Label5.Text = "Empresa       :"
        '
        'Cbo_id_Empresa
        '
        Me.Cbo_id_Empresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_id_Empresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_id_Empresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_id_Empresa.FormattingEnabled = True
        Me.Cbo_id_Empresa.Location = New System.Drawing.Point(95, 21)
        Me.Cbo_id_Empresa.Name = "Cbo_id_Empresa"
        Me.Cbo_id_Empresa.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_id_Empresa.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(335, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "existencias actuales del sistema, y la cantidad disponible."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Esta proceso regenera la tabla de existencias que se refiere a las"
        '
        'frmReprocesoExistencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 217)
        Me.Controls.Add(Me.FrameParametros)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReprocesoExistencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reproceso de Existencias"
        Me.FrameParametros.ResumeLayout(False)
        Me.FrameParametros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FrameParametros As System.Windows.Forms.GroupBox
    Private WithEvents Cmd_Recalcular As System.Windows.Forms.Button
    Private WithEvents Cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Txt_NombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Articulo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Cmd_BuscaArt As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Id_Sucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cbo_id_Empresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Msk_Periodo As System.Windows.Forms.ComboBox
    Friend WithEvents Msk_Ejercicio As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Registro As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccion As System.Windows.Forms.TextBox
End Class
