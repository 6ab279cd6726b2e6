Partial Class MntoProyecto
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents TxtEstado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaAprobacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAprobacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaPeticion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaPeticion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescPresup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CntNumProyecto As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblNumProyecto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImpPresupA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbImpPresupA As Cyrinex.Expertis.Engine.UI.NumericTextBox

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TxtEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAprobacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAprobacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaPeticion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaPeticion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CntNumProyecto = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblNumProyecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImpPresupA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImpPresupA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.NtbImpPresupA)
        Me.MainPanel.Controls.Add(Me.LblEstado)
        Me.MainPanel.Controls.Add(Me.TxtEstado)
        Me.MainPanel.Controls.Add(Me.LblFechaAprobacion)
        Me.MainPanel.Controls.Add(Me.ClbFechaAprobacion)
        Me.MainPanel.Controls.Add(Me.LblFechaPeticion)
        Me.MainPanel.Controls.Add(Me.ClbFechaPeticion)
        Me.MainPanel.Controls.Add(Me.TxtDescPresup)
        Me.MainPanel.Controls.Add(Me.LblNumProyecto)
        Me.MainPanel.Controls.Add(Me.CntNumProyecto)
        Me.MainPanel.Controls.Add(Me.LblImpPresupA)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(728, 409)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(736, 24)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'TxtEstado
        '
        Me.TryDataBinding(Me.TxtEstado, New System.Windows.Forms.Binding("Text", Me, "Estado"))
        Me.TxtEstado.Location = New System.Drawing.Point(328, 56)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(72, 21)
        Me.TxtEstado.TabIndex = 3
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(280, 56)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(42, 17)
        Me.LblEstado.TabIndex = 10
        Me.LblEstado.Text = "Estado"
        '
        'ClbFechaAprobacion
        '
        Me.TryDataBinding(Me.ClbFechaAprobacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAprobacion"))
        Me.ClbFechaAprobacion.Location = New System.Drawing.Point(136, 96)
        Me.ClbFechaAprobacion.Name = "ClbFechaAprobacion"
        Me.ClbFechaAprobacion.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaAprobacion.TabIndex = 4
        '
        'LblFechaAprobacion
        '
        Me.LblFechaAprobacion.Location = New System.Drawing.Point(24, 96)
        Me.LblFechaAprobacion.Name = "LblFechaAprobacion"
        Me.LblFechaAprobacion.Size = New System.Drawing.Size(105, 17)
        Me.LblFechaAprobacion.TabIndex = 11
        Me.LblFechaAprobacion.Text = "Fecha Aprobación"
        '
        'ClbFechaPeticion
        '
        Me.TryDataBinding(Me.ClbFechaPeticion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPeticion"))
        Me.ClbFechaPeticion.Location = New System.Drawing.Point(136, 56)
        Me.ClbFechaPeticion.Name = "ClbFechaPeticion"
        Me.ClbFechaPeticion.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaPeticion.TabIndex = 2
        '
        'LblFechaPeticion
        '
        Me.LblFechaPeticion.Location = New System.Drawing.Point(24, 56)
        Me.LblFechaPeticion.Name = "LblFechaPeticion"
        Me.LblFechaPeticion.Size = New System.Drawing.Size(86, 17)
        Me.LblFechaPeticion.TabIndex = 12
        Me.LblFechaPeticion.Text = "Fecha Petición"
        '
        'TxtDescPresup
        '
        Me.TryDataBinding(Me.TxtDescPresup, New System.Windows.Forms.Binding("Text", Me, "DescPresup"))
        Me.TxtDescPresup.Location = New System.Drawing.Point(280, 16)
        Me.TxtDescPresup.MaxLength = 300
        Me.TxtDescPresup.Name = "TxtDescPresup"
        Me.TxtDescPresup.Size = New System.Drawing.Size(424, 21)
        Me.TxtDescPresup.TabIndex = 1
        '
        'CntNumProyecto
        '
        Me.TryDataBinding(Me.CntNumProyecto, New System.Windows.Forms.Binding("Text", Me, "NumProyecto"))
        Me.CntNumProyecto.Location = New System.Drawing.Point(136, 16)
        Me.CntNumProyecto.Name = "CntNumProyecto"
        Me.CntNumProyecto.Size = New System.Drawing.Size(112, 21)
        Me.CntNumProyecto.TabIndex = 0
        '
        'LblNumProyecto
        '
        Me.LblNumProyecto.Location = New System.Drawing.Point(24, 16)
        Me.LblNumProyecto.Name = "LblNumProyecto"
        Me.LblNumProyecto.Size = New System.Drawing.Size(88, 17)
        Me.LblNumProyecto.TabIndex = 14
        Me.LblNumProyecto.Text = "Num. Proyecto"
        '
        'LblImpPresupA
        '
        Me.LblImpPresupA.Location = New System.Drawing.Point(24, 136)
        Me.LblImpPresupA.Name = "LblImpPresupA"
        Me.LblImpPresupA.Size = New System.Drawing.Size(50, 17)
        Me.LblImpPresupA.TabIndex = 15
        Me.LblImpPresupA.Text = "Importe"
        '
        'NtbImpPresupA
        '
        Me.TryDataBinding(Me.NtbImpPresupA, New System.Windows.Forms.Binding("Value", Me, "ImpPresupA"))
        Me.NtbImpPresupA.Location = New System.Drawing.Point(136, 136)
        Me.NtbImpPresupA.Name = "NtbImpPresupA"
        Me.NtbImpPresupA.Size = New System.Drawing.Size(112, 21)
        Me.NtbImpPresupA.TabIndex = 5
        '
        'MntoProyecto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 509)
        Me.EntityName = "MntoProyecto"
        Me.Name = "MntoProyecto"
        Me.NavigationFields = "IDProyecto"
        Me.ViewName = "tbMntoProyecto"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
