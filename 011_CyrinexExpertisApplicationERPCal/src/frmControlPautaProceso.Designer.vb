<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControlPautaProceso
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtOperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNumControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNumControl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CbxFechaControl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblAtributos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdAtributos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblVariables As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlPautaProceso))
        Dim GrdAtributos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtOperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNumControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNumControl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFechaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.CbxFechaControl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblAtributos = New Cyrinex.Expertis.Engine.UI.Label
        Me.GrdAtributos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.LblVariables = New Cyrinex.Expertis.Engine.UI.Label
        Me.GrdVariables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GrdAtributos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 10)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(80, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        '
        'TxtArticulo
        '
        Me.TxtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Location = New System.Drawing.Point(96, 8)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(160, 21)
        Me.TxtArticulo.TabIndex = 1
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(272, 10)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(60, 13)
        Me.LblRuta.TabIndex = 2
        Me.LblRuta.Text = "Ruta"
        '
        'TxtRuta
        '
        Me.TxtRuta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRuta.Enabled = False
        Me.TxtRuta.Location = New System.Drawing.Point(336, 8)
        Me.TxtRuta.Name = "TxtRuta"
        Me.TxtRuta.Size = New System.Drawing.Size(160, 21)
        Me.TxtRuta.TabIndex = 3
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(8, 36)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(80, 13)
        Me.LblOperacion.TabIndex = 4
        Me.LblOperacion.Text = "Operación"
        '
        'TxtOperacion
        '
        Me.TxtOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOperacion.Enabled = False
        Me.TxtOperacion.Location = New System.Drawing.Point(96, 34)
        Me.TxtOperacion.Name = "TxtOperacion"
        Me.TxtOperacion.Size = New System.Drawing.Size(400, 21)
        Me.TxtOperacion.TabIndex = 5
        '
        'LblNumControl
        '
        Me.LblNumControl.Location = New System.Drawing.Point(8, 62)
        Me.LblNumControl.Name = "LblNumControl"
        Me.LblNumControl.Size = New System.Drawing.Size(80, 13)
        Me.LblNumControl.TabIndex = 6
        Me.LblNumControl.Text = "Nº Control"
        '
        'TxtNumControl
        '
        Me.TxtNumControl.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNumControl.Enabled = False
        Me.TxtNumControl.Location = New System.Drawing.Point(96, 60)
        Me.TxtNumControl.Name = "TxtNumControl"
        Me.TxtNumControl.Size = New System.Drawing.Size(80, 21)
        Me.TxtNumControl.TabIndex = 7
        '
        'LblFechaControl
        '
        Me.LblFechaControl.Location = New System.Drawing.Point(272, 62)
        Me.LblFechaControl.Name = "LblFechaControl"
        Me.LblFechaControl.Size = New System.Drawing.Size(60, 13)
        Me.LblFechaControl.TabIndex = 8
        Me.LblFechaControl.Text = "Fecha"
        '
        'CbxFechaControl
        '
        Me.CbxFechaControl.Location = New System.Drawing.Point(336, 60)
        Me.CbxFechaControl.Name = "CbxFechaControl"
        Me.CbxFechaControl.Size = New System.Drawing.Size(120, 21)
        Me.CbxFechaControl.TabIndex = 9
        '
        'LblAtributos
        '
        Me.LblAtributos.Location = New System.Drawing.Point(8, 90)
        Me.LblAtributos.Name = "LblAtributos"
        Me.LblAtributos.Size = New System.Drawing.Size(300, 13)
        Me.LblAtributos.TabIndex = 10
        Me.LblAtributos.Text = "Controles por Atributos"
        '
        'GrdAtributos
        '
        GrdAtributos_DesignTimeLayout.LayoutString = resources.GetString("GrdAtributos_DesignTimeLayout.LayoutString")
        Me.GrdAtributos.DesignTimeLayout = GrdAtributos_DesignTimeLayout
        Me.GrdAtributos.EntityName = ""
        Me.GrdAtributos.ViewName = ""
        Me.GrdAtributos.PrimaryDataFields = Nothing
        Me.GrdAtributos.SecondaryDataFields = Nothing
        Me.GrdAtributos.RequeryManually = True
        Me.GrdAtributos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdAtributos.Location = New System.Drawing.Point(8, 106)
        Me.GrdAtributos.Name = "GrdAtributos"
        Me.GrdAtributos.Size = New System.Drawing.Size(760, 150)
        Me.GrdAtributos.TabIndex = 11
        '
        'LblVariables
        '
        Me.LblVariables.Location = New System.Drawing.Point(8, 262)
        Me.LblVariables.Name = "LblVariables"
        Me.LblVariables.Size = New System.Drawing.Size(300, 13)
        Me.LblVariables.TabIndex = 12
        Me.LblVariables.Text = "Controles por Variables"
        '
        'GrdVariables
        '
        GrdVariables_DesignTimeLayout.LayoutString = resources.GetString("GrdVariables_DesignTimeLayout.LayoutString")
        Me.GrdVariables.DesignTimeLayout = GrdVariables_DesignTimeLayout
        Me.GrdVariables.EntityName = ""
        Me.GrdVariables.ViewName = ""
        Me.GrdVariables.PrimaryDataFields = Nothing
        Me.GrdVariables.SecondaryDataFields = Nothing
        Me.GrdVariables.RequeryManually = True
        Me.GrdVariables.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdVariables.Location = New System.Drawing.Point(8, 278)
        Me.GrdVariables.Name = "GrdVariables"
        Me.GrdVariables.Size = New System.Drawing.Size(760, 150)
        Me.GrdVariables.TabIndex = 13
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(576, 436)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 23)
        Me.BtnAceptar.TabIndex = 14
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(680, 436)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 23)
        Me.BtnCancelar.TabIndex = 15
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'frmControlPautaProceso
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 467)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.GrdVariables)
        Me.Controls.Add(Me.LblVariables)
        Me.Controls.Add(Me.GrdAtributos)
        Me.Controls.Add(Me.LblAtributos)
        Me.Controls.Add(Me.CbxFechaControl)
        Me.Controls.Add(Me.LblFechaControl)
        Me.Controls.Add(Me.TxtNumControl)
        Me.Controls.Add(Me.LblNumControl)
        Me.Controls.Add(Me.TxtOperacion)
        Me.Controls.Add(Me.LblOperacion)
        Me.Controls.Add(Me.TxtRuta)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.TxtArticulo)
        Me.Controls.Add(Me.LblArticulo)
        Me.EntityName = "OrdenRutaPauta"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmControlPautaProceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control de Proceso"
        Me.ViewName = "vCTLCIControlPautaProceso"
        CType(Me.GrdAtributos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
