<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MdiPrincipal
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.MnuCatalogos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAlmacen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReparto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCartaPorte = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReportes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuServicio = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCrm = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTaller = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuVentanas = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraEmpresa = New System.Windows.Forms.ToolStrip()
        Me.LblEmpresa = New System.Windows.Forms.ToolStripLabel()
        Me.CboEmpresas = New System.Windows.Forms.ToolStripComboBox()
        Me.LblUsuario = New System.Windows.Forms.ToolStripLabel()
        Me.MenuPrincipal.SuspendLayout()
        Me.BarraEmpresa.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCatalogos, Me.MnuAlmacen, Me.MnuReparto, Me.MnuCartaPorte, Me.MnuReportes, Me.MnuServicio, Me.MnuCrm, Me.MnuTaller, Me.MnuVentanas})
        Me.MenuPrincipal.MdiWindowListItem = Me.MnuVentanas
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.TabIndex = 0
        Me.MnuCatalogos.Name = "MnuCatalogos"
        Me.MnuCatalogos.Text = "&Catálogos"
        Me.MnuAlmacen.Name = "MnuAlmacen"
        Me.MnuAlmacen.Text = "&Almacén"
        Me.MnuReparto.Name = "MnuReparto"
        Me.MnuReparto.Text = "&Reparto"
        Me.MnuCartaPorte.Name = "MnuCartaPorte"
        Me.MnuCartaPorte.Text = "Carta &Porte"
        Me.MnuReportes.Name = "MnuReportes"
        Me.MnuReportes.Text = "Rep&ortes"
        Me.MnuServicio.Name = "MnuServicio"
        Me.MnuServicio.Text = "&Servicio y compras"
        Me.MnuCrm.Name = "MnuCrm"
        Me.MnuCrm.Text = "CR&M"
        Me.MnuTaller.Name = "MnuTaller"
        Me.MnuTaller.Text = "&Taller"
        Me.MnuVentanas.Name = "MnuVentanas"
        Me.MnuVentanas.Text = "&Ventanas"
        '
        'BarraEmpresa
        '
        Me.BarraEmpresa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblEmpresa, Me.CboEmpresas, Me.LblUsuario})
        Me.BarraEmpresa.Name = "BarraEmpresa"
        Me.BarraEmpresa.TabIndex = 1
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Text = "Empresa:"
        Me.CboEmpresas.Name = "CboEmpresas"
        Me.CboEmpresas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEmpresas.Size = New System.Drawing.Size(160, 25)
        Me.LblUsuario.Name = "LblUsuario"
        '
        'MdiPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 760)
        Me.Controls.Add(Me.BarraEmpresa)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "MdiPrincipal"
        Me.Text = "calvaTix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        Me.BarraEmpresa.ResumeLayout(False)
        Me.BarraEmpresa.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuCatalogos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAlmacen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuReparto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCartaPorte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuReportes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuServicio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCrm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTaller As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuVentanas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarraEmpresa As System.Windows.Forms.ToolStrip
    Friend WithEvents LblEmpresa As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CboEmpresas As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents LblUsuario As System.Windows.Forms.ToolStripLabel
End Class
