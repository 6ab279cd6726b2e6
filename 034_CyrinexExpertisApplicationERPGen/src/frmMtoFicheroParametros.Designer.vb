Partial Class frmMtoFicheroParametros
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdParametros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblWarning As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdParametros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMtoFicheroParametros))
        Me.GrdParametros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblWarning = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrdParametros
        '
        Me.GrdParametros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdParametros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        GrdParametros_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable></GridEXLayoutDa" & _
            "ta>"
        Me.GrdParametros.DesignTimeLayout = GrdParametros_DesignTimeLayout
        Me.GrdParametros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdParametros.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdParametros.EntityName = "FicheroParametros"
        Me.GrdParametros.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdParametros.Location = New System.Drawing.Point(0, 0)
        Me.GrdParametros.Name = "GrdParametros"
        Me.GrdParametros.PrimaryDataFields = Nothing
        Me.GrdParametros.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Inner
        Me.GrdParametros.SecondaryDataFields = Nothing
        Me.GrdParametros.Size = New System.Drawing.Size(968, 470)
        Me.GrdParametros.TabIndex = 0
        Me.GrdParametros.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdParametros.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 470)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(968, 48)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImageList
        Me.BtnCancelar.Location = New System.Drawing.Point(496, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImageList
        Me.BtnAceptar.Location = New System.Drawing.Point(376, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'LblWarning
        '
        Me.LblWarning.AutoSize = False
        Me.LblWarning.Location = New System.Drawing.Point(260, 168)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(448, 72)
        Me.LblWarning.TabIndex = 2
        Me.LblWarning.Text = "No hay Datos configurados en la tabla de Parámetros de los Ficheros o bien no hay " & _
            "configurados parametros en la plantilla"
        Me.LblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblWarning.Visible = False
        '
        'frmMtoFicheroParametros
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(968, 518)
        Me.Controls.Add(Me.LblWarning)
        Me.Controls.Add(Me.GrdParametros)
        Me.Controls.Add(Me.PnlButtons)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMtoFicheroParametros"
        Me.NavigationFields = ""
        Me.Text = "Parámetros Ficheros Declaración"
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
