Partial Class frmLanzarPedido
#Region "Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse mediante el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cboContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jngPrevio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLanzarPedido))
        jngPrevio_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.optAgruparPorOf = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optAgruparPorProveedor = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiFechaEntrega = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.jngPrevio = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Frame1.SuspendLayout()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jngPrevio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.cboContador)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.lblfwiContador)
        Me.Frame1.Controls.Add(Me.cmbOK)
        Me.Frame1.Controls.Add(Me.cmbCancel)
        Me.Frame1.Controls.Add(Me.optAgruparPorOf)
        Me.Frame1.Controls.Add(Me.optAgruparPorProveedor)
        Me.Frame1.Controls.Add(Me.fwiFechaEntrega)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(0, 181)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(519, 104)
        Me.Frame1.TabIndex = 10
        Me.Frame1.TabStop = False
        '
        'cboContador
        '
        cboContador_DesignTimeLayout.LayoutString = resources.GetString("cboContador_DesignTimeLayout.LayoutString")
        Me.cboContador.DesignTimeLayout = cboContador_DesignTimeLayout
        Me.cboContador.DisabledBackColor = System.Drawing.Color.White
        Me.cboContador.Location = New System.Drawing.Point(368, 24)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(112, 21)
        Me.cboContador.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Fecha de Entrega"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(304, 24)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 28
        Me.lblfwiContador.Text = "Contador"
        '
        'cmbOK
        '
        Me.cmbOK.Location = New System.Drawing.Point(303, 60)
        Me.cmbOK.Name = "cmbOK"
        Me.cmbOK.Size = New System.Drawing.Size(89, 30)
        Me.cmbOK.TabIndex = 25
        Me.cmbOK.Text = "Aceptar"
        '
        'cmbCancel
        '
        Me.cmbCancel.Location = New System.Drawing.Point(399, 60)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(89, 30)
        Me.cmbCancel.TabIndex = 26
        Me.cmbCancel.Text = "Cancelar"
        '
        'optAgruparPorOf
        '
        Me.optAgruparPorOf.Location = New System.Drawing.Point(8, 76)
        Me.optAgruparPorOf.Name = "optAgruparPorOf"
        Me.optAgruparPorOf.Size = New System.Drawing.Size(160, 16)
        Me.optAgruparPorOf.TabIndex = 24
        Me.optAgruparPorOf.Text = "Agrupar por OF"
        '
        'optAgruparPorProveedor
        '
        Me.optAgruparPorProveedor.Location = New System.Drawing.Point(8, 56)
        Me.optAgruparPorProveedor.Name = "optAgruparPorProveedor"
        Me.optAgruparPorProveedor.Size = New System.Drawing.Size(160, 16)
        Me.optAgruparPorProveedor.TabIndex = 23
        Me.optAgruparPorProveedor.Text = "Agrupar por Proveedor"
        '
        'fwiFechaEntrega
        '
        Me.fwiFechaEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaEntrega.Location = New System.Drawing.Point(120, 22)
        Me.fwiFechaEntrega.Name = "fwiFechaEntrega"
        Me.fwiFechaEntrega.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaEntrega.TabIndex = 22
        '
        'jngPrevio
        '
        Me.jngPrevio.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngPrevio.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngPrevio_DesignTimeLayout.LayoutString = resources.GetString("jngPrevio_DesignTimeLayout.LayoutString")
        Me.jngPrevio.DesignTimeLayout = jngPrevio_DesignTimeLayout
        Me.jngPrevio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngPrevio.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngPrevio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngPrevio.EntityName = ""
        Me.jngPrevio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngPrevio.Location = New System.Drawing.Point(0, 0)
        Me.jngPrevio.Name = "jngPrevio"
        Me.jngPrevio.PrimaryDataFields = Nothing
        Me.jngPrevio.SecondaryDataFields = ""
        Me.jngPrevio.Size = New System.Drawing.Size(519, 181)
        Me.jngPrevio.TabIndex = 12
        Me.jngPrevio.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngPrevio.ViewName = ""
        '
        'frmLanzarPedido
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(519, 285)
        Me.Controls.Add(Me.jngPrevio)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "frmLanzarPedido"
        Me.Text = "Lanzar Pedido Compra"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jngPrevio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
    Public WithEvents cmbOK As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents optAgruparPorOf As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents optAgruparPorProveedor As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiFechaEntrega As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents jngPrevio As Cyrinex.Expertis.Engine.UI.Grid
End Class
