''' <summary>
''' Dialog that splits the quantity of a document line over the lots (and locations) of its article in
''' its warehouse. The screen binds it to its lines grid (DataSource) and names the columns to read
''' (DataSchema); ShowDialog(ids) reads the current line, takes the line's breakdown from LoteCollection
''' or reads the lots in stock (tbArticuloAlmacenLote), raises ShowLotesDialog so the screen can complete
''' it, and shows one row per lot with its stock and the quantity taken. On Aceptar the breakdown must add
''' up to the line's quantity (unless AcumularCantidades); it is kept in LoteCollection under the ids,
''' and ReturningData hands it back (also on Cancelar), followed by CloseLotesDialog.
''' Exits (see [Shared].EsSalida) pick among the lots in stock; entries may also add new lots. With
''' MostrarDesglosePrecintas, the lots of seals (precintas: lots carrying a range of seal numbers) also
''' show the range in stock and the range the movement uses. With EsSeguimiento a second grid records
''' the warehouse tracking (pallets and numbering) of the lots picked, handed back in Seguimiento.
''' </summary>
Public Class LoteStockableUserDialog

    Public Event ReturningData(ByVal sender As Object, ByVal e As ReturningLoteDataEventArgs)
    Public Event ShowLotesDialog(ByVal sender As Object, ByVal e As ShowDialogEventArgs)
    Public Event CloseLotesDialog(ByVal sender As Object, ByVal e As EventArgs)

    Private Const cnTolerancia As Double = 0.000001

    Private mClaseMovimiento As [Shared].ClaseMovimiento = [Shared].ClaseMovimiento.Salida
    Private mDataSource As Janus.Windows.GridEX.GridEX
    Private ReadOnly mDataSchema As New DesgloseDataSchema
    Private ReadOnly mLoteCollection As New LoteCollection
    Private mAcumularCantidades As Boolean
    Private mEsSeguimiento As Boolean
    Private mMostrarDesglosePrecintas As Boolean
    Private mValorPorDefectoLote As String
    Private mValorPorDefectoUbicacion As String
    Private mValorPorDefectoCantidad As Double?
    Private mValorPorDefectoCantidad2 As Double?

    ' The breakdown shown, the rows the grid edits (a working copy), the seal ranges in stock.
    Private mLote As CommonClasses.Lote
    Private mTabla As DataTable
    Private mRangoPrecintas As DataView
    Private mEsPrecinta As Boolean
    ' Tracking recorded since the last ClearSeguimiento, and the rows of the dialog being shown.
    Private mSeguimiento As DataTable
    Private mTablaSeguimiento As DataTable
    ' Set by RefreshData: the next ShowDialog(ids) reads the lots again and proposes these quantities.
    Private mRefrescar As Boolean
    Private mDatosRefresco As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AplicarClaseMovimiento()
    End Sub

#Region " Propiedades "

    ''' <summary>
    ''' The class of movement of the lines. An exit only picks lots in stock; an entry may also add
    ''' (and remove) rows for new lots.
    ''' </summary>
    Public Overridable Property ClaseMovimiento() As [Shared].ClaseMovimiento
        Get
            Return mClaseMovimiento
        End Get
        Set(ByVal value As [Shared].ClaseMovimiento)
            mClaseMovimiento = value
            AplicarClaseMovimiento()
        End Set
    End Property

    ''' <summary>The screen's grid whose current line is broken down.</summary>
    Public Property DataSource() As Janus.Windows.GridEX.GridEX
        Get
            Return mDataSource
        End Get
        Set(ByVal value As Janus.Windows.GridEX.GridEX)
            mDataSource = value
        End Set
    End Property

    ''' <summary>The columns of DataSource read from the current line.</summary>
    Public ReadOnly Property DataSchema() As DesgloseDataSchema
        Get
            Return mDataSchema
        End Get
    End Property

    ''' <summary>The breakdowns accepted, one per line (by the ids given to ShowDialog).</summary>
    Public ReadOnly Property LoteCollection() As LoteCollection
        Get
            Return mLoteCollection
        End Get
    End Property

    ''' <summary>When True the breakdown need not add up to the line: the line takes the sum of the lots.</summary>
    Public Property AcumularCantidades() As Boolean
        Get
            Return mAcumularCantidades
        End Get
        Set(ByVal value As Boolean)
            mAcumularCantidades = value
        End Set
    End Property

    ''' <summary>When True the dialog also records the warehouse tracking of the lots (Seguimiento).</summary>
    Public Property EsSeguimiento() As Boolean
        Get
            Return mEsSeguimiento
        End Get
        Set(ByVal value As Boolean)
            mEsSeguimiento = value
        End Set
    End Property

    ''' <summary>When True the lots of seals show their seal ranges.</summary>
    Public Property MostrarDesglosePrecintas() As Boolean
        Get
            Return mMostrarDesglosePrecintas
        End Get
        Set(ByVal value As Boolean)
            mMostrarDesglosePrecintas = value
        End Set
    End Property

    ''' <summary>Lot proposed for an entry when the breakdown has no quantity yet.</summary>
    Public Property ValorPorDefectoLote() As String
        Get
            Return mValorPorDefectoLote
        End Get
        Set(ByVal value As String)
            mValorPorDefectoLote = value
        End Set
    End Property

    ''' <summary>Location of the lot proposed for an entry.</summary>
    Public Property ValorPorDefectoUbicacion() As String
        Get
            Return mValorPorDefectoUbicacion
        End Get
        Set(ByVal value As String)
            mValorPorDefectoUbicacion = value
        End Set
    End Property

    ''' <summary>Quantity of the lot proposed for an entry (the line's quantity when not set).</summary>
    Public Property ValorPorDefectoCantidad() As Double
        Get
            Return mValorPorDefectoCantidad.GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            mValorPorDefectoCantidad = value
        End Set
    End Property

    ''' <summary>Second-unit quantity of the lot proposed for an entry.</summary>
    Public Property ValorPorDefectoCantidad2() As Double
        Get
            Return mValorPorDefectoCantidad2.GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            mValorPorDefectoCantidad2 = value
        End Set
    End Property

    ''' <summary>The breakdown the dialog shows.</summary>
    Protected ReadOnly Property Lote() As CommonClasses.Lote
        Get
            Return mLote
        End Get
    End Property

    ''' <summary>
    ''' The seal ranges in stock of the lots shown (Lote, NPrecintaDesde, NPrecintaHasta, Cantidad, and
    ''' Nuevo for ranges added in the dialog). Filled by GetDatatableLotesPrecintas.
    ''' </summary>
    Protected ReadOnly Property RangoPrecintas() As DataView
        Get
            Return mRangoPrecintas
        End Get
    End Property

#End Region

#Region " Métodos públicos "

    ''' <summary>
    ''' Breaks down the current line of DataSource. The ids name the line in LoteCollection; its
    ''' article, warehouse and quantities are read through DataSchema.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ParamArray ids() As Object) As DialogResult
        Dim clave As String = LoteCollection.Clave(ids)
        Dim articulo As String = ValorOrigen(mDataSchema.IDArticulo) & String.Empty
        Dim almacen As String = ValorOrigen(mDataSchema.IDAlmacen) & String.Empty
        If articulo.Length = 0 OrElse almacen.Length = 0 Then
            ExpertisApp.GenerateMessage("La línea ha de tener artículo y almacén para desglosar su cantidad en lotes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return System.Windows.Forms.DialogResult.Cancel
        End If

        Dim desglose As CommonClasses.Lote = Nothing
        If Not mRefrescar Then desglose = mLoteCollection(clave)
        If desglose Is Nothing OrElse String.Compare(desglose.IDArticulo, articulo, True) <> 0 OrElse String.Compare(desglose.IDAlmacen, almacen, True) <> 0 Then
            desglose = LoadLote(articulo, almacen)
        End If
        If mRefrescar AndAlso mDatosRefresco IsNot Nothing Then ProponerDatosRefresco(desglose)
        mRefrescar = False
        mDatosRefresco = Nothing

        desglose.Cantidad = DesgloseBase.ValorDoble(ValorOrigen(mDataSchema.Cantidad))
        If Length(mDataSchema.Cantidad2) > 0 AndAlso ExisteEnOrigen(mDataSchema.Cantidad2) Then
            desglose.Cantidad2 = DesgloseBase.ValorDoble(ValorOrigen(mDataSchema.Cantidad2))
        Else
            desglose.Cantidad2 = Nothing
        End If
        Return Mostrar(desglose, clave)
    End Function

    ''' <summary>Breaks down the given lot breakdown (not bound to a line, not kept in LoteCollection).</summary>
    Public Overloads Function ShowDialog(ByVal lote As CommonClasses.Lote) As DialogResult
        Return Mostrar(lote, Nothing)
    End Function

    ''' <summary>The lots in stock of the article in the warehouse, every quantity at 0.</summary>
    Public Function LoadLote(ByVal IDArticulo As String, ByVal IDAlmacen As String) As CommonClasses.Lote
        Return New CommonClasses.Lote(IDArticulo, IDAlmacen)
    End Function

    ''' <summary>
    ''' The next ShowDialog(ids) reads the lots of the line again instead of taking the kept breakdown,
    ''' and proposes on them the quantities of the given rows (Lote, Ubicacion, Cantidad); Nothing
    ''' proposes none.
    ''' </summary>
    Public Sub RefreshData(ByVal datos As DataTable)
        mRefrescar = True
        mDatosRefresco = datos
    End Sub

    ''' <summary>Forgets the warehouse tracking recorded so far.</summary>
    Public Sub ClearSeguimiento()
        mSeguimiento = Nothing
    End Sub

#End Region

#Region " Métodos protegidos "

    ''' <summary>
    ''' Checks the breakdown before it is accepted: every row with a quantity names its lot, the
    ''' quantities add up to the line (unless AcumularCantidades, where the line takes their sum) and,
    ''' for seals, the ranges match the quantities and, in an exit, lie inside the ranges in stock.
    ''' </summary>
    Protected Overridable Function ValidarResultado(ByVal dttLotes As DataTable) As Boolean
        For Each fila As DataRow In dttLotes.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso DesgloseBase.ValorDoble(fila("Cantidad")) <> 0 AndAlso Length(fila("Lote")) = 0 Then
                ExpertisApp.GenerateMessage("Hay cantidades desglosadas sin lote.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next

        Dim suma As Double = SumaCantidad(False)
        If mAcumularCantidades Then
            mLote.Cantidad = suma
            If mLote.TieneCantidad2 Then mLote.Cantidad2 = SumaCantidad(True)
        ElseIf Math.Abs(suma - mLote.Cantidad) > cnTolerancia Then
            ExpertisApp.GenerateMessage("La cantidad desglosada (|) no coincide con la cantidad de la línea (|).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, suma, mLote.Cantidad)
            Return False
        End If

        If mEsPrecinta Then
            If Not ValidarPrecinta() Then
                ExpertisApp.GenerateMessage("El rango de valores de la precinta no coincide con la cantidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If [Shared].EsSalida(mClaseMovimiento) AndAlso Not ValidarSalidaPrecinta(dttLotes) Then
                ExpertisApp.GenerateMessage("El rango de precintas indicado no está en stock.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>The sum of the quantities of the rows shown (in the second unit when segundaUnidad).</summary>
    Protected Function SumaCantidad(ByVal segundaUnidad As Boolean) As Double
        Dim columna As String = If(segundaUnidad, "Cantidad2", "Cantidad")
        Dim suma As Double
        If mTabla Is Nothing OrElse Not mTabla.Columns.Contains(columna) Then Return 0
        For Each fila As DataRow In mTabla.Rows
            If fila.RowState <> DataRowState.Deleted Then suma += DesgloseBase.ValorDoble(fila(columna))
        Next
        Return suma
    End Function

    ''' <summary>
    ''' True when every row with a quantity gives the seal range it uses (NDesde, NHasta) and the range
    ''' counts as many seals as the quantity (both numbers included: 1001 to 1050 are 50 seals).
    ''' </summary>
    Protected Function ValidarPrecinta() As Boolean
        If mTabla Is Nothing OrElse Not mTabla.Columns.Contains("NDesde") Then Return True
        For Each fila As DataRow In mTabla.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            Dim cantidad As Double = DesgloseBase.ValorDoble(fila("Cantidad"))
            If cantidad = 0 Then Continue For
            If Length(fila("NDesde")) = 0 OrElse Length(fila("NHasta")) = 0 Then Return False
            If Math.Abs((DesgloseBase.ValorDoble(fila("NHasta")) - DesgloseBase.ValorDoble(fila("NDesde")) + 1) - Math.Abs(cantidad)) > cnTolerancia Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' True when the range every row uses lies inside a range in stock of its own lot (RangoPrecintas,
    ''' ranges added in the dialog left out).
    ''' </summary>
    Protected Function ValidarSalidaPrecinta(ByVal dttLotes As DataTable) As Boolean
        If mRangoPrecintas Is Nothing OrElse Not dttLotes.Columns.Contains("NDesde") Then Return True
        For Each fila As DataRow In dttLotes.Rows
            If fila.RowState = DataRowState.Deleted OrElse DesgloseBase.ValorDoble(fila("Cantidad")) = 0 Then Continue For
            If Length(fila("NDesde")) = 0 OrElse Length(fila("NHasta")) = 0 Then Continue For
            Dim desde As Double = DesgloseBase.ValorDoble(fila("NDesde"))
            Dim hasta As Double = DesgloseBase.ValorDoble(fila("NHasta"))
            Dim dentro As Boolean = False
            For Each rango As DataRowView In mRangoPrecintas.Table.DefaultView
                If String.Compare(rango("Lote") & String.Empty, fila("Lote") & String.Empty, True) = 0 AndAlso Not CBool(rango("Nuevo")) AndAlso _
                   desde >= DesgloseBase.ValorDoble(rango("NPrecintaDesde")) AndAlso hasta <= DesgloseBase.ValorDoble(rango("NPrecintaHasta")) Then
                    dentro = True
                    Exit For
                End If
            Next
            If Not dentro Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The rows the grid edits: a copy of the breakdown's rows, with the seal columns when the lots are
    ''' seals shown as such (MostrarDesglosePrecintas).
    ''' </summary>
    Protected Overridable Function GetDatatableLotes() As DataTable
        If mMostrarDesglosePrecintas AndAlso TieneRangosPrecinta(mLote.DataTable) Then Return GetDatatableLotesPrecintas()
        mEsPrecinta = False
        mRangoPrecintas = Nothing
        Return mLote.DataTable.Copy()
    End Function

    ''' <summary>
    ''' A copy of the breakdown's rows with the seal columns: SeriePrecinta, the range in stock of the
    ''' lot (NDesdePrecinta, NHastaPrecinta) and the range the movement uses (NDesde, NHasta). Also
    ''' fills RangoPrecintas with the ranges in stock.
    ''' </summary>
    Protected Function GetDatatableLotesPrecintas() As DataTable
        Dim tabla As DataTable = mLote.DataTable.Copy()
        If Not tabla.Columns.Contains("SeriePrecinta") Then tabla.Columns.Add("SeriePrecinta", GetType(String))
        For Each nombre As String In New String() {"NDesdePrecinta", "NHastaPrecinta", "NDesde", "NHasta"}
            If Not tabla.Columns.Contains(nombre) Then tabla.Columns.Add(nombre, GetType(Double))
        Next

        Dim rangos As New DataTable("RangoPrecintas")
        rangos.Columns.Add("Lote", GetType(String))
        rangos.Columns.Add("NPrecintaDesde", GetType(Double))
        rangos.Columns.Add("NPrecintaHasta", GetType(Double))
        rangos.Columns.Add("Cantidad", GetType(Double))
        rangos.Columns.Add("Nuevo", GetType(Boolean))
        Dim conRango As Boolean = tabla.Columns.Contains("NPrecintaDesde") AndAlso tabla.Columns.Contains("NPrecintaHasta")
        For Each fila As DataRow In tabla.Rows
            If fila.RowState = DataRowState.Deleted OrElse Not conRango Then Continue For
            If Length(fila("NPrecintaDesde")) > 0 AndAlso Length(fila("NPrecintaHasta")) > 0 Then
                fila("NDesdePrecinta") = fila("NPrecintaDesde")
                fila("NHastaPrecinta") = fila("NPrecintaHasta")
                Dim rango As DataRow = rangos.NewRow
                rango("Lote") = fila("Lote")
                rango("NPrecintaDesde") = fila("NPrecintaDesde")
                rango("NPrecintaHasta") = fila("NPrecintaHasta")
                rango("Cantidad") = DesgloseBase.ValorDoble(fila("NPrecintaHasta")) - DesgloseBase.ValorDoble(fila("NPrecintaDesde")) + 1
                rango("Nuevo") = False
                rangos.Rows.Add(rango)
            End If
        Next
        mRangoPrecintas = New DataView(rangos)
        mEsPrecinta = True
        Return tabla
    End Function

    ''' <summary>
    ''' A row the user added to the grid: it takes the article and warehouse of the breakdown, no stock,
    ''' the lot and location proposed when left empty, and the total shown is updated.
    ''' </summary>
    Protected Overridable Sub LoteRecordAdded(ByVal gridRow As Janus.Windows.GridEX.GridEXRow)
        Dim vista As DataRowView = TryCast(gridRow.DataRow, DataRowView)
        If vista IsNot Nothing Then
            Dim fila As DataRow = vista.Row
            If Length(fila("IDArticulo")) = 0 Then fila("IDArticulo") = mLote.IDArticulo
            If Length(fila("IDAlmacen")) = 0 Then fila("IDAlmacen") = mLote.IDAlmacen
            If Length(fila("StockFisico")) = 0 Then fila("StockFisico") = 0
            If Length(fila("Cantidad")) = 0 Then fila("Cantidad") = 0
            If Length(fila("Lote")) = 0 AndAlso Length(mValorPorDefectoLote) > 0 Then fila("Lote") = mValorPorDefectoLote
            If Length(fila("Ubicacion")) = 0 AndAlso Length(mValorPorDefectoUbicacion) > 0 Then fila("Ubicacion") = mValorPorDefectoUbicacion
        End If
        MostrarTotales()
    End Sub

#End Region

#Region " Desglose "

    Private Function Mostrar(ByVal desglose As CommonClasses.Lote, ByVal clave As String) As DialogResult
        RaiseEvent ShowLotesDialog(Me, New ShowDialogEventArgs(desglose))
        mLote = desglose
        If mLote.DataTable Is Nothing Then mLote.DataTable = LoadLote(mLote.IDArticulo, mLote.IDAlmacen).DataTable

        mTabla = GetDatatableLotes()
        DesgloseBase.AsegurarColumna(mTabla, "Cantidad", GetType(Double))
        DesgloseBase.AsegurarColumna(mTabla, "Cantidad2", GetType(Double))
        mTabla.AcceptChanges()
        mTabla.Columns("IDArticulo").DefaultValue = mLote.IDArticulo
        mTabla.Columns("IDAlmacen").DefaultValue = mLote.IDAlmacen
        mTabla.Columns("StockFisico").DefaultValue = 0
        ProponerValoresPorDefecto()

        Grid.DataSource = mTabla
        Grid.RetrieveStructure()
        ConfigurarGrid()
        ConfigurarSeguimiento()
        lblArticulo.Text = ExpertisApp.Traslate("Artículo") & ": " & mLote.IDArticulo
        lblAlmacen.Text = ExpertisApp.Traslate("Almacén") & ": " & mLote.IDAlmacen
        MostrarTotales()

        Dim resultado As DialogResult = MyBase.ShowDialog()
        If resultado = System.Windows.Forms.DialogResult.OK Then
            mLote.DataTable = mTabla
            If clave IsNot Nothing Then mLoteCollection.Add(mLote, clave)
            If mEsSeguimiento Then GuardarSeguimiento()
        End If
        RaiseEvent ReturningData(Me, New ReturningLoteDataEventArgs(resultado, mLote, mSeguimiento))
        RaiseEvent CloseLotesDialog(Me, EventArgs.Empty)
        Return resultado
    End Function

    ''' <summary>For an entry with nothing broken down yet, the lot proposed takes the quantity proposed.</summary>
    Private Sub ProponerValoresPorDefecto()
        If [Shared].EsSalida(mClaseMovimiento) OrElse Length(mValorPorDefectoLote) = 0 Then Return
        For Each fila As DataRow In mTabla.Rows
            If DesgloseBase.ValorDoble(fila("Cantidad")) <> 0 Then Return
        Next
        Dim cantidad As Double = If(mValorPorDefectoCantidad.HasValue, mValorPorDefectoCantidad.Value, mLote.Cantidad)
        Dim propuesta As DataRow = Nothing
        For Each fila As DataRow In mTabla.Rows
            If String.Compare(fila("Lote") & String.Empty, mValorPorDefectoLote, True) = 0 AndAlso _
               String.Compare(fila("Ubicacion") & String.Empty, mValorPorDefectoUbicacion & String.Empty, True) = 0 Then
                propuesta = fila
                Exit For
            End If
        Next
        If propuesta Is Nothing Then
            propuesta = mTabla.NewRow
            propuesta("IDArticulo") = mLote.IDArticulo
            propuesta("IDAlmacen") = mLote.IDAlmacen
            propuesta("Lote") = mValorPorDefectoLote
            If Length(mValorPorDefectoUbicacion) > 0 Then propuesta("Ubicacion") = mValorPorDefectoUbicacion
            propuesta("StockFisico") = 0
            mTabla.Rows.Add(propuesta)
        End If
        propuesta("Cantidad") = cantidad
        If mValorPorDefectoCantidad2.HasValue Then
            propuesta("Cantidad2") = mValorPorDefectoCantidad2.Value
        ElseIf mLote.TieneCantidad2 Then
            propuesta("Cantidad2") = mLote.ValorCantidad2
        End If
    End Sub

    Private Sub ProponerDatosRefresco(ByVal desglose As CommonClasses.Lote)
        If Not mDatosRefresco.Columns.Contains("Lote") OrElse Not mDatosRefresco.Columns.Contains("Cantidad") Then Return
        Dim conUbicacion As Boolean = mDatosRefresco.Columns.Contains("Ubicacion")
        For Each dato As DataRow In mDatosRefresco.Rows
            If dato.RowState = DataRowState.Deleted Then Continue For
            For Each fila As DataRow In desglose.DataTable.Rows
                If fila.RowState = DataRowState.Deleted Then Continue For
                If String.Compare(fila("Lote") & String.Empty, dato("Lote") & String.Empty, True) = 0 AndAlso _
                   (Not conUbicacion OrElse String.Compare(fila("Ubicacion") & String.Empty, dato("Ubicacion") & String.Empty, True) = 0) Then
                    fila("Cantidad") = DesgloseBase.ValorDoble(dato("Cantidad"))
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub AplicarClaseMovimiento()
        Dim entrada As Boolean = Not [Shared].EsSalida(mClaseMovimiento)
        Grid.AllowAddNew = If(entrada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        Grid.AllowDelete = If(entrada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
    End Sub

    Private Shared Function TieneRangosPrecinta(ByVal tabla As DataTable) As Boolean
        If tabla Is Nothing OrElse Not tabla.Columns.Contains("NPrecintaDesde") Then Return False
        For Each fila As DataRow In tabla.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso Length(fila("NPrecintaDesde")) > 0 Then Return True
        Next
        Return False
    End Function

    Private Sub ConfigurarGrid()
        Dim segunda As Boolean = mLote.TieneCantidad2
        Dim articulos As New List(Of String)
        For Each fila As DataRow In mTabla.Rows
            Dim art As String = fila("IDArticulo") & String.Empty
            If Not articulos.Contains(art) Then articulos.Add(art)
        Next
        For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
            col.Visible = False
            col.EditType = Janus.Windows.GridEX.EditType.NoEdit
        Next
        Columna("IDArticulo", "Artículo", articulos.Count > 1, False)
        Columna("Lote", "Lote", True, True)
        Columna("Ubicacion", "Ubicación", True, True)
        Columna("FechaCaducidad", "Caducidad", True, True)
        Columna("StockFisico", "Stock", True, False)
        Columna("StockFisico2", "Stock 2ª Ud.", segunda, False)
        Columna("Cantidad", "Cantidad", True, True)
        Columna("Cantidad2", "Cantidad 2ª Ud.", segunda, True)
        If mEsPrecinta Then
            Columna("SeriePrecinta", "Serie precinta", True, True)
            Columna("NDesdePrecinta", "Precinta desde (stock)", True, True)
            Columna("NHastaPrecinta", "Precinta hasta (stock)", True, True)
            Columna("NDesde", "Desde", True, True)
            Columna("NHasta", "Hasta", True, True)
        End If
    End Sub

    Private Sub Columna(ByVal clave As String, ByVal titulo As String, ByVal visible As Boolean, ByVal editable As Boolean)
        Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.RootTable.Columns(clave)
        If col Is Nothing Then Return
        col.Caption = ExpertisApp.Traslate(titulo)
        col.Visible = visible
        col.EditType = If(editable, Janus.Windows.GridEX.EditType.TextBox, Janus.Windows.GridEX.EditType.NoEdit)
    End Sub

    Private Sub MostrarTotales()
        If mLote Is Nothing Then Return
        lblCantidad.Text = ExpertisApp.Traslate("Cantidad") & ": " & mLote.Cantidad.ToString("#,##0.####")
        lblAsignada.Text = ExpertisApp.Traslate("Desglosado") & ": " & SumaCantidad(False).ToString("#,##0.####")
    End Sub

    ''' <summary>The value of a column in the current line of DataSource (Nothing when there is none).</summary>
    Private Function ValorOrigen(ByVal columna As String) As Object
        If mDataSource Is Nothing OrElse Length(columna) = 0 Then Return Nothing
        If mDataSource.RootTable.Columns(columna) IsNot Nothing Then Return mDataSource.GetValue(columna)
        Dim fila As Janus.Windows.GridEX.GridEXRow = mDataSource.GetRow()
        If fila Is Nothing Then Return Nothing
        Dim vista As DataRowView = TryCast(fila.DataRow, DataRowView)
        If vista IsNot Nothing AndAlso vista.Row.Table.Columns.Contains(columna) Then Return vista(columna)
        Return Nothing
    End Function

    Private Function ExisteEnOrigen(ByVal columna As String) As Boolean
        If mDataSource Is Nothing Then Return False
        If mDataSource.RootTable.Columns(columna) IsNot Nothing Then Return True
        Dim fila As Janus.Windows.GridEX.GridEXRow = mDataSource.GetRow()
        If fila Is Nothing Then Return False
        Dim vista As DataRowView = TryCast(fila.DataRow, DataRowView)
        Return vista IsNot Nothing AndAlso vista.Row.Table.Columns.Contains(columna)
    End Function

    Private Shared Function Length(ByVal valor As Object) As Integer
        Return Cyrinex.Expertis.Engine.[Global].Length(valor)
    End Function

#End Region

#Region " Seguimiento "

    Private Sub ConfigurarSeguimiento()
        pnlSeguimiento.Visible = mEsSeguimiento
        If Not mEsSeguimiento Then Return
        mTablaSeguimiento = New DataTable("Seguimiento")
        mTablaSeguimiento.Columns.Add("Lote", GetType(String))
        mTablaSeguimiento.Columns.Add("NPallet", GetType(String))
        mTablaSeguimiento.Columns.Add("Cantidad", GetType(Double)).DefaultValue = 0
        mTablaSeguimiento.Columns.Add("NDesde", GetType(Double))
        mTablaSeguimiento.Columns.Add("NHasta", GetType(Double))
        GridSeguimiento.DataSource = mTablaSeguimiento
        GridSeguimiento.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridSeguimiento.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        GridSeguimiento.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        For Each col As Janus.Windows.GridEX.GridEXColumn In GridSeguimiento.RootTable.Columns
            col.EditType = Janus.Windows.GridEX.EditType.TextBox
        Next
        GridSeguimiento.RootTable.Columns("NPallet").Caption = ExpertisApp.Traslate("Nº Palet")
    End Sub

    ''' <summary>
    ''' Adds the tracking rows typed in the dialog to Seguimiento, each tied to its lot (LoteRel) and to
    ''' the article, warehouse and location of that lot in the breakdown.
    ''' </summary>
    Private Sub GuardarSeguimiento()
        If mTablaSeguimiento Is Nothing Then Return
        If mSeguimiento Is Nothing Then
            mSeguimiento = New DataTable("Seguimiento")
            mSeguimiento.Columns.Add("LoteRel", GetType(String))
            mSeguimiento.Columns.Add("Lote", GetType(String))
            mSeguimiento.Columns.Add("IDArticulo", GetType(String))
            mSeguimiento.Columns.Add("IDAlmacen", GetType(String))
            mSeguimiento.Columns.Add("Ubicacion", GetType(String))
            mSeguimiento.Columns.Add("NPallet", GetType(String))
            mSeguimiento.Columns.Add("Cantidad", GetType(Double))
            mSeguimiento.Columns.Add("NDesde", GetType(Double))
            mSeguimiento.Columns.Add("NHasta", GetType(Double))
        End If
        For Each dato As DataRow In mTablaSeguimiento.Rows
            If dato.RowState = DataRowState.Deleted OrElse Length(dato("Lote")) = 0 Then Continue For
            Dim fila As DataRow = mSeguimiento.NewRow
            fila("LoteRel") = dato("Lote")
            fila("Lote") = dato("Lote")
            fila("IDArticulo") = mLote.IDArticulo
            fila("IDAlmacen") = mLote.IDAlmacen
            For Each loteFila As DataRow In mTabla.Rows
                If loteFila.RowState <> DataRowState.Deleted AndAlso String.Compare(loteFila("Lote") & String.Empty, dato("Lote") & String.Empty, True) = 0 Then
                    fila("IDArticulo") = loteFila("IDArticulo")
                    fila("IDAlmacen") = loteFila("IDAlmacen")
                    fila("Ubicacion") = loteFila("Ubicacion")
                    Exit For
                End If
            Next
            fila("NPallet") = dato("NPallet")
            fila("Cantidad") = DesgloseBase.ValorDoble(dato("Cantidad"))
            fila("NDesde") = dato("NDesde")
            fila("NHasta") = dato("NHasta")
            mSeguimiento.Rows.Add(fila)
        Next
    End Sub

#End Region

#Region " Eventos "

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Grid.UpdateData()
        If mEsSeguimiento Then GridSeguimiento.UpdateData()
        If ValidarResultado(mTabla) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>Spreads the line's quantity over the lots as Lote.RepartirCantidades does.</summary>
    Private Sub btnRepartir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRepartir.Click
        Grid.UpdateData()
        Dim reparto As New CommonClasses.Lote(mLote.IDArticulo, mLote.IDAlmacen, mTabla)
        reparto.Cantidad = mLote.Cantidad
        reparto.Cantidad2 = mLote.Cantidad2
        reparto.RepartirCantidades(mClaseMovimiento)
        If mEsPrecinta Then
            For Each fila As DataRow In mTabla.Rows
                If fila.RowState <> DataRowState.Deleted Then ProponerRangoPrecinta(fila)
            Next
        End If
        Grid.Refetch()
        MostrarTotales()
    End Sub

    Private Sub Grid_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.RecordAdded
        Dim fila As Janus.Windows.GridEX.GridEXRow = Grid.GetRow()
        If fila IsNot Nothing Then LoteRecordAdded(fila)
    End Sub

    ''' <summary>Lot, location, expiry and the seal range in stock can only be typed on rows added in the dialog.</summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "Lote", "Ubicacion", "FechaCaducidad", "SeriePrecinta", "NDesdePrecinta", "NHastaPrecinta"
                Dim fila As Janus.Windows.GridEX.GridEXRow = Grid.GetRow()
                If fila IsNot Nothing AndAlso fila.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Dim vista As DataRowView = TryCast(fila.DataRow, DataRowView)
                    If vista IsNot Nothing AndAlso vista.Row.RowState <> DataRowState.Added AndAlso vista.Row.RowState <> DataRowState.Detached Then e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the seal ranges and quantities in step: a range typed gives the quantity it counts, a
    ''' quantity in a lot of seals proposes the range from the first seal in stock.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Dim actual As Janus.Windows.GridEX.GridEXRow = Grid.GetRow()
        If mEsPrecinta AndAlso actual IsNot Nothing Then
            Dim vista As DataRowView = TryCast(actual.DataRow, DataRowView)
            If vista IsNot Nothing Then
                Select Case e.Column.Key
                    Case "NDesde", "NHasta"
                        If Length(Grid.GetValue("NDesde")) > 0 AndAlso Length(Grid.GetValue("NHasta")) > 0 Then
                            Grid.SetValue("Cantidad", DesgloseBase.ValorDoble(Grid.GetValue("NHasta")) - DesgloseBase.ValorDoble(Grid.GetValue("NDesde")) + 1)
                        End If
                    Case "Cantidad"
                        Dim cantidad As Double = Math.Abs(DesgloseBase.ValorDoble(Grid.GetValue("Cantidad")))
                        Dim desde As Object = Grid.GetValue("NDesde")
                        If Length(desde) = 0 Then desde = Grid.GetValue("NDesdePrecinta")
                        If cantidad > 0 AndAlso Length(desde) > 0 Then
                            Grid.SetValue("NDesde", desde)
                            Grid.SetValue("NHasta", DesgloseBase.ValorDoble(desde) + cantidad - 1)
                        End If
                End Select
            End If
        End If
        MostrarTotales()
    End Sub

    Private Sub Grid_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.RecordUpdated
        MostrarTotales()
    End Sub

    Private Sub ProponerRangoPrecinta(ByVal fila As DataRow)
        Dim cantidad As Double = Math.Abs(DesgloseBase.ValorDoble(fila("Cantidad")))
        If cantidad > 0 AndAlso Length(fila("NDesdePrecinta")) > 0 Then
            fila("NDesde") = fila("NDesdePrecinta")
            fila("NHasta") = DesgloseBase.ValorDoble(fila("NDesdePrecinta")) + cantidad - 1
        ElseIf cantidad = 0 Then
            fila("NDesde") = DBNull.Value
            fila("NHasta") = DBNull.Value
        End If
    End Sub

    ''' <summary>A new tracking row takes the lot of the current row of the breakdown.</summary>
    Private Sub GridSeguimiento_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles GridSeguimiento.RecordAdded
        Dim fila As Janus.Windows.GridEX.GridEXRow = GridSeguimiento.GetRow()
        If fila Is Nothing Then Return
        Dim vista As DataRowView = TryCast(fila.DataRow, DataRowView)
        If vista Is Nothing OrElse Length(vista("Lote")) > 0 Then Return
        Dim actual As Janus.Windows.GridEX.GridEXRow = Grid.GetRow()
        If actual IsNot Nothing AndAlso actual.RowType = Janus.Windows.GridEX.RowType.Record Then
            vista.Row("Lote") = actual.Cells("Lote").Value
        End If
    End Sub

#End Region

End Class
