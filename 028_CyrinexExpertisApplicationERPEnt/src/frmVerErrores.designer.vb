Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerErrores
	Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
	Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Dg_GridEXLayoutCol_Tmp As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(624, 280)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 24)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Dg_GridEXLayoutCol_Tmp.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""TipoEntrega"& _ 
            """><Caption>Tipo Entrega</Caption><DataMember>TipoEntrega</DataMember><Key>Ti"& _ 
            "poEntrega</Key><Position>0</Position><Width>80</Width></Column0><Column1 ID=""Fec"& _ 
            "haEntrega""><Caption>Fecha Entrega</Caption><DataMember>FechaEntrega</DataMember>"& _ 
            "<Key>FechaEntrega</Key><Position>1</Position><Width>80</Width></Column1><Column2"& _ 
            " ID=""IDCliente""><Caption>ID. Cliente</Caption><DataMember>IDCliente</DataMember"& _ 
            "><Key>IDCliente</Key><Position>2</Position></Column2><Column3 ID=""IDProveedor"">"& _ 
            "<Caption>ID. Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProvee"& _ 
            "dor</Key><Position>3</Position></Column3><Column4 ID=""IDArticulo""><Caption>ID. "& _ 
            "Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Positi"& _ 
            "on>4</Position></Column4><Column5 ID=""Importe""><Caption>Importe</Caption><DataM"& _ 
            "ember>Importe</DataMember><Key>Importe</Key><Position>5</Position></Column5><Colu"& _ 
            "mn6 ID=""Error""><Caption>Error</Caption><DataMember>Error</DataMember><Key>Error"& _ 
            "</Key><Position>6</Position><Width>300</Width></Column6></Columns><GroupCondition"& _ 
            " ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Dg_GridEXLayoutCol_Tmp
        Me.Grid.EntityName = Nothing
        Me.Grid.Location = New System.Drawing.Point(8, 13)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(704, 256)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = Nothing
        '
        'frmVerErrores
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(722, 311)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.btnAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmVerErrores"
        Me.Text = "Errores del proceso"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
