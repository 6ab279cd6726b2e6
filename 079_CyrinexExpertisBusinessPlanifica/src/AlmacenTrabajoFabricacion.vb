' Builds the session user's working set of articles for manufacturing planning, and moves dates by
' a number of working days using the company calendar. AltaAlmacenTrabajoNew loads every article
' matching a filter from vPlanifFabricaDatosArticulo into a list of
' tbPlanifAlmacenTrabajoFabricacion that the caller shares. AltaAlmacenTrabajo adds or updates one
' article in that list and returns its planning summary. Both match articles by ID regardless of
' case, so each article appears at most once. Option Compare Text also makes string = and <> in
' this file case-insensitive. CacheCalendario loads each year's working days on first use and
' keeps them for the forward and backward date walks.
Option Compare Text

Imports System.Globalization
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.Producto

Public Class AlmacenTrabajoFabricacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name given to the base BusinessHelper constructor.
    ''' </summary>
    Private Const cnEntidad As String _
    = "tbPlanifAlmacenTrabajoFabricacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Argument bag for both Alta tasks. The two-argument constructor suits AltaAlmacenTrabajoNew
    ''' (list plus article filter), and the four-argument one suits AltaAlmacenTrabajo. The list is
    ''' a reference, so entries added by either task are seen by the caller holding the same list.
    ''' </summary>
    <Serializable()> _
    Public Class DataAltaAlmacenTrabajo
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion)
        Public IDArticulo As String
        Public Nivel As Integer
        Public Rechazo As Boolean
        Public fArticulos As Engine.Filter

        Public Sub New()

        End Sub
        Public Sub New(ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion), ByVal fArticulos As Engine.Filter)
            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.fArticulos = fArticulos
        End Sub
        Public Sub New(ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion), ByVal IDArticulo As String, ByVal Nivel As Integer, ByVal Rechazo As Boolean)
            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.IDArticulo = IDArticulo
            Me.Nivel = Nivel
            Me.Rechazo = Rechazo
        End Sub
    End Class
    ''' <summary>
    ''' Adds only articles not yet in the list; rows already present are left untouched, including
    ''' their NivelMaximo and Tratar. A Nothing list is replaced by a new one on data, so callers
    ''' should read the list back from data afterwards.
    ''' </summary>
    <Task()> Public Shared Sub AltaAlmacenTrabajoNew(ByVal data As DataAltaAlmacenTrabajo, ByVal services As ServiceProvider)
        If data.AlmacenTrabajo Is Nothing Then data.AlmacenTrabajo = New List(Of tbPlanifAlmacenTrabajoFabricacion)
        Dim ParamFabricacion As ParamPlanifFabricacionInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)
        Dim strCampos As String = "IDArticulo, IDAlmacen, StockFisico, PuntoPedido, LoteMinimo, StockSeguridad, "
        strCampos &= "PorcentajeRechazo, CapacidadDiaria, AplicarLoteMRP, "
        strCampos &= "Plazo, PlazoFabricacion, Fabrica, Factor, FactorFabrica, Fantasma, KitVenta"
        Dim odtArticulo As DataTable = AdminData.GetData("vPlanifFabricaDatosArticulo", data.fArticulos, strCampos)
        For Each odrArticulo As DataRow In odtArticulo.Rows
            ' Case-insensitive lookup. If the view returns several rows for one article, only the
            ' first is added and later ones are skipped, so the first row's IDAlmacen and stock
            ' are the ones kept.
            Dim odrArtTrabajo As tbPlanifAlmacenTrabajoFabricacion = (From pr In data.AlmacenTrabajo _
                                                      Where pr.IDArticulo.ToLower = Convert.ToString(odrArticulo("IDArticulo")).ToLower _
                                                      Select pr).FirstOrDefault
            If odrArtTrabajo Is Nothing Then
                odrArtTrabajo = New tbPlanifAlmacenTrabajoFabricacion
                odrArtTrabajo.IDArticulo = odrArticulo("IDArticulo")
                odrArtTrabajo.IDUsuario = AdminData.GetSessionInfo.UserID
                odrArtTrabajo.Stock = Nz(odrArticulo("StockFisico"), 0)
                odrArtTrabajo.Lote = Nz(odrArticulo("LoteMinimo"), 0)
                odrArtTrabajo.Plazo = Nz(odrArticulo("Plazo"), 0)
                odrArtTrabajo.PlazoFabrica = Nz(odrArticulo("PlazoFabricacion"), 0)
                odrArtTrabajo.Factor = odrArticulo("Factor")
                odrArtTrabajo.FactorFabrica = odrArticulo("FactorFabrica")
                odrArtTrabajo.PuntoPedido = Nz(odrArticulo("PuntoPedido"), 0)
                odrArtTrabajo.StockSeguridad = Nz(odrArticulo("StockSeguridad"), 0)
                ' Produccion is stored as 1 or 0: any non-zero Fabrica gives 1.
                odrArtTrabajo.Produccion = IIf(odrArticulo("Fabrica") <> 0, 1, 0)
                ' IDAlmacen is set only when the column has content; otherwise the entry keeps its
                ' default warehouse value.
                If Length(odrArticulo("IDAlmacen")) > 0 Then odrArtTrabajo.IDAlmacen = odrArticulo("IDAlmacen")
                ' The rejection percentage is copied only when the manufacturing parameters enable
                ' it, and stays unset otherwise. The single-article task uses data.Rechazo for the
                ' same choice.
                If ParamFabricacion.PorcentajeRechazo Then odrArtTrabajo.PorcentajeRechazo = odrArticulo("PorcentajeRechazo")
                odrArtTrabajo.CapacidadDiaria = odrArticulo("CapacidadDiaria")
                odrArtTrabajo.AplicarLoteMRP = odrArticulo("AplicarLoteMRP")
                ' Bulk-loaded articles start at level 0 and are marked to be processed (Tratar =
                ' 1).
                odrArtTrabajo.NivelMaximo = 0
                odrArtTrabajo.Tratar = 1
                odrArtTrabajo.Fantasma = odrArticulo("Fantasma")
                odrArtTrabajo.KitVenta = odrArticulo("KitVenta")

                data.AlmacenTrabajo.Add(odrArtTrabajo)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Registers one article at level data.Nivel and returns its planning summary. If the article
    ''' is already listed, NivelMaximo only grows: an entry at 2 stays 2 when called with 1, and
    ''' becomes 3 when called with 3. In both cases Tratar is set back to 1. A new article is read
    ''' from the view, and when no row exists an error is generated naming the article.
    ''' </summary>
    <Task()> Public Shared Function AltaAlmacenTrabajo(ByVal data As DataAltaAlmacenTrabajo, ByVal services As ServiceProvider) As ArticuloPlanificacionInfo
        Dim odrArtTrabajo As tbPlanifAlmacenTrabajoFabricacion = (From pr In data.AlmacenTrabajo _
                                                  Where pr.IDArticulo.ToLower = data.IDArticulo.ToLower _
                                                  Select pr).FirstOrDefault
        If Not odrArtTrabajo Is Nothing Then
            If odrArtTrabajo.NivelMaximo < data.Nivel Then odrArtTrabajo.NivelMaximo = data.Nivel
            odrArtTrabajo.Tratar = 1
        Else
            ' TOP 1 keeps a single row even when the view has several for the article, matching
            ' the first-row-wins rule of the bulk load.
            Dim strCampos As String = "TOP 1 IDArticulo, IDAlmacen, StockFisico, PuntoPedido, LoteMinimo, StockSeguridad, "
            strCampos &= "PorcentajeRechazo, CapacidadDiaria, AplicarLoteMRP, "
            strCampos &= "Plazo, PlazoFabricacion, Fabrica, Factor, FactorFabrica, Fantasma, KitVenta"
            Dim fltDatos As New Filter
            fltDatos.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
            Dim odtArticulo As DataTable = AdminData.GetData("vPlanifFabricaDatosArticulo", fltDatos, strCampos)
            If odtArticulo.Rows.Count > 0 Then
                odrArtTrabajo = New tbPlanifAlmacenTrabajoFabricacion
                odrArtTrabajo.IDArticulo = data.IDArticulo
                odrArtTrabajo.IDUsuario = AdminData.GetSessionInfo.UserID
                odrArtTrabajo.Stock = Nz(odtArticulo.Rows(0)("StockFisico"), 0)
                odrArtTrabajo.Lote = Nz(odtArticulo.Rows(0)("LoteMinimo"), 0)
                odrArtTrabajo.Plazo = Nz(odtArticulo.Rows(0)("Plazo"), 0)
                odrArtTrabajo.PlazoFabrica = Nz(odtArticulo.Rows(0)("PlazoFabricacion"), 0)
                odrArtTrabajo.Factor = odtArticulo.Rows(0)("Factor")
                odrArtTrabajo.FactorFabrica = odtArticulo.Rows(0)("FactorFabrica")
                odrArtTrabajo.PuntoPedido = Nz(odtArticulo.Rows(0)("PuntoPedido"), 0)
                odrArtTrabajo.StockSeguridad = Nz(odtArticulo.Rows(0)("StockSeguridad"), 0)
                odrArtTrabajo.Produccion = IIf(odtArticulo.Rows(0)("Fabrica") <> 0, 1, 0)
                If Length(odtArticulo.Rows(0)("IDAlmacen")) > 0 Then odrArtTrabajo.IDAlmacen = odtArticulo.Rows(0)("IDAlmacen")
                If data.Rechazo Then odrArtTrabajo.PorcentajeRechazo = odtArticulo.Rows(0)("PorcentajeRechazo")
                odrArtTrabajo.CapacidadDiaria = odtArticulo.Rows(0)("CapacidadDiaria")
                odrArtTrabajo.AplicarLoteMRP = odtArticulo.Rows(0)("AplicarLoteMRP")
                odrArtTrabajo.NivelMaximo = data.Nivel
                odrArtTrabajo.Tratar = 1
                odrArtTrabajo.Fantasma = odtArticulo.Rows(0)("Fantasma")
                odrArtTrabajo.KitVenta = odtArticulo.Rows(0)("KitVenta")
                data.AlmacenTrabajo.Add(odrArtTrabajo)
            Else : ApplicationService.GenerateError("Revise que existe el Artículo | y que tiene algún almacén asociado.", Quoted(data.IDArticulo))
            End If
        End If
        ' The summary is built from the list entry, whether found or just added. Nz turns empty
        ' numeric fields into 0 and empty flags into False. Fields such as StockFisico,
        ' PuntoPedido, Compra and NivelMaximo are not filled here and keep their defaults.
        Dim oInfo As New ArticuloPlanificacionInfo
        oInfo.IDArticulo = odrArtTrabajo.IDArticulo
        oInfo.Fabrica = odrArtTrabajo.Produccion
        oInfo.Plazo = Nz(odrArtTrabajo.Plazo, 0)
        oInfo.Lote = Nz(odrArtTrabajo.Lote, 0)
        oInfo.PlazoFabricacion = Nz(odrArtTrabajo.PlazoFabrica, 0)
        oInfo.Factor = Nz(odrArtTrabajo.Factor, 0)
        oInfo.FactorFabrica = Nz(odrArtTrabajo.FactorFabrica, 0)
        oInfo.Fantasma = Nz(odrArtTrabajo.Fantasma, False)
        oInfo.KitVenta = Nz(odrArtTrabajo.KitVenta, False)
        Return oInfo

    End Function

    ''' <summary>
    ''' Reads detail rows from vNegPlanifFabricaDetalle for one article, restricted to the current
    ''' session user's ID.
    ''' </summary>
    <Task()> Public Shared Function ObtenerArticuloAlmacen(ByVal StrIDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim fltDatos As New Filter
        fltDatos.Add("IDArticulo", FilterOperator.Equal, StrIDArticulo, FilterType.String)
        fltDatos.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        Dim odtResult As DataTable = New Engine.BE.DataEngine().Filter("vNegPlanifFabricaDetalle", fltDatos)
        Return odtResult
    End Function

    ''' <summary>
    ''' Returns this entity's rows for the current session user, with NivelMaximo, IDArticulo passed
    ''' to Filter. The data argument is not used.
    ''' </summary>
    <Task()> Public Shared Function ObtenerAlmacenFabricacionNivel(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim flt As New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID)
        Return New AlmacenTrabajoFabricacion().Filter(flt, "NivelMaximo, IDArticulo")
    End Function

End Class

''' <summary>
''' Column names used by planning, as string constants. Several match the fields filled on
''' tbPlanifAlmacenTrabajoFabricacion above.
''' </summary>
Public Class PlanifFieldNames

    Public Const IDUsuario As String _
        = "IDUsuario"

    Public Const IDArticulo As String _
        = "IDArticulo"

    Public Const IDAlmacen As String _
        = "IDAlmacen"

    Public Const Stock As String _
        = "Stock"

    Public Const Neto As String _
        = "Neto"

    Public Const Bruto As String _
        = "Bruto"

    Public Const EnCurso As String _
        = "EnCurso"

    Public Const Lote As String _
        = "Lote"

    Public Const Plazo As String _
        = "Plazo"

    Public Const PuntoPedido As String _
        = "PuntoPedido"

    Public Const Compra As String _
        = "Compra"

    Public Const Produccion As String _
        = "Produccion"

    Public Const Comercial As String _
        = "Comercial"

    Public Const NivelMaximo As String _
        = "NivelMaximo"

    Public Const Tratar As String _
        = "Tratar"

    Public Const StockSeguridad As String _
        = "StockSeguridad"

    Public Const Factor As String _
        = "Factor"

    Public Const FactorFabrica As String _
        = "FactorFabrica"

    Public Const PlazoFabrica As String = "PlazoFabrica"

    Public Const PorcentajeRechazo As String _
        = "PorcentajeRechazo"

    Public Const Defecto As String _
        = "Defecto"

    Public Const CapacidadDiaria As String _
        = "CapacidadDiaria"

    Public Const AplicarLoteMRP As String _
        = "AplicarLoteMRP"

    Public Const FechaNecesidad As String _
        = "FechaNecesidad"

    Public Const FechaFabricacion As String _
        = "FechaFabricacion"

    Public Const Fantasma As String _
        = "Fantasma"

    Public Const KitVenta As String = "KitVenta"

End Class

''' <summary>
''' Serializable planning summary of one article. Which fields are filled depends on the caller;
''' AltaAlmacenTrabajo fills only the article, lead time, lot, factor, manufacture, phantom and kit
''' fields.
''' </summary>
<Serializable()> _
Public Class ArticuloPlanificacionInfo

    Public IDArticulo As String
    Public IDProveedor As String
    Public IDUDCompra As String
    Public StockFisico As Double
    Public Lote As Double
    Public Plazo As Double
    Public PlazoFabricacion As Double
    Public PuntoPedido As Double
    Public Compra As Boolean
    Public Fabrica As Boolean
    Public Venta As Boolean
    Public StockSeguridad As Double
    Public Factor As Double
    Public FactorFabrica As Double
    Public AplicarLoteMRP As Boolean
    Public CapacidadDiaria As Double
    Public NivelMaximo As Integer
    Public Bruto As Double
    Public Neto As Double
    Public EnCurso As Double

    Public Fantasma As Boolean
    Public KitVenta As Boolean

