<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBdgOrigenVinoOpciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBdgOrigenVinoOpciones))
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.NtxtNivelMaximo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVerTratamientos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraButtoms = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraCostes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkVerElaboracion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVerCosteInicial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVerEstanciaNave = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleAnalisis = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraTrazabilidad = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkTrazaDetalleOtrasSalidas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.btnMarcarTodos = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDesmarcarTodos = New System.Windows.Forms.Button
        Me.chkTrazaDetalleInventarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleTransferencias = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleOfs = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleAjustes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleOtrasEntradas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleSalidasAV = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleEntVino = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleEntUVA = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTrazaDetalleOper = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkVerPorcentajes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVinosEnExistencias = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraButtoms.SuspendLayout()
        Me.FraCostes.SuspendLayout()
        Me.FraTrazabilidad.SuspendLayout()
        Me.FraOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(303, 16)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(86, 35)
        Me.BtnCancelar.TabIndex = 8
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(69, 16)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(86, 35)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'NtxtNivelMaximo
        '
        Me.NtxtNivelMaximo.DisabledBackColor = System.Drawing.Color.White
        Me.NtxtNivelMaximo.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.NtxtNivelMaximo.Location = New System.Drawing.Point(116, 20)
        Me.NtxtNivelMaximo.Name = "NtxtNivelMaximo"
        Me.NtxtNivelMaximo.Size = New System.Drawing.Size(80, 21)
        Me.NtxtNivelMaximo.TabIndex = 0
        Me.NtxtNivelMaximo.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Nivel Máximo"
        '
        'chkVerTratamientos
        '
        Me.chkVerTratamientos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerTratamientos.Location = New System.Drawing.Point(231, 55)
        Me.chkVerTratamientos.Name = "chkVerTratamientos"
        Me.chkVerTratamientos.Size = New System.Drawing.Size(178, 23)
        Me.chkVerTratamientos.TabIndex = 3
        Me.chkVerTratamientos.Text = "Ver Materiales"
        '
        'FraButtoms
        '
        Me.FraButtoms.Controls.Add(Me.BtnCancelar)
        Me.FraButtoms.Controls.Add(Me.BtnAceptar)
        Me.FraButtoms.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraButtoms.Location = New System.Drawing.Point(0, 384)
        Me.FraButtoms.Name = "FraButtoms"
        Me.FraButtoms.Size = New System.Drawing.Size(455, 57)
        Me.FraButtoms.TabIndex = 4
        Me.FraButtoms.TabStop = False
        Me.FraButtoms.Text = "Seleccione:"
        '
        'FraCostes
        '
        Me.FraCostes.Controls.Add(Me.chkVerElaboracion)
        Me.FraCostes.Controls.Add(Me.chkVerCosteInicial)
        Me.FraCostes.Controls.Add(Me.chkVerEstanciaNave)
        Me.FraCostes.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCostes.Location = New System.Drawing.Point(0, 284)
        Me.FraCostes.Name = "FraCostes"
        Me.FraCostes.Size = New System.Drawing.Size(455, 100)
        Me.FraCostes.TabIndex = 2
        Me.FraCostes.TabStop = False
        Me.FraCostes.Text = "Costes"
        '
        'chkVerElaboracion
        '
        Me.chkVerElaboracion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerElaboracion.Location = New System.Drawing.Point(18, 18)
        Me.chkVerElaboracion.Name = "chkVerElaboracion"
        Me.chkVerElaboracion.Size = New System.Drawing.Size(178, 23)
        Me.chkVerElaboracion.TabIndex = 2
        Me.chkVerElaboracion.Text = "Ver Coste Elaboración"
        '
        'chkVerCosteInicial
        '
        Me.chkVerCosteInicial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerCosteInicial.Location = New System.Drawing.Point(18, 70)
        Me.chkVerCosteInicial.Name = "chkVerCosteInicial"
        Me.chkVerCosteInicial.Size = New System.Drawing.Size(178, 23)
        Me.chkVerCosteInicial.TabIndex = 4
        Me.chkVerCosteInicial.Text = "Ver Coste Inicial"
        '
        'chkVerEstanciaNave
        '
        Me.chkVerEstanciaNave.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerEstanciaNave.Location = New System.Drawing.Point(18, 44)
        Me.chkVerEstanciaNave.Name = "chkVerEstanciaNave"
        Me.chkVerEstanciaNave.Size = New System.Drawing.Size(178, 23)
        Me.chkVerEstanciaNave.TabIndex = 3
        Me.chkVerEstanciaNave.Text = "Ver Coste Estancia Nave"
        '
        'chkTrazaDetalleAnalisis
        '
        Me.chkTrazaDetalleAnalisis.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleAnalisis.Location = New System.Drawing.Point(18, 185)
        Me.chkTrazaDetalleAnalisis.Name = "chkTrazaDetalleAnalisis"
        Me.chkTrazaDetalleAnalisis.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleAnalisis.TabIndex = 10
        Me.chkTrazaDetalleAnalisis.Text = "Ver Análisis"
        '
        'FraTrazabilidad
        '
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleOtrasSalidas)
        Me.FraTrazabilidad.Controls.Add(Me.btnMarcarTodos)
        Me.FraTrazabilidad.Controls.Add(Me.btnDesmarcarTodos)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleAnalisis)
        Me.FraTrazabilidad.Controls.Add(Me.chkVerTratamientos)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleInventarios)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleTransferencias)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleOfs)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleAjustes)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleOtrasEntradas)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleSalidasAV)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleEntVino)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleEntUVA)
        Me.FraTrazabilidad.Controls.Add(Me.chkTrazaDetalleOper)
        Me.FraTrazabilidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraTrazabilidad.Location = New System.Drawing.Point(0, 68)
        Me.FraTrazabilidad.Name = "FraTrazabilidad"
        Me.FraTrazabilidad.Size = New System.Drawing.Size(455, 216)
        Me.FraTrazabilidad.TabIndex = 1
        Me.FraTrazabilidad.TabStop = False
        Me.FraTrazabilidad.Text = "Detalles Trazabilidad"
        '
        'chkTrazaDetalleOtrasSalidas
        '
        Me.chkTrazaDetalleOtrasSalidas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleOtrasSalidas.Location = New System.Drawing.Point(231, 185)
        Me.chkTrazaDetalleOtrasSalidas.Name = "chkTrazaDetalleOtrasSalidas"
        Me.chkTrazaDetalleOtrasSalidas.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleOtrasSalidas.TabIndex = 11
        Me.chkTrazaDetalleOtrasSalidas.Text = "Otras Salidas de Stock"
        '
        'btnMarcarTodos
        '
        Me.btnMarcarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMarcarTodos.ImageIndex = 0
        Me.btnMarcarTodos.ImageList = Me.ImageList1
        Me.btnMarcarTodos.Location = New System.Drawing.Point(18, 20)
        Me.btnMarcarTodos.Name = "btnMarcarTodos"
        Me.btnMarcarTodos.Size = New System.Drawing.Size(25, 29)
        Me.btnMarcarTodos.TabIndex = 0
        Me.btnMarcarTodos.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "document_check.ico")
        Me.ImageList1.Images.SetKeyName(1, "document_delete.ico")
        '
        'btnDesmarcarTodos
        '
        Me.btnDesmarcarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesmarcarTodos.ImageIndex = 1
        Me.btnDesmarcarTodos.ImageList = Me.ImageList1
        Me.btnDesmarcarTodos.Location = New System.Drawing.Point(41, 20)
        Me.btnDesmarcarTodos.Name = "btnDesmarcarTodos"
        Me.btnDesmarcarTodos.Size = New System.Drawing.Size(25, 29)
        Me.btnDesmarcarTodos.TabIndex = 1
        Me.btnDesmarcarTodos.UseVisualStyleBackColor = True
        '
        'chkTrazaDetalleInventarios
        '
        Me.chkTrazaDetalleInventarios.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleInventarios.Location = New System.Drawing.Point(231, 81)
        Me.chkTrazaDetalleInventarios.Name = "chkTrazaDetalleInventarios"
        Me.chkTrazaDetalleInventarios.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleInventarios.TabIndex = 5
        Me.chkTrazaDetalleInventarios.Text = "Inventarios de Stocks"
        '
        'chkTrazaDetalleTransferencias
        '
        Me.chkTrazaDetalleTransferencias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleTransferencias.Location = New System.Drawing.Point(231, 133)
        Me.chkTrazaDetalleTransferencias.Name = "chkTrazaDetalleTransferencias"
        Me.chkTrazaDetalleTransferencias.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleTransferencias.TabIndex = 7
        Me.chkTrazaDetalleTransferencias.Text = "Transferencias de Stock"
        '
        'chkTrazaDetalleOfs
        '
        Me.chkTrazaDetalleOfs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleOfs.Location = New System.Drawing.Point(18, 159)
        Me.chkTrazaDetalleOfs.Name = "chkTrazaDetalleOfs"
        Me.chkTrazaDetalleOfs.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleOfs.TabIndex = 8
        Me.chkTrazaDetalleOfs.Text = "Ordenes de Fabricación"
        '
        'chkTrazaDetalleAjustes
        '
        Me.chkTrazaDetalleAjustes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleAjustes.Location = New System.Drawing.Point(231, 107)
        Me.chkTrazaDetalleAjustes.Name = "chkTrazaDetalleAjustes"
        Me.chkTrazaDetalleAjustes.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleAjustes.TabIndex = 10
        Me.chkTrazaDetalleAjustes.Text = "Ajustes de Stock"
        '
        'chkTrazaDetalleOtrasEntradas
        '
        Me.chkTrazaDetalleOtrasEntradas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleOtrasEntradas.Location = New System.Drawing.Point(231, 159)
        Me.chkTrazaDetalleOtrasEntradas.Name = "chkTrazaDetalleOtrasEntradas"
        Me.chkTrazaDetalleOtrasEntradas.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleOtrasEntradas.TabIndex = 9
        Me.chkTrazaDetalleOtrasEntradas.Text = "Otras Entradas de Stock"
        '
        'chkTrazaDetalleSalidasAV
        '
        Me.chkTrazaDetalleSalidasAV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleSalidasAV.Location = New System.Drawing.Point(18, 133)
        Me.chkTrazaDetalleSalidasAV.Name = "chkTrazaDetalleSalidasAV"
        Me.chkTrazaDetalleSalidasAV.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleSalidasAV.TabIndex = 6
        Me.chkTrazaDetalleSalidasAV.Text = "Albaranes de Venta"
        '
        'chkTrazaDetalleEntVino
        '
        Me.chkTrazaDetalleEntVino.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleEntVino.Location = New System.Drawing.Point(18, 107)
        Me.chkTrazaDetalleEntVino.Name = "chkTrazaDetalleEntVino"
        Me.chkTrazaDetalleEntVino.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleEntVino.TabIndex = 5
        Me.chkTrazaDetalleEntVino.Text = "Entradas de Vino"
        '
        'chkTrazaDetalleEntUVA
        '
        Me.chkTrazaDetalleEntUVA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleEntUVA.Location = New System.Drawing.Point(18, 81)
        Me.chkTrazaDetalleEntUVA.Name = "chkTrazaDetalleEntUVA"
        Me.chkTrazaDetalleEntUVA.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleEntUVA.TabIndex = 4
        Me.chkTrazaDetalleEntUVA.Text = "Entradas de Uva"
        '
        'chkTrazaDetalleOper
        '
        Me.chkTrazaDetalleOper.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrazaDetalleOper.Location = New System.Drawing.Point(18, 55)
        Me.chkTrazaDetalleOper.Name = "chkTrazaDetalleOper"
        Me.chkTrazaDetalleOper.Size = New System.Drawing.Size(178, 23)
        Me.chkTrazaDetalleOper.TabIndex = 2
        Me.chkTrazaDetalleOper.Text = "Operaciones"
        '
        'FraOpciones
        '
        Me.FraOpciones.Controls.Add(Me.chkVinosEnExistencias)
        Me.FraOpciones.Controls.Add(Me.chkVerPorcentajes)
        Me.FraOpciones.Controls.Add(Me.Label1)
        Me.FraOpciones.Controls.Add(Me.NtxtNivelMaximo)
        Me.FraOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FraOpciones.Name = "FraOpciones"
        Me.FraOpciones.Size = New System.Drawing.Size(455, 68)
        Me.FraOpciones.TabIndex = 0
        Me.FraOpciones.TabStop = False
        Me.FraOpciones.Text = "Opciones"
        '
        'chkVerPorcentajes
        '
        Me.chkVerPorcentajes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerPorcentajes.Location = New System.Drawing.Point(231, 18)
        Me.chkVerPorcentajes.Name = "chkVerPorcentajes"
        Me.chkVerPorcentajes.Size = New System.Drawing.Size(178, 23)
        Me.chkVerPorcentajes.TabIndex = 1
        Me.chkVerPorcentajes.Text = "Ver Porcentajes"
        '
        'chkVinosEnExistencias
        '
        Me.chkVinosEnExistencias.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVinosEnExistencias.Location = New System.Drawing.Point(231, 39)
        Me.chkVinosEnExistencias.Name = "chkVinosEnExistencias"
        Me.chkVinosEnExistencias.Size = New System.Drawing.Size(178, 23)
        Me.chkVinosEnExistencias.TabIndex = 2
        Me.chkVinosEnExistencias.Text = "Vinos en Existencias"
        '
        'frmBdgOrigenVinoOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 443)
        Me.Controls.Add(Me.FraButtoms)
        Me.Controls.Add(Me.FraCostes)
        Me.Controls.Add(Me.FraTrazabilidad)
        Me.Controls.Add(Me.FraOpciones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBdgOrigenVinoOpciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones"
        Me.FraButtoms.ResumeLayout(False)
        Me.FraCostes.ResumeLayout(False)
        Me.FraTrazabilidad.ResumeLayout(False)
        Me.FraOpciones.ResumeLayout(False)
        Me.FraOpciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtxtNivelMaximo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkVerTratamientos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraButtoms As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraTrazabilidad As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkTrazaDetalleOper As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraCostes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkVerElaboracion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerCosteInicial As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerEstanciaNave As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleEntVino As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleEntUVA As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleAnalisis As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleSalidasAV As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleOtrasEntradas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleAjustes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleOfs As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleTransferencias As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTrazaDetalleInventarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents btnMarcarTodos As System.Windows.Forms.Button
    Friend WithEvents btnDesmarcarTodos As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkTrazaDetalleOtrasSalidas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerPorcentajes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVinosEnExistencias As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
