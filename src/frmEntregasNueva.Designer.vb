<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEntregasNueva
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntregasNueva))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnNuevaSalida = New System.Windows.Forms.Button()
        Me.dtFechaSalida = New System.Windows.Forms.DateTimePicker()
        Me.txtHoraSalida = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnNuevaSalida, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.dtFechaSalida, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtHoraSalida, 2, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(684, 324)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(71, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 97)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha de salida:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(71, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 97)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Hora de salida:"
        '
        'btnNuevaSalida
        '
        Me.btnNuevaSalida.BackColor = System.Drawing.Color.White
        Me.btnNuevaSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevaSalida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevaSalida.Image = CType(resources.GetObject("btnNuevaSalida.Image"), System.Drawing.Image)
        Me.btnNuevaSalida.Location = New System.Drawing.Point(344, 229)
        Me.btnNuevaSalida.Name = "btnNuevaSalida"
        Me.btnNuevaSalida.Size = New System.Drawing.Size(267, 58)
        Me.btnNuevaSalida.TabIndex = 2
        Me.btnNuevaSalida.Text = "Crear"
        Me.btnNuevaSalida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevaSalida.UseVisualStyleBackColor = False
        '
        'dtFechaSalida
        '
        Me.dtFechaSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaSalida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaSalida.Location = New System.Drawing.Point(344, 35)
        Me.dtFechaSalida.Name = "dtFechaSalida"
        Me.dtFechaSalida.Size = New System.Drawing.Size(267, 26)
        Me.dtFechaSalida.TabIndex = 3
        '
        'txtHoraSalida
        '
        Me.txtHoraSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHoraSalida.Location = New System.Drawing.Point(344, 132)
        Me.txtHoraSalida.Name = "txtHoraSalida"
        Me.txtHoraSalida.Size = New System.Drawing.Size(267, 26)
        Me.txtHoraSalida.TabIndex = 4
        '
        'frmEntregasNueva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 324)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmEntregasNueva"
        Me.Text = "Optimización - Creación nueva solicitud"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnNuevaSalida As Button
    Friend WithEvents dtFechaSalida As DateTimePicker
    Friend WithEvents txtHoraSalida As TextBox
End Class
