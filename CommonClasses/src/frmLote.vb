''' <summary>
''' Assigns the quantity of a sales line (CantidadAAsignar) to the lots in stock of its article
''' (IDArticulo) in its warehouse (IDAlmacen): one row per lot and location with its stock, where the
''' quantity taken is typed, or spread by Repartir cantidad (lots in order, first to expire first). On
''' Aceptar the quantities must add up to CantidadAAsignar; LotesAsignados then holds the rows with a
''' quantity (Lote, Ubicacion, Cantidad).
''' </summary>
Public Class frmLote

    Private Const cnTolerancia As Double = 0.000001

    Private mIDArticulo As String
    Private mDescArticulo As String
    Private mIDAlmacen As String
    Private mDescAlmacen As String
    Private mCantidadAAsignar As Double
    Private mLote As Lote
    Private ReadOnly mLotesAsignados As New List(Of DataRow)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
        Set(ByVal value As String)
            mIDArticulo = value
        End Set
    End Property

    Public Property DescArticulo() As String
        Get
            Return mDescArticulo
        End Get
        Set(ByVal value As String)
            mDescArticulo = value
        End Set
    End Property

    Public Property IDAlmacen() As String
        Get
            Return mIDAlmacen
        End Get
        Set(ByVal value As String)
            mIDAlmacen = value
        End Set
    End Property

    Public Property DescAlmacen() As String
        Get
            Return mDescAlmacen
        End Get
        Set(ByVal value As String)
            mDescAlmacen = value
        End Set
    End Property

    ''' <summary>The quantity of the line to assign to lots.</summary>
    Public Property CantidadAAsignar() As Double
        Get
            Return mCantidadAAsignar
        End Get
        Set(ByVal value As Double)
            mCantidadAAsignar = value
        End Set
    End Property

    ''' <summary>After Aceptar, the lot rows with a quantity (Lote, Ubicacion, Cantidad).</summary>
    Public ReadOnly Property LotesAsignados() As List(Of DataRow)
        Get
            Return mLotesAsignados
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        mLotesAsignados.Clear()
        mLote = New Lote(mIDArticulo, mIDAlmacen)
        mLote.Cantidad = mCantidadAAsignar
        lblArticulo.Text = ExpertisApp.Traslate("Artículo") & ": " & mIDArticulo & " " & mDescArticulo
        lblAlmacen.Text = ExpertisApp.Traslate("Almacén") & ": " & mIDAlmacen & " " & mDescAlmacen
        Grid.DataSource = mLote.DataTable
        Grid.RetrieveStructure()
        Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
            col.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Select Case col.Key
                Case "Lote", "Ubicacion", "FechaCaducidad", "StockFisico"
                    col.Visible = True
                Case "Cantidad"
                    col.Visible = True
                    col.EditType = Janus.Windows.GridEX.EditType.TextBox
                Case Else
                    col.Visible = False
            End Select
        Next
        Grid.RootTable.Columns("Ubicacion").Caption = ExpertisApp.Traslate("Ubicación")
        Grid.RootTable.Columns("StockFisico").Caption = ExpertisApp.Traslate("Stock")
        MostrarTotales()
    End Sub

    Private Function Asignado() As Double
        Dim suma As Double
        For Each fila As DataRow In mLote.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted Then suma += DesgloseBase.ValorDoble(fila("Cantidad"))
        Next
        Return suma
    End Function

    Private Sub MostrarTotales()
        lblCantidad.Text = ExpertisApp.Traslate("Cantidad a asignar") & ": " & mCantidadAAsignar.ToString("#,##0.####")
        lblAsignada.Text = ExpertisApp.Traslate("Asignado") & ": " & Asignado().ToString("#,##0.####")
    End Sub

    Private Sub btnRepartir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRepartir.Click
        Grid.UpdateData()
        mLote.RepartirCantidades([Shared].ClaseMovimiento.Venta)
        Grid.Refetch()
        MostrarTotales()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Grid.UpdateData()
        Dim asignada As Double = Asignado()
        If Math.Abs(asignada - mCantidadAAsignar) > cnTolerancia Then
            ExpertisApp.GenerateMessage("La cantidad asignada a lotes (|) no coincide con la cantidad de la línea (|).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, asignada, mCantidadAAsignar)
            Return
        End If
        mLotesAsignados.Clear()
        For Each fila As DataRow In mLote.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso DesgloseBase.ValorDoble(fila("Cantidad")) <> 0 Then mLotesAsignados.Add(fila)
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        MostrarTotales()
    End Sub

End Class
