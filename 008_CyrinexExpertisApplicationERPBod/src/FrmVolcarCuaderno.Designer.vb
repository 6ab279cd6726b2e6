<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVolcarCuaderno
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
        Me.fwiAdvCuaderno = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblCuaderno = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkAñadir = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkReemplazar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frameCuaderno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frameGeneral = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkCentros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkOperarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFincasSigpac = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrameFincas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrameFitosanitarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rdbFertilizacion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoTransporte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoLocales = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoPostcosecha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoSemilla = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoParcelaAsesorada = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rdbFitoParcela = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FrameAnalisis = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkAnalisis = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrameVentas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkVentas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frameCuaderno.SuspendLayout()
        Me.frameGeneral.SuspendLayout()
        Me.pnlBottom.suspendlayout()
        Me.FrameFincas.SuspendLayout()
        Me.FrameFitosanitarios.SuspendLayout()
        Me.FrameAnalisis.SuspendLayout()
        Me.FrameVentas.SuspendLayout()
        Me.SuspendLayout()
        '
        'fwiAdvCuaderno
        '
        Me.fwiAdvCuaderno.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCuaderno", Me.UlblCuaderno)})
        Me.fwiAdvCuaderno.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvCuaderno.DisplayField = "NCuaderno"
        Me.fwiAdvCuaderno.EntityName = "BdgCuadernoCampoEstatalCabecera"
        Me.fwiAdvCuaderno.Location = New System.Drawing.Point(15, 28)
        Me.fwiAdvCuaderno.Name = "fwiAdvCuaderno"
        Me.fwiAdvCuaderno.SecondaryDataFields = "IDCuaderno"
        Me.fwiAdvCuaderno.Size = New System.Drawing.Size(151, 23)
        Me.fwiAdvCuaderno.TabIndex = 1
        '
        'UlblCuaderno
        '
        Me.UlblCuaderno.Location = New System.Drawing.Point(179, 28)
        Me.UlblCuaderno.MinimumSize = New System.Drawing.Size(200, 0)
        Me.UlblCuaderno.Name = "UlblCuaderno"
        Me.UlblCuaderno.Size = New System.Drawing.Size(278, 23)
        Me.UlblCuaderno.TabIndex = 4
        '
        'chkAñadir
        '
        Me.chkAñadir.Checked = True
        Me.chkAñadir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAñadir.Location = New System.Drawing.Point(15, 61)
        Me.chkAñadir.Name = "chkAñadir"
        Me.chkAñadir.Size = New System.Drawing.Size(104, 23)
        Me.chkAñadir.TabIndex = 2
        Me.chkAñadir.Text = "Añadir"
        '
        'chkReemplazar
        '
        Me.chkReemplazar.Location = New System.Drawing.Point(181, 61)
        Me.chkReemplazar.Name = "chkReemplazar"
        Me.chkReemplazar.Size = New System.Drawing.Size(104, 23)
        Me.chkReemplazar.TabIndex = 3
        Me.chkReemplazar.Text = "Reemplazar"
        '
        'frameCuaderno
        '
        Me.frameCuaderno.Controls.Add(Me.UlblCuaderno)
        Me.frameCuaderno.Controls.Add(Me.fwiAdvCuaderno)
        Me.frameCuaderno.Controls.Add(Me.chkReemplazar)
        Me.frameCuaderno.Controls.Add(Me.chkAñadir)
        Me.frameCuaderno.Location = New System.Drawing.Point(12, 12)
        Me.frameCuaderno.Name = "frameCuaderno"
        Me.frameCuaderno.Size = New System.Drawing.Size(473, 96)
        Me.frameCuaderno.TabIndex = 0
        Me.frameCuaderno.TabStop = False
        Me.frameCuaderno.Text = "Cuaderno"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(286, 22)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(112, 32)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(82, 22)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(112, 32)
        Me.CmbAceptar.TabIndex = 0
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frameGeneral
        '
        Me.frameGeneral.AccessibleDescription = ""
        Me.frameGeneral.Controls.Add(Me.chkCentros)
        Me.frameGeneral.Controls.Add(Me.chkOperarios)
        Me.frameGeneral.Location = New System.Drawing.Point(12, 114)
        Me.frameGeneral.Name = "frameGeneral"
        Me.frameGeneral.Size = New System.Drawing.Size(166, 74)
        Me.frameGeneral.TabIndex = 1
        Me.frameGeneral.TabStop = False
        Me.frameGeneral.Text = "1. General"
        '
        'chkCentros
        '
        Me.chkCentros.Location = New System.Drawing.Point(15, 46)
        Me.chkCentros.Name = "chkCentros"
        Me.chkCentros.Size = New System.Drawing.Size(104, 23)
        Me.chkCentros.TabIndex = 1
        Me.chkCentros.Text = "Centros"
        '
        'chkOperarios
        '
        Me.chkOperarios.Location = New System.Drawing.Point(15, 20)
        Me.chkOperarios.Name = "chkOperarios"
        Me.chkOperarios.Size = New System.Drawing.Size(104, 23)
        Me.chkOperarios.TabIndex = 0
        Me.chkOperarios.Text = "Operarios"
        '
        'chkFincasSigpac
        '
        Me.chkFincasSigpac.Location = New System.Drawing.Point(6, 20)
        Me.chkFincasSigpac.Name = "chkFincasSigpac"
        Me.chkFincasSigpac.Size = New System.Drawing.Size(104, 23)
        Me.chkFincasSigpac.TabIndex = 2
        Me.chkFincasSigpac.Text = "Fincas Sigpac"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 339)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(497, 74)
        Me.pnlBottom.TabIndex = 6
        '
        'FrameFincas
        '
        Me.FrameFincas.AccessibleDescription = ""
        Me.FrameFincas.Controls.Add(Me.chkFincasSigpac)
        Me.FrameFincas.Location = New System.Drawing.Point(12, 189)
        Me.FrameFincas.Name = "FrameFincas"
        Me.FrameFincas.Size = New System.Drawing.Size(166, 48)
        Me.FrameFincas.TabIndex = 2
        Me.FrameFincas.TabStop = False
        Me.FrameFincas.Text = "2. Fincas"
        '
        'FrameFitosanitarios
        '
        Me.FrameFitosanitarios.AccessibleDescription = ""
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFertilizacion)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoTransporte)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoLocales)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoPostcosecha)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoSemilla)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoParcelaAsesorada)
        Me.FrameFitosanitarios.Controls.Add(Me.rdbFitoParcela)
        Me.FrameFitosanitarios.Location = New System.Drawing.Point(191, 114)
        Me.FrameFitosanitarios.Name = "FrameFitosanitarios"
        Me.FrameFitosanitarios.Size = New System.Drawing.Size(295, 222)
        Me.FrameFitosanitarios.TabIndex = 3
        Me.FrameFitosanitarios.TabStop = False
        Me.FrameFitosanitarios.Text = "3. Actuaciones Fitosanitarias y 6. Fertilización"
        '
        'rdbFertilizacion
        '
        Me.rdbFertilizacion.Location = New System.Drawing.Point(18, 191)
        Me.rdbFertilizacion.Name = "rdbFertilizacion"
        Me.rdbFertilizacion.Size = New System.Drawing.Size(183, 23)
        Me.rdbFertilizacion.TabIndex = 6
        Me.rdbFertilizacion.Text = "6. Fertilización"
        '
        'rdbFitoTransporte
        '
        Me.rdbFitoTransporte.Location = New System.Drawing.Point(18, 162)
        Me.rdbFitoTransporte.Name = "rdbFitoTransporte"
        Me.rdbFitoTransporte.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoTransporte.TabIndex = 5
        Me.rdbFitoTransporte.Text = "3.5 Medios Transporte"
        Me.rdbFitoTransporte.Visible = False
        '
        'rdbFitoLocales
        '
        Me.rdbFitoLocales.Location = New System.Drawing.Point(18, 133)
        Me.rdbFitoLocales.Name = "rdbFitoLocales"
        Me.rdbFitoLocales.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoLocales.TabIndex = 4
        Me.rdbFitoLocales.Text = "3.4 Locales"
        Me.rdbFitoLocales.Visible = False
        '
        'rdbFitoPostcosecha
        '
        Me.rdbFitoPostcosecha.Location = New System.Drawing.Point(18, 106)
        Me.rdbFitoPostcosecha.Name = "rdbFitoPostcosecha"
        Me.rdbFitoPostcosecha.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoPostcosecha.TabIndex = 3
        Me.rdbFitoPostcosecha.Text = "3.3 Postcosecha"
        '
        'rdbFitoSemilla
        '
        Me.rdbFitoSemilla.Location = New System.Drawing.Point(18, 77)
        Me.rdbFitoSemilla.Name = "rdbFitoSemilla"
        Me.rdbFitoSemilla.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoSemilla.TabIndex = 2
        Me.rdbFitoSemilla.Text = "3.2 Semilla"
        '
        'rdbFitoParcelaAsesorada
        '
        Me.rdbFitoParcelaAsesorada.Location = New System.Drawing.Point(18, 48)
        Me.rdbFitoParcelaAsesorada.Name = "rdbFitoParcelaAsesorada"
        Me.rdbFitoParcelaAsesorada.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoParcelaAsesorada.TabIndex = 1
        Me.rdbFitoParcelaAsesorada.Text = "3.1 bis Parcela Asesorada"
        '
        'rdbFitoParcela
        '
        Me.rdbFitoParcela.Location = New System.Drawing.Point(18, 20)
        Me.rdbFitoParcela.Name = "rdbFitoParcela"
        Me.rdbFitoParcela.Size = New System.Drawing.Size(183, 23)
        Me.rdbFitoParcela.TabIndex = 0
        Me.rdbFitoParcela.Text = "3.1 Parcela"
        '
        'FrameAnalisis
        '
        Me.FrameAnalisis.AccessibleDescription = ""
        Me.FrameAnalisis.Controls.Add(Me.chkAnalisis)
        Me.FrameAnalisis.Location = New System.Drawing.Point(12, 238)
        Me.FrameAnalisis.Name = "FrameAnalisis"
        Me.FrameAnalisis.Size = New System.Drawing.Size(166, 48)
        Me.FrameAnalisis.TabIndex = 4
        Me.FrameAnalisis.TabStop = False
        Me.FrameAnalisis.Text = "4. Análisis"
        '
        'chkAnalisis
        '
        Me.chkAnalisis.Location = New System.Drawing.Point(6, 20)
        Me.chkAnalisis.Name = "chkAnalisis"
        Me.chkAnalisis.Size = New System.Drawing.Size(160, 23)
        Me.chkAnalisis.TabIndex = 2
        Me.chkAnalisis.Text = "Análisis de Productos"
        '
        'FrameVentas
        '
        Me.FrameVentas.AccessibleDescription = ""
        Me.FrameVentas.Controls.Add(Me.chkVentas)
        Me.FrameVentas.Location = New System.Drawing.Point(12, 287)
        Me.FrameVentas.Name = "FrameVentas"
        Me.FrameVentas.Size = New System.Drawing.Size(166, 48)
        Me.FrameVentas.TabIndex = 5
        Me.FrameVentas.TabStop = False
        Me.FrameVentas.Text = "5. Ventas"
        '
        'chkVentas
        '
        Me.chkVentas.Location = New System.Drawing.Point(6, 20)
        Me.chkVentas.Name = "chkVentas"
        Me.chkVentas.Size = New System.Drawing.Size(160, 23)
        Me.chkVentas.TabIndex = 2
        Me.chkVentas.Text = "Ventas de Cosecha"
        '
        'FrmVolcarCuaderno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 413)
        Me.Controls.Add(Me.FrameVentas)
        Me.Controls.Add(Me.FrameAnalisis)
        Me.Controls.Add(Me.FrameFitosanitarios)
        Me.Controls.Add(Me.FrameFincas)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.frameGeneral)
        Me.Controls.Add(Me.frameCuaderno)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmVolcarCuaderno"
        Me.Text = "Volcar a Cuaderno"
        Me.frameCuaderno.ResumeLayout(False)
        Me.frameCuaderno.PerformLayout()
        Me.frameGeneral.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.FrameFincas.ResumeLayout(False)
        Me.FrameFitosanitarios.ResumeLayout(False)
        Me.FrameAnalisis.ResumeLayout(False)
        Me.FrameVentas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fwiAdvCuaderno As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkAñadir As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkReemplazar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frameCuaderno As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents frameGeneral As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkOperarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFincasSigpac As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCentros As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents UlblCuaderno As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrameFincas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameFitosanitarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rdbFitoParcela As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rdbFitoTransporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rdbFitoLocales As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rdbFitoPostcosecha As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rdbFitoSemilla As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rdbFitoParcelaAsesorada As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FrameAnalisis As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkAnalisis As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents rdbFertilizacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FrameVentas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkVentas As Cyrinex.Expertis.Engine.UI.CheckBox

End Class
