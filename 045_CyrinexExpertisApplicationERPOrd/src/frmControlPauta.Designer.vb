Partial Class frmControlPauta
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GrdAtributos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdAtributos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GrdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GrdVariables_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlPauta))
        GrdVariables_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GrdVariables_DesignTimeLayout_Reference_0 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TxtOperacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtRuta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.GrdAtributos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.GrdVariables = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmAtributos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FrmVariables = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        CType(Me.GrdAtributos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmAtributos.SuspendLayout()
        Me.FrmVariables.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtOperacion
        '
        Me.TxtOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOperacion.Enabled = False
        Me.TxtOperacion.Location = New System.Drawing.Point(432, 39)
        Me.TxtOperacion.Name = "TxtOperacion"
        Me.TxtOperacion.Size = New System.Drawing.Size(240, 21)
        Me.TxtOperacion.TabIndex = 8
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(363, 39)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.LblOperacion.TabIndex = 8
        Me.LblOperacion.Text = "Operacion"
        '
        'TxtRuta
        '
        Me.TxtRuta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRuta.Enabled = False
        Me.TxtRuta.Location = New System.Drawing.Point(74, 39)
        Me.TxtRuta.Name = "TxtRuta"
        Me.TxtRuta.Size = New System.Drawing.Size(251, 21)
        Me.TxtRuta.TabIndex = 2
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(13, 39)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 13
        Me.LblRuta.Text = "Ruta"
        '
        'TxtArticulo
        '
        Me.TxtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Location = New System.Drawing.Point(74, 10)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(167, 21)
        Me.TxtArticulo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(13, 10)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 14
        Me.LblArticulo.Text = "Artículo"
        '
        'GrdAtributos
        '
        Me.GrdAtributos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCaracteristica", "IDCaracteristica")}), "tbMaestroCaracteristica")})
        GrdAtributos_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GrdAtributos_DesignTimeLayout_Reference_0.Instance")
        GrdAtributos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdAtributos_DesignTimeLayout_Reference_0})
        GrdAtributos_DesignTimeLayout.LayoutString = resources.GetString("GrdAtributos_DesignTimeLayout.LayoutString")
        Me.GrdAtributos.DesignTimeLayout = GrdAtributos_DesignTimeLayout
        Me.GrdAtributos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAtributos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdAtributos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdAtributos.EntityName = ""
        Me.GrdAtributos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdAtributos.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.GrdAtributos.Location = New System.Drawing.Point(3, 17)
        Me.GrdAtributos.Name = "GrdAtributos"
        Me.GrdAtributos.PrimaryDataFields = Nothing
        Me.GrdAtributos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.[Default]
        Me.GrdAtributos.RequeryManually = True
        Me.GrdAtributos.SecondaryDataFields = Nothing
        Me.GrdAtributos.Size = New System.Drawing.Size(682, 156)
        Me.GrdAtributos.TabIndex = 15
        Me.GrdAtributos.ViewName = ""
        '
        'GrdVariables
        '
        Me.GrdVariables.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCaracteristica", "IDCaracteristica")}), "tbMaestroCaracteristica")})
        GrdVariables_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GrdVariables_DesignTimeLayout_Reference_0.Instance")
        GrdVariables_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdVariables_DesignTimeLayout_Reference_0})
        GrdVariables_DesignTimeLayout.LayoutString = resources.GetString("GrdVariables_DesignTimeLayout.LayoutString")
        Me.GrdVariables.DesignTimeLayout = GrdVariables_DesignTimeLayout
        Me.GrdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdVariables.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdVariables.EntityName = ""
        Me.GrdVariables.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdVariables.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.GrdVariables.Location = New System.Drawing.Point(3, 17)
        Me.GrdVariables.Name = "GrdVariables"
        Me.GrdVariables.PrimaryDataFields = Nothing
        Me.GrdVariables.RelationMode = Cyrinex.Expertis.Engine.RelationMode.[Default]
        Me.GrdVariables.RequeryManually = True
        Me.GrdVariables.SecondaryDataFields = Nothing
        Me.GrdVariables.Size = New System.Drawing.Size(682, 156)
        Me.GrdVariables.TabIndex = 16
        Me.GrdVariables.ViewName = ""
        '
        'FrmAtributos
        '
        Me.FrmAtributos.Controls.Add(Me.GrdAtributos)
        Me.FrmAtributos.Location = New System.Drawing.Point(8, 72)
        Me.FrmAtributos.Name = "FrmAtributos"
        Me.FrmAtributos.Size = New System.Drawing.Size(688, 176)
        Me.FrmAtributos.TabIndex = 17
        Me.FrmAtributos.TabStop = False
        Me.FrmAtributos.Text = "Controles por Atributos Tamaño Muestra"
        '
        'FrmVariables
        '
        Me.FrmVariables.Controls.Add(Me.GrdVariables)
        Me.FrmVariables.Location = New System.Drawing.Point(8, 256)
        Me.FrmVariables.Name = "FrmVariables"
        Me.FrmVariables.Size = New System.Drawing.Size(688, 176)
        Me.FrmVariables.TabIndex = 18
        Me.FrmVariables.TabStop = False
        Me.FrmVariables.Text = "Controles por Variables Tamaño Muestra"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(504, 440)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 24)
        Me.BtnAceptar.TabIndex = 19
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(608, 440)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 24)
        Me.BtnCancelar.TabIndex = 20
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'frmControlPauta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 469)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.FrmVariables)
        Me.Controls.Add(Me.FrmAtributos)
        Me.Controls.Add(Me.LblOperacion)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.LblArticulo)
        Me.Controls.Add(Me.TxtOperacion)
        Me.Controls.Add(Me.TxtRuta)
        Me.Controls.Add(Me.TxtArticulo)
        Me.EntityName = "OrdenRutaPauta"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmControlPauta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """Control Pauta de Proceso - Características"""
        Me.ViewName = "vCTLCIControlPautaProceso"
        CType(Me.GrdAtributos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmAtributos.ResumeLayout(False)
        Me.FrmVariables.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtOperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GrdAtributos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GrdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FrmAtributos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmVariables As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
