<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoFicherosDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFicherosDeclaracion))
        Dim CmbTipoSalida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDeclaraciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDeclaraciones_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.FrmDatosDecla = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbTipoSalida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoSalida = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkGenerarFichero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkImpresion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDModelo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ULblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FrmPeriodo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkAnual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkTrimestral = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChKMensual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmDeclaRealizadas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblWarning = New Cyrinex.Expertis.Engine.UI.Label
        Me.GrdDeclaraciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuModelo = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.modelo1 = New Janus.Windows.UI.CommandBars.UICommand("modelo")
        Me.modelo = New Janus.Windows.UI.CommandBars.UICommand("modelo")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FrmDatosDecla.SuspendLayout()
        Me.FrmDatos.SuspendLayout()
        CType(Me.CmbTipoSalida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPeriodo.SuspendLayout()
        Me.FrmDeclaRealizadas.SuspendLayout()
        CType(Me.GrdDeclaraciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.modelo})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuModelo})
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmDeclaRealizadas)
        Me.MainPanel.Controls.Add(Me.FrmDatosDecla)
        Me.MainPanel.Size = New System.Drawing.Size(824, 445)
        '
        'FrmDatosDecla
        '
        Me.FrmDatosDecla.Controls.Add(Me.FrmDatos)
        Me.FrmDatosDecla.Controls.Add(Me.FrmPeriodo)
        Me.FrmDatosDecla.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosDecla.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosDecla.Name = "FrmDatosDecla"
        Me.FrmDatosDecla.Size = New System.Drawing.Size(824, 112)
        Me.FrmDatosDecla.TabIndex = 0
        Me.FrmDatosDecla.TabStop = False
        Me.FrmDatosDecla.Text = "Datos Modelo"
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.CmbTipoSalida)
        Me.FrmDatos.Controls.Add(Me.LblTipoSalida)
        Me.FrmDatos.Controls.Add(Me.ChkGenerarFichero)
        Me.FrmDatos.Controls.Add(Me.ChkImpresion)
        Me.FrmDatos.Controls.Add(Me.LblModelo)
        Me.FrmDatos.Controls.Add(Me.TxtIDModelo)
        Me.FrmDatos.Controls.Add(Me.ULblDescModelo)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(3, 17)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(706, 92)
        Me.FrmDatos.TabIndex = 9
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Configuración"
        '
        'CmbTipoSalida
        '
        Me.CmbTipoSalida.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoSalida, New System.Windows.Forms.Binding("Value", Me, "TipoSalida", True))
        CmbTipoSalida_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoSalida_DesignTimeLayout.LayoutString")
        Me.CmbTipoSalida.DesignTimeLayout = CmbTipoSalida_DesignTimeLayout
        Me.CmbTipoSalida.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoSalida.DisplayMember = "Text"
        Me.CmbTipoSalida.Enabled = False
        Me.CmbTipoSalida.Location = New System.Drawing.Point(512, 56)
        Me.CmbTipoSalida.Name = "CmbTipoSalida"
        Me.CmbTipoSalida.SelectedIndex = -1
        Me.CmbTipoSalida.SelectedItem = Nothing
        Me.CmbTipoSalida.Size = New System.Drawing.Size(184, 21)
        Me.CmbTipoSalida.TabIndex = 12
        Me.CmbTipoSalida.ValueMember = "Value"
        '
        'LblTipoSalida
        '
        Me.LblTipoSalida.Location = New System.Drawing.Point(440, 56)
        Me.LblTipoSalida.Name = "LblTipoSalida"
        Me.LblTipoSalida.Size = New System.Drawing.Size(70, 13)
        Me.LblTipoSalida.TabIndex = 11
        Me.LblTipoSalida.Text = "Tipo Salida"
        Me.LblTipoSalida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkGenerarFichero
        '
        Me.ChkGenerarFichero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkGenerarFichero, New System.Windows.Forms.Binding("BindableValue", Me, "GenerarFichero", True))
        Me.ChkGenerarFichero.Enabled = False
        Me.ChkGenerarFichero.Location = New System.Drawing.Point(128, 56)
        Me.ChkGenerarFichero.Name = "ChkGenerarFichero"
        Me.ChkGenerarFichero.Size = New System.Drawing.Size(80, 23)
        Me.ChkGenerarFichero.TabIndex = 4
        Me.ChkGenerarFichero.Text = "Fichero"
        Me.ChkGenerarFichero.Visible = False
        '
        'ChkImpresion
        '
        Me.ChkImpresion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkImpresion, New System.Windows.Forms.Binding("BindableValue", Me, "Impresion", True))
        Me.ChkImpresion.Enabled = False
        Me.ChkImpresion.Location = New System.Drawing.Point(8, 56)
        Me.ChkImpresion.Name = "ChkImpresion"
        Me.ChkImpresion.Size = New System.Drawing.Size(96, 23)
        Me.ChkImpresion.TabIndex = 3
        Me.ChkImpresion.Text = "Impresión"
        Me.ChkImpresion.Visible = False
        '
        'LblModelo
        '
        Me.LblModelo.Location = New System.Drawing.Point(16, 24)
        Me.LblModelo.Name = "LblModelo"
        Me.LblModelo.Size = New System.Drawing.Size(47, 13)
        Me.LblModelo.TabIndex = 0
        Me.LblModelo.Text = "Modelo"
        Me.LblModelo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIDModelo
        '
        Me.TryDataBinding(Me.TxtIDModelo, New System.Windows.Forms.Binding("Text", Me, "IDModelo", True))
        Me.TxtIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDModelo.Enabled = False
        Me.TxtIDModelo.Location = New System.Drawing.Point(72, 24)
        Me.TxtIDModelo.Name = "TxtIDModelo"
        Me.TxtIDModelo.Size = New System.Drawing.Size(136, 21)
        Me.TxtIDModelo.TabIndex = 1
        '
        'ULblDescModelo
        '
        Me.TryDataBinding(Me.ULblDescModelo, New System.Windows.Forms.Binding("Text", Me, "DescModelo", True))
        Me.ULblDescModelo.Location = New System.Drawing.Point(216, 24)
        Me.ULblDescModelo.Name = "ULblDescModelo"
        Me.ULblDescModelo.Size = New System.Drawing.Size(480, 24)
        Me.ULblDescModelo.TabIndex = 2
        '
        'FrmPeriodo
        '
        Me.FrmPeriodo.Controls.Add(Me.ChkAnual)
        Me.FrmPeriodo.Controls.Add(Me.ChkTrimestral)
        Me.FrmPeriodo.Controls.Add(Me.ChKMensual)
        Me.FrmPeriodo.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmPeriodo.Location = New System.Drawing.Point(709, 17)
        Me.FrmPeriodo.Name = "FrmPeriodo"
        Me.FrmPeriodo.Size = New System.Drawing.Size(112, 92)
        Me.FrmPeriodo.TabIndex = 8
        Me.FrmPeriodo.TabStop = False
        Me.FrmPeriodo.Text = "Periodicidad"
        '
        'ChkAnual
        '
        Me.TryDataBinding(Me.ChkAnual, New System.Windows.Forms.Binding("BindableValue", Me, "Anual", True))
        Me.ChkAnual.Enabled = False
        Me.ChkAnual.Location = New System.Drawing.Point(8, 64)
        Me.ChkAnual.Name = "ChkAnual"
        Me.ChkAnual.Size = New System.Drawing.Size(104, 23)
        Me.ChkAnual.TabIndex = 7
        Me.ChkAnual.Text = "Anual"
        '
        'ChkTrimestral
        '
        Me.TryDataBinding(Me.ChkTrimestral, New System.Windows.Forms.Binding("BindableValue", Me, "Trimestral", True))
        Me.ChkTrimestral.Enabled = False
        Me.ChkTrimestral.Location = New System.Drawing.Point(8, 40)
        Me.ChkTrimestral.Name = "ChkTrimestral"
        Me.ChkTrimestral.Size = New System.Drawing.Size(104, 23)
        Me.ChkTrimestral.TabIndex = 6
        Me.ChkTrimestral.Text = "Trimestral"
        '
        'ChKMensual
        '
        Me.TryDataBinding(Me.ChKMensual, New System.Windows.Forms.Binding("BindableValue", Me, "Mensual", True))
        Me.ChKMensual.Enabled = False
        Me.ChKMensual.Location = New System.Drawing.Point(8, 16)
        Me.ChKMensual.Name = "ChKMensual"
        Me.ChKMensual.Size = New System.Drawing.Size(104, 23)
        Me.ChKMensual.TabIndex = 5
        Me.ChKMensual.Text = "Mensual"
        '
        'FrmDeclaRealizadas
        '
        Me.FrmDeclaRealizadas.Controls.Add(Me.LblWarning)
        Me.FrmDeclaRealizadas.Controls.Add(Me.GrdDeclaraciones)
        Me.FrmDeclaRealizadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDeclaRealizadas.Location = New System.Drawing.Point(0, 112)
        Me.FrmDeclaRealizadas.Name = "FrmDeclaRealizadas"
        Me.FrmDeclaRealizadas.Size = New System.Drawing.Size(824, 333)
        Me.FrmDeclaRealizadas.TabIndex = 1
        Me.FrmDeclaRealizadas.TabStop = False
        Me.FrmDeclaRealizadas.Text = "Declaraciones Realizadas"
        '
        'LblWarning
        '
        Me.LblWarning.AutoSize = False
        Me.LblWarning.Location = New System.Drawing.Point(156, 88)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(496, 96)
        Me.LblWarning.TabIndex = 1
        Me.LblWarning.Text = "Debe cerrar previamente el formulario de datos del modelo para poder continuar "
        Me.LblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblWarning.Visible = False
        '
        'GrdDeclaraciones
        '
        Me.GrdDeclaraciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GrdDeclaraciones_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GrdDeclaraciones_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdDeclaraciones_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdDeclaraciones_DesignTimeLayout_Reference_0})
        GrdDeclaraciones_DesignTimeLayout.LayoutString = resources.GetString("GrdDeclaraciones_DesignTimeLayout.LayoutString")
        Me.GrdDeclaraciones.DesignTimeLayout = GrdDeclaraciones_DesignTimeLayout
        Me.GrdDeclaraciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDeclaraciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDeclaraciones.EntityName = "FicherosModeloDeclaracion"
        Me.GrdDeclaraciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDeclaraciones.ImageList = Me.ImageList
        Me.GrdDeclaraciones.KeyField = "IDDeclaracion"
        Me.GrdDeclaraciones.Location = New System.Drawing.Point(3, 17)
        Me.GrdDeclaraciones.Name = "GrdDeclaraciones"
        Me.GrdDeclaraciones.PrimaryDataFields = "IDModelo"
        Me.GrdDeclaraciones.SecondaryDataFields = "IDTipoFichero"
        Me.GrdDeclaraciones.Size = New System.Drawing.Size(818, 313)
        Me.GrdDeclaraciones.TabIndex = 0
        Me.GrdDeclaraciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdDeclaraciones.ViewName = "tbFicherosModeloDeclaracion"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "printer2.ico")
        Me.ImageList.Images.SetKeyName(3, "certificate_preferences.ico")
        '
        'MenuModelo
        '
        Me.MenuModelo.CommandManager = Me.UiCommandManager1
        Me.MenuModelo.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.modelo1})
        Me.MenuModelo.Key = "MenuModelo"
        '
        'modelo1
        '
        Me.modelo1.Key = "modelo"
        Me.modelo1.Name = "modelo1"
        '
        'modelo
        '
        Me.modelo.Key = "modelo"
        Me.modelo.Name = "modelo"
        Me.modelo.Text = "modelo"
        '
        'MntoFicherosDeclaracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(832, 518)
        Me.EntityName = "FicherosModelo"
        Me.Name = "MntoFicherosDeclaracion"
        Me.NavigationFields = "IDModelo"
        Me.Text = "MntoFicherosDeclaracion"
        Me.ViewName = "tbFicherosModelo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrmDatosDecla.ResumeLayout(False)
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        CType(Me.CmbTipoSalida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPeriodo.ResumeLayout(False)
        Me.FrmDeclaRealizadas.ResumeLayout(False)
        CType(Me.GrdDeclaraciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuModelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents FrmDatosDecla As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmDeclaRealizadas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdDeclaraciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDModelo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ULblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ChkImpresion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkGenerarFichero As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FrmPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkAnual As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkTrimestral As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChKMensual As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbTipoSalida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents modelo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MenuModelo As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents modelo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents LblWarning As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoSalida As Cyrinex.Expertis.Engine.UI.Label
End Class
