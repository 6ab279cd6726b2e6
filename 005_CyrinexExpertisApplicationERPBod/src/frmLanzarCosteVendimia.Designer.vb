<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanzarCosteVendimia
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pblBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents nbxCoste As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtVendimia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCosteLitro As System.Windows.Forms.Label
    Friend WithEvents lblCalidadUva As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblDeposito As Cyrinex.Expertis.Engine.UI.Label

    Private Sub InitializeComponent()
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.AdvIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIdDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.nbxCoste = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtVendimia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblVendimia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteLitro = New System.Windows.Forms.Label
        Me.lblCalidadUva = New System.Windows.Forms.Label
        Me.lblFecha = New System.Windows.Forms.Label
        Me.lblDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.pblBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pblBottom.SuspendLayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(226, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 40)
        Me.btnCancelar.TabIndex = 16
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(111, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 40)
        Me.btnAceptar.TabIndex = 14
        Me.btnAceptar.Text = "Aceptar"
        '
        'AdvIdArticulo
        '
        Me.AdvIdArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DEscArticulo", Me.ulbDescArticulo)})
        Me.AdvIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdArticulo.EntityName = "Articulo"
        Me.AdvIdArticulo.Location = New System.Drawing.Point(103, 68)
        Me.AdvIdArticulo.Name = "AdvIdArticulo"
        Me.AdvIdArticulo.PrimaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.SecondaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvIdArticulo.TabIndex = 2
        Me.AdvIdArticulo.ViewName = "advArticulo"
        '
        'ulbDescArticulo
        '
        Me.ulbDescArticulo.Location = New System.Drawing.Point(215, 65)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(180, 23)
        Me.ulbDescArticulo.TabIndex = 63
        '
        'AdvIdDeposito
        '
        Me.AdvIdDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdDeposito.Enabled = False
        Me.AdvIdDeposito.EntityName = "BdgDeposito"
        Me.AdvIdDeposito.Location = New System.Drawing.Point(279, 20)
        Me.AdvIdDeposito.Name = "AdvIdDeposito"
        Me.AdvIdDeposito.PrimaryDataFields = "IdDeposito"
        Me.AdvIdDeposito.SecondaryDataFields = "IdDeposito"
        Me.AdvIdDeposito.Size = New System.Drawing.Size(112, 23)
        Me.AdvIdDeposito.TabIndex = 1
        '
        'clbFecha
        '
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(103, 104)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(104, 21)
        Me.clbFecha.TabIndex = 3
        '
        'nbxCoste
        '
        Me.nbxCoste.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCoste.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Custom
        Me.nbxCoste.FormatString = "#,0.00000000"
        Me.nbxCoste.Location = New System.Drawing.Point(103, 140)
        Me.nbxCoste.Name = "nbxCoste"
        Me.nbxCoste.Size = New System.Drawing.Size(104, 21)
        Me.nbxCoste.TabIndex = 4
        '
        'txtVendimia
        '
        Me.txtVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.txtVendimia.Enabled = False
        Me.txtVendimia.Location = New System.Drawing.Point(103, 20)
        Me.txtVendimia.Name = "txtVendimia"
        Me.txtVendimia.Size = New System.Drawing.Size(104, 21)
        Me.txtVendimia.TabIndex = 0
        '
        'lblVendimia
        '
        Me.lblVendimia.Location = New System.Drawing.Point(15, 24)
        Me.lblVendimia.Name = "lblVendimia"
        Me.lblVendimia.Size = New System.Drawing.Size(59, 13)
        Me.lblVendimia.TabIndex = 62
        Me.lblVendimia.Tag = "IdRec=12504;"
        Me.lblVendimia.Text = "Vendimia"
        '
        'lblCosteLitro
        '
        Me.lblCosteLitro.Location = New System.Drawing.Point(15, 142)
        Me.lblCosteLitro.Name = "lblCosteLitro"
        Me.lblCosteLitro.Size = New System.Drawing.Size(80, 16)
        Me.lblCosteLitro.TabIndex = 66
        Me.lblCosteLitro.Text = "Coste / Litro"
        '
        'lblCalidadUva
        '
        Me.lblCalidadUva.Location = New System.Drawing.Point(15, 71)
        Me.lblCalidadUva.Name = "lblCalidadUva"
        Me.lblCalidadUva.Size = New System.Drawing.Size(80, 16)
        Me.lblCalidadUva.TabIndex = 67
        Me.lblCalidadUva.Text = "Calidad Uva"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(15, 106)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(88, 16)
        Me.lblFecha.TabIndex = 68
        Me.lblFecha.Text = "Fecha"
        '
        'lblDeposito
        '
        Me.lblDeposito.Location = New System.Drawing.Point(215, 25)
        Me.lblDeposito.Name = "lblDeposito"
        Me.lblDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblDeposito.TabIndex = 69
        Me.lblDeposito.Tag = "IdRec=12504;"
        Me.lblDeposito.Text = "Depósito"
        '
        'pblBottom
        '
        Me.pblBottom.Controls.Add(Me.btnAceptar)
        Me.pblBottom.Controls.Add(Me.btnCancelar)
        Me.pblBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pblBottom.Location = New System.Drawing.Point(0, 179)
        Me.pblBottom.Name = "pblBottom"
        Me.pblBottom.Size = New System.Drawing.Size(424, 57)
        Me.pblBottom.TabIndex = 1
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.txtVendimia)
        Me.FraMain.Controls.Add(Me.ulbDescArticulo)
        Me.FraMain.Controls.Add(Me.lblDeposito)
        Me.FraMain.Controls.Add(Me.AdvIdArticulo)
        Me.FraMain.Controls.Add(Me.lblVendimia)
        Me.FraMain.Controls.Add(Me.AdvIdDeposito)
        Me.FraMain.Controls.Add(Me.lblFecha)
        Me.FraMain.Controls.Add(Me.clbFecha)
        Me.FraMain.Controls.Add(Me.lblCalidadUva)
        Me.FraMain.Controls.Add(Me.nbxCoste)
        Me.FraMain.Controls.Add(Me.lblCosteLitro)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(424, 179)
        Me.FraMain.TabIndex = 0
        Me.FraMain.TabStop = False
        '
        'frmLanzarCosteVendimia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(424, 236)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pblBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLanzarCosteVendimia"
        Me.Text = "Lanzar Costes"
        Me.pblBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
