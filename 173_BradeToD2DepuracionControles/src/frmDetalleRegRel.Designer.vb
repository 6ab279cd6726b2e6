Partial Class frmDetalleRegRel
    Inherits Galvelor.EDN.Controles.Formulario.Formulario

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetalleRegRel))
        Me.rejClaves = New Galvelor.EDN.Controles.Rejilla.Rejilla()
        Me.txtError = New Galvelor.EDN.Controles.TextBoxes.TextoCadena()
        Me.pnBotones = New System.Windows.Forms.Panel()
        Me.btProbar = New Galvelor.EDN.Controles.Botones.Boton()
        Me.btAceptar = New Galvelor.EDN.Controles.Botones.Boton()
        Me.btCancelar = New Galvelor.EDN.Controles.Botones.Boton()
        Me.PanelSup = New System.Windows.Forms.Panel()
        Me.lblInfo = New Galvelor.EDN.Controles.TextBoxes.Etiqueta()
        Me.lblIcono = New Galvelor.EDN.Controles.TextBoxes.Etiqueta()
        Me.txtFormula = New Galvelor.EDN.Controles.TextBoxes.TextoCadena()
        Me.pnBotones.SuspendLayout()
        Me.PanelSup.SuspendLayout()
        Me.SuspendLayout()
        '
        'rejClaves
        '
        Me.rejClaves.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rejClaves.IndiceActualEnVista = -1
        Me.rejClaves.Location = New System.Drawing.Point(8, 237)
        Me.rejClaves.Name = "rejClaves"
        Me.rejClaves.PintarManual = True
        Me.rejClaves.Propiedades.ColorAlternado = System.Drawing.SystemColors.Window
        Me.rejClaves.Propiedades.ColorFondoSeleccion = System.Drawing.SystemColors.Control
        Me.rejClaves.Propiedades.ColorLineaRejilla = System.Drawing.Color.Black
        Me.rejClaves.Propiedades.FuenteTextoGrid = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rejClaves.Propiedades.OscurecerColumnaActual = False
        Me.rejClaves.Propiedades.PermitirCambiarAlturaCelda = False
        Me.rejClaves.Propiedades.SeleccionarFilaEntera = False
        Me.rejClaves.Propiedades.SeleccionMultiple = False
        Me.rejClaves.Propiedades.TituloRejilla = "Claves implicadas en la relación"
        Me.rejClaves.Propiedades.VisibleBarraEstado = False
        Me.rejClaves.Propiedades.VisibleCabeceraColumnas = False
        Me.rejClaves.Propiedades.VisibleCabeceraFilas = False
        Me.rejClaves.ReadOnly = False
        Me.rejClaves.Size = New System.Drawing.Size(504, 145)
        Me.rejClaves.TabIndex = 0
        '
        'txtError
        '
        Me.txtError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtError.ColorFondoControl = System.Drawing.SystemColors.Control
        Me.txtError.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtError.Estado = Galvelor.EDN.Controles.Estados.Normal
        Me.txtError.Location = New System.Drawing.Point(8, 63)
        Me.txtError.MostrarErrorProvider = False
        Me.txtError.Multilinea = True
        Me.txtError.Name = "txtError"
        Me.txtError.NombreCampo = "Ayuda"
        Me.txtError.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.txtError.ReadOnly = True
        Me.txtError.Size = New System.Drawing.Size(504, 87)
        Me.txtError.TabIndex = 7
        Me.txtError.TabStop = False
        Me.txtError.Titulo = "Ayuda:"
        '
        'pnBotones
        '
        Me.pnBotones.BackColor = System.Drawing.SystemColors.Control
        Me.pnBotones.Controls.Add(Me.btProbar)
        Me.pnBotones.Controls.Add(Me.btAceptar)
        Me.pnBotones.Controls.Add(Me.btCancelar)
        Me.pnBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnBotones.Location = New System.Drawing.Point(8, 382)
        Me.pnBotones.Name = "pnBotones"
        Me.pnBotones.Size = New System.Drawing.Size(504, 33)
        Me.pnBotones.TabIndex = 2
        '
        'btProbar
        '
        Me.btProbar.AutoSize = True
        Me.btProbar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btProbar.Location = New System.Drawing.Point(287, 0)
        Me.btProbar.Name = "btProbar"
        Me.btProbar.Padding = New System.Windows.Forms.Padding(0, 8, 8, 8)
        Me.btProbar.Size = New System.Drawing.Size(59, 41)
        Me.btProbar.TabIndex = 10
        Me.btProbar.Text = "&Probar"
        '
        'btAceptar
        '
        Me.btAceptar.AutoSize = True
        Me.btAceptar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btAceptar.Location = New System.Drawing.Point(346, 0)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Padding = New System.Windows.Forms.Padding(0, 8, 8, 8)
        Me.btAceptar.Size = New System.Drawing.Size(81, 41)
        Me.btAceptar.TabIndex = 12
        Me.btAceptar.TipoBoton = Galvelor.EDN.Controles.Botones.Boton.TipologiaBoton.aceptar
        '
        'btCancelar
        '
        Me.btCancelar.AutoSize = True
        Me.btCancelar.CausesValidation = False
        Me.btCancelar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btCancelar.Location = New System.Drawing.Point(427, 0)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Padding = New System.Windows.Forms.Padding(0, 8, 0, 8)
        Me.btCancelar.Size = New System.Drawing.Size(77, 41)
        Me.btCancelar.TabIndex = 13
        Me.btCancelar.TipoBoton = Galvelor.EDN.Controles.Botones.Boton.TipologiaBoton.cancelar
        '
        'PanelSup
        '
        Me.PanelSup.Controls.Add(Me.lblInfo)
        Me.PanelSup.Controls.Add(Me.lblIcono)
        Me.PanelSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSup.Location = New System.Drawing.Point(8, 8)
        Me.PanelSup.Name = "PanelSup"
        Me.PanelSup.Size = New System.Drawing.Size(504, 55)
        Me.PanelSup.TabIndex = 8
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(55, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(449, 55)
        Me.lblInfo.TabIndex = 8
        Me.lblInfo.Text = "Incumplida"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIcono
        '
        Me.lblIcono.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblIcono.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIcono.Location = New System.Drawing.Point(0, 0)
        Me.lblIcono.Name = "lblIcono"
        Me.lblIcono.Size = New System.Drawing.Size(55, 55)
        Me.lblIcono.TabIndex = 9
        '
        'txtFormula
        '
        Me.txtFormula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormula.ColorFondoControl = System.Drawing.SystemColors.Control
        Me.txtFormula.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFormula.Estado = Galvelor.EDN.Controles.Estados.Normal
        Me.txtFormula.Location = New System.Drawing.Point(8, 150)
        Me.txtFormula.MostrarErrorProvider = False
        Me.txtFormula.Multilinea = True
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.NombreCampo = "Fórmula"
        Me.txtFormula.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.txtFormula.ReadOnly = True
        Me.txtFormula.Size = New System.Drawing.Size(504, 87)
        Me.txtFormula.TabIndex = 9
        Me.txtFormula.TabStop = False
        Me.txtFormula.Titulo = "Fórmula"
        '
        'frmDetalleRegRel
        '
        Me.ClientSize = New System.Drawing.Size(520, 423)
        Me.Controls.Add(Me.rejClaves)
        Me.Controls.Add(Me.txtFormula)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.PanelSup)
        Me.Controls.Add(Me.pnBotones)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeshabilitarCruz = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "frmDetalleRegRel"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.Text = "Depuración de relaciones. Código de relación: "
        Me.pnBotones.ResumeLayout(False)
        Me.pnBotones.PerformLayout()
        Me.PanelSup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rejClaves As Galvelor.EDN.Controles.Rejilla.Rejilla
    Friend WithEvents btAceptar As Galvelor.EDN.Controles.Botones.Boton
    Friend WithEvents btCancelar As Galvelor.EDN.Controles.Botones.Boton
    Friend WithEvents pnBotones As System.Windows.Forms.Panel
    Friend WithEvents btProbar As Galvelor.EDN.Controles.Botones.Boton
    Friend WithEvents PanelSup As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As Galvelor.EDN.Controles.TextBoxes.Etiqueta
    Private WithEvents lblIcono As Galvelor.EDN.Controles.TextBoxes.Etiqueta
    Friend WithEvents txtFormula As Galvelor.EDN.Controles.TextBoxes.TextoCadena
    Friend WithEvents txtError As Galvelor.EDN.Controles.TextBoxes.TextoCadena
End Class
