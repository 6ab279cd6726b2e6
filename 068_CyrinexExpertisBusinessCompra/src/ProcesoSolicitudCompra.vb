' Builds purchase request documents from three kinds of source rows: preventive maintenance
' orders, project material lines and planning rows. Each Agrupar task sorts its source rows, feeds
' them to a GroupHelper and sets every grouped line's requested quantity. The returned
' SolCabCompra headers become DocumentoSolicitud objects, which the remaining tasks fill in.
' Header values (counter and request ID, operator, management centre) come first, because
' CrearLineas copies IDSolicitud and IDCentroGestion from the header. Then come line rows, decimal
' rounding, and specification rows keyed by the IDLineaSolicitud that CrearLineas assigns. Option
' Compare Text makes every string comparison here ignore case, including those between Object
' values.
Option Compare Text

#Region "Imports"

Imports System.Collections.Generic
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
#End Region

Public Class ProcesoSolicitudCompra

#Region "Campos privados"

#End Region

#Region "Constructores"

#End Region

#Region "Propiedades"

#End Region

#Region "Metodos de instancia"

#Region "Metodos con codigos separados para descargar"

''' <summary>
''' Wraps an existing update package in a document; unlike CrearDocumentoSolicitud, the
''' ServiceProvider is not passed on.
''' </summary>
<Task()> Public Shared Function CrearDocumentoSolicitudUpdPkg(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoSolicitud

    Return New DocumentoSolicitud(data)

End Function

''' <summary>
''' Builds the document from a grouped header, which carries the LineasOrigen later read by
''' CrearLineas.
''' </summary>
<Task()> Public Shared Function CrearDocumentoSolicitud(ByVal data As SolCabCompra, ByVal services As ServiceProvider) As DocumentoSolicitud

    Return New DocumentoSolicitud(data, services)

End Function

#End Region

#Region "Agrupar Solicitudes en un documento origen"

''' <summary>
''' Checks the counter against the SolicitudCompraCabecera entity by delegating to the shared
''' counter validation task.
''' </summary>
<Task()> Public Shared Sub ValidarContadorDeEntidad(ByVal IDContador As String, ByVal services As ServiceProvider)
    Dim oValidarcontadorEntidad As New ProcesoComunes.DataValidarContadorEntidad(IDContador, GetType(SolicitudCompraCabecera).Name)
    ProcessServer.ExecuteTask(Of Negocio.ProcesoComunes.DataValidarContadorEntidad)(AddressOf ProcesoComunes.ValidarContadorEntidad, oValidarcontadorEntidad, services)
End Sub

''' <summary>
''' Always returns a one-element array. FechaEntrega maps to FechaEntrega and
''' FechaTopeRespCantidadMarca to FechaTopeResp; every other grouping type, CantidadMarca and
''' CantidadMarcaFecha alike, maps to CantidadMarcaFecha1. A column missing from the table yields
''' Nothing in the array.
''' </summary>
<Task()> Public Shared Function GetGroupColumns(ByVal data As Negocio.DataAgrupacionTipo, ByVal services As ServiceProvider) As DataColumn()
    Dim groupColumns(0) As DataColumn
    If data.TipoAgrupacion = Negocio.DataAgrupacionTipo.Agrupaciones.FechaEntrega Then
        groupColumns(0) = data.Datos.Columns("FechaEntrega")
    ElseIf data.TipoAgrupacion = Negocio.DataAgrupacionTipo.Agrupaciones.FechaTopeRespCantidadMarca Then
        groupColumns(0) = data.Datos.Columns("FechaTopeResp")
    Else
        groupColumns(0) = data.Datos.Columns("CantidadMarcaFecha1")
    End If
    Return groupColumns
End Function

''' <summary>
''' Returns Nothing when there are no preventives or the view finds no rows. Each IDOrigen is both a
''' filter value and the Hashtable key used later to look up quantities, so a duplicate IDOrigen
''' makes Hashtable.Add throw.
''' </summary>
<Task()> Public Shared Function AgruparMantenimiento(ByVal data As DataPrcCrearSolicitudMantenimiento, ByVal services As ServiceProvider) As SolCabCompra()
    If Not data.Preventivos Is Nothing AndAlso data.Preventivos.Length > 0 Then
        Dim htOT As New Collections.Hashtable
        Dim aIDOrden(data.Preventivos.Length - 1) As Object
        For g As Integer = 0 To data.Preventivos.Length - 1
            aIDOrden(g) = data.Preventivos(g).IDOrigen
            htOT.Add(data.Preventivos(g).IDOrigen, data.Preventivos(g))
        Next

        Dim f As New Filter
        ' The in-list filter selects only the view rows whose IDMntoOTPrev matches one of the
        ' preventives passed in.
        f.Add(New InListFilterItem("IDMntoOTPrev", aIDOrden, FilterType.CaseSensitive))
        Dim dt As DataTable = New DataEngine().Filter("vFrmMntoOTGeneraCompra", f)
        If dt.Rows.Count > 0 Then
            Dim Agrupacioncabecera As New GroupUserSolicitudCompraMnto()
            Dim i As DataColumn() = ProcessServer.ExecuteTask(Of Negocio.DataAgrupacionTipo, DataColumn())(AddressOf GetGroupColumns, New Negocio.DataAgrupacionTipo(dt, Negocio.DataAgrupacionTipo.Agrupaciones.FechaEntrega), services)
            Dim aoGroupHelper(0) As GroupHelper
            aoGroupHelper(0) = New GroupHelper(i, Agrupacioncabecera)

            ' Rows reach the grouper in FechaEntrega order, which is also the grouping column.
            For Each dr As DataRow In dt.Select(Nothing, "FechaEntrega")
                aoGroupHelper(0).Group(dr)
            Next

            For Each Documento As SolCabCompra In Agrupacioncabecera.Solicitudes
                For Each sol As SolLinCompra In Documento.LineasOrigen
                    ' The quantity comes from the preventive, not the view row. The line's
                    ' IDLineaOrigen must equal a key added above; otherwise the lookup gives
                    ' Nothing and reading Cantidad throws.
                    sol.QSolicitada = CType(htOT(sol.IDLineaOrigen), DataOrigenCompras).Cantidad
                Next
            Next
            Return Agrupacioncabecera.Solicitudes
        End If
    End If
End Function

''' <summary>
''' Returns Nothing for a missing or empty table. Both grouping types chosen below resolve to the
''' CantidadMarcaFecha1 column, so the branch only changes the enum value passed to GetGroupColumns.
''' </summary>
<Task()> Public Shared Function AgruparObraMaterial(ByVal data As DataPrcCrearSolicitudCompraObra, ByVal services As ServiceProvider) As SolCabCompra()
    If Not data.dtInfoObra Is Nothing AndAlso data.dtInfoObra.Rows.Count > 0 Then
        Dim A As New GroupUserSolicitudCompraObra
        Dim i As DataColumn()
        If data.Tipo = enumOrigenSolicitudCompra.ObraMaterial Then
            i = ProcessServer.ExecuteTask(Of Negocio.DataAgrupacionTipo, DataColumn())(AddressOf GetGroupColumns, New Negocio.DataAgrupacionTipo(data.dtInfoObra, Negocio.DataAgrupacionTipo.Agrupaciones.CantidadMarcaFecha), services)
        Else
            i = ProcessServer.ExecuteTask(Of Negocio.DataAgrupacionTipo, DataColumn())(AddressOf GetGroupColumns, New Negocio.DataAgrupacionTipo(data.dtInfoObra, Negocio.DataAgrupacionTipo.Agrupaciones.CantidadMarca), services)
        End If
        Dim aoGroupHelper(0) As GroupHelper
        aoGroupHelper(0) = New GroupHelper(i, A)
        ' Rows are grouped in CantidadMarcaFecha1 order, the same column used as the grouping key.
        For Each dr As DataRow In data.dtInfoObra.Select(Nothing, "CantidadMarcaFecha1")
            aoGroupHelper(0).Group(dr)
        Next
        For Each Documento As SolCabCompra In A.Solicitudes
            For Each sol As SolLinCompra In Documento.LineasOrigen
                ' CDbl throws if CantidadMarca1 is DBNull, so every source row needs a quantity.
                sol.QSolicitada = CDbl(sol.RowOrigen("CantidadMarca1"))
            Next
        Next
        Return A.Solicitudes
    End If
End Function

''' <summary>
''' Same pattern as AgruparObraMaterial, but groups by FechaTopeResp, so planning rows with the same
''' response deadline end up in the same grouping.
''' </summary>
<Task()> Public Shared Function AgruparPlanificacion(ByVal data As DataPrcCrearSolicitudCompraPlanif, ByVal services As ServiceProvider) As SolCabCompra()
    If Not data.dtPlanificacion Is Nothing AndAlso data.dtPlanificacion.Rows.Count > 0 Then
        Dim A As New GroupUserSolicitudCompraPlanif
        Dim i As DataColumn() = ProcessServer.ExecuteTask(Of Negocio.DataAgrupacionTipo, DataColumn())(AddressOf GetGroupColumns, New Negocio.DataAgrupacionTipo(data.dtPlanificacion, Negocio.DataAgrupacionTipo.Agrupaciones.FechaTopeRespCantidadMarca), services)
        Dim aoGroupHelper(0) As GroupHelper
        aoGroupHelper(0) = New GroupHelper(i, A)
        For Each dr As DataRow In data.dtPlanificacion.Select(Nothing, "FechaTopeResp")
            aoGroupHelper(0).Group(dr)
        Next
        For Each Documento As SolCabCompra In A.Solicitudes
            For Each sol As SolLinCompra In Documento.LineasOrigen
                ' The quantity is taken straight from CantidadMarca1 with no unit conversion;
                ' CrearLineas converts it later if the units differ.
                sol.QSolicitada = CDbl(sol.RowOrigen("CantidadMarca1"))
            Next
        Next
        Return A.Solicitudes
    End If
End Function

#End Region

#Region "Asignar Valores de cabeceras"

''' <summary>
''' Acts only on new headers. Counter precedence: one already on the header, then the ProcessInfo
''' counter, then the entity's default counter. For example, an empty header with ProcessInfo
''' counter "SC" gets IDContador "SC", and IDSolicitud becomes that counter's next value. With no
''' counter from any source, an error is raised and no ID is assigned.
''' </summary>
<Task()> Public Shared Sub AsignarContador(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    If Doc.HeaderRow.RowState = DataRowState.Added Then
        If Length(Doc.HeaderRow("IDContador")) = 0 Then
            Dim oInfoP As ProcessInfo = services.GetService(Of ProcessInfo)()
            If Length(oInfoP.IDContador) > 0 Then Doc.HeaderRow("IDContador") = oInfoP.IDContador
            If Length(Doc.HeaderRow("IDContador")) = 0 Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, Doc.HeaderRow, services)
            End If
        End If
        If Length(Doc.HeaderRow("IDContador")) > 0 Then
            Doc.HeaderRow("IDSolicitud") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Business.General.Contador.CounterValueID, CType(Doc.HeaderRow("IDContador"), String), services)
        Else
            ApplicationService.GenerateError("No se ha configurado un contador predeterminado para la Solicitud.")
        End If
    End If
End Sub

''' <summary>
''' Lets the counter module write the default counter for the IDSolicitud field of
''' SolicitudCompraCabecera into the given row.
''' </summary>
<Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
    Dim oDatos As New Business.General.Contador.DatosDefaultCounterValue
    oDatos.row = data
    oDatos.EntityName = GetType(SolicitudCompraCabecera).Name
    oDatos.FieldName = "IDSolicitud"
    ProcessServer.ExecuteTask(Of Business.General.Contador.DatosDefaultCounterValue)(AddressOf Business.General.Contador.LoadDefaultCounterValue, oDatos, services)
End Sub

<Task()> Public Shared Sub AsignarOperario(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    Dim oInfoP As ProcessInfoSolicitud = services.GetService(Of ProcessInfoSolicitud)()
    ' An empty operator in the process info leaves any existing header value untouched.
    If Length(oInfoP.IDOperario) > 0 Then Doc.HeaderRow("IDOperario") = oInfoP.IDOperario
End Sub

''' <summary>
''' An explicit centre from the process info wins; otherwise the centre is derived from a user.
''' </summary>
<Task()> Public Shared Sub AsignarCentroGestion(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    Dim oInfoP As ProcessInfoSolicitud = services.GetService(Of ProcessInfoSolicitud)()
    If Length(oInfoP.IDCentroGestion) > 0 Then
        Doc.HeaderRow("IDCentroGestion") = oInfoP.IDCentroGestion
    Else
        ProcessServer.ExecuteTask(Of DocumentoSolicitud)(AddressOf AsignarCentroGestionUsuario, Doc, services)
    End If
End Sub

''' <summary>
''' Never overwrites a centre already on the header. It starts from the session user and switches to
''' the operator's linked user when the header's operator has a non-empty IDUsuario. That user's
''' management centre is then written even if the lookup returns an empty value.
''' </summary>
<Task()> Public Shared Sub AsignarCentroGestionUsuario(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    If Length(Doc.HeaderRow("IDCentroGestion")) = 0 Then
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID
        If Length(Doc.HeaderRow("IDOperario")) > 0 Then
            Dim oOP As New Operario
            Dim dt As DataTable = oOP.SelOnPrimaryKey(Doc.HeaderRow("IDOperario"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                If Length(dt.Rows(0)("IDUsuario")) > 0 Then
                    IDUsuario = dt.Rows(0)("IDUsuario")
                End If
            End If
        End If
        Dim uci As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        uci.gIDUsuario = IDUsuario
        uci = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, uci, services)
        Doc.HeaderRow("IDCentroGestion") = uci.IDCentroGestion
    End If
End Sub

#End Region

#Region "Crear Lineas"

''' <summary>
''' Creates one line row per source line of the grouped header. It creates and registers the line
''' table when the document has none, then appends rows to Doc.dtLinea.
''' </summary>
<Task()> Public Shared Sub CrearLineas(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    Dim dt As DataTable = Doc.dtLinea
    Dim lin As New SolicitudCompraLinea
    If dt Is Nothing Then
        dt = lin.AddNew()
        Doc.Add(GetType(SolicitudCompraLinea).Name, dt)
    End If
    Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
    For Each sol As SolLinCompra In Doc.Cabecera.LineasOrigen
        Dim r As DataRow = dt.NewRow
        ' Defaults go first so the ID, state and date exist before the copied values are set.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminadosLinea, r, services)
        r("IDSolicitud") = Doc.HeaderRow("IDSolicitud")
        r("FechaTopeResp") = Doc.HeaderRow("FechaTopeResp")
        r("IDArticulo") = sol.RowOrigen("IDArticulo")
        r("DescArticulo") = sol.RowOrigen("DescArticulo")
        r("IDUdCompra") = sol.RowOrigen("IDUDCompra")
        r("FechaEntrega") = sol.RowOrigen("FechaEntrega")
        ' Discount, trace and warehouse columns are only copied when the source table has them,
        ' because the three source views differ in shape.
        If sol.RowOrigen.Table.Columns.Contains("Dto1") Then r("Dto1") = sol.RowOrigen("Dto1")
        If sol.RowOrigen.Table.Columns.Contains("Dto2") Then r("Dto2") = sol.RowOrigen("Dto2")
        If sol.RowOrigen.Table.Columns.Contains("Dto3") Then r("Dto3") = sol.RowOrigen("Dto3")
        Dim oArt As ArticuloInfo = cache.GetEntity(r("IDArticulo"))
        ' Nz falls back to the article's own purchase unit, so a null unit on the row counts as
        ' equal and skips conversion. When the units differ, the factor runs from the internal
        ' unit to the row's unit, with 1 used if none exists. For example, quantity 10 and factor
        ' 12 give QSolicitada 120, while a null quantity gives 0.
        If oArt.IDUDCompra <> Nz(r("IDUdCompra"), oArt.IDUDCompra) Then
            Dim oDatosFactor As New Negocio.ArticuloUnidadAB.DatosFactorConversion
            oDatosFactor.IDArticulo = r("IDArticulo")
            oDatosFactor.IDUdMedidaA = oArt.IDUDInterna
            oDatosFactor.IDUdMedidaB = r("IDUdCompra")
            oDatosFactor.UnoSiNoExiste = True
            Dim dFactor As Double = ProcessServer.ExecuteTask(Of Negocio.ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf Negocio.ArticuloUnidadAB.FactorDeConversion, oDatosFactor, services)
            r("QSolicitada") = dFactor * Nz(sol.QSolicitada, 0)
        Else
            r("QSolicitada") = sol.QSolicitada
        End If
        If Length(sol.RowOrigen("IDProveedor")) > 0 Then r("IDProveedor") = sol.RowOrigen("IDProveedor")
        ' The price column depends on the origin; any other origin leaves Precio at the row's
        ' default.
        Select Case Doc.Cabecera.Origen
            Case enumOrigenSolicitudCompra.Mantenimiento
                r("Precio") = Nz(sol.RowOrigen("TasaPrevMatA"), 0)
            Case enumOrigenSolicitudCompra.Planificacion, enumOrigenSolicitudCompra.ObraMaterial
                r("Precio") = Nz(sol.RowOrigen("PrecioPrevMatA"), 0)
        End Select

        ' A warehouse on the source row wins. Otherwise the article's default warehouse is looked
        ' up with the header's centre, falling back to the source row's centre, or an empty centre
        ' if neither has one.
        If sol.RowOrigen.Table.Columns.Contains("IDAlmacen") AndAlso Length(sol.RowOrigen("IDAlmacen")) > 0 Then
            r("IDAlmacen") = sol.RowOrigen("IDAlmacen")
        Else
            Dim sIDCentro As String = IIf(Length(Doc.HeaderRow("IDCentroGestion")) > 0, Doc.HeaderRow("IDCentroGestion"), String.Empty)
            If Length(sIDCentro) = 0 Then sIDCentro = If(sol.RowOrigen.Table.Columns.Contains("IDCentroGestion") AndAlso Length(sol.RowOrigen("IDCentroGestion")) > 0, CStr(sol.RowOrigen("IDCentroGestion")), String.Empty)
            Dim oArtAlm As New Negocio.DataArtAlm(r("IDArticulo"))
            oArtAlm.IDCentroGestion = sIDCentro
            r("IDAlmacen") = ProcessServer.ExecuteTask(Of Negocio.DataArtAlm, String)(AddressOf Negocio.ArticuloAlmacen.AlmacenPredeterminadoArticulo, oArtAlm, services)

        End If
        If sol.RowOrigen.Table.Columns.Contains("IDMntoOTPrev") Then r("IDMntoOTPrev") = sol.RowOrigen("IDMntoOTPrev")
        If sol.RowOrigen.Table.Columns.Contains("IDObra") Then r("IDObra") = sol.RowOrigen("IDObra")
        If sol.RowOrigen.Table.Columns.Contains("IDTrabajo") Then r("IDTrabajo") = sol.RowOrigen("IDTrabajo")
        If sol.RowOrigen.Table.Columns.Contains("IDLineaMaterial") Then r("IDLineaMaterial") = sol.RowOrigen("IDLineaMaterial")
        Doc.dtLinea.Rows.Add(r)
    Next
End Sub

''' <summary>
''' Each line gets a fresh autonumeric ID, today's date as state date and the pending state.
''' </summary>
<Task()> Public Shared Sub AsignarValoresPredeterminadosLinea(ByVal data As DataRow, ByVal services As ServiceProvider)
    data("IDLineaSolicitud") = AdminData.GetAutoNumeric
    data("FechaEstado") = Today
    data("Estado") = enumscEstado.scEstPendiente
End Sub

#End Region

#Region "Decimales en cantidades"

''' <summary>
''' Rounds every line row, whatever its state, through the shared decimal rule.
''' </summary>
<Task()> Public Shared Sub AplicarDecimalesLineas(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
    For Each rLin As DataRow In Doc.dtLinea.Rows
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf Negocio.NegocioGeneral.AplicarDecimales, rLin, services)
    Next
End Sub

#End Region

#Region "Tractar Especifcaciones"

''' <summary>
''' Only new lines, and modified lines whose article differs from the original version, are
''' processed. Deleted rows fail the state checks before any column is read, so they are skipped
''' safely.
''' </summary>
<Task()> Public Shared Sub AsignarEspecificaciones(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)

    Dim rows As List(Of DataRow) = (From c As DataRow In Doc.dtLinea Where If(c.RowState = DataRowState.Added, True, If(c.RowState = DataRowState.Modified AndAlso c("IDArticulo") <> c("IDArticulo", DataRowVersion.Original), True, False)) Select c).ToList()
    Dim oDoc As New Plantilla
    For Each line As DataRow In rows
        Dim dtEsp As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaSolicitud", line("IDLineaSolicitud")))
        ' Remove this line's current specifications before copying from the template, so
        ' running this again does not duplicate them. Select returns an array, so deleting
        ' rows while looping over it is allowed.
        Dim r() As DataRow = Doc.dtEspecificacion.Select(AdminData.ComposeFilter(f))
        For Each rowEspecificacion As DataRow In r
            rowEspecificacion.Delete()
        Next
        f.Clear()
        f.Add("IDArticulo", FilterOperator.Equal, line("IDArticulo"))
        ' Template specifications are looked up by the line's current article; an article without
        ' templates leaves the line with no specifications after the deletion above.
        dtEsp = oDoc.Filter(f)
        If Not dtEsp Is Nothing AndAlso dtEsp.Rows.Count > 0 Then
            Dim oRowEsp As DataRow
            For Each drEspec As DataRow In dtEsp.Rows
                oRowEsp = Doc.dtEspecificacion.NewRow
                oRowEsp("IDLineaEspecificacion") = AdminData.GetAutoNumeric
                oRowEsp("IDLineaSolicitud") = line("IDLineaSolicitud")
                oRowEsp("DescEspecificacion") = drEspec("Descripcion")
                ' Adding the ItemArray inserts a new row with the same values, each with its own
                ' autonumeric IDLineaEspecificacion and linked to the line by IDLineaSolicitud.
                Doc.dtEspecificacion.Rows.Add(oRowEsp.ItemArray)
            Next
        End If
    Next
End Sub
#End Region

#End Region

End Class
