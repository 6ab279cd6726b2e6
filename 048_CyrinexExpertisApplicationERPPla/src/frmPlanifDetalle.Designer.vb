<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanifDetalle
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblArticulo As System.Windows.Forms.Label
    Friend WithEvents TxtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents LblDenominacion As System.Windows.Forms.Label
    Friend WithEvents TxtDenominacion As System.Windows.Forms.TextBox
    Friend WithEvents LblBruto As System.Windows.Forms.Label
    Friend WithEvents TxtBruto As System.Windows.Forms.TextBox
    Friend WithEvents LblNeto As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents TxtStock As System.Windows.Forms.TextBox
    Friend WithEvents LblEnCurso As System.Windows.Forms.Label
    Friend WithEvents TxtEnCurso As System.Windows.Forms.TextBox
    Friend WithEvents LblNecesidad As System.Windows.Forms.Label
    Friend WithEvents TxtNecesidad As System.Windows.Forms.TextBox
    Friend WithEvents LblAComprar As System.Windows.Forms.Label
    Friend WithEvents TxtAComprar As System.Windows.Forms.TextBox
    Friend WithEvents GridEstructura As Janus.Windows.GridEX.GridEX
    Friend WithEvents BtnCerrar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblArticulo = New System.Windows.Forms.Label
        Me.TxtArticulo = New System.Windows.Forms.TextBox
        Me.LblDenominacion = New System.Windows.Forms.Label
        Me.TxtDenominacion = New System.Windows.Forms.TextBox
        Me.LblBruto = New System.Windows.Forms.Label
        Me.TxtBruto = New System.Windows.Forms.TextBox
        Me.LblNeto = New System.Windows.Forms.Label
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.LblStock = New System.Windows.Forms.Label
        Me.TxtStock = New System.Windows.Forms.TextBox
        Me.LblEnCurso = New System.Windows.Forms.Label
        Me.TxtEnCurso = New System.Windows.Forms.TextBox
        Me.LblNecesidad = New System.Windows.Forms.Label
        Me.TxtNecesidad = New System.Windows.Forms.TextBox
        Me.LblAComprar = New System.Windows.Forms.Label
        Me.TxtAComprar = New System.Windows.Forms.TextBox
        Me.GridEstructura = New Janus.Windows.GridEX.GridEX
        Me.BtnCerrar = New System.Windows.Forms.Button
        CType(Me.GridEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblArticulo.Location = New System.Drawing.Point(10, 13)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(75, 20)
        Me.LblArticulo.Text = "Artículo"
        Me.TxtArticulo.Location = New System.Drawing.Point(90, 10)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(110, 21)
        Me.TxtArticulo.ReadOnly = False
        Me.LblDenominacion.Location = New System.Drawing.Point(210, 13)
        Me.LblDenominacion.Name = "LblDenominacion"
        Me.LblDenominacion.Size = New System.Drawing.Size(75, 20)
        Me.LblDenominacion.Text = "Denominación"
        Me.TxtDenominacion.Location = New System.Drawing.Point(290, 10)
        Me.TxtDenominacion.Name = "TxtDenominacion"
        Me.TxtDenominacion.Size = New System.Drawing.Size(110, 21)
        Me.TxtDenominacion.ReadOnly = True
        Me.LblBruto.Location = New System.Drawing.Point(410, 13)
        Me.LblBruto.Name = "LblBruto"
        Me.LblBruto.Size = New System.Drawing.Size(75, 20)
        Me.LblBruto.Text = "Bruto"
        Me.TxtBruto.Location = New System.Drawing.Point(490, 10)
        Me.TxtBruto.Name = "TxtBruto"
        Me.TxtBruto.Size = New System.Drawing.Size(110, 21)
        Me.TxtBruto.ReadOnly = True
        Me.LblNeto.Location = New System.Drawing.Point(610, 13)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(75, 20)
        Me.LblNeto.Text = "Neto"
        Me.TxtNeto.Location = New System.Drawing.Point(690, 10)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(110, 21)
        Me.TxtNeto.ReadOnly = True
        Me.LblStock.Location = New System.Drawing.Point(10, 43)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(75, 20)
        Me.LblStock.Text = "Stock"
        Me.TxtStock.Location = New System.Drawing.Point(90, 40)
        Me.TxtStock.Name = "TxtStock"
        Me.TxtStock.Size = New System.Drawing.Size(110, 21)
        Me.TxtStock.ReadOnly = True
        Me.LblEnCurso.Location = New System.Drawing.Point(210, 43)
        Me.LblEnCurso.Name = "LblEnCurso"
        Me.LblEnCurso.Size = New System.Drawing.Size(75, 20)
        Me.LblEnCurso.Text = "En curso"
        Me.TxtEnCurso.Location = New System.Drawing.Point(290, 40)
        Me.TxtEnCurso.Name = "TxtEnCurso"
        Me.TxtEnCurso.Size = New System.Drawing.Size(110, 21)
        Me.TxtEnCurso.ReadOnly = True
        Me.LblNecesidad.Location = New System.Drawing.Point(410, 43)
        Me.LblNecesidad.Name = "LblNecesidad"
        Me.LblNecesidad.Size = New System.Drawing.Size(75, 20)
        Me.LblNecesidad.Text = "Necesidad"
        Me.TxtNecesidad.Location = New System.Drawing.Point(490, 40)
        Me.TxtNecesidad.Name = "TxtNecesidad"
        Me.TxtNecesidad.Size = New System.Drawing.Size(110, 21)
        Me.TxtNecesidad.ReadOnly = True
        Me.LblAComprar.Location = New System.Drawing.Point(610, 43)
        Me.LblAComprar.Name = "LblAComprar"
        Me.LblAComprar.Size = New System.Drawing.Size(75, 20)
        Me.LblAComprar.Text = "A comprar"
        Me.TxtAComprar.Location = New System.Drawing.Point(690, 40)
        Me.TxtAComprar.Name = "TxtAComprar"
        Me.TxtAComprar.Size = New System.Drawing.Size(110, 21)
        Me.TxtAComprar.ReadOnly = True
        Me.GridEstructura.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEstructura.Location = New System.Drawing.Point(10, 75)
        Me.GridEstructura.Name = "GridEstructura"
        Me.GridEstructura.Size = New System.Drawing.Size(780, 330)
        Me.GridEstructura.TabIndex = 20
        Me.BtnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCerrar.Location = New System.Drawing.Point(700, 415)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(90, 25)
        Me.BtnCerrar.TabIndex = 21
        Me.BtnCerrar.Text = "Cerrar"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.LblArticulo)
        Me.Controls.Add(Me.TxtArticulo)
        Me.Controls.Add(Me.LblDenominacion)
        Me.Controls.Add(Me.TxtDenominacion)
        Me.Controls.Add(Me.LblBruto)
        Me.Controls.Add(Me.TxtBruto)
        Me.Controls.Add(Me.LblNeto)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LblStock)
        Me.Controls.Add(Me.TxtStock)
        Me.Controls.Add(Me.LblEnCurso)
        Me.Controls.Add(Me.TxtEnCurso)
        Me.Controls.Add(Me.LblNecesidad)
        Me.Controls.Add(Me.TxtNecesidad)
        Me.Controls.Add(Me.LblAComprar)
        Me.Controls.Add(Me.TxtAComprar)
        Me.Controls.Add(Me.GridEstructura)
        Me.Controls.Add(Me.BtnCerrar)
        Me.Name = "frmPlanifDetalle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detalle de la Planificación del Artículo"
        CType(Me.GridEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
