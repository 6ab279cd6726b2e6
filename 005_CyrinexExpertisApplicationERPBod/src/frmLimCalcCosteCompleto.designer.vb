Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLimCalcCosteCompleto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLimCalcCosteCompleto))
        Me.ChkCC = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkCM = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkCO = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkEN = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkCalcPC = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkAV = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmAnteriores = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbHF = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ChkSobreescribirEN = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbDF = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.frmCalculo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkActPC = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmPosteriores = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbDF2 = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.pnlAccion = New System.Windows.Forms.Panel
        Me.pnlChecks = New System.Windows.Forms.Panel
        Me.btnCompleto = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnFaseActualizacion = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnFaseCalculo = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmAnteriores.SuspendLayout()
        Me.frmCalculo.SuspendLayout()
        Me.frmPosteriores.SuspendLayout()
        Me.pnlAccion.SuspendLayout()
        Me.pnlChecks.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkCC
        '
        Me.ChkCC.Location = New System.Drawing.Point(33, 81)
        Me.ChkCC.Name = "ChkCC"
        Me.ChkCC.Size = New System.Drawing.Size(273, 23)
        Me.ChkCC.TabIndex = 0
        Me.ChkCC.Text = "Actualizar tasas de centros"
        '
        'ChkCM
        '
        Me.ChkCM.Location = New System.Drawing.Point(33, 139)
        Me.ChkCM.Name = "ChkCM"
        Me.ChkCM.Size = New System.Drawing.Size(273, 23)
        Me.ChkCM.TabIndex = 1
        Me.ChkCM.Text = "Actualizar tasas de materiales"
        '
        'ChkCO
        '
        Me.ChkCO.Location = New System.Drawing.Point(33, 110)
        Me.ChkCO.Name = "ChkCO"
        Me.ChkCO.Size = New System.Drawing.Size(273, 23)
        Me.ChkCO.TabIndex = 2
        Me.ChkCO.Text = "Actualizar tasas de operarios"
        '
        'ChkEN
        '
        Me.ChkEN.Location = New System.Drawing.Point(33, 168)
        Me.ChkEN.Name = "ChkEN"
        Me.ChkEN.Size = New System.Drawing.Size(273, 23)
        Me.ChkEN.TabIndex = 3
        Me.ChkEN.Text = "Actualizar coste de estancia en nave"
        '
        'ChkCalcPC
        '
        Me.ChkCalcPC.Location = New System.Drawing.Point(33, 20)
        Me.ChkCalcPC.Name = "ChkCalcPC"
        Me.ChkCalcPC.Size = New System.Drawing.Size(273, 23)
        Me.ChkCalcPC.TabIndex = 4
        Me.ChkCalcPC.Text = "Calcular el precio de coste"
        '
        'ChkAV
        '
        Me.ChkAV.Location = New System.Drawing.Point(33, 50)
        Me.ChkAV.Name = "ChkAV"
        Me.ChkAV.Size = New System.Drawing.Size(273, 23)
        Me.ChkAV.TabIndex = 6
        Me.ChkAV.Text = "Actualizar albaranes de Venta"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(38, 18)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 39)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(218, 18)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(90, 39)
        Me.BtnCancelar.TabIndex = 8
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmAnteriores
        '
        Me.FrmAnteriores.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FrmAnteriores.Controls.Add(Me.Label1)
        Me.FrmAnteriores.Controls.Add(Me.cbHF)
        Me.FrmAnteriores.Controls.Add(Me.ChkSobreescribirEN)
        Me.FrmAnteriores.Controls.Add(Me.Label2)
        Me.FrmAnteriores.Controls.Add(Me.ChkCC)
        Me.FrmAnteriores.Controls.Add(Me.cbDF)
        Me.FrmAnteriores.Controls.Add(Me.ChkCM)
        Me.FrmAnteriores.Controls.Add(Me.ChkCO)
        Me.FrmAnteriores.Controls.Add(Me.ChkEN)
        Me.FrmAnteriores.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmAnteriores.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmAnteriores.Location = New System.Drawing.Point(0, 0)
        Me.FrmAnteriores.Name = "FrmAnteriores"
        Me.FrmAnteriores.Size = New System.Drawing.Size(350, 229)
        Me.FrmAnteriores.TabIndex = 9
        Me.FrmAnteriores.TabStop = False
        Me.FrmAnteriores.Text = "Procesos anteriores al coste para toda la bodega"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Fecha Hasta"
        '
        'cbHF
        '
        Me.cbHF.DisabledBackColor = System.Drawing.Color.White
        Me.cbHF.Enabled = False
        Me.cbHF.Location = New System.Drawing.Point(119, 49)
        Me.cbHF.Name = "cbHF"
        Me.cbHF.Size = New System.Drawing.Size(118, 21)
        Me.cbHF.TabIndex = 13
        '
        'ChkSobreescribirEN
        '
        Me.ChkSobreescribirEN.Location = New System.Drawing.Point(72, 197)
        Me.ChkSobreescribirEN.Name = "ChkSobreescribirEN"
        Me.ChkSobreescribirEN.Size = New System.Drawing.Size(257, 23)
        Me.ChkSobreescribirEN.TabIndex = 4
        Me.ChkSobreescribirEN.Text = "Sobreescribir coste de estancia si existe"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Fecha Desde"
        '
        'cbDF
        '
        Me.cbDF.DisabledBackColor = System.Drawing.Color.White
        Me.cbDF.Location = New System.Drawing.Point(119, 22)
        Me.cbDF.Name = "cbDF"
        Me.cbDF.Size = New System.Drawing.Size(118, 21)
        Me.cbDF.TabIndex = 11
        '
        'frmCalculo
        '
        Me.frmCalculo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.frmCalculo.Controls.Add(Me.ChkActPC)
        Me.frmCalculo.Controls.Add(Me.ChkCalcPC)
        Me.frmCalculo.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmCalculo.Location = New System.Drawing.Point(0, 229)
        Me.frmCalculo.Name = "frmCalculo"
        Me.frmCalculo.Size = New System.Drawing.Size(350, 88)
        Me.frmCalculo.TabIndex = 10
        Me.frmCalculo.TabStop = False
        Me.frmCalculo.Text = "Calcular y Actualizar sólo Artículos seleccionados"
        '
        'ChkActPC
        '
        Me.ChkActPC.Location = New System.Drawing.Point(33, 49)
        Me.ChkActPC.Name = "ChkActPC"
        Me.ChkActPC.Size = New System.Drawing.Size(273, 23)
        Me.ChkActPC.TabIndex = 5
        Me.ChkActPC.Text = "Actualizar el precio de coste"
        '
        'frmPosteriores
        '
        Me.frmPosteriores.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.frmPosteriores.Controls.Add(Me.Label3)
        Me.frmPosteriores.Controls.Add(Me.ChkAV)
        Me.frmPosteriores.Controls.Add(Me.cbDF2)
        Me.frmPosteriores.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPosteriores.Location = New System.Drawing.Point(0, 317)
        Me.frmPosteriores.Margin = New System.Windows.Forms.Padding(50, 3, 3, 3)
        Me.frmPosteriores.Name = "frmPosteriores"
        Me.frmPosteriores.Size = New System.Drawing.Size(350, 85)
        Me.frmPosteriores.TabIndex = 11
        Me.frmPosteriores.TabStop = False
        Me.frmPosteriores.Text = "Procesos posteriores al coste para toda la bodega"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(33, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Desde Fecha"
        '
        'cbDF2
        '
        Me.cbDF2.DisabledBackColor = System.Drawing.Color.White
        Me.cbDF2.Enabled = False
        Me.cbDF2.Location = New System.Drawing.Point(119, 20)
        Me.cbDF2.Name = "cbDF2"
        Me.cbDF2.Size = New System.Drawing.Size(118, 21)
        Me.cbDF2.TabIndex = 15
        '
        'pnlAccion
        '
        Me.pnlAccion.Controls.Add(Me.BtnCancelar)
        Me.pnlAccion.Controls.Add(Me.BtnAceptar)
        Me.pnlAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAccion.Location = New System.Drawing.Point(0, 427)
        Me.pnlAccion.Name = "pnlAccion"
        Me.pnlAccion.Size = New System.Drawing.Size(350, 74)
        Me.pnlAccion.TabIndex = 12
        '
        'pnlChecks
        '
        Me.pnlChecks.Controls.Add(Me.btnCompleto)
        Me.pnlChecks.Controls.Add(Me.btnFaseActualizacion)
        Me.pnlChecks.Controls.Add(Me.btnFaseCalculo)
        Me.pnlChecks.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlChecks.Location = New System.Drawing.Point(0, 402)
        Me.pnlChecks.Name = "pnlChecks"
        Me.pnlChecks.Size = New System.Drawing.Size(350, 25)
        Me.pnlChecks.TabIndex = 13
        '
        'btnCompleto
        '
        Me.btnCompleto.ImageIndex = 0
        Me.btnCompleto.ImageList = Me.ImageList1
        Me.btnCompleto.Location = New System.Drawing.Point(121, 0)
        Me.btnCompleto.Name = "btnCompleto"
        Me.btnCompleto.Size = New System.Drawing.Size(118, 23)
        Me.btnCompleto.TabIndex = 14
        Me.btnCompleto.Text = "Actualización"
        '
        'btnFaseActualizacion
        '
        Me.btnFaseActualizacion.ImageIndex = 0
        Me.btnFaseActualizacion.ImageList = Me.ImageList1
        Me.btnFaseActualizacion.Location = New System.Drawing.Point(247, 0)
        Me.btnFaseActualizacion.Name = "btnFaseActualizacion"
        Me.btnFaseActualizacion.Size = New System.Drawing.Size(103, 23)
        Me.btnFaseActualizacion.TabIndex = 1
        Me.btnFaseActualizacion.Text = "Completo"
        '
        'btnFaseCalculo
        '
        Me.btnFaseCalculo.ImageIndex = 0
        Me.btnFaseCalculo.ImageList = Me.ImageList1
        Me.btnFaseCalculo.Location = New System.Drawing.Point(0, 0)
        Me.btnFaseCalculo.Name = "btnFaseCalculo"
        Me.btnFaseCalculo.Size = New System.Drawing.Size(113, 24)
        Me.btnFaseCalculo.TabIndex = 0
        Me.btnFaseCalculo.Text = "Cálculo"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "document_check.ico")
        '
        'frmLimCalcCosteCompleto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 501)
        Me.Controls.Add(Me.pnlAccion)
        Me.Controls.Add(Me.pnlChecks)
        Me.Controls.Add(Me.frmPosteriores)
        Me.Controls.Add(Me.frmCalculo)
        Me.Controls.Add(Me.FrmAnteriores)
        Me.Name = "frmLimCalcCosteCompleto"
        Me.Text = "Opciones para Cálculo y Actualización"
        Me.FrmAnteriores.ResumeLayout(False)
        Me.FrmAnteriores.PerformLayout()
        Me.frmCalculo.ResumeLayout(False)
        Me.frmPosteriores.ResumeLayout(False)
        Me.frmPosteriores.PerformLayout()
        Me.pnlAccion.ResumeLayout(False)
        Me.pnlChecks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChkCC As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkCM As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkCO As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkEN As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkCalcPC As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkAV As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmAnteriores As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frmCalculo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbDF As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkSobreescribirEN As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmPosteriores As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbHF As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbDF2 As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ChkActPC As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlAccion As System.Windows.Forms.Panel
    Friend WithEvents pnlChecks As System.Windows.Forms.Panel
    Friend WithEvents btnCompleto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnFaseActualizacion As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnFaseCalculo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
