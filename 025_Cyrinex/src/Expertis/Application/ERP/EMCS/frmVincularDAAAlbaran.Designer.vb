Imports Cyrinex.Expertis.Engine.UI

Namespace Expertis.Application.ERP.EMCS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVincularDAAAlbaran
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridVinculo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVincularDAAAlbaran))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridVinculo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraAlbaran = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulblDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblPoblacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblCodPostal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblDireccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblSuAlbaran = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblSuAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblSYNOLOR = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDAA = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulblDescPaisDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblPoblacionDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblCodPostalDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblDireccionDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblFechaExpedicion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaExpedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblNDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblNDaa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblCAEDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblDescProveedorDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblIDProveedorDAA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCAEDAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProveedorDAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom.suspendlayout()
        CType(Me.GridVinculo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraAlbaran.SuspendLayout()
        Me.FraDAA.SuspendLayout()
        Me.pnlTop.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 584)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1091, 63)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(594, 15)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 33)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(395, 15)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 33)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'GridVinculo
        '
        GridVinculo_DesignTimeLayout.LayoutString = resources.GetString("GridVinculo_DesignTimeLayout.LayoutString")
        Me.GridVinculo.DesignTimeLayout = GridVinculo_DesignTimeLayout
        Me.GridVinculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVinculo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVinculo.EntityName = "AlbaranCompraCabecera"
        Me.GridVinculo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVinculo.Location = New System.Drawing.Point(0, 196)
        Me.GridVinculo.Name = "GridVinculo"
        Me.GridVinculo.PrimaryDataFields = Nothing
        Me.GridVinculo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneRowOneRecord
        Me.GridVinculo.RequeryManually = True
        Me.GridVinculo.SecondaryDataFields = Nothing
        Me.GridVinculo.Size = New System.Drawing.Size(1091, 388)
        Me.GridVinculo.TabIndex = 1
        Me.GridVinculo.ViewName = "vEMCSVincularDAAAlbaranCompra"
        '
        'FraAlbaran
        '
        Me.FraAlbaran.Controls.Add(Me.ulblDescPais)
        Me.FraAlbaran.Controls.Add(Me.ulblPoblacion)
        Me.FraAlbaran.Controls.Add(Me.ulblCodPostal)
        Me.FraAlbaran.Controls.Add(Me.ulblDireccion)
        Me.FraAlbaran.Controls.Add(Me.ulblFechaAlbaran)
        Me.FraAlbaran.Controls.Add(Me.lblFechaAlbaran)
        Me.FraAlbaran.Controls.Add(Me.ulblSuAlbaran)
        Me.FraAlbaran.Controls.Add(Me.lblSuAlbaran)
        Me.FraAlbaran.Controls.Add(Me.ulblSYNOLOR)
        Me.FraAlbaran.Controls.Add(Me.ulblDescProveedor)
        Me.FraAlbaran.Controls.Add(Me.ulblIDProveedor)
        Me.FraAlbaran.Controls.Add(Me.lblSYNOLOR)
        Me.FraAlbaran.Controls.Add(Me.lblProveedor)
        Me.FraAlbaran.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraAlbaran.Location = New System.Drawing.Point(0, 0)
        Me.FraAlbaran.Name = "FraAlbaran"
        Me.FraAlbaran.Size = New System.Drawing.Size(1091, 88)
        Me.FraAlbaran.TabIndex = 2
        Me.FraAlbaran.TabStop = False
        Me.FraAlbaran.Text = "Datos del Albarán"
        Me.FraAlbaran.Visible = False
        '
        'ulblDescPais
        '
        Me.ulblDescPais.Location = New System.Drawing.Point(882, 55)
        Me.ulblDescPais.Name = "ulblDescPais"
        Me.ulblDescPais.Size = New System.Drawing.Size(135, 13)
        Me.ulblDescPais.TabIndex = 12
        '
        'ulblPoblacion
        '
        Me.ulblPoblacion.Location = New System.Drawing.Point(572, 55)
        Me.ulblPoblacion.Name = "ulblPoblacion"
        Me.ulblPoblacion.Size = New System.Drawing.Size(299, 13)
        Me.ulblPoblacion.TabIndex = 11
        '
        'ulblCodPostal
        '
        Me.ulblCodPostal.Location = New System.Drawing.Point(518, 55)
        Me.ulblCodPostal.Name = "ulblCodPostal"
        Me.ulblCodPostal.Size = New System.Drawing.Size(45, 13)
        Me.ulblCodPostal.TabIndex = 10
        '
        'ulblDireccion
        '
        Me.ulblDireccion.Location = New System.Drawing.Point(58, 55)
        Me.ulblDireccion.Name = "ulblDireccion"
        Me.ulblDireccion.Size = New System.Drawing.Size(453, 13)
        Me.ulblDireccion.TabIndex = 9
        '
        'ulblFechaAlbaran
        '
        Me.ulblFechaAlbaran.Location = New System.Drawing.Point(918, 30)
        Me.ulblFechaAlbaran.Name = "ulblFechaAlbaran"
        Me.ulblFechaAlbaran.Size = New System.Drawing.Size(101, 13)
        Me.ulblFechaAlbaran.TabIndex = 8
        '
        'lblFechaAlbaran
        '
        Me.lblFechaAlbaran.Location = New System.Drawing.Point(842, 30)
        Me.lblFechaAlbaran.Name = "lblFechaAlbaran"
        Me.lblFechaAlbaran.Size = New System.Drawing.Size(63, 13)
        Me.lblFechaAlbaran.TabIndex = 7
        Me.lblFechaAlbaran.Text = "F. Albarán"
        '
        'ulblSuAlbaran
        '
        Me.ulblSuAlbaran.Location = New System.Drawing.Point(738, 30)
        Me.ulblSuAlbaran.Name = "ulblSuAlbaran"
        Me.ulblSuAlbaran.Size = New System.Drawing.Size(101, 13)
        Me.ulblSuAlbaran.TabIndex = 6
        '
        'lblSuAlbaran
        '
        Me.lblSuAlbaran.Location = New System.Drawing.Point(664, 30)
        Me.lblSuAlbaran.Name = "lblSuAlbaran"
        Me.lblSuAlbaran.Size = New System.Drawing.Size(70, 13)
        Me.lblSuAlbaran.TabIndex = 5
        Me.lblSuAlbaran.Text = "Su Albarán"
        '
        'ulblSYNOLOR
        '
        Me.ulblSYNOLOR.Location = New System.Drawing.Point(556, 30)
        Me.ulblSYNOLOR.Name = "ulblSYNOLOR"
        Me.ulblSYNOLOR.Size = New System.Drawing.Size(101, 13)
        Me.ulblSYNOLOR.TabIndex = 4
        '
        'ulblDescProveedor
        '
        Me.ulblDescProveedor.Location = New System.Drawing.Point(239, 30)
        Me.ulblDescProveedor.Name = "ulblDescProveedor"
        Me.ulblDescProveedor.Size = New System.Drawing.Size(271, 13)
        Me.ulblDescProveedor.TabIndex = 3
        '
        'ulblIDProveedor
        '
        Me.ulblIDProveedor.Location = New System.Drawing.Point(132, 30)
        Me.ulblIDProveedor.Name = "ulblIDProveedor"
        Me.ulblIDProveedor.Size = New System.Drawing.Size(101, 13)
        Me.ulblIDProveedor.TabIndex = 2
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(519, 30)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 1
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(58, 30)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 0
        Me.lblProveedor.Text = "Proveedor"
        '
        'FraDAA
        '
        Me.FraDAA.Controls.Add(Me.ulblDescPaisDAA)
        Me.FraDAA.Controls.Add(Me.ulblPoblacionDAA)
        Me.FraDAA.Controls.Add(Me.ulblCodPostalDAA)
        Me.FraDAA.Controls.Add(Me.ulblDireccionDAA)
        Me.FraDAA.Controls.Add(Me.ulblFechaExpedicion)
        Me.FraDAA.Controls.Add(Me.lblFechaExpedicion)
        Me.FraDAA.Controls.Add(Me.ulblNDAA)
        Me.FraDAA.Controls.Add(Me.lblNDaa)
        Me.FraDAA.Controls.Add(Me.ulblCAEDAA)
        Me.FraDAA.Controls.Add(Me.ulblDescProveedorDAA)
        Me.FraDAA.Controls.Add(Me.ulblIDProveedorDAA)
        Me.FraDAA.Controls.Add(Me.lblCAEDAA)
        Me.FraDAA.Controls.Add(Me.lblProveedorDAA)
        Me.FraDAA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDAA.Location = New System.Drawing.Point(0, 88)
        Me.FraDAA.Name = "FraDAA"
        Me.FraDAA.Size = New System.Drawing.Size(1091, 85)
        Me.FraDAA.TabIndex = 3
        Me.FraDAA.TabStop = False
        Me.FraDAA.Text = "Datos del DAA"
        Me.FraDAA.Visible = False
        '
        'ulblDescPaisDAA
        '
        Me.ulblDescPaisDAA.Location = New System.Drawing.Point(883, 50)
        Me.ulblDescPaisDAA.Name = "ulblDescPaisDAA"
        Me.ulblDescPaisDAA.Size = New System.Drawing.Size(135, 13)
        Me.ulblDescPaisDAA.TabIndex = 17
        '
        'ulblPoblacionDAA
        '
        Me.ulblPoblacionDAA.Location = New System.Drawing.Point(573, 50)
        Me.ulblPoblacionDAA.Name = "ulblPoblacionDAA"
        Me.ulblPoblacionDAA.Size = New System.Drawing.Size(299, 13)
        Me.ulblPoblacionDAA.TabIndex = 16
        '
        'ulblCodPostalDAA
        '
        Me.ulblCodPostalDAA.Location = New System.Drawing.Point(519, 50)
        Me.ulblCodPostalDAA.Name = "ulblCodPostalDAA"
        Me.ulblCodPostalDAA.Size = New System.Drawing.Size(45, 13)
        Me.ulblCodPostalDAA.TabIndex = 15
        '
        'ulblDireccionDAA
        '
        Me.ulblDireccionDAA.Location = New System.Drawing.Point(58, 50)
        Me.ulblDireccionDAA.Name = "ulblDireccionDAA"
        Me.ulblDireccionDAA.Size = New System.Drawing.Size(453, 13)
        Me.ulblDireccionDAA.TabIndex = 14
        '
        'ulblFechaExpedicion
        '
        Me.ulblFechaExpedicion.Location = New System.Drawing.Point(919, 26)
        Me.ulblFechaExpedicion.Name = "ulblFechaExpedicion"
        Me.ulblFechaExpedicion.Size = New System.Drawing.Size(101, 13)
        Me.ulblFechaExpedicion.TabIndex = 13
        '
        'lblFechaExpedicion
        '
        Me.lblFechaExpedicion.Location = New System.Drawing.Point(843, 26)
        Me.lblFechaExpedicion.Name = "lblFechaExpedicion"
        Me.lblFechaExpedicion.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaExpedicion.TabIndex = 12
        Me.lblFechaExpedicion.Text = "F. Expedición"
        '
        'ulblNDAA
        '
        Me.ulblNDAA.Location = New System.Drawing.Point(739, 26)
        Me.ulblNDAA.Name = "ulblNDAA"
        Me.ulblNDAA.Size = New System.Drawing.Size(101, 13)
        Me.ulblNDAA.TabIndex = 11
        '
        'lblNDaa
        '
        Me.lblNDaa.Location = New System.Drawing.Point(665, 26)
        Me.lblNDaa.Name = "lblNDaa"
        Me.lblNDaa.Size = New System.Drawing.Size(50, 13)
        Me.lblNDaa.TabIndex = 10
        Me.lblNDaa.Text = "Nº DAA"
        '
        'ulblCAEDAA
        '
        Me.ulblCAEDAA.Location = New System.Drawing.Point(557, 26)
        Me.ulblCAEDAA.Name = "ulblCAEDAA"
        Me.ulblCAEDAA.Size = New System.Drawing.Size(101, 13)
        Me.ulblCAEDAA.TabIndex = 9
        '
        'ulblDescProveedorDAA
        '
        Me.ulblDescProveedorDAA.Location = New System.Drawing.Point(241, 26)
        Me.ulblDescProveedorDAA.Name = "ulblDescProveedorDAA"
        Me.ulblDescProveedorDAA.Size = New System.Drawing.Size(271, 13)
        Me.ulblDescProveedorDAA.TabIndex = 8
        '
        'ulblIDProveedorDAA
        '
        Me.ulblIDProveedorDAA.Location = New System.Drawing.Point(134, 26)
        Me.ulblIDProveedorDAA.Name = "ulblIDProveedorDAA"
        Me.ulblIDProveedorDAA.Size = New System.Drawing.Size(101, 13)
        Me.ulblIDProveedorDAA.TabIndex = 7
        '
        'lblCAEDAA
        '
        Me.lblCAEDAA.Location = New System.Drawing.Point(520, 26)
        Me.lblCAEDAA.Name = "lblCAEDAA"
        Me.lblCAEDAA.Size = New System.Drawing.Size(31, 13)
        Me.lblCAEDAA.TabIndex = 6
        Me.lblCAEDAA.Text = "SYNOLOR"
        '
        'lblProveedorDAA
        '
        Me.lblProveedorDAA.Location = New System.Drawing.Point(60, 26)
        Me.lblProveedorDAA.Name = "lblProveedorDAA"
        Me.lblProveedorDAA.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedorDAA.TabIndex = 5
        Me.lblProveedorDAA.Text = "Proveedor"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblTexto)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 173)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1091, 23)
        Me.pnlTop.TabIndex = 4
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(2, 5)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(297, 13)
        Me.lblTexto.TabIndex = 0
        Me.lblTexto.Text = "Seleccione el DAA correspondiente a cada Albarán"
        '
        'frmVincularDAAAlbaran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1091, 647)
        Me.Controls.Add(Me.GridVinculo)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.FraDAA)
        Me.Controls.Add(Me.FraAlbaran)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmVincularDAAAlbaran"
        Me.Text = "Vincular DAA - Albarán"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.GridVinculo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraAlbaran.ResumeLayout(False)
        Me.FraAlbaran.PerformLayout()
        Me.FraDAA.ResumeLayout(False)
        Me.FraDAA.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraAlbaran As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulblDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraDAA As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ulblSYNOLOR As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblFechaAlbaran As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulblSuAlbaran As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblSuAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulblDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblPoblacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblCodPostal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblDireccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblCAEDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblDescProveedorDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblIDProveedorDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblCAEDAA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProveedorDAA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulblDescPaisDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblPoblacionDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblCodPostalDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblDireccionDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulblFechaExpedicion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblFechaExpedicion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulblNDAA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblNDaa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents GridVinculo As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
End Class
End Namespace
