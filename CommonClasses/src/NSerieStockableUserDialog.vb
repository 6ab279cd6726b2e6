''' <summary>
''' Dialog that gives the serial numbers of the units a document line moves. The screen binds it to its
''' lines grid (DataSource, DataSchema); ShowDialog(ids) reads the current line and shows the line's
''' breakdown kept in SerieCollection, or a new one:
''' - with UsarColumnaSeleccion, the serials of the article in stock (tbArticuloNSerie) that meet Filtro,
'''   only those of the line's warehouse when FiltroPorAlmacen, to be ticked in the Seleccion column;
'''   a serial ticked takes the state ValorPorDefectoSeleccionEstado (IDEstadoActivo);
''' - without it, the serials to be typed (entries): one row per unit, each a serial that does not
'''   exist yet for the article, or that exists and meets Filtro (a serial written off coming back).
''' ShowLotesDialog lets the screen complete the breakdown first. On Aceptar the number of serials must
''' match the units of the line (see [Shared].RecuentoObligatorio); the breakdown is kept in
''' SerieCollection under the ids.
''' </summary>
Public Class NSerieStockableUserDialog

    Public Event ShowLotesDialog(ByVal sender As Object, ByVal e As ShowDialogEventArgs)

    Private mClaseMovimiento As [Shared].ClaseMovimiento = [Shared].ClaseMovimiento.Salida
    Private mDataSource As Janus.Windows.GridEX.GridEX
    Private ReadOnly mDataSchema As New DesgloseDataSchema
    Private ReadOnly mSerieCollection As New NSerieCollection
    Private mUsarColumnaSeleccion As Boolean = True
    Private mValorPorDefectoSeleccionEstado As String
    Private ReadOnly mFiltro As New Filter
    Private mFiltroPorAlmacen As Boolean = True
    Private mModoRecuentoSalidas As [Shared].ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Normal
    ' Operator given to the serials typed (entries).
    Protected mIDOperario As String

    Private mSerie As NSerie
    Private mTabla As DataTable
    Private mEntrada As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    ''' <summary>The class of movement of the lines, shown with the warehouse (exit or entry of stock).</summary>
    Public Property ClaseMovimiento() As [Shared].ClaseMovimiento
        Get
            Return mClaseMovimiento
        End Get
        Set(ByVal value As [Shared].ClaseMovimiento)
            mClaseMovimiento = value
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
    Public ReadOnly Property SerieCollection() As NSerieCollection
        Get
            Return mSerieCollection
        End Get
    End Property

    ''' <summary>True: the serials in stock are ticked; False: the serials are typed.</summary>
    Public Property UsarColumnaSeleccion() As Boolean
        Get
            Return mUsarColumnaSeleccion
        End Get
        Set(ByVal value As Boolean)
            mUsarColumnaSeleccion = value
        End Set
    End Property

    ''' <summary>State (IDEstadoActivo) the serials picked or typed take; none when empty.</summary>
    Public Property ValorPorDefectoSeleccionEstado() As String
        Get
            Return mValorPorDefectoSeleccionEstado
        End Get
        Set(ByVal value As String)
            mValorPorDefectoSeleccionEstado = value
        End Set
    End Property

    ''' <summary>Condition on the serials offered (ticking), or on the existing serials that may be typed again.</summary>
    Public ReadOnly Property Filtro() As Filter
        Get
            Return mFiltro
        End Get
    End Property

    ''' <summary>When True only the serials in the line's warehouse are offered.</summary>
    Public Property FiltroPorAlmacen() As Boolean
        Get
            Return mFiltroPorAlmacen
        End Get
        Set(ByVal value As Boolean)
            mFiltroPorAlmacen = value
        End Set
    End Property

    Public Property ModoRecuentoSalidas() As [Shared].ModoRecuentoSalidas
        Get
            Return mModoRecuentoSalidas
        End Get
        Set(ByVal value As [Shared].ModoRecuentoSalidas)
            mModoRecuentoSalidas = value
        End Set
    End Property

#End Region

#Region " Métodos públicos "

    ''' <summary>
    ''' Gives the serials of the current line of DataSource. The ids name the line in SerieCollection;
    ''' its article, warehouse and quantity are read through DataSchema.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ParamArray ids() As Object) As DialogResult
        Dim clave As String = NSerieCollection.Clave(ids)
        Dim articulo As String = ValorOrigen(mDataSchema.IDArticulo) & String.Empty
        Dim almacen As String = ValorOrigen(mDataSchema.IDAlmacen) & String.Empty
        If articulo.Length = 0 OrElse almacen.Length = 0 Then
            ExpertisApp.GenerateMessage("La línea ha de tener artículo y almacén para indicar sus números de serie.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return System.Windows.Forms.DialogResult.Cancel
        End If

        Dim desglose As NSerie = mSerieCollection(clave)
        If desglose Is Nothing OrElse String.Compare(desglose.IDArticulo, articulo, True) <> 0 OrElse String.Compare(desglose.IDAlmacen, almacen, True) <> 0 Then
            If mUsarColumnaSeleccion Then
                desglose = New NSerie(articulo, almacen, mFiltro, mFiltroPorAlmacen)
            Else
                desglose = New NSerie(articulo, almacen)
            End If
        End If
        desglose.Cantidad = DesgloseBase.ValorDoble(ValorOrigen(mDataSchema.Cantidad))
        Return Mostrar(desglose, clave)
    End Function

    ''' <summary>Gives the serials of the given breakdown (not bound to a line, not kept in SerieCollection).</summary>
    Public Overloads Function ShowDialog(ByVal serie As NSerie) As DialogResult
        Return Mostrar(serie, Nothing)
    End Function

