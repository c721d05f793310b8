<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerCtbPoliza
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
        Me.lblTxtPoliza = New System.Windows.Forms.Label()
        Me.TxtPoliza = New System.Windows.Forms.TextBox()
        Me.lblTxtAccion = New System.Windows.Forms.Label()
        Me.TxtAccion = New System.Windows.Forms.TextBox()
        Me.lbltxtFecha = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.lbltxtConcepto = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.CmbEmpresa = New System.Windows.Forms.ComboBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblTxtPoliza.Location = New System.Drawing.Point(12, 15)
        Me.lblTxtPoliza.Size = New System.Drawing.Size(95, 20)
        Me.lblTxtPoliza.Text = "Póliza:"
        Me.TxtPoliza.Location = New System.Drawing.Point(112, 12)
        Me.TxtPoliza.Name = "TxtPoliza"
        Me.TxtPoliza.Size = New System.Drawing.Size(195, 20)
        Me.TxtPoliza.ReadOnly = True
        Me.lblTxtAccion.Visible = False
        Me.TxtAccion.Visible = False
        Me.lblTxtAccion.Location = New System.Drawing.Point(322, 15)
        Me.lblTxtAccion.Size = New System.Drawing.Size(95, 20)
        Me.lblTxtAccion.Text = "Acción:"
        Me.TxtAccion.Location = New System.Drawing.Point(422, 12)
        Me.TxtAccion.Name = "TxtAccion"
        Me.TxtAccion.Size = New System.Drawing.Size(195, 20)
        Me.TxtAccion.ReadOnly = True
        Me.lbltxtFecha.Location = New System.Drawing.Point(322, 15)
        Me.lbltxtFecha.Size = New System.Drawing.Size(95, 20)
        Me.lbltxtFecha.Text = "Fecha:"
        Me.txtFecha.Location = New System.Drawing.Point(422, 12)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(195, 20)
        Me.txtFecha.ReadOnly = True
        Me.lbltxtConcepto.Location = New System.Drawing.Point(12, 43)
        Me.lbltxtConcepto.Size = New System.Drawing.Size(95, 20)
        Me.lbltxtConcepto.Text = "Concepto:"
        Me.txtConcepto.Location = New System.Drawing.Point(112, 40)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.Size = New System.Drawing.Size(195, 20)
        Me.txtConcepto.ReadOnly = True
        Me.cmdCerrar.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.Location = New System.Drawing.Point(653, 362)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(90, 26)
        Me.cmdCerrar.Text = "Cerrar"
        Me.CmbEmpresa.Location = New System.Drawing.Point(422, 40)
        Me.CmbEmpresa.Name = "CmbEmpresa"
        Me.CmbEmpresa.Size = New System.Drawing.Size(195, 21)
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid.Location = New System.Drawing.Point(12, 72)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(736, 280)
        Me.ClientSize = New System.Drawing.Size(760, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmbEmpresa, Me.lblTxtPoliza, Me.TxtPoliza, Me.lblTxtAccion, Me.TxtAccion, Me.lbltxtFecha, Me.txtFecha, Me.lbltxtConcepto, Me.txtConcepto, Me.cmdCerrar, Me.Grid})
        Me.Name = "frmVerCtbPoliza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Póliza contable"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTxtPoliza As System.Windows.Forms.Label
    Friend WithEvents TxtPoliza As System.Windows.Forms.TextBox
    Friend WithEvents lblTxtAccion As System.Windows.Forms.Label
    Friend WithEvents TxtAccion As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtFecha As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtConcepto As System.Windows.Forms.Label
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents CmbEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
End Class
