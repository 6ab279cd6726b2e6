''' <summary>
''' What the cellar operation control (005 BdgCtrlOperacion) and its screens ask of the business while
''' an operation is being written: the data of a deposit put on a line (its capacity, occupancy and the
''' wine it holds), the wines of a deposit, the quantity of a line in the deposit's unit, the
''' occupancy of a wine in its deposit, the wine state a destination takes, the date of an operation,
''' the business rules of an operation's lines, the costs (materials, labour, centres, sundries) and
''' analyses an operation type imputes to a destination wine, and the lots and deposits of a work
''' order that a cellar operation takes its wines from and puts them into.
''' </summary>
Public Class BdgGeneral

    ''' <summary>The unit of the litres (parameter UDCAMPOLT).</summary>
    Private Const cnParamUdLitros As String = "UDCAMPOLT"

#Region "Depósitos"

    ''' <summary>
    ''' A deposit put on an operation's line, and what comes back for the line: the deposit's capacity,
    ''' unit and occupancy, the wine it holds (IDVino, item, lot, barrel, date; Guid.Empty when it is
    ''' empty) and its wines (dtOperacionVinoPlanOrigen), the quantity of the line in the item's unit,
    ''' in the deposit's unit (QDeposito) and in litres. Origen: the origin line's wine, whose item an
    ''' empty destination takes.
    ''' </summary>
    <Serializable()> Public Class DataOperacionDeposito
        Public IDDeposito As String
        Public IDTipoOperacion As String
        Public IDArticulo As String
        Public DescArticulo As String
        Public IDUDMedida As String
        Public IDBarrica As String
        Public Lote As String
        Public Ocupacion As Double
        Public TotalPendiente As Double
        Public Cantidad As Double
        Public CantidadOriginal As Double
        Public Capacidad As Double
        Public IDUDDeposito As String
        Public QDeposito As Double
        Public Litros As Double
        Public FechaVino As Object = DBNull.Value
        Public IDVino As Guid = Guid.Empty
        Public Origen As DataOperacionDeposito
        Public dtOperacionVinoPlanOrigen As DataTable
    End Class

    ''' <summary>
    ''' The deposit's data for a line (see DataOperacionDeposito). The line keeps the item it names
    ''' when the deposit holds a wine of it; else it takes the deposit's first wine, or for an empty
    ''' deposit the origin's item. A quantity given stays; else the line takes what the wine has in
    ''' the deposit, or for an empty deposit its free capacity (no more than the quantity pending,
    ''' when there is one).
    ''' </summary>
    <Task()> Public Shared Function CambioDatosDeposito(ByVal data As DataOperacionDeposito, ByVal services As ServiceProvider) As DataOperacionDeposito
        Dim drDep As DataRow = FilaDeposito(data.IDDeposito)
        data.Capacidad = Nz(drDep("Capacidad"), 0)
        data.IDUDDeposito = drDep("IDUDMedida") & String.Empty
        data.Ocupacion = Nz(drDep("Ocupacion"), 0)

        data.dtOperacionVinoPlanOrigen = ObtenerVinoDeposito(data.IDDeposito)
        Dim drVino As DataRow = Nothing
        For Each dr As DataRow In data.dtOperacionVinoPlanOrigen.Rows
            If Length(data.IDArticulo) = 0 OrElse dr("IDArticulo") & String.Empty = data.IDArticulo Then
                drVino = dr
                Exit For
            End If
        Next
        If drVino Is Nothing AndAlso data.dtOperacionVinoPlanOrigen.Rows.Count > 0 Then drVino = data.dtOperacionVinoPlanOrigen.Rows(0)

        Dim dblEnDeposito As Double
        If Not drVino Is Nothing Then
            data.IDVino = CType(drVino("IDVino"), Guid)
            data.IDArticulo = drVino("IDArticulo") & String.Empty
            data.DescArticulo = drVino("DescArticulo") & String.Empty
            data.Lote = drVino("Lote") & String.Empty
            data.IDBarrica = drVino("IDBarrica") & String.Empty
            data.FechaVino = drVino("Fecha")
            If Length(data.IDUDMedida) = 0 Then data.IDUDMedida = drVino("IDUDMedida") & String.Empty
            dblEnDeposito = Nz(drVino("Cantidad"), 0)
        Else
            data.IDVino = Guid.Empty
            data.Lote = String.Empty
            data.FechaVino = DBNull.Value
            If Not data.Origen Is Nothing Then
                If Length(data.IDArticulo) = 0 Then data.IDArticulo = data.Origen.IDArticulo
                If Length(data.DescArticulo) = 0 Then data.DescArticulo = data.Origen.DescArticulo
                If Length(data.IDUDMedida) = 0 Then data.IDUDMedida = data.Origen.IDUDMedida
                If Length(data.IDBarrica) = 0 Then data.IDBarrica = data.Origen.IDBarrica
            End If
        End If

        If data.Cantidad = 0 Then
            Dim dblFactor As Double = Factor(data.IDArticulo, data.IDUDDeposito, data.IDUDMedida, services)
            If Not drVino Is Nothing Then
                data.Cantidad = dblEnDeposito * dblFactor
            Else
                data.Cantidad = Math.Max(data.Capacidad - data.Ocupacion, 0) * dblFactor
                If data.TotalPendiente > 0 Then data.Cantidad = Math.Min(data.Cantidad, data.TotalPendiente)
            End If
        End If

        data.QDeposito = data.Cantidad * Factor(data.IDArticulo, data.IDUDMedida, data.IDUDDeposito, services)
        data.Litros = data.Cantidad * Factor(data.IDArticulo, data.IDUDMedida, UdLitros(), services)
        Return data
    End Function

    ''' <summary>
    ''' The wines a deposit holds (tbBdgDepositoVino), one row each: IDVino, IDDeposito, IDArticulo,
    ''' DescArticulo, IDUDMedida (the item's unit), Lote, IDBarrica, Fecha, IDEstadoVino, NOperacion
    ''' and Cantidad (in the deposit's unit). Empty for an empty deposit or none given.
    ''' </summary>
    Public Shared Function ObtenerVinoDeposito(ByVal IDDeposito As String) As DataTable
        Dim dt As New DataTable("VinoDeposito")
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("IDDeposito", GetType(String))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        dt.Columns.Add("IDUDMedida", GetType(String))
        dt.Columns.Add("Lote", GetType(String))
        dt.Columns.Add("IDBarrica", GetType(String))
        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("IDEstadoVino", GetType(String))
        dt.Columns.Add("NOperacion", GetType(String))
        dt.Columns.Add("Cantidad", GetType(Double))
        If Length(IDDeposito) = 0 Then Return dt

        Dim dtDV As DataTable = New BdgDepositoVino().Filter(New FilterItem("IDDeposito", FilterOperator.Equal, IDDeposito))
        For Each drDV As DataRow In dtDV.Rows
            Dim dtVino As DataTable = New BdgVino().SelOnPrimaryKey(drDV("IDVino"))
            If dtVino.Rows.Count = 0 Then Continue For
            Dim drVino As DataRow = dtVino.Rows(0)
            Dim dr As DataRow = dt.NewRow
            dr("IDVino") = drDV("IDVino")
            dr("IDDeposito") = IDDeposito
            dr("IDArticulo") = drVino("IDArticulo")
            dr("Lote") = drVino("Lote")
            If dtVino.Columns.Contains("IDBarrica") Then dr("IDBarrica") = drVino("IDBarrica")
            If dtVino.Columns.Contains("Fecha") Then dr("Fecha") = drVino("Fecha")
            If dtVino.Columns.Contains("IDEstadoVino") Then dr("IDEstadoVino") = drVino("IDEstadoVino")
            If dtVino.Columns.Contains("NOperacion") Then dr("NOperacion") = drVino("NOperacion")
            dr("Cantidad") = Nz(drDV("Cantidad"), 0)
            If Length(drVino("IDArticulo")) > 0 Then
                Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drVino("IDArticulo"))
                If dtArt.Rows.Count > 0 Then
                    dr("DescArticulo") = dtArt.Rows(0)("DescArticulo")
                    dr("IDUDMedida") = dtArt.Rows(0)("IDUDInterna")
                End If
            End If
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>An item's quantity in a unit, and the deposit it goes into.</summary>
    <Serializable()> Public Class StGetQDeposito
        Public IDArticulo As String
        Public IDDeposito As String
        Public IDUdMedida As String
        Public Cantidad As Double
    End Class

    ''' <summary>The quantity in the deposit's unit (as it is when the deposit has no unit or the factor is missing).</summary>
    <Task()> Public Shared Function GetQDeposito(ByVal data As StGetQDeposito, ByVal services As ServiceProvider) As Double
        Dim drDep As DataRow = FilaDeposito(data.IDDeposito)
        Return data.Cantidad * Factor(data.IDArticulo, data.IDUdMedida, drDep("IDUDMedida") & String.Empty, services)
    End Function

    ''' <summary>A wine of a deposit (IDVino; or, when Guid.Empty, the item, lot and barrel it is of) and the unit its occupancy is asked in.</summary>
    <Serializable()> Public Class DataCalculoOcupacion
        Public IDDeposito As String
        Public IDArticulo As String
        Public Lote As String
        Public IDBarrica As String
        Public IDUDMedida As String
        Public IDVino As Guid
        Public Sub New(ByVal IDDeposito As String, ByVal IDArticulo As String, ByVal Lote As String, ByVal IDBarrica As String, ByVal IDUDMedida As String, ByVal IDVino As Guid)
            Me.IDDeposito = IDDeposito
            Me.IDArticulo = IDArticulo
            Me.Lote = Lote
            Me.IDBarrica = IDBarrica
            Me.IDUDMedida = IDUDMedida
            Me.IDVino = IDVino
        End Sub
    End Class

    ''' <summary>
    ''' How much of the wine stands in the deposit (tbBdgDepositoVino), in the unit asked: the wine
    ''' given, or else every wine of the item and lot there (and of the barrel, when one is given).
    ''' 0 when there is none.
    ''' </summary>
    <Task()> Public Shared Function CalculoOcupacion(ByVal data As DataCalculoOcupacion, ByVal services As ServiceProvider) As Double
        Dim drDep As DataRow = FilaDeposito(data.IDDeposito)
        Dim dblCantidad As Double
        For Each dr As DataRow In ObtenerVinoDeposito(data.IDDeposito).Rows
            If data.IDVino <> Guid.Empty Then
                If CType(dr("IDVino"), Guid) = data.IDVino Then dblCantidad += Nz(dr("Cantidad"), 0)
            ElseIf dr("IDArticulo") & String.Empty = data.IDArticulo AndAlso dr("Lote") & String.Empty = data.Lote & String.Empty _
                   AndAlso (Length(data.IDBarrica) = 0 OrElse dr("IDBarrica") & String.Empty = data.IDBarrica) Then
                dblCantidad += Nz(dr("Cantidad"), 0)
            End If
        Next
        Return dblCantidad * Factor(data.IDArticulo, drDep("IDUDMedida") & String.Empty, data.IDUDMedida, services)
    End Function

    ''' <summary>An operation type and the origin lines (IDVino, IDEstadoVino) of the operation.</summary>
    <Serializable()> Public Class DataGetOperacionEstadoVino
        Public IDTipoOperacion As String
        Public dtOrigen As DataTable
        Public Sub New(ByVal IDTipoOperacion As String, ByVal dtOrigen As DataTable)
            Me.IDTipoOperacion = IDTipoOperacion
            Me.dtOrigen = dtOrigen
        End Sub
    End Class

    ''' <summary>
    ''' The state a destination wine takes: the operation type's (IDEstadoVino), else the first origin
    ''' line's state (its own, or its wine's), else none (an empty string).
    ''' </summary>
    <Task()> Public Shared Function GetOperacionEstadoVino(ByVal data As DataGetOperacionEstadoVino, ByVal services As ServiceProvider) As String
        If Length(data.IDTipoOperacion) > 0 Then
            Dim dtTipo As DataTable = New BdgTipoOperacion().SelOnPrimaryKey(data.IDTipoOperacion)
            If dtTipo.Rows.Count > 0 AndAlso Length(dtTipo.Rows(0)("IDEstadoVino")) > 0 Then Return CStr(dtTipo.Rows(0)("IDEstadoVino"))
        End If
        If Not data.dtOrigen Is Nothing Then
            For Each dr As DataRow In data.dtOrigen.Rows
                If dr.RowState = DataRowState.Deleted Then Continue For
                If data.dtOrigen.Columns.Contains("IDEstadoVino") AndAlso Length(dr("IDEstadoVino")) > 0 Then Return CStr(dr("IDEstadoVino"))
                If data.dtOrigen.Columns.Contains("IDVino") AndAlso Length(dr("IDVino")) > 0 Then
                    Dim dtVino As DataTable = New BdgVino().SelOnPrimaryKey(dr("IDVino"))
                    If dtVino.Rows.Count > 0 AndAlso Length(dtVino.Rows(0)("IDEstadoVino")) > 0 Then Return CStr(dtVino.Rows(0)("IDEstadoVino"))
                End If
            Next
        End If
        Return String.Empty
    End Function

#End Region

#Region "Fecha y reglas"

    ''' <summary>
    ''' The date an operation takes when its date is changed: a date without hour (picked from the
    ''' calendar) takes the present hour, so that the operations of one day keep the order they are
    ''' made in; a date with hour stays as it is.
    ''' </summary>
    <Task()> Public Shared Function CambioFecha(ByVal data As DateTime, ByVal services As ServiceProvider) As DateTime
        If data.TimeOfDay = TimeSpan.Zero Then
            Dim ahora As DateTime = DateTime.Now
            Return data.Date.Add(New TimeSpan(ahora.Hour, ahora.Minute, ahora.Second))
        End If
        Return data
    End Function

    ''' <summary>A line of an operation's entity (EntityName), the operation's header as context, and the new value of one column.</summary>
    <Serializable()> Public Class DataBRule
        Public Current As BusinessData
        Public Context As BusinessData
        Public EntityName As String
        Public ColumnName As String
        Public Value As Object
        Public Sub New(ByVal Current As BusinessData, ByVal Context As BusinessData, ByVal EntityName As String, ByVal ColumnName As String, ByVal Value As Object)
            Me.Current = Current
            Me.Context = Context
            Me.EntityName = EntityName
            Me.ColumnName = ColumnName
            Me.Value = Value
        End Sub
    End Class

    ''' <summary>The line after the business rules of its entity for the column's new value (Nothing when the entity has none).</summary>
    <Task()> Public Shared Function ApplyGeneralBRule(ByVal data As DataBRule, ByVal services As ServiceProvider) As BusinessData
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(data.EntityName)
        Return bo.ApplyBusinessRule(data.ColumnName, data.Value, data.Current, data.Context, services)
    End Function

