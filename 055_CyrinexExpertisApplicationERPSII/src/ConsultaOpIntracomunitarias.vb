' Turns a response to an SII query on intra-community operations into a DataTable with one row per
' returned record, and stores the response file name on its control record.
' TratarRespuestaConsultaOpIntracomunitarias first splits the code-list table into per-list
' tables, kept in a Hashtable keyed by enumSIIListaCodigos. It then fills rows of the schema from
' GetDtRespuestaFacturas with invoice, status and presentation data. For each record that has
' operation details, it passes the row, before it is added, and the Hashtable to
' PrepararDatosFactura, which writes the counterparty and operation columns. Coded values become
' the DescCodigo of the code-list row whose SIIValorEnum matches, or stay as the raw code when no
' row matches.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Application.ERP.SII.RemesasBase
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class ConsultaOpIntracomunitarias

    ''' <summary>
    ''' Builds the empty result schema. Both methods below write to it by column name, so a renamed
    ''' column here must be renamed there too. PlazoOperacion is Double,
    ''' FechaExpedicionFacturaEmisor is Date and Modificada is Boolean. Every other column is String
    ''' except ID.
    ''' </summary>
    Public Function GetDtRespuestaFacturas() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Guid))
        dt.Columns.Add("Ejercicio", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))

        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisorResumenFin", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("EstadoRegistro", GetType(String))
        dt.Columns.Add("CodigoError", GetType(String))
        dt.Columns.Add("DescripcionError", GetType(String))
        dt.Columns.Add("TimestampUltimaModificacion", GetType(String))

        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))

        dt.Columns.Add("ContraparteNombreRazon", GetType(String))
        dt.Columns.Add("ContraparteCodigoISO", GetType(String))
        dt.Columns.Add("ContraparteID", GetType(String))
        dt.Columns.Add("ContraparteIDTipo", GetType(String))

        dt.Columns.Add("TipoOperacion", GetType(String))
        dt.Columns.Add("ClaveDeclarado", GetType(String))
        dt.Columns.Add("EstadoMiembro", GetType(String))
        dt.Columns.Add("PlazoOperacion", GetType(Double))
        dt.Columns.Add("IdentificacionBien", GetType(String))
        dt.Columns.Add("DireccionOperador", GetType(String))
        dt.Columns.Add("FacturasODocumentacion", GetType(String))

        dt.Columns.Add("Modificada", GetType(Boolean))

        Return dt
    End Function

    ''' <summary>
    ''' Serializable input bundle: the control-record key to update, the file name to store on it,
    ''' and the parsed response, which may be Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaOpIntracomunitarias

        Public IDSIIControlEnvio As Guid
        Public Result As RespuestaConsultaLRDetOperIntracomunitariasType
        Public NombreFicheroRespuesta As String

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaConsultaLRDetOperIntracomunitariasType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub

    End Class

    ''' <summary>
    ''' Serializable wrapper for the filled table that TratarRespuestaConsultaOpIntracomunitarias
    ''' returns.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaOpIntracomunitariasResult
        Public dt As DataTable
    End Class

    Public Function TratarRespuestaConsultaOpIntracomunitarias(ByVal data As DataTratarRespuestaConsultaOpIntracomunitarias, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaOpIntracomunitariasResult

        ' Both values are read before any other check, so a missing Result leaves them Nothing and
        ' every row's Ejercicio and Periodo would stay empty.
        Dim Ejercicio As String = If(data.Result Is Nothing, Nothing, data.Result.PeriodoLiquidacion.Ejercicio)
        Dim Periodo As String = If(data.Result Is Nothing, Nothing, CStr(data.Result.PeriodoLiquidacion.Periodo))

        ' With no code lists the method stops here, before the control record is updated.
        If ListaCodigos Is Nothing OrElse ListaCodigos.Rows.Count = 0 Then
            Return Nothing
        End If

        ' Holds one filtered table for each of four lists: SIIPeriodo, SIITipoOperacion,
        ' SIIClaveDeclarado and SIIEstadoMiembro. It is passed on to PrepararDatosFactura, which
        ' reads its lists by the same enum keys.
        Dim Listas As New Hashtable

        Dim SIIPeriodo As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, DirectCast(enumSIIListaCodigos.SIIPeriodo, enumSIIListaCodigos))
        ' Keeps only rows whose IDLista equals the list ID that GetIDLista returns for this enum;
        ' rows with a null IDLista are skipped. CopyToDataTable throws when no row matches, so
        ' ListaCodigos must hold rows of each of the four lists.
        Dim dtSIIPeriodo As DataTable = (From c In ListaCodigos.AsEnumerable() Where If(Not (c.IsNull("IDLista")) AndAlso c("IDLista") = SIIPeriodo, True, False) Select c).CopyToDataTable()
        Listas(enumSIIListaCodigos.SIIPeriodo) = dtSIIPeriodo

        Dim SIITipoOperacion As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, DirectCast(enumSIIListaCodigos.SIITipoOperacion, enumSIIListaCodigos))
        Dim dtSIITipoOperacion As DataTable = (From c In ListaCodigos.AsEnumerable() Where If(Not (c.IsNull("IDLista")) AndAlso c("IDLista") = SIITipoOperacion, True, False) Select c).CopyToDataTable()
        Listas(enumSIIListaCodigos.SIITipoOperacion) = dtSIITipoOperacion

        Dim SIIClaveDeclarado As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, DirectCast(enumSIIListaCodigos.SIIClaveDeclarado, enumSIIListaCodigos))
        Dim dtSIIClaveDeclarado As DataTable = (From c In ListaCodigos.AsEnumerable() Where If(Not (c.IsNull("IDLista")) AndAlso c("IDLista") = SIIClaveDeclarado, True, False) Select c).CopyToDataTable()
        Listas(enumSIIListaCodigos.SIIClaveDeclarado) = dtSIIClaveDeclarado

        Dim SIIEstadoMiembro As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, DirectCast(enumSIIListaCodigos.SIIEstadoMiembro, enumSIIListaCodigos))
        Dim dtSIIEstadoMiembro As DataTable = (From c In ListaCodigos.AsEnumerable() Where If(Not (c.IsNull("IDLista")) AndAlso c("IDLista") = SIIEstadoMiembro, True, False) Select c).CopyToDataTable()
        Listas(enumSIIListaCodigos.SIIEstadoMiembro) = dtSIIEstadoMiembro

        ' Hay que guardar en la tabla SIIControlEnvio el nombre del fichero con la respuesta definitiva
        Dim BuscarRespuestas As New SIIControlEnvio
        Dim SIIControlEnvio As New SIIControlEnvio
        ' The control record is looked up by primary key. If none exists, nothing is saved and
        ' processing goes on.
        Dim dtControlEnvio As DataTable = SIIControlEnvio.SelOnPrimaryKey(data.IDSIIControlEnvio)
        If dtControlEnvio.Rows.Count > 0 Then
            With dtControlEnvio.Rows(0)
                .Item("FicheroRecibido") = data.NombreFicheroRespuesta
            End With
            BuscarRespuestas.Update(dtControlEnvio)
        End If

        ' Preparar resultados
        If (Not data.Result Is Nothing) Then
            ' A fresh, empty table is created for each call. If the query result is not ConDatos,
            ' the loop is skipped and this empty table is returned.
            Dim dtRespuestaFacturas As DataTable = GetDtRespuestaFacturas()

            If data.Result.ResultadoConsulta = OpIntracomunitarias.ResultadoConsultaType.ConDatos Then

                ' Recorrer las consultas
                For i As Integer = 0 To data.Result.RegistroRespuestaConsultaLRDetOperIntracomunitarias.Length - 1

                    ' Recorrer las facturas
                    Dim rowRespuestaConsultaLR As RegistroRespuestaConsultaDetOperIntracomunitariasType = data.Result.RegistroRespuestaConsultaLRDetOperIntracomunitarias(i)
                    ' One row is made for each returned record, whatever its content. Parts that
                    ' are Nothing leave their columns as DBNull.
                    Dim drNew As DataRow = dtRespuestaFacturas.NewRow

                    ' A new Guid gives every row a unique key that does not depend on the response
                    ' data.
                    drNew("ID") = System.Guid.NewGuid()
                    drNew("Ejercicio") = Ejercicio
                    Dim _Periodo As String = Periodo
                    If (Not dtSIIPeriodo Is Nothing) Then
                        ' Maps the period code to its description: if the period is X and some row
                        ' has SIIValorEnum X, that row's DescCodigo is used, otherwise the raw
                        ' code is kept. The lookup runs again for each record, although the result
                        ' is the same for all of them.
                        Dim l As List(Of DataRow) = (From p In dtSIIPeriodo Where If((Not p.IsNull("SIIValorEnum")) AndAlso p("SIIValorEnum") = Periodo, True, False) Select p).ToList()
                        If Not l Is Nothing AndAlso l.Count > 0 Then
                            _Periodo = l(0)("DescCodigo")
                        End If
                    End If
                    drNew("Periodo") = _Periodo

                    If Not rowRespuestaConsultaLR.IDFactura Is Nothing Then
                        If Not rowRespuestaConsultaLR.IDFactura.IDEmisorFactura Is Nothing Then
                            ' The issuer's name is written here first. If the record also has a
                            ' Contraparte, PrepararDatosFactura later overwrites this column with
                            ' the counterparty's name.
                            drNew("ContraparteNombreRazon") = rowRespuestaConsultaLR.IDFactura.IDEmisorFactura.NombreRazon
                            If Not rowRespuestaConsultaLR.IDFactura.IDEmisorFactura.Item Is Nothing Then
                                ' The issuer ID is either an IDOtroType, of which only its ID is
                                ' kept, or another value that is stored as is.
                                If TypeOf rowRespuestaConsultaLR.IDFactura.IDEmisorFactura.Item Is IDOtroType Then
                                    Dim idOtro As IDOtroType = DirectCast(rowRespuestaConsultaLR.IDFactura.IDEmisorFactura.Item, IDOtroType)
                                    drNew("IDEmisorFactura") = idOtro.ID
                                Else
                                    drNew("IDEmisorFactura") = rowRespuestaConsultaLR.IDFactura.IDEmisorFactura.Item
                                End If
                            End If
                        End If
                        drNew("NumSerieFacturaEmisor") = rowRespuestaConsultaLR.IDFactura.NumSerieFacturaEmisor
                        ' The date goes through General.FormatoDateLocal before it reaches the
                        ' Date column.
                        drNew("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(rowRespuestaConsultaLR.IDFactura.FechaExpedicionFacturaEmisor)
                    End If

                    If Not rowRespuestaConsultaLR.EstadoFactura Is Nothing Then
                        drNew("EstadoRegistro") = rowRespuestaConsultaLR.EstadoFactura.EstadoRegistro
                        drNew("CodigoError") = rowRespuestaConsultaLR.EstadoFactura.CodigoErrorRegistro
                        drNew("DescripcionError") = rowRespuestaConsultaLR.EstadoFactura.DescripcionErrorRegistro
                        drNew("TimestampUltimaModificacion") = General.FormatoDateLocal(rowRespuestaConsultaLR.EstadoFactura.TimestampUltimaModificacion)
                    End If

                    If Not rowRespuestaConsultaLR.DatosPresentacion Is Nothing Then
                        ' CSV is written only when non-empty, so an empty CSV leaves the column
                        ' DBNull instead of an empty string.
                        If Length(rowRespuestaConsultaLR.DatosPresentacion.CSV) > 0 Then drNew("CSV") = rowRespuestaConsultaLR.DatosPresentacion.CSV
                        drNew("NIFPresentador") = rowRespuestaConsultaLR.DatosPresentacion.NIFPresentador
                        drNew("TimestampPresentacion") = General.FormatoDateLocal(rowRespuestaConsultaLR.DatosPresentacion.TimestampPresentacion)
                    End If

                    If (Not rowRespuestaConsultaLR.DatosPresentacion Is Nothing AndAlso Not rowRespuestaConsultaLR.EstadoFactura Is Nothing) Then
                        ' Flags the record as modified when the presentation and last-modification
                        ' timestamps differ as text. Concat with String.Empty turns Nothing into
                        ' "", so two missing timestamps compare equal and give False. The flag is
                        ' set only when both parts exist, otherwise Modificada stays DBNull.
                        drNew("Modificada") = (Not String.Concat(rowRespuestaConsultaLR.DatosPresentacion.TimestampPresentacion, String.Empty) = String.Concat(rowRespuestaConsultaLR.EstadoFactura.TimestampUltimaModificacion, String.Empty))
                    End If

                    If (Not rowRespuestaConsultaLR.DatosDetOperIntracomunitarias Is Nothing) Then
                        ' The row is still detached here, so PrepararDatosFactura fills it before
                        ' the Add below.
                        Dim dataPrepararDatosFacturaOpIntra As New DataPrepararDatosFacturaOpIntra(rowRespuestaConsultaLR.DatosDetOperIntracomunitarias, drNew)
                        PrepararDatosFactura(dataPrepararDatosFacturaOpIntra, Listas)
                    End If

                    ' Adding happens last so the row enters the table fully filled.
                    dtRespuestaFacturas.Rows.Add(drNew)

                Next
            End If

            Dim ret As New DataTratarRespuestaConsultaOpIntracomunitariasResult
            ret.dt = dtRespuestaFacturas
            ' With no Result the function reaches its end without a Return and gives Nothing, even
            ' though the control record was already updated above.
            Return ret
        Else
            ' Sin respuesta
        End If
    End Function

    ''' <summary>
    ''' Pairs one record's operation details with the row that receives them.
    ''' </summary>
    Public Class DataPrepararDatosFacturaOpIntra
        Public FacturaOpIntracomunitaria As RespuestaDetOperIntracomunitariaType
        Public drNew As DataRow
        Public Sub New(ByVal FacturaOpIntracomunitaria As RespuestaDetOperIntracomunitariaType, ByVal drNew As DataRow)
            Me.FacturaOpIntracomunitaria = FacturaOpIntracomunitaria
            Me.drNew = drNew
        End Sub
    End Class

    ''' <summary>
    ''' Fills the counterparty and operation columns of data.drNew. It returns early when the
    ''' details are Nothing, and each coded field falls back to its raw value when its list is
    ''' absent or has no match.
    ''' </summary>
    Public Sub PrepararDatosFactura(ByVal data As DataPrepararDatosFacturaOpIntra, ByVal Listas As Hashtable)

        If (data.FacturaOpIntracomunitaria Is Nothing) Then Exit Sub

        Dim dtListasSIITipoOperacion As DataTable = CType(Listas(enumSIIListaCodigos.SIITipoOperacion), DataTable)
        Dim dtListasSIIClaveDeclarado As DataTable = CType(Listas(enumSIIListaCodigos.SIIClaveDeclarado), DataTable)

        ' Listas as built by TratarRespuestaConsultaOpIntracomunitarias has no entry under this
        ' key. The cast then gives Nothing, and ContraparteIDTipo receives the raw IDType below.
        Dim dtListasSIIidentificacionEmisorFactura As DataTable = CType(Listas(enumSIIListaCodigos.SIIidentificacionDetProveedor), DataTable)

        Dim dtListasSIIEstadoMiembro As DataTable = CType(Listas(enumSIIListaCodigos.SIIEstadoMiembro), DataTable)

        If Not data.FacturaOpIntracomunitaria.Contraparte Is Nothing Then
            ' Contraparte
            If (TypeOf data.FacturaOpIntracomunitaria.Contraparte.Item Is IDOtroType) Then
                Dim idOtro As IDOtroType = CType(data.FacturaOpIntracomunitaria.Contraparte.Item, IDOtroType)

                ' The country code is copied only when its Specified flag is set, so an unset code
                ' leaves ContraparteCodigoISO DBNull.
                If (idOtro.CodigoPaisSpecified) Then
                    data.drNew("ContraparteCodigoISO") = idOtro.CodigoPais
                End If

                data.drNew("ContraparteID") = idOtro.ID

                If (Not dtListasSIIidentificacionEmisorFactura Is Nothing) Then

                    ' Looks up the ID type in the identification list by SIIValorEnum and stores
                    ' the DescCodigo of the first match.
                    Dim l As List(Of DataRow) = (From p In dtListasSIIidentificacionEmisorFactura Where If((Not p.IsNull("SIIValorEnum")) AndAlso p("SIIValorEnum") = idOtro.IDType, True, False) Select p).ToList()
                    If Not l Is Nothing AndAlso l.Count > 0 Then
                        data.drNew("ContraparteIDTipo") = l(0)("DescCodigo")
                    Else
                        data.drNew("ContraparteIDTipo") = idOtro.IDType
                    End If
                Else
                    data.drNew("ContraparteIDTipo") = idOtro.IDType
                End If

            Else
                ' A counterparty ID that is not an IDOtroType is stored as is, and
                ' ContraparteCodigoISO and ContraparteIDTipo are left unset.
                data.drNew("ContraparteID") = data.FacturaOpIntracomunitaria.Contraparte.Item
            End If
            ' Replaces the issuer name written earlier, so a counterparty name wins when both are
            ' present.
            data.drNew("ContraparteNombreRazon") = data.FacturaOpIntracomunitaria.Contraparte.NombreRazon
        End If

        If (Not data.FacturaOpIntracomunitaria.DetOperIntracomunitarias Is Nothing) Then
            Dim DetOperIntracomunitarias As OperacionIntracomunitariaType = data.FacturaOpIntracomunitaria.DetOperIntracomunitarias

            If (Not dtListasSIITipoOperacion Is Nothing) Then

                ' Same lookup-with-fallback pattern as the period: the first code-list row whose
                ' SIIValorEnum equals the operation type supplies the text, otherwise the raw
                ' value is stored.
                Dim l As List(Of DataRow) = (From p In dtListasSIITipoOperacion Where If((Not p.IsNull("SIIValorEnum")) AndAlso p("SIIValorEnum") = DetOperIntracomunitarias.TipoOperacion, True, False) Select p).ToList()
                If Not l Is Nothing AndAlso l.Count > 0 Then
                    data.drNew("TipoOperacion") = l(0)("DescCodigo")
                Else
                    data.drNew("TipoOperacion") = DetOperIntracomunitarias.TipoOperacion
                End If
            Else
                data.drNew("TipoOperacion") = DetOperIntracomunitarias.TipoOperacion
            End If


            ' Preparar el campo ClaveDeclarado
            If (Not dtListasSIIClaveDeclarado Is Nothing) Then
                Dim l As List(Of DataRow) = (From p In dtListasSIIClaveDeclarado Where If((Not p.IsNull("SIIValorEnum")) AndAlso p("SIIValorEnum") = DetOperIntracomunitarias.ClaveDeclarado, True, False) Select p).ToList()
                If Not l Is Nothing AndAlso l.Count > 0 Then
                    data.drNew("ClaveDeclarado") = l(0)("DescCodigo")
                Else
                    data.drNew("ClaveDeclarado") = DetOperIntracomunitarias.ClaveDeclarado
                End If
            Else
                data.drNew("ClaveDeclarado") = DetOperIntracomunitarias.ClaveDeclarado
            End If

            ' Preparar el campo EstadoMiembro
            If (Not dtListasSIIEstadoMiembro Is Nothing) Then
                Dim l As List(Of DataRow) = (From p In dtListasSIIEstadoMiembro Where If((Not p.IsNull("SIIValorEnum")) AndAlso p("SIIValorEnum") = DetOperIntracomunitarias.EstadoMiembro, True, False) Select p).ToList()
                If Not l Is Nothing AndAlso l.Count > 0 Then
                    data.drNew("EstadoMiembro") = l(0)("DescCodigo")
                Else
                    data.drNew("EstadoMiembro") = DetOperIntracomunitarias.EstadoMiembro
                End If
            Else
                data.drNew("EstadoMiembro") = DetOperIntracomunitarias.EstadoMiembro
            End If

            ' These four values are copied without any lookup. IdentificacionBien takes the goods
            ' description.
            data.drNew("PlazoOperacion") = DetOperIntracomunitarias.PlazoOperacion
            data.drNew("IdentificacionBien") = DetOperIntracomunitarias.DescripcionBienes
            data.drNew("DireccionOperador") = DetOperIntracomunitarias.DireccionOperador
            data.drNew("FacturasODocumentacion") = DetOperIntracomunitarias.FacturasODocumentacion

        End If

    End Sub
End Class
