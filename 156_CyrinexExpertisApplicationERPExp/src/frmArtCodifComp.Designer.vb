<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtCodifComp
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblArticulo = New System.Windows.Forms.Label
        Me.lblCantidad = New System.Windows.Forms.Label
        Me.lblDeposito = New System.Windows.Forms.Label
        Me.txtIDDeposito = New System.Windows.Forms.TextBox
        Me.lblTipoOperacion = New System.Windows.Forms.Label
        Me.txtIDTipoOperacion = New System.Windows.Forms.TextBox
        Me.grdLotes = New System.Windows.Forms.DataGridView
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdCancelar = New System.Windows.Forms.Button
        CType(Me.grdLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblArticulo.Location = New System.Drawing.Point(12, 9)
        Me.lblArticulo.Size = New System.Drawing.Size(420, 20)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblCantidad.Location = New System.Drawing.Point(440, 9)
        Me.lblCantidad.Size = New System.Drawing.Size(180, 20)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblDeposito.Location = New System.Drawing.Point(12, 36)
        Me.lblDeposito.Size = New System.Drawing.Size(70, 20)
        Me.lblDeposito.Text = "Depósito"
        Me.lblDeposito.Name = "lblDeposito"
        Me.txtIDDeposito.Location = New System.Drawing.Point(88, 33)
        Me.txtIDDeposito.Size = New System.Drawing.Size(120, 20)
        Me.txtIDDeposito.Name = "txtIDDeposito"
        Me.lblTipoOperacion.Location = New System.Drawing.Point(230, 36)
        Me.lblTipoOperacion.Size = New System.Drawing.Size(100, 20)
        Me.lblTipoOperacion.Text = "Tipo Operación"
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.txtIDTipoOperacion.Location = New System.Drawing.Point(336, 33)
        Me.txtIDTipoOperacion.Size = New System.Drawing.Size(120, 20)
        Me.txtIDTipoOperacion.Name = "txtIDTipoOperacion"
        Me.grdLotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLotes.AllowUserToAddRows = False
        Me.grdLotes.AllowUserToDeleteRows = False
        Me.grdLotes.Location = New System.Drawing.Point(12, 62)
        Me.grdLotes.Size = New System.Drawing.Size(608, 250)
        Me.grdLotes.Name = "grdLotes"
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Location = New System.Drawing.Point(464, 320)
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 23)
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.Location = New System.Drawing.Point(545, 320)
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.ClientSize = New System.Drawing.Size(632, 352)
        Me.Controls.Add(Me.lblArticulo)
        Me.Controls.Add(Me.lblCantidad)
        Me.Controls.Add(Me.lblDeposito)
        Me.Controls.Add(Me.txtIDDeposito)
        Me.Controls.Add(Me.lblTipoOperacion)
        Me.Controls.Add(Me.txtIDTipoOperacion)
        Me.Controls.Add(Me.grdLotes)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Name = "frmArtCodifComp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artículos compatibles"
        CType(Me.grdLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents lblDeposito As System.Windows.Forms.Label
    Friend WithEvents txtIDDeposito As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoOperacion As System.Windows.Forms.Label
    Friend WithEvents txtIDTipoOperacion As System.Windows.Forms.TextBox
    Friend WithEvents grdLotes As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
