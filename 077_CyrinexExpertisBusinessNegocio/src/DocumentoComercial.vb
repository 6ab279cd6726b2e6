Option Compare Text

''' <summary>
''' A sales document (a header, its lines, their analytic splits and representatives) that a process
''' builds: new, from the header data of its origin (ComercialCab: the header row the entity's AddNew
''' gives, filled with the origin's customer, dates, addresses and terms, and the terms of the
''' customer where the origin has none); read by its key; or from a screen's update package. The
''' subclasses name the entities, the keys and the header's date column.
''' </summary>
Public MustInherit Class DocumentoComercial
    Inherits Document

    ''' <summary>The origin's header data of a new document (or the one a process gives it); Nothing for one read by its key.</summary>
    Public Cabecera As ComercialCab

    Public MustOverride Function EntidadCabecera() As String
    Public MustOverride Function EntidadLineas() As String
    Public MustOverride Function EntidadAnalitica() As String
    Public MustOverride Function EntidadRepresentantes() As String
    Public MustOverride Function PrimaryKeyCab() As String()
    Public MustOverride Function PrimaryKeyLin() As String()
    Public MustOverride Property Fecha(Optional ByVal OriginalValue As DataRowVersion = DataRowVersion.Current) As Date

    Public Sub New(ByVal Cabecera As ComercialCab, ByVal services As ServiceProvider)
        Me.Cabecera = Cabecera
        Dim dt As DataTable = BusinessHelper.CreateBusinessObject(EntidadCabecera).AddNewForm()
        If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow())
        dt.TableName = EntidadCabecera()
        AddHeader(EntidadCabecera, dt)
        If Not Cabecera Is Nothing Then AsignarCabecera(Cabecera)
        LoadEntitiesChilds(True)
    End Sub

    Public Sub New(ByVal UpdtCtx As UpdatePackage)
        Dim pk() As String = PrimaryKeyCab()
        Dim dt As DataTable = UpdtCtx(EntidadCabecera).First
        dt.TableName = EntidadCabecera()
        AddHeader(EntidadCabecera, dt)
        dt = MergeData(UpdtCtx, EntidadCabecera, pk, pk, True)
        dt.TableName = EntidadCabecera()
        AddHeader(EntidadCabecera, dt)
        LoadEntitiesChilds(False, UpdtCtx)
    End Sub

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = BusinessHelper.CreateBusinessObject(EntidadCabecera).SelOnPrimaryKey(PrimaryKey)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("No existe el documento | de |.", Quoted(PrimaryKey(0)), Quoted(EntidadCabecera))
        dt.TableName = EntidadCabecera()
        AddHeader(EntidadCabecera, dt)
        LoadEntitiesChilds(False)
    End Sub

    Public ReadOnly Property dtLineas() As DataTable
        Get
            Return Me(EntidadLineas)
        End Get
    End Property

    ''' <summary>The origin's values into the new header row (only columns it has, only values given), then the customer's terms where none came.</summary>
    Protected Overridable Sub AsignarCabecera(ByVal Cab As ComercialCab)
        Dim dr As DataRow = HeaderRow
        Poner(dr, "IDCliente", Cab.IDCliente)
        If Cab.Fecha <> Date.MinValue Then Fecha = Cab.Fecha
        If Cab.FechaEntrega <> Date.MinValue Then Poner(dr, "FechaEntrega", Cab.FechaEntrega)
        If Cab.IDDireccionEnvio <> 0 Then
            Poner(dr, "IDDireccionEnvio", Cab.IDDireccionEnvio)
            Poner(dr, "IDDireccion", Cab.IDDireccionEnvio)
        End If
        If Cab.IDDireccionFactura <> 0 Then Poner(dr, "IDDireccionFactura", Cab.IDDireccionFactura)
        Poner(dr, "IDFormaPago", Cab.IDFormaPago)
        Poner(dr, "IDCondicionPago", Cab.IDCondicionPago)
        Poner(dr, "IDCondicionEnvio", Cab.IDCondicionEnvio)
        Poner(dr, "IDMoneda", Cab.IDMoneda)
        Poner(dr, "PedidoCliente", Cab.PedidoCliente)
        Poner(dr, "Muelle", Cab.Muelle)
        Poner(dr, "PuntoDescarga", Cab.PuntoDescarga)
        Poner(dr, "Texto", Cab.Texto)
        If dr.Table.Columns.Contains("EDI") Then dr("EDI") = Cab.Edi
        If Length(Cab.IDCliente) > 0 Then
            Dim dtCliente As DataTable = New Cliente().SelOnPrimaryKey(Cab.IDCliente)
            If dtCliente.Rows.Count > 0 Then
                For Each campo As String In New String() {"IDFormaPago", "IDCondicionPago", "IDFormaEnvio", "IDCondicionEnvio"}
                    If dr.Table.Columns.Contains(campo) AndAlso Length(dr(campo)) = 0 AndAlso dtCliente.Columns.Contains(campo) Then dr(campo) = dtCliente.Rows(0)(campo)
                Next
            End If
        End If
    End Sub

    Private Shared Sub Poner(ByVal dr As DataRow, ByVal campo As String, ByVal valor As Object)
        If dr.Table.Columns.Contains(campo) AndAlso Length(valor) > 0 Then dr(campo) = valor
    End Sub

    ''' <summary>The lines: none for a new document, else those of the header's key (with the package's changes).</summary>
    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        Dim dt As DataTable
        If AddNew Then
            dt = BusinessHelper.CreateBusinessObject(EntidadLineas).AddNew()
        Else
            Dim pk() As String = PrimaryKeyCab()
            dt = MergeData(UpdtCtx, EntidadLineas, pk, pk, True)
        End If
        dt.TableName = EntidadLineas()
        Add(EntidadLineas, dt)
        LoadEntitiesGrandChilds(AddNew)
    End Sub

    ''' <summary>The analytic splits and representatives of the lines (empty for a new document).</summary>
    Protected Overridable Sub LoadEntitiesGrandChilds(ByVal AddNew As Boolean)
        For Each entidad As String In New String() {EntidadAnalitica(), EntidadRepresentantes()}
            If Length(entidad) = 0 Then Continue For
            Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
            Dim dt As DataTable
            Dim ids As New List(Of Object)
            If Not AddNew Then
                For Each dr As DataRow In dtLineas.Rows
                    ids.Add(dr(PrimaryKeyLin()(0)))
                Next
            End If
            If ids.Count = 0 Then
                dt = bo.AddNew()
            Else
                dt = bo.Filter(New InListFilterItem(PrimaryKeyLin()(0), ids.ToArray(), FilterType.Numeric))
            End If
            dt.TableName = entidad
            Add(entidad, dt)
        Next
    End Sub
End Class
