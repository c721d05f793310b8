<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmRecalculaSaldosInv
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRecalculaSaldosInv))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Msk_Ejercicio = New System.Windows.Forms.ComboBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cbo_id_Empresa = New System.Windows.Forms.ComboBox()
        Me.FrameParametros = New System.Windows.Forms.GroupBox()
        Me.Cmd_Recalcular = New System.Windows.Forms.Button()
        Me.Cmd_Salir = New System.Windows.Forms.Button()
        Me.FrameParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 39)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Este proceso regenera Existencias en base a los Movimientos Actualizados del Ejer" &
    "cicio especificado ."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(20, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 562
        Me.Label7.Text = "Ejercicio Act  :"
        '
        'Msk_Ejercicio
        '
        Me.Msk_Ejercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Msk_Ejercicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Msk_Ejercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk_Ejercicio.FormattingEnabled = True
        Me.Msk_Ejercicio.Items.AddRange(New Object() {"2030", "2029", "2028", "2027", "2026", "2025", "2024", "2023", "2022", "2021", "2020", "2019", "2018", "2017", "2016", "2015", "2014", "2013", "2012", "2011", "2010", "2009", "2008", "2007", "2006", "2005", "2004", "2003", "2002", "2001", "2000", "1999", "1998", "1997", "1996", "1995", "1994", "1993", "1992", "1991", "1990"})
        Me.Msk_Ejercicio.Location = New System.Drawing.Point(111, 48)
        Me.Msk_Ejercicio.Name = "Msk_Ejercicio"
        Me.Msk_Ejercicio.Size = New System.Drawing.Size(112, 21)
        Me.Msk_Ejercicio.TabIndex = 3
        '
        'Barra
        '
        Me.Barra.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Barra.Location = New System.Drawing.Point(3, 110)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(369, 10)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(21, 25)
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
        Me.Cbo_id_Empresa.Location = New System.Drawing.Point(111, 21)
        Me.Cbo_id_Empresa.Name = "Cbo_id_Empresa"
        Me.Cbo_id_Empresa.Size = New System.Drawing.Size(138, 21)
        Me.Cbo_id_Empresa.TabIndex = 1
        '
        'FrameParametros
        '
        Me.FrameParametros.BackColor = System.Drawing.SystemColors.Info
        Me.FrameParametros.Controls.Add(Me.Label7)
        Me.FrameParametros.Controls.Add(Me.Msk_Ejercicio)
        Me.FrameParametros.Controls.Add(Me.Barra)
        Me.FrameParametros.Controls.Add(Me.Cmd_Recalcular)
        Me.FrameParametros.Controls.Add(Me.Cmd_Salir)
        Me.FrameParametros.Controls.Add(Me.Label5)
        Me.FrameParametros.Controls.Add(Me.Cbo_id_Empresa)
        Me.FrameParametros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameParametros.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameParametros.Location = New System.Drawing.Point(0, 52)
        Me.FrameParametros.Name = "FrameParametros"
        Me.FrameParametros.Size = New System.Drawing.Size(375, 123)
        Me.FrameParametros.TabIndex = 9
        Me.FrameParametros.TabStop = False
        Me.FrameParametros.Text = "Selecciona los Parametros para comenzar...."
        '
        'Cmd_Recalcular
        '
        Me.Cmd_Recalcular.BackColor = System.Drawing.Color.White
        Me.Cmd_Recalcular.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Recalcular.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Recalcular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Recalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Recalcular.ForeColor = System.Drawing.Color.Black
        Me.Cmd_Recalcular.Image = CType(resources.GetObject("Cmd_Recalcular.Image"), System.Drawing.Image)
        Me.Cmd_Recalcular.Location = New System.Drawing.Point(255, 21)
        Me.Cmd_Recalcular.Name = "Cmd_Recalcular"
        Me.Cmd_Recalcular.Size = New System.Drawing.Size(117, 45)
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
        Me.Cmd_Salir.ForeColor = System.Drawing.Color.Black
        Me.Cmd_Salir.Image = CType(resources.GetObject("Cmd_Salir.Image"), System.Drawing.Image)
        Me.Cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cmd_Salir.Location = New System.Drawing.Point(255, 68)
        Me.Cmd_Salir.Name = "Cmd_Salir"
        Me.Cmd_Salir.Size = New System.Drawing.Size(117, 23)
        Me.Cmd_Salir.TabIndex = 12
        Me.Cmd_Salir.Text = "&Salir "
        Me.Cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Salir.UseVisualStyleBackColor = False
        '
        'FrmRecalculaSaldosInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(375, 175)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FrameParametros)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRecalculaSaldosInv"
        Me.Text = "Recalcular Saldos Inventario"
        Me.FrameParametros.ResumeLayout(False)
        Me.FrameParametros.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Msk_Ejercicio As ComboBox
    Friend WithEvents Barra As ProgressBar
    Private WithEvents Cmd_Recalcular As Button
    Private WithEvents Cmd_Salir As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Cbo_id_Empresa As ComboBox
    Friend WithEvents FrameParametros As GroupBox
End Class
