' Builds the outgoing stock-query message from a DataConsultaExistencias and turns the reply into
' a DataTable of stock rows or a list of logged errors. PrepararMensajeConsultaExistencias runs a
' chain of tasks through ProcessServer.ExecuteTask: a header (GetCabeceraMensaje), then a body
' made of a pagination key (GetClavePaginacion) and a filter (GetFiltro, which calls
' GetDatosProductoConsulta). TratarRespuestaConsultaExistencias first records the reply file name
' on the matching control-send row. It then branches on the runtime type of the result: an
' IESX3V1Sal fills a table shaped by GetEstructuraRespuestaConsultaExistencias, and a MensajeError
' appends each functional error to the log.
Option Compare Text
Option Explicit On

Imports System.Web.Services
Imports Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DSTyped
Imports System.Data
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General


''' <summary>
''' Holds only Shared task functions and no fields, so every call works only from its data and
''' services arguments.
''' </summary>
Public Class BdgSilicieConsultaExistencias

    ''' <summary>
    ''' The header must be built before Id is set, because Id is read from the header; swapping the
    ''' two steps would dereference a Nothing Cabecera.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaExistencias(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As IESX3V1Ent

        Dim mensajeSalida As New Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.IESX3V1Ent

        mensajeSalida.Cabecera = ProcessServer.ExecuteTask(Of DataConsultaExistencias, CabeceraMensajeType) _
                                                          (AddressOf GetCabeceraMensaje, data, services)

        ' The message Id and the header's IdentificadorMensaje end up as the same GUID string, so
        ' the two always match for one message.
        mensajeSalida.Id = mensajeSalida.Cabecera.IdentificadorMensaje

        mensajeSalida.Cuerpo = ProcessServer.ExecuteTask(Of DataConsultaExistencias, CuerpoConsultaExistenciaTyPe) _
                                                        (AddressOf GetCuerpoMensaje, data, services)

        Return mensajeSalida

    End Function


#Region "PARTE XML"

    ''' <summary>
    ''' A new GUID is generated on every call, so two messages built from identical data still get
    ''' different identifiers.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As CabeceraMensajeType
        Dim cabecera As CabeceraMensajeType
        Dim datosEstab As DatosEstablecimientoType

        datosEstab = New DatosEstablecimientoType
        datosEstab.SYNOLOREs = data.Caees
        datosEstab.NIFEs = data.Nifees

        cabecera = New CabeceraMensajeType
        ' Guid.ToString with no format gives the 36-character hyphenated form, e.g.
        ' "xxxxxxxx-xxxx-xxxx-xxxx-xxxxxxxxxxxx".
        cabecera.IdentificadorMensaje = Guid.NewGuid.ToString
        cabecera.DatosEstablecimiento = datosEstab

        Return cabecera
    End Function

    ''' <summary>
    ''' Fills the body from two independent tasks; the pagination key and the filter do not depend
    ''' on each other, so their order here does not matter.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As CuerpoConsultaExistenciaTyPe
        Dim cuerpoSgi As New CuerpoConsultaExistenciaTyPe

        cuerpoSgi.ClavePaginacion = ProcessServer.ExecuteTask(Of DataConsultaExistencias, CuerpoConsultaExistenciaTyPeClavePaginacion) _
                                                            (AddressOf GetClavePaginacion, data, services)

        cuerpoSgi.Filtro = ProcessServer.ExecuteTask(Of DataConsultaExistencias, CuerpoConsultaExistenciaTyPeFiltro) _
                                                    (AddressOf GetFiltro, data, services)

        Return cuerpoSgi
    End Function

    ''' <summary>
    ''' The data argument is ignored and Pagina is always 1, so every message built here asks only
    ''' for the first page.
    ''' </summary>
    <Task()> Public Shared Function GetClavePaginacion(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As CuerpoConsultaExistenciaTyPeClavePaginacion
        Dim claveDefault As New CuerpoConsultaExistenciaTyPeClavePaginacion
        claveDefault.Pagina = 1

        Return claveDefault
    End Function

    ''' <summary>
    ''' The filter is always created, but its DatosProductoConsulta can be Nothing when no product
    ''' criterion was given.
    ''' </summary>
    <Task()> Public Shared Function GetFiltro(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As CuerpoConsultaExistenciaTyPeFiltro
        Dim filtro As CuerpoConsultaExistenciaTyPeFiltro = Nothing

        filtro = New CuerpoConsultaExistenciaTyPeFiltro

        filtro.DatosProductoConsulta = ProcessServer.ExecuteTask(Of DataConsultaExistencias, CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta) _
                                                            (AddressOf GetDatosProductoConsulta, data, services)

        Return filtro
    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one of Epigrafe, CodigoEpigrafe, Clave, CodigoNC or
    ''' RefProducto has non-zero length. Each property is then copied only when it is non-empty, and
    ''' the rest keep their defaults. For example, with only CodigoNC filled, the result carries
    ''' CodigoNC alone.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProductoConsulta(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta
        Dim datosProducto As CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta = Nothing

        ' The outer test repeats the five inner tests, so an object is created only when at least
        ' one field will actually be set.
        If Length(data.Epigrafe) <> 0 OrElse _
           Length(data.CodigoEpigrafe) <> 0 OrElse _
           Length(data.Clave) <> 0 OrElse _
           Length(data.CodigoNC) <> 0 OrElse _
           Length(data.RefProducto) <> 0 Then

            datosProducto = New CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta

            If Length(data.Epigrafe) <> 0 Then datosProducto.EpigrafeFiscal = data.Epigrafe
            If Length(data.CodigoEpigrafe) <> 0 Then datosProducto.CodigoEpigrafe = data.CodigoEpigrafe
            If Length(data.Clave) <> 0 Then datosProducto.Clave = data.Clave
            If Length(data.CodigoNC) <> 0 Then datosProducto.CodigoNC = data.CodigoNC
            If Length(data.RefProducto) <> 0 Then datosProducto.RefProducto = data.RefProducto

        End If

        Return datosProducto
    End Function

#End Region

#Region "Tratamiento respuesta"

    ''' <summary>
    ''' Returns a result whose DatosResultado and Log both stay Nothing when ResultadoEnvio is
    ''' Nothing or is neither of the two handled types.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaConsultaExistencias(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As DataConsultaResult
        Dim res As New DataConsultaResult
        Dim dtControlEnvio As DataTable
        Dim drControlEnvio As DataRow
        Dim existencia As ExistenciaSX3TyPe
        Dim filaExistencia As DataRow

        ' Looks up the control-send record by its GUID key; the two Nothing arguments pass no
        ' further criteria to Filter.
        dtControlEnvio = New BdgSilicieControlEnvio().Filter(New GuidFilterItem("IDControlEnvio", data.IdControlEnvio), Nothing, Nothing)

        ' With no matching row, nothing is updated and the reply is still processed.
        If dtControlEnvio.Rows.Count > 0 Then
            ' Only the first returned row gets the file name; it is saved at once through
            ' BusinessHelper.UpdateTable.
            drControlEnvio = dtControlEnvio.Rows(0)
            drControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
            BusinessHelper.UpdateTable(dtControlEnvio)
        End If

        If Not data.ResultadoEnvio Is Nothing Then

            If TypeOf data.ResultadoEnvio Is Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.IESX3V1Sal Then
                ' A success reply with no SaldoExistenciaPorProducto is treated as "nothing found"
                ' and reported through the log instead of an empty table.
                If Not data.ResultadoEnvio.Cuerpo.SaldoExistenciaPorProducto Is Nothing Then

                    ' The table is created only on this path, so on the empty-result and error
                    ' paths DatosResultado remains Nothing.
                    res.DatosResultado = ProcessServer.ExecuteTask(Of Object, DataTable) _
                                                        (AddressOf GetEstructuraRespuestaConsultaExistencias, Nothing, services)


                    ' Adds one row per product balance; the establishment fields and FechaConsulta
                    ' come from the reply header and are repeated on every row.
                    For Each existencia In data.ResultadoEnvio.Cuerpo.SaldoExistenciaPorProducto
                        filaExistencia = res.DatosResultado.NewRow

                        filaExistencia("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                        filaExistencia("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                        filaExistencia("FechaConsulta") = data.ResultadoEnvio.Cabecera.FechaConsulta
                        filaExistencia("Cantidad") = existencia.DatosProductoExistencia.Cantidad
                        ' When CantidadAbsoluta is not flagged as specified, the column is never
                        ' assigned and the new row keeps DBNull there.
                        If existencia.DatosProductoExistencia.CantidadAbsolutaSpecified Then filaExistencia("CantidadAbsoluta") = existencia.DatosProductoExistencia.CantidadAbsoluta
                        filaExistencia("CodigoEpigrafe") = existencia.DatosProductoExistencia.CodigoEpigrafe
                        filaExistencia("CodigoNC") = existencia.DatosProductoExistencia.CodigoNC
                        filaExistencia("ClaveProducto") = existencia.DatosProductoExistencia.Clave
                        filaExistencia("DescripcionProducto") = existencia.DatosProductoExistencia.DescripcionProducto
                        filaExistencia("EpigrafeFiscal") = existencia.DatosProductoExistencia.EpigrafeFiscal
                        filaExistencia("RefProducto") = existencia.DatosProductoExistencia.RefProducto
                        filaExistencia("UnidadMedida") = existencia.DatosProductoExistencia.UnidadMedida
                        filaExistencia("FechaUltimoCambio") = existencia.UltimoCambio.FechaUltimoCambio
                        filaExistencia("NumAsiento") = existencia.UltimoCambio.NumAsiento

                        res.DatosResultado.Rows.Add(filaExistencia)

                    Next
                Else

                    If res.Log Is Nothing Then res.Log = New LogProcess
                    ' Grows Errors by one slot and writes into the last index, e.g. a length of 2
                    ' becomes 3 and the message goes to index 2; the error code is Nothing and the
                    ' text passes through AdminData.GetMessageText.
                    ReDim Preserve res.Log.Errors(res.Log.Errors.Length)
                    res.Log.Errors(res.Log.Errors.Length - 1) = New ClassErrors(Nothing, AdminData.GetMessageText("No se han recuperado existencias que cumplan los criterios de búsqueda."))

                End If

            ElseIf TypeOf data.ResultadoEnvio Is Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.MensajeError Then

                'hubo error
                For Each errorF As Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.ErrorFuncionalTipo In CType(data.ResultadoEnvio, Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.MensajeError) _
                                                                                                                    .Cuerpo.ContenidoErrores

                    'Register in LogProcess
                    If res.Log Is Nothing Then res.Log = New LogProcess
                    ' Same one-slot growth as above; each functional error keeps its CodigoError
                    ' and MotivoError, appended in the order the reply lists them.
                    ReDim Preserve res.Log.Errors(res.Log.Errors.Length)
                    res.Log.Errors(res.Log.Errors.Length - 1) = New ClassErrors(errorF.CodigoError, errorF.MotivoError)

                Next

            End If
        End If

        Return res
    End Function

    ''' <summary>
    ''' The data argument is unused. The 14 column names must match exactly the names written in
    ''' TratarRespuestaConsultaExistencias, or the row assignments there fail. Quantities are Double
    ''' and the two timestamps are Date.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraRespuestaConsultaExistencias(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtResultado As New DataTable
        dtResultado.Columns.Add("SYNOLOREs", GetType(String))
        dtResultado.Columns.Add("NIFEs", GetType(String))
        dtResultado.Columns.Add("FechaConsulta", GetType(Date))
        dtResultado.Columns.Add("Cantidad", GetType(Double))
        dtResultado.Columns.Add("CantidadAbsoluta", GetType(Double))
        dtResultado.Columns.Add("CodigoEpigrafe", GetType(String))
        dtResultado.Columns.Add("CodigoNC", GetType(String))
        dtResultado.Columns.Add("ClaveProducto", GetType(String))
        dtResultado.Columns.Add("DescripcionProducto", GetType(String))
        dtResultado.Columns.Add("EpigrafeFiscal", GetType(String))
        dtResultado.Columns.Add("RefProducto", GetType(String))
        dtResultado.Columns.Add("UnidadMedida", GetType(String))
        dtResultado.Columns.Add("FechaUltimoCambio", GetType(Date))
        dtResultado.Columns.Add("NumAsiento", GetType(String))
        Return dtResultado
    End Function

#End Region

End Class
