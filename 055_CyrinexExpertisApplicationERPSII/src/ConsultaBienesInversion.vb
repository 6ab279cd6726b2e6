' Turns SII query answers into flat DataTables: one for the investment-goods book and one for the
' collections of an issued invoice. Each Tratar method first needs the code-list table. It picks
' out the sub-lists it uses by their IDLista and stamps the response file name on the matching
' SIIControlEnvio record. Then, only for an error-free query, it adds one row per returned record
' to a table built by the matching GetDt method. Coded values such as the period or payment means
' are shown as the DescCodigo of the matching code row when one exists. Option Compare Text makes
' the string equality tests in these lookups case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.TaskDescriptor

''' <summary>
''' Converts an investment-goods query response into rows; the nested Data classes carry the input
''' and output of TratarRespuestaConsultaBInversion.
''' </summary>
Public Class ConsultaBienesInversion

#Region " Recupera los datos de la Consulta "

    ''' <summary>
    ''' Input of TratarRespuestaConsultaBInversion: the key of the control record to stamp, the file
    ''' name to stamp on it and the parsed response, which may be Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaBInversion
        Public IDSIIControlEnvio As Guid
        Public Result As Business.SII.BienesInversion.RespuestaConsultaLRBienesInversionType
        Public NombreFicheroRespuesta As String

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As Business.SII.BienesInversion.RespuestaConsultaLRBienesInversionType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub
    End Class
    ''' <summary>
    ''' Output wrapper; dt is the table built by GetDtRespuestaBInversion.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaBInversionResult
        Public dt As DataTable
    End Class

    ''' <summary>
    ''' Returns a new empty table with the layout written by TratarRespuestaConsultaBInversion and
    ''' PrepararDatosBienInversion; dates and amounts are typed, while timestamps are kept as
    ''' strings. The column names must match the keys written to drNew, or those assignments raise
    ''' an exception.
    ''' </summary>
    Public Function GetDtRespuestaBInversion() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Guid))
        dt.Columns.Add("Ejercicio", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))
        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisorResumenFin", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("ContraparteNombreRazon", GetType(String))
        dt.Columns.Add("EstadoRegistro", GetType(String))
        dt.Columns.Add("CodigoError", GetType(String))
        dt.Columns.Add("DescripcionError", GetType(String))
        dt.Columns.Add("TimestampUltimaModificacion", GetType(String))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("FechaInicioUtilizacion", GetType(Date))
        dt.Columns.Add("IdentificacionBien", GetType(String))
        dt.Columns.Add("IdentificacionEntrega", GetType(String))
        ' The three amount columns and the two before them are filled only when a record carries
        ' DatosBienInversion; otherwise they stay DBNull.
        dt.Columns.Add("ProrrataAnualDefinitiva", GetType(Double))
        dt.Columns.Add("RegularizacionAnualDeduccion", GetType(Double))
        dt.Columns.Add("RegularizacionDeduccionEfectuada", GetType(Double))
        ' Set only when both DatosPresentacion and EstadoFactura are present, so it may be DBNull.
        dt.Columns.Add("Modificada", GetType(Boolean))

        Return dt

    End Function
    ''' <summary>
    ''' Returns Nothing when ListaCodigos is Nothing or empty, and nothing else is done then. It
    ''' also returns Nothing when the response is Nothing, but in that case the control record is
    ''' still stamped. A response whose result is not SinErrores gives an empty table.
    ''' </summary>
    Public Function TratarRespuestaConsultaBInversion(ByVal data As DataTratarRespuestaConsultaBInversion, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaBInversionResult

        ' Only a missing response is guarded here; the period values are read once and reused for
        ' every row.
        Dim Ejercicio As String = If(data.Result Is Nothing, Nothing, data.Result.PeriodoLiquidacion.Ejercicio)
        Dim Periodo As String = If(data.Result Is Nothing, Nothing, data.Result.PeriodoLiquidacion.Periodo)
        'CodigosSii
        If Not ListaCodigos Is Nothing AndAlso ListaCodigos.Rows.Count <> 0 Then
            ' Each GetIDLista call, run through ExpertisApp.ExecuteTask, gives the IDLista of one
            ' code list; the ListaCodigos rows with that IDLista form its sub-table.
            ' CopyToDataTable raises an exception when no row matches, so ListaCodigos must hold
            ' rows of all three lists.
            Dim idListaCodigo_TipoFactura As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.SiNoVerdadero)
            ' This sub-table is used below to translate the period into its DescCodigo.
            Dim dtCodSII As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = idListaCodigo_TipoFactura Select c).CopyToDataTable
            'Códigos de claves de regímenes
            Dim idlistaCodigos_ClaveRegimenESp As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.SIICodigoSIIClaveRegimenESPOTro)
            ' Passed to PrepararDatosBienInversion as dtClaveRegEsp.
            Dim dtCodSII2 As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = idlistaCodigos_ClaveRegimenESp Select c).CopyToDataTable
            'Códigos de tipos OPERACION_PROPIA_EMITIDA_POR_TERCERO
            Dim idlistaCodigos_OPIntracomunitaria As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.SIIValoresEnum)
            ' Passed to PrepararDatosBienInversion as dtTipoFactura.
            Dim dtCodSII3 As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = idlistaCodigos_OPIntracomunitaria Select c).CopyToDataTable

            Dim eConrolEnvio As New Business.SII.SIIControlEnvio
            ' Records in FicheroRecibido which response file answered this submission; when no
            ' record has that key, nothing is written.
            Dim dtSIIControlEnvio As DataTable = (New Business.SII.SIIControlEnvio).SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtSIIControlEnvio.Rows.Count > 0 Then
                Dim drSIIControlEnvio As DataRow = dtSIIControlEnvio.Rows(0)
                drSIIControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                eConrolEnvio.Update(dtSIIControlEnvio)
            End If


            If Not data.Result Is Nothing Then
                Dim dtRespuesta As DataTable = GetDtRespuestaBInversion()

                ' Only an error-free query yields rows; any other ResultadoConsulta still returns
                ' the table, but empty.
                If data.Result.ResultadoConsulta = Business.SII.BienesInversion.ResultadoConsultaType.SinErrores Then
                    For Each FacturaRecibida As Business.SII.BienesInversion.RegistroRespuestaConsultaBienesType In data.Result.RegistroRespuestaConsultaLRBienesInversion

                        Dim drNew As DataRow = dtRespuesta.NewRow
                        ' Each row gets a new Guid, so reading the same record twice gives two
                        ' different IDs.
                        drNew("ID") = Guid.NewGuid()
                        drNew("Ejercicio") = Ejercicio
                        Dim Periodo1 As String = Periodo
                        If Not dtCodSII Is Nothing Then
                            ' The period is translated through the code rows. If a row has
                            ' SIIValorEnum equal to the response's Periodo P and DescCodigo D, the
                            ' column holds D; with no match, P is kept as it is.
                            Dim dr As List(Of DataRow) = (From p In dtCodSII Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = Periodo Select p).ToList
                            If Not dr Is Nothing AndAlso dr.Count > 0 Then Periodo1 = dr(0)("DescCodigo")
                        End If
                        drNew("Periodo") = Periodo1

                        '--> Facturas
                        If Not FacturaRecibida.IDFactura Is Nothing Then
                            If Not FacturaRecibida.IDFactura.IDEmisorFactura Is Nothing Then
                                drNew("ContraparteNombreRazon") = FacturaRecibida.IDFactura.IDEmisorFactura.NombreRazon
                                If Not FacturaRecibida.IDFactura.IDEmisorFactura.Item Is Nothing Then

                                    ' The emitter's Item is either an IDOtroType, whose ID is
                                    ' stored, or a value that is assigned to the string column
                                    ' directly.
                                    If TypeOf FacturaRecibida.IDFactura.IDEmisorFactura.Item Is Business.SII.BienesInversion.IDOtroType Then
                                        Dim oIDOtroType As Business.SII.BienesInversion.IDOtroType = FacturaRecibida.IDFactura.IDEmisorFactura.Item
                                        drNew("IDEmisorFactura") = oIDOtroType.ID
                                    Else
                                        drNew("IDEmisorFactura") = FacturaRecibida.IDFactura.IDEmisorFactura.Item
                                    End If

                                End If
                            End If
                            If Not FacturaRecibida.IDFactura.IDEmisorFactura Is Nothing Then drNew("ContraparteNombreRazon") = FacturaRecibida.IDFactura.IDEmisorFactura.NombreRazon
                            drNew("NumSerieFacturaEmisor") = FacturaRecibida.IDFactura.NumSerieFacturaEmisor
                            drNew("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(FacturaRecibida.IDFactura.FechaExpedicionFacturaEmisor)

                        End If

                        '-Estados de factura
                        If Not FacturaRecibida.EstadoFactura Is Nothing Then
                            ' The registration state and any error code and description of the
                            ' record are copied as the response gives them.
                            drNew("EstadoRegistro") = FacturaRecibida.EstadoFactura.EstadoRegistro
                            drNew("CodigoError") = FacturaRecibida.EstadoFactura.CodigoErrorRegistro
                            drNew("DescripcionError") = FacturaRecibida.EstadoFactura.DescripcionErrorRegistro
                            drNew("TimestampUltimaModificacion") = General.FormatoDateLocal(FacturaRecibida.EstadoFactura.TimestampUltimaModificacion)
                        End If

                        If Not FacturaRecibida.DatosPresentacion Is Nothing Then
                            ' CSV is written only when it has length, so an empty code leaves the
                            ' column DBNull rather than an empty string.
                            If Length(FacturaRecibida.DatosPresentacion.CSV) > 0 Then
                                drNew("CSV") = FacturaRecibida.DatosPresentacion.CSV

                            End If
                            drNew("NIFPresentador") = FacturaRecibida.DatosPresentacion.NIFPresentador
                            drNew("TimestampPresentacion") = General.FormatoDateLocal(FacturaRecibida.DatosPresentacion.TimestampPresentacion)
                        End If

                        If Not FacturaRecibida.DatosPresentacion Is Nothing AndAlso Not FacturaRecibida.EstadoFactura Is Nothing Then
                            ' Both timestamps are compared as text. Concatenating with
                            ' String.Empty turns Nothing into "", so a missing value compares as
                            ' an empty string. For example, presented at T1 and last modified at
                            ' T2 gives True, while equal timestamps give False.
                            drNew("Modificada") = Not String.Concat(FacturaRecibida.DatosPresentacion.TimestampPresentacion, String.Empty) = String.Concat(FacturaRecibida.EstadoFactura.TimestampUltimaModificacion, String.Empty)
                        End If

                        If Not FacturaRecibida.DatosBienInversion Is Nothing Then
                            ' drNew is filled here before it is added to dtRespuesta, so the
                            ' helper writes into a row that is not yet in the table.
                            Dim pPrepararDatosBienInversion As New DataPrepararDatosBienInversion(FacturaRecibida.DatosBienInversion, drNew)
                            PrepararDatosBienInversion(pPrepararDatosBienInversion, dtCodSII3, dtCodSII2)
                        End If

                        ' Each response record gives exactly one row, even when its sub-objects
                        ' are missing and most columns stay DBNull.
                        dtRespuesta.Rows.Add(drNew)
                    Next
                End If

                Dim DevResult As New DataTratarRespuestaConsultaBInversionResult
                DevResult.dt = dtRespuesta
                Return DevResult
            Else
                'No se ha obtenido ningún resultado de la consulta
            End If
        End If

    End Function

    ''' <summary>
    ''' Pairs one record's investment-good data with the row it is written into.
    ''' </summary>
    Public Class DataPrepararDatosBienInversion
        Public FacturaRecibida As Business.SII.BienesInversion.BienDeInversionType
        Public drNew As DataRow
        Public Sub New(ByVal FacturaRecibida As Business.SII.BienesInversion.BienDeInversionType, ByVal drNew As DataRow)
            Me.FacturaRecibida = FacturaRecibida
            Me.drNew = drNew
        End Sub
    End Class
    ''' <summary>
    ''' Copies the investment-good fields into data.drNew. The date passes through
    ''' General.FormatoDateLocal and the three amounts through General.FormatoNumericoLocal before
    ''' they reach the Date and Double columns. The caller adds the row to its table afterwards.
    ''' </summary>
    Public Sub PrepararDatosBienInversion(ByVal data As DataPrepararDatosBienInversion, ByVal dtTipoFactura As DataTable, ByVal dtClaveRegEsp As DataTable)
        data.drNew("FechaInicioUtilizacion") = General.FormatoDateLocal(data.FacturaRecibida.FechaInicioUtilizacion)
        data.drNew("IdentificacionBien") = data.FacturaRecibida.IdentificacionBien
        data.drNew("IdentificacionEntrega") = data.FacturaRecibida.IdentificacionEntrega
        data.drNew("ProrrataAnualDefinitiva") = General.FormatoNumericoLocal(data.FacturaRecibida.ProrrataAnualDefinitiva)
        data.drNew("RegularizacionAnualDeduccion") = General.FormatoNumericoLocal(data.FacturaRecibida.RegularizacionAnualDeduccion)
        data.drNew("RegularizacionDeduccionEfectuada") = General.FormatoNumericoLocal(data.FacturaRecibida.RegularizacionDeduccionEfectuada)
    End Sub
#End Region

End Class

''' <summary>
''' Identity of one issued invoice: emitter data, number and series, and issue date; it travels as
''' Fra in the collections query input.
''' </summary>
<Serializable()> _
Public Class DataIDFacturas
    Public IDEmisorFactura As String
    Public IDEmisorFacturaCodigoISO As String
    Public IDEmisorFacturaIDTipo As String
    Public NombreRazon As String
    Public NumSerieFacturaEmisor As String
    Public FechaExpedicionFacturaEmisor As Date
End Class

''' <summary>
''' Converts the answer to a query of the collections of an issued invoice into one row per
''' collection.
''' </summary>
Public Class ConsultaCobrosEmitidas

#Region " Recupera los datos de la consulta "

    ''' <summary>
    ''' Input of TratarRespuestaConsultaCobrosEmitidas; Result may be Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaCobrosEmitidas
        Public IDSIIControlEnvio As Guid
        Public Result As Business.SII.CobrosEmitidos.RespuestaConsultaCobrosType

        Public Fra As DataIDFacturas
        Public NombreFicheroRespuesta As String

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As Business.SII.CobrosEmitidos.RespuestaConsultaCobrosType, ByVal Fra As DataIDFacturas)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
            Me.Fra = Fra
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaCobrosEmitidasResult
        Public dt As DataTable
    End Class

    ''' <summary>
    ''' Returns a new empty table with the columns written by TratarRespuestaConsultaCobrosEmitidas;
    ''' the names must match the keys used there.
    ''' </summary>
    Public Function GetDtRespuestaCobros() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("Importe", GetType(Double))
        dt.Columns.Add("Medio", GetType(String))
        dt.Columns.Add("Cuenta_O_Medio", GetType(String))

        Return dt
    End Function
    ''' <summary>
    ''' Returns Nothing when the response is Nothing, and also when ListaCodigos is Nothing or
    ''' empty; in both cases the control record is left untouched. Otherwise it stamps
    ''' FicheroRecibido and returns a table, which has rows only for an error-free query.
    ''' </summary>
    Public Function TratarRespuestaConsultaCobrosEmitidas(ByVal data As DataTratarRespuestaConsultaCobrosEmitidas, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaCobrosEmitidasResult



        If Not data.Result Is Nothing Then

            ' Checked only after the response is known to be present, so here a missing response
            ' never stamps the control record, unlike in the investment-goods query.
            If Not (Not ListaCodigos Is Nothing AndAlso ListaCodigos.Rows.Count <> 0) Then Return Nothing
            Dim idListaCodigo_MedioDePago As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.MedioDePago)
            Dim dtCodSIIMedio As DataTable

            ' CopyToDataTable raises an exception when ListaCodigos has no row of the
            ' payment-means list.
            dtCodSIIMedio = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = idListaCodigo_MedioDePago Select c).CopyToDataTable

            '----EstadoComunicacion
            Dim eConrolEnvio As New Business.SII.SIIControlEnvio
            Dim dtSIIControlEnvio As DataTable = eConrolEnvio.SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtSIIControlEnvio.Rows.Count > 0 Then
                Dim drSIIControlEnvio As DataRow = dtSIIControlEnvio.Rows(0)
                drSIIControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                eConrolEnvio.Update(dtSIIControlEnvio)
            End If

            Dim dtRespuesta As DataTable = GetDtRespuestaCobros()
            If data.Result.ResultadoConsulta = Business.SII.CobrosEmitidos.ResultadoConsultaType.SinErrores Then
                For Each FacturaEmitida As Business.SII.CobrosEmitidos.RegistroRespuestaConsultaCobrosType In data.Result.RegistroRespuestaConsultaCobros
                    Dim drNew As DataRow = dtRespuesta.NewRow

                    ' The invoice identification comes from the response header, not from each
                    ' collection record. Every row of one response therefore repeats the same
                    ' emitter NIF, number and date.
                    If Not data.Result.IDFactura Is Nothing Then
                        drNew("IDEmisorFactura") = data.Result.IDFactura.IDEmisorFactura.NIF
                        drNew("NumSerieFacturaEmisor") = data.Result.IDFactura.NumSerieFacturaEmisor
                        drNew("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(data.Result.IDFactura.FechaExpedicionFacturaEmisor)
                    End If

                    If Not FacturaEmitida.DatosPresentacion Is Nothing Then
                        If Length(FacturaEmitida.DatosPresentacion.CSV) > 0 Then
                            drNew("CSV") = FacturaEmitida.DatosPresentacion.CSV
                        End If
                        drNew("NIFPresentador") = FacturaEmitida.DatosPresentacion.NIFPresentador
                        drNew("TimestampPresentacion") = General.FormatoDateLocal(FacturaEmitida.DatosPresentacion.TimestampPresentacion)
                    End If


                    If Not FacturaEmitida.DatosCobro Is Nothing Then
                        Dim FacturaPagada As Business.SII.CobrosEmitidos.DatosPagoCobroType = FacturaEmitida.DatosCobro

                        drNew("Fecha") = General.FormatoDateLocal(FacturaPagada.Fecha)
                        drNew("Importe") = General.FormatoNumericoLocal(FacturaPagada.Importe)
                        If Not dtCodSIIMedio Is Nothing Then
                            ' The payment means is translated through the code rows: a row whose
                            ' SIIValorEnum equals Medio supplies its DescCodigo. With no match,
                            ' the column falls back to Medio.ToString, so an unlisted value still
                            ' shows.
                            Dim dr As List(Of DataRow) = (From p In dtCodSIIMedio Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = FacturaPagada.Medio Select p).ToList
                            If Not dr Is Nothing AndAlso dr.Count > 0 Then
                                drNew("Medio") = dr(0)("DescCodigo")
                            Else
                                drNew("Medio") = FacturaPagada.Medio.ToString
                            End If
                        End If
                        drNew("Cuenta_O_Medio") = FacturaPagada.Cuenta_O_Medio
                    End If

                    ' One row is added per collection record, even when DatosCobro is missing and
                    ' the collection columns stay DBNull.
                    dtRespuesta.Rows.Add(drNew)
                Next
            End If
            Dim DevResult As New DataTratarRespuestaConsultaCobrosEmitidasResult
            DevResult.dt = dtRespuesta
            Return DevResult
        Else
            'No se ha obtenido ningún resultado de la consulta
        End If


    End Function
#End Region

End Class