#End Region

#Region " Desglose "

    Private Function Mostrar(ByVal desglose As NSerie, ByVal clave As String) As DialogResult
        RaiseEvent ShowLotesDialog(Me, New ShowDialogEventArgs(desglose))
        mSerie = desglose
        mEntrada = Not mUsarColumnaSeleccion
        mTabla = desglose.DataTable.Copy()
        mTabla.AcceptChanges()

        With mTabla.Columns
            .Item("IDArticulo").DefaultValue = desglose.IDArticulo
            .Item("IDAlmacen").DefaultValue = desglose.IDAlmacen
            If .Contains("Disponible") Then .Item("Disponible").DefaultValue = True
            If .Contains("Baja") Then .Item("Baja").DefaultValue = False
            If Length(mValorPorDefectoSeleccionEstado) > 0 Then .Item("IDEstadoActivo").DefaultValue = mValorPorDefectoSeleccionEstado
            If Length(mIDOperario) > 0 Then .Item("IDOperario").DefaultValue = mIDOperario
        End With

        If mEntrada Then
            ' An entry lists only the serials typed: one row per unit while none is typed yet.
            For Each fila As DataRow In mTabla.Select()
                If Not NSerie.EsSeleccionada(fila) Then fila.Delete()
            Next
            mTabla.AcceptChanges()
            mTabla.Columns("Seleccion").DefaultValue = True
            If mTabla.Rows.Count = 0 Then
                For i As Integer = 1 To Unidades()
                    mTabla.Rows.Add(mTabla.NewRow())
                Next
            End If
        End If

        Grid.AllowAddNew = If(mEntrada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        Grid.AllowDelete = If(mEntrada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid.DataSource = mTabla
        Grid.RetrieveStructure()
        ConfigurarGrid()
        lblArticulo.Text = ExpertisApp.Traslate("Artículo") & ": " & desglose.IDArticulo
        lblAlmacen.Text = ExpertisApp.Traslate("Almacén") & ": " & desglose.IDAlmacen & " (" & _
                          ExpertisApp.Traslate(If([Shared].EsSalida(mClaseMovimiento), "salida de stock", "entrada en stock")) & ")"
        MostrarTotales()

        Dim resultado As DialogResult = MyBase.ShowDialog()
        If resultado = System.Windows.Forms.DialogResult.OK Then
            desglose.DataTable = mTabla
            If clave IsNot Nothing Then mSerieCollection.Add(desglose, clave)
        End If
        Return resultado
    End Function

    ''' <summary>The units the line moves: its quantity without sign, rounded.</summary>
    Private Function Unidades() As Integer
        Return CInt(Math.Round(Math.Abs(mSerie.Cantidad)))
    End Function

    Private Function Seleccionadas() As Integer
        Dim n As Integer
        For Each fila As DataRow In mTabla.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso NSerie.EsSeleccionada(fila) Then n += 1
        Next
        Return n
    End Function

    Private Function Validar() As Boolean
        If mEntrada AndAlso Not ValidarEntrada() Then Return False
        If [Shared].RecuentoObligatorio(mModoRecuentoSalidas) AndAlso Seleccionadas() <> Unidades() Then
            ExpertisApp.GenerateMessage("Se han indicado | números de serie y la línea mueve | unidades.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Seleccionadas(), Unidades())
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Every serial typed is given once, and is new for the article or an existing one that meets
    ''' Filtro.
    ''' </summary>
    Private Function ValidarEntrada() As Boolean
        Dim series As New List(Of String)
        For Each fila As DataRow In mTabla.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            Dim serie As String = (fila("NSerie") & String.Empty).Trim()
            If serie.Length = 0 Then
                ExpertisApp.GenerateMessage("Falta el número de serie de alguna unidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            For Each otra As String In series
                If String.Compare(otra, serie, True) = 0 Then
                    ExpertisApp.GenerateMessage("El número de serie | está repetido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, serie)
                    Return False
                End If
            Next
            series.Add(serie)
        Next
        If series.Count = 0 Then Return True

        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", mSerie.IDArticulo))
        Dim enLista As New Filter(FilterUnionOperator.Or)
        For Each serie As String In series
            enLista.Add(New StringFilterItem("NSerie", serie))
        Next
        f.Add(enLista)
        Dim motor As New DataEngine
        Dim existentes As DataTable = motor.Filter(NSerie.cnTablaSeries, f)
        If existentes.Rows.Count = 0 Then Return True

        Dim admitidas As New List(Of String)
        If mFiltro.Count > 0 Then
            For Each fila As DataRow In existentes.Select(mFiltro.Compose(New AdoFilterComposer))
                admitidas.Add((fila("NSerie") & String.Empty).ToUpperInvariant())
            Next
        End If
        For Each fila As DataRow In existentes.Rows
            Dim serie As String = fila("NSerie") & String.Empty
            If Not admitidas.Contains(serie.ToUpperInvariant()) Then
                ExpertisApp.GenerateMessage("El número de serie | ya existe para el artículo |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, serie, mSerie.IDArticulo)
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub ConfigurarGrid()
        For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
            col.Visible = False
            col.EditType = Janus.Windows.GridEX.EditType.NoEdit
        Next
        Columna("Seleccion", "Sel.", Not mEntrada, Janus.Windows.GridEX.EditType.CheckBox)
        Columna("NSerie", "Nº Serie", True, If(mEntrada, Janus.Windows.GridEX.EditType.TextBox, Janus.Windows.GridEX.EditType.NoEdit))
        Columna("IDAlmacen", "Almacén", Not mEntrada, Janus.Windows.GridEX.EditType.NoEdit)
        Columna("Ubicacion", "Ubicación", True, If(mEntrada, Janus.Windows.GridEX.EditType.TextBox, Janus.Windows.GridEX.EditType.NoEdit))
        Columna("IDEstadoActivo", "Estado", True, Janus.Windows.GridEX.EditType.TextBox)
        Columna("IDOperario", "Operario", True, If(mEntrada, Janus.Windows.GridEX.EditType.TextBox, Janus.Windows.GridEX.EditType.NoEdit))
        Columna("Disponible", "Disponible", Not mEntrada, Janus.Windows.GridEX.EditType.NoEdit)
        Columna("Baja", "Baja", Not mEntrada, Janus.Windows.GridEX.EditType.NoEdit)
    End Sub

    Private Sub Columna(ByVal clave As String, ByVal titulo As String, ByVal visible As Boolean, ByVal edicion As Janus.Windows.GridEX.EditType)
        Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.RootTable.Columns(clave)
        If col Is Nothing Then Return
        col.Caption = ExpertisApp.Traslate(titulo)
        col.Visible = visible
        col.EditType = edicion
    End Sub

    Private Sub MostrarTotales()
        If mSerie Is Nothing Then Return
        lblCantidad.Text = ExpertisApp.Traslate("Unidades") & ": " & Unidades().ToString()
        lblAsignada.Text = ExpertisApp.Traslate("Números de serie") & ": " & Seleccionadas().ToString()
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

    Private Shared Function Length(ByVal valor As Object) As Integer
        Return Cyrinex.Expertis.Engine.[Global].Length(valor)
    End Function

#End Region

#Region " Eventos "

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Grid.UpdateData()
        If Validar() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>A serial ticked takes the state the movement gives; one unticked gets back the state it had.</summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        If e.Column.Key = "Seleccion" AndAlso Not mEntrada Then
            Dim actual As Janus.Windows.GridEX.GridEXRow = Grid.GetRow()
            Dim vista As DataRowView = If(actual Is Nothing, Nothing, TryCast(actual.DataRow, DataRowView))
            If vista IsNot Nothing Then
                Dim marcada As Boolean = CBool(If(IsDBNull(Grid.GetValue("Seleccion")), False, Grid.GetValue("Seleccion")))
                If marcada AndAlso Length(mValorPorDefectoSeleccionEstado) > 0 Then
                    Grid.SetValue("IDEstadoActivo", mValorPorDefectoSeleccionEstado)
                ElseIf Not marcada AndAlso vista.Row.HasVersion(DataRowVersion.Original) Then
                    Grid.SetValue("IDEstadoActivo", vista.Row("IDEstadoActivo", DataRowVersion.Original))
                End If
            End If
        End If
        MostrarTotales()
    End Sub

    Private Sub Grid_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.RecordUpdated
        MostrarTotales()
    End Sub

    Private Sub Grid_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.RecordAdded
        MostrarTotales()
    End Sub

#End Region

End Class

''' <summary>
''' The serial dialog for entries: by default the serials are typed (UsarColumnaSeleccion False), and
''' IDOperario is the operator given to each serial typed.
''' </summary>
Public Class NSerieStockableUserDialogIN
    Inherits NSerieStockableUserDialog

    Public Sub New()
        MyBase.New()
        Me.UsarColumnaSeleccion = False
    End Sub

    Public Property IDOperario() As String
        Get
            Return mIDOperario
        End Get
        Set(ByVal value As String)
            mIDOperario = value
        End Set
    End Property

End Class
