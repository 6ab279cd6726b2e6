<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopiarCuaderno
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
        Me.fwitxtCuaderno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCuaderno = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkTransporte = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkLocales = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPostcosecha = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSemilla = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkParcelasAsesoradas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkParcelas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFitosanitarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFertilizacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVentas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAnalisisFitosanitario = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkZonas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFincas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAsesores = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCentros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMOD = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkInformacionGeneral = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkDatosGenerales = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtFechaDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtFechaHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fwitxtCuaderno
        '
        Me.fwitxtCuaderno.DisabledBackColor = System.Drawing.Color.White
        Me.fwitxtCuaderno.Location = New System.Drawing.Point(312, 5)
        Me.fwitxtCuaderno.Name = "fwitxtCuaderno"
        Me.fwitxtCuaderno.Size = New System.Drawing.Size(100, 21)
        Me.fwitxtCuaderno.TabIndex = 33
        '
        'LblCuaderno
        '
        Me.LblCuaderno.Location = New System.Drawing.Point(232, 9)
        Me.LblCuaderno.Name = "LblCuaderno"
        Me.LblCuaderno.Size = New System.Drawing.Size(63, 13)
        Me.LblCuaderno.TabIndex = 32
        Me.LblCuaderno.Text = "Cuaderno"
        '
        'fwiAdvContador
        '
        Me.fwiAdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvContador.EntityName = "EntidadContador"
        Me.fwiAdvContador.Location = New System.Drawing.Point(98, 3)
        Me.fwiAdvContador.Name = "fwiAdvContador"
        Me.fwiAdvContador.SecondaryDataFields = "IDContador"
        Me.fwiAdvContador.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvContador.TabIndex = 31
        Me.fwiAdvContador.ViewName = "tbEntidadContador"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(12, 9)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 30
        Me.LblContador.Text = "Contador"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(300, 320)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(112, 32)
        Me.cmbCancelar.TabIndex = 29
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(159, 320)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(112, 32)
        Me.CmbAceptar.TabIndex = 28
        Me.CmbAceptar.Text = "Aceptar"
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(12, 35)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 34
        Me.LblFechaDesde.Text = "Fecha Desde"
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(232, 35)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 36
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.chkTransporte)
        Me.Frame1.Controls.Add(Me.chkLocales)
        Me.Frame1.Controls.Add(Me.chkPostcosecha)
        Me.Frame1.Controls.Add(Me.chkSemilla)
        Me.Frame1.Controls.Add(Me.chkParcelasAsesoradas)
        Me.Frame1.Controls.Add(Me.chkParcelas)
        Me.Frame1.Controls.Add(Me.chkFitosanitarios)
        Me.Frame1.Controls.Add(Me.chkFertilizacion)
        Me.Frame1.Controls.Add(Me.chkVentas)
        Me.Frame1.Controls.Add(Me.chkAnalisisFitosanitario)
        Me.Frame1.Controls.Add(Me.chkZonas)
        Me.Frame1.Controls.Add(Me.chkFincas)
        Me.Frame1.Controls.Add(Me.chkAsesores)
        Me.Frame1.Controls.Add(Me.chkCentros)
        Me.Frame1.Controls.Add(Me.chkMOD)
        Me.Frame1.Controls.Add(Me.chkInformacionGeneral)
        Me.Frame1.Controls.Add(Me.chkDatosGenerales)
        Me.Frame1.Location = New System.Drawing.Point(4, 59)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(537, 255)
        Me.Frame1.TabIndex = 38
        Me.Frame1.TabStop = False
        '
        'chkTransporte
        '
        Me.chkTransporte.Location = New System.Drawing.Point(325, 163)
        Me.chkTransporte.Name = "chkTransporte"
        Me.chkTransporte.Size = New System.Drawing.Size(104, 23)
        Me.chkTransporte.TabIndex = 23
        Me.chkTransporte.Text = "Transporte"
        '
        'chkLocales
        '
        Me.chkLocales.Location = New System.Drawing.Point(325, 142)
        Me.chkLocales.Name = "chkLocales"
        Me.chkLocales.Size = New System.Drawing.Size(104, 23)
        Me.chkLocales.TabIndex = 22
        Me.chkLocales.Text = "Locales"
        '
        'chkPostcosecha
        '
        Me.chkPostcosecha.Location = New System.Drawing.Point(325, 122)
        Me.chkPostcosecha.Name = "chkPostcosecha"
        Me.chkPostcosecha.Size = New System.Drawing.Size(104, 23)
        Me.chkPostcosecha.TabIndex = 21
        Me.chkPostcosecha.Text = "Postcosecha"
        '
        'chkSemilla
        '
        Me.chkSemilla.Location = New System.Drawing.Point(325, 102)
        Me.chkSemilla.Name = "chkSemilla"
        Me.chkSemilla.Size = New System.Drawing.Size(104, 23)
        Me.chkSemilla.TabIndex = 20
        Me.chkSemilla.Text = "Semilla"
        '
        'chkParcelasAsesoradas
        '
        Me.chkParcelasAsesoradas.Location = New System.Drawing.Point(325, 82)
        Me.chkParcelasAsesoradas.Name = "chkParcelasAsesoradas"
        Me.chkParcelasAsesoradas.Size = New System.Drawing.Size(154, 23)
        Me.chkParcelasAsesoradas.TabIndex = 19
        Me.chkParcelasAsesoradas.Text = "Parcelas Asesoradas"
        '
        'chkParcelas
        '
        Me.chkParcelas.Location = New System.Drawing.Point(325, 62)
        Me.chkParcelas.Name = "chkParcelas"
        Me.chkParcelas.Size = New System.Drawing.Size(104, 23)
        Me.chkParcelas.TabIndex = 18
        Me.chkParcelas.Text = "Parcelas"
        '
        'chkFitosanitarios
        '
        Me.chkFitosanitarios.Location = New System.Drawing.Point(288, 40)
        Me.chkFitosanitarios.Name = "chkFitosanitarios"
        Me.chkFitosanitarios.Size = New System.Drawing.Size(172, 23)
        Me.chkFitosanitarios.TabIndex = 17
        Me.chkFitosanitarios.Text = "Tratamientos Fitosanitarios"
        '
        'chkFertilizacion
        '
        Me.chkFertilizacion.Location = New System.Drawing.Point(288, 226)
        Me.chkFertilizacion.Name = "chkFertilizacion"
        Me.chkFertilizacion.Size = New System.Drawing.Size(104, 23)
        Me.chkFertilizacion.TabIndex = 16
        Me.chkFertilizacion.Text = "Fertilización"
        '
        'chkVentas
        '
        Me.chkVentas.Location = New System.Drawing.Point(288, 193)
        Me.chkVentas.Name = "chkVentas"
        Me.chkVentas.Size = New System.Drawing.Size(104, 23)
        Me.chkVentas.TabIndex = 15
        Me.chkVentas.Text = "Ventas"
        '
        'chkAnalisisFitosanitario
        '
        Me.chkAnalisisFitosanitario.Location = New System.Drawing.Point(288, 12)
        Me.chkAnalisisFitosanitario.Name = "chkAnalisisFitosanitario"
        Me.chkAnalisisFitosanitario.Size = New System.Drawing.Size(161, 23)
        Me.chkAnalisisFitosanitario.TabIndex = 14
        Me.chkAnalisisFitosanitario.Text = "Análisis Fitosanitario"
        '
        'chkZonas
        '
        Me.chkZonas.Location = New System.Drawing.Point(50, 226)
        Me.chkZonas.Name = "chkZonas"
        Me.chkZonas.Size = New System.Drawing.Size(104, 23)
        Me.chkZonas.TabIndex = 6
        Me.chkZonas.Text = "Zonas"
        '
        'chkFincas
        '
        Me.chkFincas.Location = New System.Drawing.Point(50, 192)
        Me.chkFincas.Name = "chkFincas"
        Me.chkFincas.Size = New System.Drawing.Size(104, 24)
        Me.chkFincas.TabIndex = 5
        Me.chkFincas.Text = "Fincas"
        '
        'chkAsesores
        '
        Me.chkAsesores.Location = New System.Drawing.Point(85, 163)
        Me.chkAsesores.Name = "chkAsesores"
        Me.chkAsesores.Size = New System.Drawing.Size(104, 23)
        Me.chkAsesores.TabIndex = 4
        Me.chkAsesores.Text = "Asesores"
        '
        'chkCentros
        '
        Me.chkCentros.Location = New System.Drawing.Point(85, 122)
        Me.chkCentros.Name = "chkCentros"
        Me.chkCentros.Size = New System.Drawing.Size(104, 23)
        Me.chkCentros.TabIndex = 3
        Me.chkCentros.Text = "Equipos"
        '
        'chkMOD
        '
        Me.chkMOD.Location = New System.Drawing.Point(85, 82)
        Me.chkMOD.Name = "chkMOD"
        Me.chkMOD.Size = New System.Drawing.Size(104, 23)
        Me.chkMOD.TabIndex = 2
        Me.chkMOD.Text = "Personas"
        '
        'chkInformacionGeneral
        '
        Me.chkInformacionGeneral.Location = New System.Drawing.Point(50, 40)
        Me.chkInformacionGeneral.Name = "chkInformacionGeneral"
        Me.chkInformacionGeneral.Size = New System.Drawing.Size(139, 23)
        Me.chkInformacionGeneral.TabIndex = 1
        Me.chkInformacionGeneral.Text = "Información General"
        '
        'chkDatosGenerales
        '
        Me.chkDatosGenerales.Location = New System.Drawing.Point(50, 12)
        Me.chkDatosGenerales.Name = "chkDatosGenerales"
        Me.chkDatosGenerales.Size = New System.Drawing.Size(116, 22)
        Me.chkDatosGenerales.TabIndex = 0
        Me.chkDatosGenerales.Text = "Datos Generales"
        '
        'txtFechaDesde
        '
        Me.txtFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtFechaDesde.Location = New System.Drawing.Point(98, 32)
        Me.txtFechaDesde.Name = "txtFechaDesde"
        Me.txtFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.txtFechaDesde.TabIndex = 39
        '
        'txtFechaHasta
        '
        Me.txtFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtFechaHasta.Location = New System.Drawing.Point(312, 31)
        Me.txtFechaHasta.Name = "txtFechaHasta"
        Me.txtFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.txtFechaHasta.TabIndex = 40
        '
        'FrmCopiarCuaderno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.Controls.Add(Me.txtFechaHasta)
        Me.Controls.Add(Me.txtFechaDesde)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.LblFechaHasta)
        Me.Controls.Add(Me.LblFechaDesde)
        Me.Controls.Add(Me.fwitxtCuaderno)
        Me.Controls.Add(Me.LblCuaderno)
        Me.Controls.Add(Me.fwiAdvContador)
        Me.Controls.Add(Me.LblContador)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.CmbAceptar)
        Me.Name = "FrmCopiarCuaderno"
        Me.Text = "Copiar Cuaderno de Explotación"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fwitxtCuaderno As Engine.UI.TextBox
    Friend WithEvents LblCuaderno As Engine.UI.Label
    Friend WithEvents fwiAdvContador As Engine.UI.AdvSearch
    Friend WithEvents LblContador As Engine.UI.Label
    Friend WithEvents cmbCancelar As Engine.UI.Button
    Friend WithEvents CmbAceptar As Engine.UI.Button
    Friend WithEvents LblFechaDesde As Engine.UI.Label
    Friend WithEvents LblFechaHasta As Engine.UI.Label
    Friend WithEvents Frame1 As Engine.UI.Frame
    Friend WithEvents chkInformacionGeneral As Engine.UI.CheckBox
    Friend WithEvents chkDatosGenerales As Engine.UI.CheckBox
    Friend WithEvents chkZonas As Engine.UI.CheckBox
    Friend WithEvents chkFincas As Engine.UI.CheckBox
    Friend WithEvents chkAsesores As Engine.UI.CheckBox
    Friend WithEvents chkCentros As Engine.UI.CheckBox
    Friend WithEvents chkMOD As Engine.UI.CheckBox
    Friend WithEvents chkFertilizacion As Engine.UI.CheckBox
    Friend WithEvents chkVentas As Engine.UI.CheckBox
    Friend WithEvents chkAnalisisFitosanitario As Engine.UI.CheckBox
    Friend WithEvents chkTransporte As Engine.UI.CheckBox
    Friend WithEvents chkLocales As Engine.UI.CheckBox
    Friend WithEvents chkPostcosecha As Engine.UI.CheckBox
    Friend WithEvents chkSemilla As Engine.UI.CheckBox
    Friend WithEvents chkParcelasAsesoradas As Engine.UI.CheckBox
    Friend WithEvents chkParcelas As Engine.UI.CheckBox
    Friend WithEvents chkFitosanitarios As Engine.UI.CheckBox
    Friend WithEvents txtFechaDesde As Engine.UI.TextBox
    Friend WithEvents txtFechaHasta As Engine.UI.TextBox
End Class