#End Region

#Region "Imputaciones"

    ''' <summary>
    ''' A destination line of an operation: its id (the line the imputations hang from), item,
    ''' structure, litres and quantity.
    ''' </summary>
    <Serializable()> Public Class StDestino
        Public ID As Object
        Public IDArticulo As String
        Public IDEstructura As String
        Public Litros As Double
        Public Cantidad As Double
        Public Sub New(ByVal ID As Object, ByVal IDArticulo As String, ByVal IDEstructura As String, ByVal Litros As Double, ByVal Cantidad As Double)
            Me.ID = ID
            Me.IDArticulo = IDArticulo
            Me.IDEstructura = IDEstructura
            Me.Litros = Litros
            Me.Cantidad = Cantidad
        End Sub
    End Class

    ''' <summary>
    ''' What to impute to an operation's destination lines (LineaDestino): the operation type, the
    ''' operation, where it comes from, its date, which costs the operation imputes globally (those
    ''' are not imputed per line), the analysis to take and the work order (IDOrden, Cantidad) a line
    ''' makes. The result tables (Dt*) come back filled.
    ''' </summary>
    <Serializable()> Public Class StImputacion
        Public IDTipoOperacion As String
        Public NOperacion As String
        Public Origen As enumBdgOrigenOperacion
        Public Prevision As Boolean
        Public Fecha As Date
        Public ImputarMaterialesGlobales As Boolean
        Public ImputarMODGlobales As Boolean
        Public ImputarCentrosGlobales As Boolean
        Public ImputarVariosGlobales As Boolean
        Public IDAnalisis As String
        Public IDOrden As Integer
        Public Cantidad As Double
        Public LineaDestino As New List(Of StDestino)
        Public DtMateriales As DataTable
        Public DtMOD As DataTable
        Public DtCentros As DataTable
        Public DtVarios As DataTable
        Public DtAnalisis As DataTable
        Public DtAnalisisVariable As DataTable
        Public Sub New(ByVal IDTipoOperacion As String, ByVal NOperacion As String, ByVal Origen As enumBdgOrigenOperacion, ByVal Prevision As Boolean, ByVal Fecha As Date)
            Me.IDTipoOperacion = IDTipoOperacion
            Me.NOperacion = NOperacion
            Me.Origen = Origen
            Me.Prevision = Prevision
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>
    ''' The costs and analyses each destination line takes, as new rows tied to the line (IDRelacionado,
    ''' and IDVino / IDLineaOperacionVinoPlan, the line's id in a real and in a planned operation), each
    ''' with its own new id under the names the real and the planned tables give it:
    ''' - materials: the operation type's (tbBdgTipoOperacionMaterial, quantity per litre of the line)
    '''   and, for a line with a structure, its item's components (tbArticuloEstructura, quantity per
    '''   unit of the line); for a line of a work order, the order's components (tbOrdenEstructura,
    '''   quantity per unit made, by the quantity of the order) instead of the structure's;
    ''' - labour (tbBdgTipoOperacionMod: operator and time), centres (tbBdgTipoOperacionCentro: the time,
    '''   by the line's quantity when PorCantidad) and sundries (tbBdgTipoOperacionVarios: quantity);
    ''' - the analysis given, or else the operation type's: a header and one row per variable
    '''   (tbBdgAnalisisVariable).
    ''' Costs imputed globally give no lines. Without operation type only the structure's or order's
    ''' materials and the analysis given come.
    ''' </summary>
    <Task()> Public Shared Function Imputaciones(ByVal data As StImputacion, ByVal services As ServiceProvider) As StImputacion
        data.DtMateriales = TablaImputacion("IDVinoMaterial", "IDOperacionVinoPlanMaterial")
        data.DtMateriales.Columns.Add("IDArticulo", GetType(String))
        data.DtMateriales.Columns.Add("DescArticulo", GetType(String))
        data.DtMateriales.Columns.Add("Cantidad", GetType(Double))
        data.DtMOD = TablaImputacion("IDVinoMOD", "IDOperacionVinoPlanMOD")
        data.DtMOD.Columns.Add("IDOperario", GetType(String))
        data.DtMOD.Columns.Add("Tiempo", GetType(Double))
        data.DtCentros = TablaImputacion("IDVinoCentro", "IDOperacionVinoPlanCentro")
        data.DtCentros.Columns.Add("IDCentro", GetType(String))
        data.DtCentros.Columns.Add("Tiempo", GetType(Double))
        data.DtVarios = TablaImputacion("IDVinoVarios", "IDOperacionVinoPlanVarios")
        data.DtVarios.Columns.Add("IDVarios", GetType(String))
        data.DtVarios.Columns.Add("Cantidad", GetType(Double))
        data.DtAnalisis = TablaImputacion("IDVinoAnalisis", "IDOperacionVinoPlanAnalisis")
        data.DtAnalisis.Columns.Add("IDAnalisis", GetType(String))
        data.DtAnalisisVariable = TablaImputacion("IDVinoVariable", "IDOperacionVinoPlanVariable")
        data.DtAnalisisVariable.Columns.Add("IDVinoAnalisis", GetType(Guid))
        data.DtAnalisisVariable.Columns.Add("IDOperacionVinoPlanAnalisis", GetType(Guid))
        data.DtAnalisisVariable.Columns.Add("IDAnalisis", GetType(String))
        data.DtAnalisisVariable.Columns.Add("IDVariable", GetType(String))
        data.DtAnalisisVariable.Columns.Add("Valor", GetType(Double))

        Dim filtroTipo As New FilterItem("IDTipoOperacion", FilterOperator.Equal, data.IDTipoOperacion & String.Empty)
        Dim dtMat, dtMOD, dtCen, dtVar As DataTable
        Dim strIDAnalisis As String = data.IDAnalisis & String.Empty
        If Length(data.IDTipoOperacion) > 0 Then
            If Not data.ImputarMaterialesGlobales Then dtMat = New BdgTipoOperacionMaterial().Filter(filtroTipo)
            If Not data.ImputarMODGlobales Then dtMOD = New BdgTipoOperacionMod().Filter(filtroTipo)
            If Not data.ImputarCentrosGlobales Then dtCen = New BdgTipoOperacionCentro().Filter(filtroTipo)
            If Not data.ImputarVariosGlobales Then dtVar = New BdgTipoOperacionVarios().Filter(filtroTipo)
            If Length(strIDAnalisis) = 0 Then
                Dim dtTipo As DataTable = New BdgTipoOperacion().SelOnPrimaryKey(data.IDTipoOperacion)
                If dtTipo.Rows.Count > 0 Then strIDAnalisis = dtTipo.Rows(0)("IDAnalisis") & String.Empty
            End If
        End If
        Dim dtVariables As DataTable
        If Length(strIDAnalisis) > 0 Then dtVariables = New BdgAnalisisVariable().Filter(New FilterItem("IDAnalisis", FilterOperator.Equal, strIDAnalisis), "Orden")

        For Each linea As StDestino In data.LineaDestino
            If Not data.ImputarMaterialesGlobales Then
                If Not dtMat Is Nothing Then
                    For Each dr As DataRow In dtMat.Rows
                        NuevaImputacion(data, data.DtMateriales, linea, "IDArticulo", dr("IDArticulo"), "Cantidad", Nz(dr("Cantidad"), 0) * linea.Litros)
                    Next
                End If
                If data.IDOrden <> 0 Then
                    Dim dtOE As DataTable = New Produccion.OrdenEstructura().Filter(New NumberFilterItem("IDOrden", FilterOperator.Equal, data.IDOrden))
                    For Each dr As DataRow In dtOE.Rows
                        NuevaImputacion(data, data.DtMateriales, linea, "IDArticulo", dr("IDComponente"), "Cantidad", Nz(dr("Cantidad"), 0) * data.Cantidad)
                    Next
                ElseIf Length(linea.IDEstructura) > 0 AndAlso Length(linea.IDArticulo) > 0 Then
                    Dim f As New Filter
                    f.Add(New FilterItem("IDArticulo", FilterOperator.Equal, linea.IDArticulo))
                    f.Add(New FilterItem("IDEstructura", FilterOperator.Equal, linea.IDEstructura))
                    For Each dr As DataRow In New ArticuloEstructura().Filter(f).Rows
                        NuevaImputacion(data, data.DtMateriales, linea, "IDArticulo", dr("IDComponente"), "Cantidad", Nz(dr("Cantidad"), 0) * linea.Cantidad)
                    Next
                End If
            End If
            If Not dtMOD Is Nothing Then
                For Each dr As DataRow In dtMOD.Rows
                    NuevaImputacion(data, data.DtMOD, linea, "IDOperario", dr("IDOperario"), "Tiempo", Nz(dr("Tiempo"), 0))
                Next
            End If
            If Not dtCen Is Nothing Then
                For Each dr As DataRow In dtCen.Rows
                    Dim dblTiempo As Double = Nz(dr("Tiempo"), 0)
                    If Nz(dr("PorCantidad"), False) Then dblTiempo *= linea.Cantidad
                    NuevaImputacion(data, data.DtCentros, linea, "IDCentro", dr("IDCentro"), "Tiempo", dblTiempo)
                Next
            End If
            If Not dtVar Is Nothing Then
                For Each dr As DataRow In dtVar.Rows
                    NuevaImputacion(data, data.DtVarios, linea, "IDVarios", dr("IDVarios"), "Cantidad", Nz(dr("Cantidad"), 0))
                Next
            End If
            If Length(strIDAnalisis) > 0 Then
                Dim drCab As DataRow = NuevaImputacion(data, data.DtAnalisis, linea, "IDAnalisis", strIDAnalisis, Nothing, Nothing)
                For Each dr As DataRow In dtVariables.Rows
                    Dim drVar As DataRow = NuevaImputacion(data, data.DtAnalisisVariable, linea, "IDAnalisis", strIDAnalisis, "IDVariable", dr("IDVariable"))
                    drVar("IDVinoAnalisis") = drCab("IDVinoAnalisis")
                    drVar("IDOperacionVinoPlanAnalisis") = drCab("IDOperacionVinoPlanAnalisis")
                Next
            End If
        Next

        ' The descriptions of the materials' items.
        For Each dr As DataRow In data.DtMateriales.Rows
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(dr("IDArticulo"))
            If dtArt.Rows.Count > 0 Then dr("DescArticulo") = dtArt.Rows(0)("DescArticulo")
        Next
        Return data
    End Function

    ''' <summary>A result table of the imputations: the line it hangs from, its own id (as the real and the planned tables name it), the operation and the date.</summary>
    Private Shared Function TablaImputacion(ByVal IDReal As String, ByVal IDPlan As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(IDReal, GetType(Guid))
        dt.Columns.Add(IDPlan, GetType(Guid))
        dt.Columns.Add("IDRelacionado", GetType(Guid))
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("IDLineaOperacionVinoPlan", GetType(Guid))
        dt.Columns.Add("NOperacion", GetType(String))
        dt.Columns.Add("NOperacionPlan", GetType(String))
        dt.Columns.Add("Fecha", GetType(Date))
        Return dt
    End Function

    Private Shared Function NuevaImputacion(ByVal data As StImputacion, ByVal dt As DataTable, ByVal linea As StDestino, ByVal Campo1 As String, ByVal Valor1 As Object, ByVal Campo2 As String, ByVal Valor2 As Object) As DataRow
        Dim dr As DataRow = dt.NewRow
        dr(0) = Guid.NewGuid
        dr(1) = dr(0)
        If Length(linea.ID) > 0 Then
            dr("IDRelacionado") = linea.ID
            dr("IDVino") = linea.ID
            dr("IDLineaOperacionVinoPlan") = linea.ID
        End If
        If Length(data.NOperacion) > 0 Then
            dr("NOperacion") = data.NOperacion
            dr("NOperacionPlan") = data.NOperacion
        End If
        dr("Fecha") = data.Fecha
        dr(Campo1) = Valor1
        If Length(Campo2) > 0 Then dr(Campo2) = Valor2
        dt.Rows.Add(dr)
        Return dr
    End Function

#End Region

#Region "Órdenes de fabricación"

    ''' <summary>
    ''' The lines of an operation that makes a quantity of a work order: the destination is the
    ''' order's item with its lot and deposit (tbOrdenFabricacion.Lote, IDUbicacion: IDArticulo,
    ''' DescArticulo, IDUdInterna, Lote, IDUbicacion); the origins are the order's components with a
    ''' lot and deposit (tbOrdenEstructura.Lote, Ubicacion), each with the wine of that item and lot
    ''' in the deposit (IDVino; DBNull when there is none) and the quantity the quantity made takes
    ''' of it (Cantidad per unit by the quantity).
    ''' </summary>
    <Task()> Public Shared Function DatosOfParaOperacion(ByVal data As DataDatosOfParaOperacion, ByVal services As ServiceProvider) As DataDatosOfParaOperacion
        data.dtDestino = New DataTable("Destino")
        data.dtDestino.Columns.Add("IDArticulo", GetType(String))
        data.dtDestino.Columns.Add("DescArticulo", GetType(String))
        data.dtDestino.Columns.Add("IDUdInterna", GetType(String))
        data.dtDestino.Columns.Add("Lote", GetType(String))
        data.dtDestino.Columns.Add("IDUbicacion", GetType(String))
        data.dtOrigen = New DataTable("Origen")
        data.dtOrigen.Columns.Add("IDArticulo", GetType(String))
        data.dtOrigen.Columns.Add("Lote", GetType(String))
        data.dtOrigen.Columns.Add("Ubicacion", GetType(String))
        data.dtOrigen.Columns.Add("IDVino", GetType(Guid))
        data.dtOrigen.Columns.Add("Cantidad", GetType(Double))

        Dim dtOF As DataTable = New Produccion.OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dtOF.Rows.Count = 0 Then Return data
        Dim drOF As DataRow = dtOF.Rows(0)
        Dim drDest As DataRow = data.dtDestino.NewRow
        drDest("IDArticulo") = drOF("IDArticulo")
        drDest("Lote") = drOF("Lote")
        drDest("IDUbicacion") = drOF("IDUbicacion")
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drOF("IDArticulo"))
        If dtArt.Rows.Count > 0 Then
            drDest("DescArticulo") = dtArt.Rows(0)("DescArticulo")
            drDest("IDUdInterna") = dtArt.Rows(0)("IDUDInterna")
        End If
        data.dtDestino.Rows.Add(drDest)

        Dim dtOE As DataTable = New Produccion.OrdenEstructura().Filter(New NumberFilterItem("IDOrden", FilterOperator.Equal, data.IDOrden))
        For Each drOE As DataRow In dtOE.Rows
            If Length(drOE("Lote")) = 0 OrElse Length(drOE("Ubicacion")) = 0 Then Continue For
            Dim drOrig As DataRow = data.dtOrigen.NewRow
            drOrig("IDArticulo") = drOE("IDComponente")
            drOrig("Lote") = drOE("Lote")
            drOrig("Ubicacion") = drOE("Ubicacion")
            drOrig("Cantidad") = Nz(drOE("Cantidad"), 0) * data.Cantidad
            For Each drVino As DataRow In ObtenerVinoDeposito(CStr(drOE("Ubicacion"))).Rows
                If drVino("IDArticulo") & String.Empty = drOE("IDComponente") & String.Empty AndAlso drVino("Lote") & String.Empty = CStr(drOE("Lote")) Then
                    drOrig("IDVino") = drVino("IDVino")
                    Exit For
                End If
            Next
            data.dtOrigen.Rows.Add(drOrig)
        Next
        Return data
    End Function

    ''' <summary>The table of the lots of an order's materials that ActualizarLotesOF takes: the structure line (IDOrdenEstructuraOrigen), its lot (LoteOrigen) and deposit (UbicacionOrigen).</summary>
    <Task()> Public Shared Function GetDTLotesMateriales(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("LotesMateriales")
        dt.Columns.Add("IDOrdenEstructuraOrigen", GetType(Integer))
        dt.Columns.Add("LoteOrigen", GetType(String))
        dt.Columns.Add("UbicacionOrigen", GetType(String))
        Return dt
    End Function

    ''' <summary>A work order, the lot and deposit it makes its item into, and the lots and deposits of its materials (GetDTLotesMateriales).</summary>
    <Serializable()> Public Class clsActualizarLotesOF
        Public IDOrden As Integer
        Public LoteDestino As String
        Public UbicacionDestino As String
        Public dtLotesMateriales As DataTable
        Public Sub New(ByVal IDOrden As Integer, ByVal LoteDestino As String, ByVal UbicacionDestino As String, ByVal dtLotesMateriales As DataTable)
            Me.IDOrden = IDOrden
            Me.LoteDestino = LoteDestino
            Me.UbicacionDestino = UbicacionDestino
            Me.dtLotesMateriales = dtLotesMateriales
        End Sub
    End Class

    ''' <summary>
    ''' Writes the lots and deposits marked for a work order: the order's (tbOrdenFabricacion.Lote,
    ''' IDUbicacion) and each material line's (tbOrdenEstructura.Lote, Ubicacion) of the order.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLotesOF(ByVal data As clsActualizarLotesOF, ByVal services As ServiceProvider)
        Dim dtOF As DataTable = New Produccion.OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dtOF.Rows.Count = 0 Then ApplicationService.GenerateError("La Orden de Fabricación | no existe.", data.IDOrden)
        dtOF.Rows(0)("Lote") = data.LoteDestino
        dtOF.Rows(0)("IDUbicacion") = data.UbicacionDestino
        BusinessHelper.UpdateTable(dtOF)

        If data.dtLotesMateriales Is Nothing Then Exit Sub
        Dim oe As New Produccion.OrdenEstructura
        For Each dr As DataRow In data.dtLotesMateriales.Rows
            If Length(dr("IDOrdenEstructuraOrigen")) = 0 Then Continue For
            Dim dtOE As DataTable = oe.SelOnPrimaryKey(dr("IDOrdenEstructuraOrigen"))
            If dtOE.Rows.Count = 0 OrElse Nz(dtOE.Rows(0)("IDOrden"), 0) <> data.IDOrden Then Continue For
            dtOE.Rows(0)("Lote") = dr("LoteOrigen")
            dtOE.Rows(0)("Ubicacion") = dr("UbicacionOrigen")
            BusinessHelper.UpdateTable(dtOE)
        Next
    End Sub

#End Region

#Region "Auxiliares"

    Private Shared Function FilaDeposito(ByVal IDDeposito As String) As DataRow
        Dim dt As DataTable = New BdgDeposito().SelOnPrimaryKey(IDDeposito)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El depósito | no existe.", IDDeposito)
        Return dt.Rows(0)
    End Function

    ''' <summary>The factor from one unit to another of the item (1 when either is missing or no factor is kept).</summary>
    Private Shared Function Factor(ByVal IDArticulo As String, ByVal UdA As String, ByVal UdB As String, ByVal services As ServiceProvider) As Double
        If Length(UdA) = 0 OrElse Length(UdB) = 0 Then Return 1
        Return ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, _
                    New ArticuloUnidadAB.DatosFactorConversion(IDArticulo, UdA, UdB, True), services)
    End Function

    Private Shared Function UdLitros() As String
        Return New Parametro().ObtenerPredeterminado(cnParamUdLitros) & String.Empty
    End Function

#End Region

End Class
