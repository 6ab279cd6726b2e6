Partial Class MntoInmovilizado
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents GridElementos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblFechaInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaInmovilizado As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtDescImnov As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDInmov As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDInmov As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTotalValorTotalElemA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalValorTotalElemA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalValorAmortElemA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalValorAmortElemA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblValorNetoContElemA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmElementos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCabInmov As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbValorNetoContElemA As Cyrinex.Expertis.Engine.UI.NumericTextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridElementos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoInmovilizado))
        Me.GridElementos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.LblFechaInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInmovilizado = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TxtDescImnov = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDInmov = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDInmov = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbValorNetoContElemA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValorNetoContElemA = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalValorTotalElemA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalValorTotalElemA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalValorAmortElemA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalValorAmortElemA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmCabInmov = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmElementos = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.GridElementos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmTotales.SuspendLayout()
        Me.FrmCabInmov.SuspendLayout()
        Me.FrmElementos.SuspendLayout()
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
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmElementos)
        Me.MainPanel.Controls.Add(Me.FrmCabInmov)
        Me.MainPanel.Controls.Add(Me.FrmTotales)
        Me.MainPanel.Size = New System.Drawing.Size(720, 412)
        '
        'GridElementos
        '
        Me.GridElementos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridElementos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridElementos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridElementos.AlternatingColors = True
        GridElementos_DesignTimeLayout.LayoutString = resources.GetString("GridElementos_DesignTimeLayout.LayoutString")
        Me.GridElementos.DesignTimeLayout = GridElementos_DesignTimeLayout
        Me.GridElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridElementos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridElementos.EntityName = "ElementoAmortizable"
        Me.GridElementos.FrozenColumns = 1
        Me.GridElementos.Location = New System.Drawing.Point(3, 17)
        Me.GridElementos.Name = "GridElementos"
        Me.GridElementos.PrimaryDataFields = "IDInmovilizado"
        Me.GridElementos.SecondaryDataFields = "IDInmovilizado"
        Me.GridElementos.Size = New System.Drawing.Size(714, 238)
        Me.GridElementos.TabIndex = 5
        Me.GridElementos.Tag = "IdRec=9498:9499:9500:9501:9502:4405:9503:9504:5135:5136:5137:9505:5138:;"
        Me.GridElementos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridElementos.ViewName = "vfrmMntoInmovilizado"
        '
        'LblFechaInmovilizado
        '
        Me.LblFechaInmovilizado.Location = New System.Drawing.Point(495, 20)
        Me.LblFechaInmovilizado.Name = "LblFechaInmovilizado"
        Me.LblFechaInmovilizado.Size = New System.Drawing.Size(117, 13)
        Me.LblFechaInmovilizado.TabIndex = 10
        Me.LblFechaInmovilizado.Text = "Fecha Inmovilizado"
        '
        'ClbFechaInmovilizado
        '
        Me.TryDataBinding(Me.ClbFechaInmovilizado, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInmovilizado", True))
        Me.ClbFechaInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInmovilizado.Location = New System.Drawing.Point(615, 18)
        Me.ClbFechaInmovilizado.Name = "ClbFechaInmovilizado"
        Me.ClbFechaInmovilizado.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInmovilizado.TabIndex = 3
        '
        'TxtDescImnov
        '
        Me.TryDataBinding(Me.TxtDescImnov, New System.Windows.Forms.Binding("Text", Me, "DescInmovilizado", True))
        Me.TxtDescImnov.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescImnov.Location = New System.Drawing.Point(183, 18)
        Me.TxtDescImnov.Name = "TxtDescImnov"
        Me.TxtDescImnov.Size = New System.Drawing.Size(304, 21)
        Me.TxtDescImnov.TabIndex = 2
        '
        'LblIDInmov
        '
        Me.LblIDInmov.Location = New System.Drawing.Point(7, 20)
        Me.LblIDInmov.Name = "LblIDInmov"
        Me.LblIDInmov.Size = New System.Drawing.Size(80, 13)
        Me.LblIDInmov.TabIndex = 12
        Me.LblIDInmov.Tag = "IdRec=5133;"
        Me.LblIDInmov.Text = "Inmovilizado"
        '
        'TxtIDInmov
        '
        Me.TryDataBinding(Me.TxtIDInmov, New System.Windows.Forms.Binding("Text", Me, "IDInmovilizado", True))
        Me.TxtIDInmov.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDInmov.Location = New System.Drawing.Point(87, 18)
        Me.TxtIDInmov.Name = "TxtIDInmov"
        Me.TxtIDInmov.Size = New System.Drawing.Size(91, 21)
        Me.TxtIDInmov.TabIndex = 1
        '
        'NtbValorNetoContElemA
        '
        Me.NtbValorNetoContElemA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorNetoContElemA.Location = New System.Drawing.Point(597, 79)
        Me.NtbValorNetoContElemA.Name = "NtbValorNetoContElemA"
        Me.NtbValorNetoContElemA.ReadOnly = True
        Me.NtbValorNetoContElemA.Size = New System.Drawing.Size(111, 21)
        Me.NtbValorNetoContElemA.TabIndex = 9
        '
        'LblValorNetoContElemA
        '
        Me.LblValorNetoContElemA.Location = New System.Drawing.Point(365, 81)
        Me.LblValorNetoContElemA.Name = "LblValorNetoContElemA"
        Me.LblValorNetoContElemA.Size = New System.Drawing.Size(220, 13)
        Me.LblValorNetoContElemA.TabIndex = 14
        Me.LblValorNetoContElemA.Tag = "IdRec=9508;"
        Me.LblValorNetoContElemA.Text = "Valor Neto Contable del Inmovilizado"
        '
        'LblTotalValorTotalElemA
        '
        Me.LblTotalValorTotalElemA.Location = New System.Drawing.Point(365, 17)
        Me.LblTotalValorTotalElemA.Name = "LblTotalValorTotalElemA"
        Me.LblTotalValorTotalElemA.Size = New System.Drawing.Size(167, 13)
        Me.LblTotalValorTotalElemA.TabIndex = 12
        Me.LblTotalValorTotalElemA.Tag = "IdRec=9506;"
        Me.LblTotalValorTotalElemA.Text = "Valor Total del Inmovilizado"
        '
        'NtbTotalValorTotalElemA
        '
        Me.NtbTotalValorTotalElemA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalValorTotalElemA.Location = New System.Drawing.Point(597, 15)
        Me.NtbTotalValorTotalElemA.Name = "NtbTotalValorTotalElemA"
        Me.NtbTotalValorTotalElemA.ReadOnly = True
        Me.NtbTotalValorTotalElemA.Size = New System.Drawing.Size(112, 21)
        Me.NtbTotalValorTotalElemA.TabIndex = 7
        '
        'LblTotalValorAmortElemA
        '
        Me.LblTotalValorAmortElemA.Location = New System.Drawing.Point(365, 49)
        Me.LblTotalValorAmortElemA.Name = "LblTotalValorAmortElemA"
        Me.LblTotalValorAmortElemA.Size = New System.Drawing.Size(204, 13)
        Me.LblTotalValorAmortElemA.TabIndex = 13
        Me.LblTotalValorAmortElemA.Tag = "IdRec=9507;"
        Me.LblTotalValorAmortElemA.Text = "Valor Amortizado del Inmovilizado"
        '
        'NtbTotalValorAmortElemA
        '
        Me.NtbTotalValorAmortElemA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalValorAmortElemA.Location = New System.Drawing.Point(597, 47)
        Me.NtbTotalValorAmortElemA.Name = "NtbTotalValorAmortElemA"
        Me.NtbTotalValorAmortElemA.ReadOnly = True
        Me.NtbTotalValorAmortElemA.Size = New System.Drawing.Size(112, 21)
        Me.NtbTotalValorAmortElemA.TabIndex = 8
        '
        'FrmTotales
        '
        Me.FrmTotales.Controls.Add(Me.NtbValorNetoContElemA)
        Me.FrmTotales.Controls.Add(Me.LblTotalValorTotalElemA)
        Me.FrmTotales.Controls.Add(Me.LblValorNetoContElemA)
        Me.FrmTotales.Controls.Add(Me.NtbTotalValorAmortElemA)
        Me.FrmTotales.Controls.Add(Me.LblTotalValorAmortElemA)
        Me.FrmTotales.Controls.Add(Me.NtbTotalValorTotalElemA)
        Me.FrmTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmTotales.Location = New System.Drawing.Point(0, 305)
        Me.FrmTotales.Name = "FrmTotales"
        Me.FrmTotales.Size = New System.Drawing.Size(720, 107)
        Me.FrmTotales.TabIndex = 6
        Me.FrmTotales.TabStop = False
        Me.FrmTotales.Text = "Totales"
        '
        'FrmCabInmov
        '
        Me.FrmCabInmov.Controls.Add(Me.LblFechaInmovilizado)
        Me.FrmCabInmov.Controls.Add(Me.LblIDInmov)
        Me.FrmCabInmov.Controls.Add(Me.ClbFechaInmovilizado)
        Me.FrmCabInmov.Controls.Add(Me.TxtIDInmov)
        Me.FrmCabInmov.Controls.Add(Me.TxtDescImnov)
        Me.FrmCabInmov.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabInmov.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabInmov.Name = "FrmCabInmov"
        Me.FrmCabInmov.Size = New System.Drawing.Size(720, 47)
        Me.FrmCabInmov.TabIndex = 0
        Me.FrmCabInmov.TabStop = False
        Me.FrmCabInmov.Text = "Datos Generales Inmovilizado"
        '
        'FrmElementos
        '
        Me.FrmElementos.Controls.Add(Me.GridElementos)
        Me.FrmElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmElementos.Location = New System.Drawing.Point(0, 47)
        Me.FrmElementos.Name = "FrmElementos"
        Me.FrmElementos.Size = New System.Drawing.Size(720, 258)
        Me.FrmElementos.TabIndex = 4
        Me.FrmElementos.TabStop = False
        Me.FrmElementos.Text = "Elementos"
        '
        'MntoInmovilizado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 485)
        Me.EntityName = "Inmovilizado"
        Me.Name = "MntoInmovilizado"
        Me.NavigationFields = "IDInmovilizado"
        Me.ViewName = "tbMaestroInmovilizado"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.GridElementos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmTotales.ResumeLayout(False)
        Me.FrmTotales.PerformLayout()
        Me.FrmCabInmov.ResumeLayout(False)
        Me.FrmCabInmov.PerformLayout()
        Me.FrmElementos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