End Class

''' <summary>
''' Per-instance cache of the company's working days, keyed by year. RestarFechaCalendario and
''' SumarFechaCalendario each load a year's days on first use.
''' </summary>
Public Class CacheCalendario
    ''' <summary>
    ''' Year mapped to the zero-based day-of-year indexes of that year's working days (calendar rows
    ''' with TipoDia 0).
    ''' </summary>
    Dim mlstYears As Dictionary(Of Integer, List(Of Integer))

    Public Sub New()
        mlstYears = New Dictionary(Of Integer, List(Of Integer))
    End Sub

    ''' <summary>
    ''' Empties the cache so each year is read again from the calendar on next use.
    ''' </summary>
    Public Sub Clear()
        mlstYears.Clear()
    End Sub

    ''' <summary>
    ''' Reads the year's working days from Jan 1 to Dec 31 and stores them, overwriting any cached
    ''' entry. A year with no such rows is cached as an empty list, which makes both date walks
    ''' return early once they reach it.
    ''' </summary>
    Public Function PopulateYear(ByVal Year As Integer) As List(Of Integer)
        Dim dtCalendario As DataTable
        Dim f As New Filter

        f.Add(New Engine.BetweenFilterItem("Fecha", New Date(Year, 1, 1), New Date(Year, 12, 31)))
        f.Add("TipoDia", FilterOperator.Equal, 0)

        dtCalendario = New CalendarioEmpresa().Filter(f)

        Dim lstDiasLaborables As New List(Of Integer)

        If dtCalendario.Rows.Count > 0 Then
            For Each drCalendario As DataRow In dtCalendario.Rows
                ' Zero-based index so that Jan 1 of the year plus AddDays(index) gives the date
                ' back; for example, Jan 1 is stored as 0 and Feb 1 as 31.
                lstDiasLaborables.Add(CDate(drCalendario("Fecha")).DayOfYear - 1)
            Next
        End If

        mlstYears(Year) = lstDiasLaborables

        Return lstDiasLaborables
    End Function

    ''' <summary>
    ''' Moves DteFecha back by DblPlazo working days, counting only days strictly before it. For
    ''' example, with the date Jan 10 (index 9) and a plazo of 2: if Jan 9 and Jan 8 are working
    ''' days, Jan 9 brings the plazo to 1 and Jan 8 brings it to 0, so Jan 8 is returned. A
    ''' fractional plazo rounds up: 1.5 needs two working days, since it only returns at or below 0.
    ''' A plazo of 0 or less returns the date unchanged.
    ''' </summary>
    Public Function RestarFechaCalendario(ByVal DteFecha As Date, ByVal DblPlazo As Double) As Date
        If DblPlazo <= 0 Then
            Return DteFecha
        End If

        Dim lstDiasLaborables As List(Of Integer)
        Dim blnIncluirFecha As Boolean = False
        Do
            If mlstYears.ContainsKey(DteFecha.Year) Then
                lstDiasLaborables = mlstYears(DteFecha.Year)
            Else
                lstDiasLaborables = PopulateYear(DteFecha.Year)
            End If

            ' With no working days for the year, the current DteFecha is returned. After crossing
            ' into an earlier year, that value is Dec 31 of that year, not the original date.
            If lstDiasLaborables Is Nothing OrElse lstDiasLaborables.Count = 0 Then
                Return DteFecha
            Else
                Dim dteYear As New Date(DteFecha.Year, 1, 1)
                Dim intDayOfYear As Integer = DteFecha.DayOfYear - 1
                Dim intInicio As Integer = intDayOfYear - 1
                ' On the first year the start day itself is skipped. After stepping back, Dec 31
                ' of the earlier year has not been checked yet, so it is included.
                If blnIncluirFecha Then intInicio = intDayOfYear
                For intIndex As Integer = intInicio To 0 Step -1
                    If lstDiasLaborables.Contains(intIndex) Then
                        DblPlazo -= 1
                        If DblPlazo <= 0 Then Return dteYear.AddDays(intIndex)
                    End If
                Next

                blnIncluirFecha = True
                ' Stepping back stops at the SqlDateTime minimum year: DteFecha is set to Dec 31
                ' of that year instead of going lower.
                If DteFecha.Year - 1 < Year(System.Data.SqlTypes.SqlDateTime.MinValue) Then
                    DteFecha = New Date(Year(System.Data.SqlTypes.SqlDateTime.MinValue), 12, 31)
                Else
                    DteFecha = New Date(DteFecha.Year - 1, 12, 31)
                End If
            End If
        Loop
    End Function

    ''' <summary>
    ''' Mirror of RestarFechaCalendario: moves forward by DblPlazo working days after DteFecha,
    ''' rolling into following years as needed. For example, from Dec 30 with a plazo of 1, if Dec
    ''' 31 is not a working day and Jan 1 is, the result is Jan 1 of the next year.
    ''' </summary>
    Public Function SumarFechaCalendario(ByVal DteFecha As Date, ByVal DblPlazo As Double) As Date
        If DblPlazo <= 0 Then
            Return DteFecha
        End If

        Dim lstDiasLaborables As List(Of Integer)
        Dim blnIncluirFecha As Boolean = False
        Do
            If mlstYears.ContainsKey(DteFecha.Year) Then
                lstDiasLaborables = mlstYears(DteFecha.Year)
            Else
                lstDiasLaborables = PopulateYear(DteFecha.Year)
            End If

            If lstDiasLaborables Is Nothing OrElse lstDiasLaborables.Count = 0 Then
                Return DteFecha
            Else
                Dim dteYear As New Date(DteFecha.Year, 1, 1)
                Dim intDayOfYear As Integer = DteFecha.DayOfYear - 1
                ' The last index is 364, or 365 in a leap year, as reported by the current
                ' culture's calendar.
                Dim intUltimoDiaAño As Integer = CultureInfo.CurrentCulture.Calendar.GetDaysInYear( _
                       DteFecha.Year) - 1
                Dim intInicio As Integer = intDayOfYear + 1
                ' After rolling into a new year, Jan 1 (index 0) must be counted, so the start
                ' index is not advanced.
                If blnIncluirFecha Then intInicio = intDayOfYear

                For intIndex As Integer = intInicio To intUltimoDiaAño
                    If lstDiasLaborables.Contains(intIndex) Then
                        DblPlazo -= 1
                        If DblPlazo <= 0 Then Return dteYear.AddDays(intIndex)
                    End If
                Next

                blnIncluirFecha = True
                ' Rolling forward stops at the SqlDateTime maximum year: DteFecha is set to Jan 1
                ' of that year instead of going higher.
                If DteFecha.Year + 1 > Year(System.Data.SqlTypes.SqlDateTime.MaxValue) Then
                    DteFecha = New Date(Year(System.Data.SqlTypes.SqlDateTime.MaxValue), 1, 1)
                Else
                    DteFecha = New Date(DteFecha.Year + 1, 1, 1)
                End If
            End If
        Loop
    End Function

End Class
