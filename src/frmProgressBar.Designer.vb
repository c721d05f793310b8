<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgressBar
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
        Me.cpBar = New CircularProgressBar.CircularProgressBar()
        Me.SuspendLayout()
        '
        'cpBar
        '
        Me.cpBar.AnimationFunction = WinFormAnimation.KnownAnimationFunctions.Linear
        Me.cpBar.AnimationSpeed = 500
        Me.cpBar.BackColor = System.Drawing.Color.Transparent
        Me.cpBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold)
        Me.cpBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cpBar.InnerColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cpBar.InnerMargin = 2
        Me.cpBar.InnerWidth = -1
        Me.cpBar.Location = New System.Drawing.Point(132, 0)
        Me.cpBar.MarqueeAnimationSpeed = 2000
        Me.cpBar.Name = "cpBar"
        Me.cpBar.OuterColor = System.Drawing.Color.Gray
        Me.cpBar.OuterMargin = -25
        Me.cpBar.OuterWidth = 26
        Me.cpBar.ProgressColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cpBar.ProgressWidth = 25
        Me.cpBar.SecondaryFont = New System.Drawing.Font("Microsoft Sans Serif", 36.0!)
        Me.cpBar.Size = New System.Drawing.Size(472, 449)
        Me.cpBar.StartAngle = 270
        Me.cpBar.SubscriptColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.cpBar.SubscriptMargin = New System.Windows.Forms.Padding(10, -35, 0, 0)
        Me.cpBar.SubscriptText = ".23"
        Me.cpBar.SuperscriptColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.cpBar.SuperscriptMargin = New System.Windows.Forms.Padding(10, 35, 0, 0)
        Me.cpBar.SuperscriptText = "°C"
        Me.cpBar.TabIndex = 0
        Me.cpBar.TextMargin = New System.Windows.Forms.Padding(8, 8, 0, 0)
        Me.cpBar.Value = 68
        '
        'ProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.cpBar)
        Me.Name = "ProgressBar"
        Me.Text = "ProgressBar"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cpBar As CircularProgressBar.CircularProgressBar
End Class
