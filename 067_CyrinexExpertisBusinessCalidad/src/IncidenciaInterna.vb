' Manages internal quality incidences. New rows get a default counter and zeroed amounts when
' added. An added row gets its IDIncidencia from that counter at update, which is why validation
' only demands the ID on rows that are not new. Deleting an incidence unlinks it from production
' route operations. CrearIncidenciaInterna builds an incidence from a route operation and links
' the two rows both ways. The report functions return aggregated data, either from views or from
' SQL composed by ObtenerdtDeString.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data.Common
Imports System.text

Public Class IncidenciaInterna
    Inherits BusinessHelper

#Region "Constantes"

    Const cnEntidad As String = "tbIncidenciaInterna"

#End Region

#Region "Constructor de la clase"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Validar Datos"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added rows are exempt because ValidarPorContador gives them their IDIncidencia during
        ' update. Demanding it here would reject new incidences that have not been numbered yet.
        If data.RowState <> DataRowState.Added AndAlso _
           Length(data("IDIncidencia")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
        ' A new row normally already holds the quality default location set by
        ' AsignarValoresVacios, so this catches a value that was cleared or came back empty.
        If Length(data("IDLocalizacion")) = 0 Then ApplicationService.GenerateError("La Localización es un dato obligatorio.")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
    End Sub

#End Region

#Region "AddNew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
        
    End Sub

    ''' <summary>
    ''' The counter assignment runs first and the empty-value filling second, both through
    ''' ProcessServer with the caller's services.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresVacios, data, services)
    End Sub

    ''' <summary>
    ''' Asks Contador to load the default counter configured for entity IncidenciaInterna and field
    ''' IDIncidencia. The row itself travels inside DatosDefault, so the counter task can write the
    ''' counter onto it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oBus As New Contador
        Dim DatosDefault As New Contador.DatosDefaultCounterValue
        DatosDefault.row = data
        DatosDefault.EntityName = "IncidenciaInterna"
        DatosDefault.FieldName = "IDIncidencia"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosDefault, services)
    End Sub

    ''' <summary>
    ''' Sets today as the incidence date and the location from the Parametro quality default. It
    ''' also sets each listed quantity, time, price and cost column to 0, so a new incidence starts
    ''' with no empty amounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oBus As New Parametro
        data("IDLocalizacion") = oBus.CalidadLocalizacionPorDefecto()
        data("FechaIncidencia") = Today
        data("QRecepcionada") = 0
        data("QRecuperada") = 0
        data("QRechazada") = 0
        data("QPieza") = 0
        data("PrecioPieza") = 0
        data("QTiempoRecuperacion") = 0
        data("QTiempoSeleccion") = 0
        data("PrecioRecuperacion") = 0
        data("PrecioSeleccion") = 0
        data("CosteTransporte") = 0
        data("OtrosCostes") = 0
        data("ImporteAbono") = 0

    End Sub

#End Region

#Region "Actualizar Datos"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)
    End Sub

    ''' <summary>
    ''' Numbering happens only for added rows; modified rows keep the IDIncidencia they already
    ''' have.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' When the row already carries an IDContador, the next value of that counter becomes
            ' IDIncidencia.
            If Length(data("IdContador")) > 0 Then
                data("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
            Else
                ' Without a counter, the default counter is loaded onto the row, as
                ' AsignarContadorPredeterminado does. IDContador is then read again, since the
                ' load was handed the row itself.
                Dim DatosDefault As New Contador.DatosDefaultCounterValue
                DatosDefault.row = data
                DatosDefault.EntityName = "IncidenciaInterna"
                DatosDefault.FieldName = "IDIncidencia"
                ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosDefault, services)

                If Length(data("IDContador")) > 0 Then
                    data("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                Else
                    ' Raised only when no counter is on the row and none could be loaded as
                    ' default, so the incidence would have no ID.
                    ApplicationService.GenerateError("No se ha configurado contador predeterminado para la incidencia.")
                End If
            End If
        End If
    End Sub
#End Region

#Region "Eliminar Datos"
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteIncidencia)
    End Sub

    ''' <summary>
    ''' When an incidence is deleted, each OrdenRuta row that points to it through IDIncidencia gets
    ''' that column set to DBNull, and those rows are saved. No route operation keeps a reference to
    ''' the removed incidence. An incidence with an empty IDIncidencia triggers no lookup.
    ''' </summary>
    <Task()> Public Shared Sub DeleteIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidencia")) > 0 Then
            ' Verificamos si la incidencia está asignada a una partida
            Dim oOrdenRuta As New OrdenRuta
            Dim dtOrdenRuta As DataTable
            dtOrdenRuta = oOrdenRuta.Filter(New FilterItem("IDIncidencia", FilterOperator.Equal, data("IDIncidencia")), Nothing, Nothing)

            ' Si existe la desasociamos de la partida
            If Not dtOrdenRuta Is Nothing AndAlso dtOrdenRuta.Rows.Count > 0 Then
                Dim drs() As DataRow = dtOrdenRuta.Select
                Dim dr As DataRow
                For Each dr In drs
                    dr("IDIncidencia") = DBNull.Value
                Next
                ' Actualizamos el DataTable
                OrdenRuta.UpdateTable(dtOrdenRuta)
            End If
        End If
    End Sub

#End Region

#Region "Crear IncidenciaInterna"
    ''' <summary>
    ''' Input for CrearIncidenciaInterna: the route operation to raise the incidence from and the
    ''' manufacturing order it belongs to.
    ''' </summary>
    <Serializable()> _
    Public Class infoIncidenciaDatos
        Public IDOrdenRuta As Integer
        Public IDOrden As Integer
    End Class
    ''' <summary>
    ''' Builds and saves an incidence from a route operation. If IDOrdenRuta is 0 or negative, or
    ''' the route row is not found, the function ends without a Return and callers get Nothing.
    ''' Example: IDOrdenRuta 15 and IDOrden 7 load route 15 and order 7. The article comes from
    ''' order 7 and the location from parameter CALDEFLOC. A new row is numbered from its counter
    ''' and filled with route 15's data. Once saved, its IDIncidencia is written back onto route 15.
    ''' </summary>
    <Task()> Public Shared Function CrearIncidenciaInterna(ByVal IncidenciaDato As infoIncidenciaDatos, ByVal services As ServiceProvider) As DataTable
        If IncidenciaDato.IDOrdenRuta > 0 Then
            Dim PartidaBus As New OrdenRuta
            Dim OrdenBus As New OrdenFabricacion
            Dim ContadorBus As New Contador
            Dim dtOrdFab As DataTable
            Dim dtOrdenRuta As DataTable
            Dim dtIncidenciaNew As DataTable
            Dim drowIncidencia As DataRow

            ' cargamos los datos de la tabla OrdenRuta
            dtOrdenRuta = PartidaBus.SelOnPrimaryKey(IncidenciaDato.IDOrdenRuta)
            ' cargamos los datos de la tabla OrdenFabricacion
            dtOrdFab = OrdenBus.SelOnPrimaryKey(IncidenciaDato.IDOrden)
            Dim IDArticulo As String
            Dim IDLocal As String

            ' If the manufacturing order is not found, IDArticulo stays Nothing and is copied as
            ' such into the incidence.
            If Not dtOrdFab Is Nothing AndAlso dtOrdFab.Rows.Count > 0 Then
                ' Obtenemos el IDArticulo de OrdenFabricacion
                IDArticulo = dtOrdFab.Rows(0)("IDArticulo")
            End If


            If Not dtOrdenRuta Is Nothing AndAlso dtOrdenRuta.Rows.Count > 0 Then
                Dim oParam As New Parametro
                ' Cargamos la localización por defecto 
                Dim dtLocalizacio As DataTable
                ' The CALDEFLOC parameter row is read directly, and its Valor column supplies the
                ' location. An error is raised when the parameter row does not exist.
                dtLocalizacio = oParam.SelOnPrimaryKey("CALDEFLOC")
                If Not dtLocalizacio Is Nothing AndAlso dtLocalizacio.Rows.Count > 0 Then
                    IDLocal = dtLocalizacio.Rows(0)("Valor")
                Else
                    ApplicationService.GenerateError("El parámetro <|> no existe.", "CALDEFLOC")
                End If

                ' Nueva Incidencia (Carga del esqueleto)
                dtIncidenciaNew = New IncidenciaInterna().AddNewForm
                ' The skeleton row must already carry an IDContador. Without it the incidence
                ' cannot be numbered, so an error is raised before any counter call.
                If Not dtIncidenciaNew Is Nothing AndAlso dtIncidenciaNew.Rows.Count > 0 Then
                    ' Asignamos el Contador predet para crear al IDIncidencia como si fuera un AddNewPtr
                    ' ************************************************************************************
                    If Length(dtIncidenciaNew.Rows(0)("IDContador")) = 0 Then _
                       ApplicationService.GenerateError("No hay contadores definidos para esta entidad |", ": Incidencia Interna")
                    ' The counter's next value is taken with a new ServiceProvider instead of the
                    ' services passed in.
                    dtIncidenciaNew.Rows(0)("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dtIncidenciaNew.Rows(0)("IDContador"), New ServiceProvider)
                    ' The fields are filled and saved only when the counter produced a value.
                    ' Otherwise the unsaved skeleton table is returned as it stands.
                    If Length(dtIncidenciaNew.Rows(0)("IDIncidencia")) > 0 Then
                        ' Información para rellenar la Incidencia
                        ' *******************************************************
                        With dtIncidenciaNew.Rows(0)
                            ' Asignamos los datos de la incidencia
                            .Item("IDLocalizacion") = IDLocal
                            .Item("DescIncidencia") = dtOrdenRuta.Rows(0)("DescOperacion") & DBNull.Value.ToString
                            .Item("FechaIncidencia") = Today
                            .Item("IDOrden") = IncidenciaDato.IDOrden
                            .Item("IDOrdenRuta") = IncidenciaDato.IDOrdenRuta
                            .Item("IDArticulo") = IDArticulo
                            ' The lot comes from the route's NOrden, and QRecepcionada starts at
                            ' the route's QFabricar.
                            .Item("Lote") = dtOrdenRuta.Rows(0)("NOrden")
                            .Item("IDCausa") = dtOrdenRuta.Rows(0)("IDCausa")
                            .Item("IDCuenta") = dtOrdenRuta.Rows(0)("IDCuenta")
                            .Item("IDCentro") = dtOrdenRuta.Rows(0)("IDCentro")
                            .Item("QRecepcionada") = dtOrdenRuta.Rows(0)("QFabricar")
                        End With
                        ' Actualizamos el dtIncidenciaNew
                        UpdateTable(dtIncidenciaNew)
                        ' Actualizamos el OrdenRuta con el IDIncidencia asignada
                        dtOrdenRuta.Rows(0)("IDIncidencia") = dtIncidenciaNew.Rows(0)("IDIncidencia")
                        ' The incidence is saved first. The route row then takes IDIncidencia from
                        ' the saved incidence row and is updated, so the link uses whatever value
                        ' the incidence row holds after its own save.
                        PartidaBus.Update(dtOrdenRuta)
                    End If
                End If

                ' Devolvemos el DataTable cargado con los datos del AddNew
                Return dtIncidenciaNew
            End If
        End If

    End Function
#End Region

#Region "CrearAlbaranDevolucion"
    <Task()> Public Shared Function CrearAlbaranDevolucion(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim IncidenciaDato As New Parametro
        Dim Tipo As String = IncidenciaDato.TipoAlbaranDeDevolucion()
        If Length(Tipo) > 0 Then
            Dim AlbaranBus As New AlbaranVentaCabecera
        End If

    End Function
#End Region

#Region "Informes"
    ''' <summary>
    ''' Composes one SQL statement: the SELECT/FROM text, then " WHERE " plus whereSQL when it is
    ''' not empty, then " GROUP BY " plus cGroup when given. The where text therefore filters rows
    ''' before they are aggregated. Example: ObtenerdtReclam with whereSQL "IDCliente = 'C1'" runs
    ''' its SELECT ending in From tbIncidenciaInterna WHERE IDCliente = 'C1' GROUP BY IDCliente,
    ''' IDArticulo.
    ''' </summary>
    Private Shared Function ObtenerdtDeString(ByVal whereSQL As String, ByVal cSql As String, ByVal cGroup As String) As DataTable
        Dim sb As New StringBuilder
        sb.Append(cSql)
        If whereSQL.Length > 0 Then sb.Append(" WHERE " + whereSQL)
        If Length(cGroup) > 0 Then
            sb.Append(" GROUP BY ")
            sb.Append(cGroup)
        End If
        ' The statement is run as plain text through AdminData, and its result is filled into a
        ' new DataTable that is returned.
        Dim cmdTmp As DbCommand = AdminData.GetCommand
        cmdTmp.CommandType = CommandType.Text
        cmdTmp.CommandText = sb.ToString
        Dim dtResulIncInt As DataTable
        dtResulIncInt = AdminData.Execute(cmdTmp, ExecuteCommand.FillDataTable, False)
        Return dtResulIncInt
    End Function

    ''' <summary>
    ''' Returns the rows of view vCIIncidenciaInternaInfo that match the caller's filter; the next
    ''' two functions do the same for their own views.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDtInfo(ByVal FilInfo As Filter, ByVal services As ServiceProvider) As DataTable

        'El filtro contiene la condición where
        Dim dtCalidadInfo As DataTable = New DataEngine().Filter("vCIIncidenciaInternaInfo", FilInfo, Nothing, Nothing, False, False)
        Return dtCalidadInfo

    End Function

    ''' <summary>
    ''' Same lookup as ObtenerDtInfo, against the per-article incidence view.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDtInfArt(ByVal FilArt As Filter, ByVal services As ServiceProvider) As DataTable

        'El filtro contiene la condición where
        Dim dtCalidadInfoArt As DataTable = New DataEngine().Filter("vCIIncidenciaInternaInfArt", FilArt, Nothing, Nothing, False, False)
        Return dtCalidadInfoArt

    End Function

    ''' <summary>
    ''' Same lookup again, against the view that breaks incidences down by article and cause.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDtInfArtCausas(ByVal FilArtCausas As Filter, ByVal services As ServiceProvider) As DataTable

        'El filtro contiene la condición where
        Dim dtCalidadInfoArtCausas As DataTable = New DataEngine().Filter("vCIIncidenciaInternaInfArtCausas", FilArtCausas, Nothing, Nothing, False, False)
        Return dtCalidadInfoArtCausas

    End Function
    ''' <summary>
    ''' Totals the invoiced quantity per customer and article, with their descriptions. The LEFT
    ''' OUTER JOINs keep invoice lines whose article or customer has no master row. The descriptions
    ''' are in the grouping because every non-summed column in the SELECT must appear in GROUP BY.
    ''' whereSQL may refer to any of the joined tables.
    ''' </summary>
    <Task()> Public Shared Function ObtenerdtFactura(ByVal whereSQL As String, ByVal services As ServiceProvider) As DataTable
        Dim cSql As String
        cSql = "SELECT tbFacturaVentaCabecera.IDCliente, tbFacturaVentaLinea.IDArticulo, SUM(tbFacturaVentaLinea.Cantidad) AS CantidadFacturada,"
        cSql += " tbMaestroArticulo.DescArticulo , tbMaestroCliente.DescCliente"
        cSql += " FROM tbFacturaVentaCabecera INNER JOIN"
        cSql += " tbFacturaVentaLinea ON tbFacturaVentaCabecera.IDFactura = tbFacturaVentaLinea.IDFactura LEFT OUTER JOIN"
        cSql += " tbMaestroArticulo ON tbFacturaVentaLinea.IDArticulo = tbMaestroArticulo.IDArticulo LEFT OUTER JOIN"
        cSql += " tbMaestroCliente ON tbFacturaVentaCabecera.IDCliente = tbMaestroCliente.IDCliente"
        Dim cGroup As String
        cGroup = "tbFacturaVentaCabecera.IDCliente, tbFacturaVentaLinea.IDArticulo , tbMaestroArticulo.DescArticulo, tbMaestroCliente.DescCliente"
        Return ObtenerdtDeString(whereSQL, cSql, cGroup)

    End Function
    ''' <summary>
    ''' Totals QRecepcionada per customer and article across internal incidences. The grouping keys
    ''' match those of ObtenerdtFactura, so both results can be paired on IDCliente and IDArticulo.
    ''' </summary>
    <Task()> Public Shared Function ObtenerdtReclam(ByVal whereSQL As String, ByVal services As ServiceProvider) As DataTable
        Dim adp As New DataEngine
        Dim cSql As String
        cSql = "SELECT tbIncidenciaInterna.IDCliente, tbIncidenciaInterna.IDArticulo, SUM(QRecepcionada) AS CantidadReclamada"
        cSql += " From tbIncidenciaInterna"
        Dim cGroup As String
        cGroup = "IDCliente, IDArticulo"

        Return ObtenerdtDeString(whereSQL, cSql, cGroup)
    End Function
#End Region
End Class
