''' <summary>
''' Shows how the stock movements asked by a process ended (DataSource: the StockUpdateData the stock
''' tasks return): one row per movement with its article, warehouse, quantity, line of origin, state and
''' detail, and above them how many were updated and how many failed.
''' </summary>
Public Class DetalleActualizacionStock

    Private mDataSource As Business.Negocio.StockUpdateData()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The movements to show; Nothing shows none.</summary>
    Public Property DataSource() As Business.Negocio.StockUpdateData()
        Get
            Return mDataSource
        End Get
        Set(ByVal value As Business.Negocio.StockUpdateData())
            mDataSource = value
            Mostrar()
        End Set
    End Property

    Private Sub Mostrar()
        Dim tabla As New DataTable("StockUpdateData")
        tabla.Columns.Add("IDArticulo", GetType(String))
        tabla.Columns.Add("IDAlmacen", GetType(String))
        tabla.Columns.Add("Cantidad", GetType(Double))
        tabla.Columns.Add("IDLineaOrigen", GetType(Integer))
        tabla.Columns.Add("Estado", GetType(String))
        tabla.Columns.Add("Detalle", GetType(String))
        Dim correctos As Integer
        Dim erroneos As Integer
        If mDataSource IsNot Nothing Then
            For Each dato As Business.Negocio.StockUpdateData In mDataSource
                If dato Is Nothing Then Continue For
                tabla.Rows.Add(dato.IDArticulo, dato.IDAlmacen, dato.Cantidad, dato.IDLineaOrigen, _
                               ExpertisApp.Traslate([Enum].GetName(GetType(Business.Negocio.EstadoStock), dato.Estado) & String.Empty), dato.Detalle)
                If dato.Estado = Business.Negocio.EstadoStock.Erroneo Then
                    erroneos += 1
                ElseIf dato.Estado = Business.Negocio.EstadoStock.Actualizado Then
                    correctos += 1
                End If
            Next
        End If
        grdDetalle.DataSource = tabla
        grdDetalle.RetrieveStructure()
        grdDetalle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        grdDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        grdDetalle.RootTable.Columns("IDArticulo").Caption = ExpertisApp.Traslate("Artículo")
        grdDetalle.RootTable.Columns("IDAlmacen").Caption = ExpertisApp.Traslate("Almacén")
        grdDetalle.RootTable.Columns("IDLineaOrigen").Caption = ExpertisApp.Traslate("Línea")
        lblResumen.Text = ExpertisApp.Traslate("Movimientos: |. Actualizados: |. Erróneos: |.", tabla.Rows.Count, correctos, erroneos)
    End Sub

End Class
