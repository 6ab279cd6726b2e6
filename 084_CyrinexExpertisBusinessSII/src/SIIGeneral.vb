' Helper tasks for sending invoice data to the SII services: picking service URLs, validating
' header data and posted invoices, mapping internal values to SII code-list entries, formatting
' amounts, dates and identity documents, choosing the invoice type key, and supplying SQL for mass
' updates. Each task takes one data argument plus a ServiceProvider and runs through
' ProcessServer.ExecuteTask, so multi-value inputs travel in the nested Data* classes. Lookups
' chain as GetEnumeradoSIILista to GetLista to GetIDLista. Code lists, the default country ISO
' code and the default document types are cached in objects taken from the ServiceProvider, so
' they are queried once per provider. Option Compare Text makes every string comparison and Select
' Case here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports Cyrinex.Expertis.Business.General

Public Class SIIGeneral

#Region "Clases Interfaz para SII"
    <Serializable()>
    Public Class DataGetEnumeradoSIILista
        Public Lista As enumSIIListaCodigos
        Public IDCodigo As String
        Public Sub New(ByVal Lista As enumSIIListaCodigos, ByVal IDCodigo As String)
            Me.Lista = Lista
            Me.IDCodigo = IDCodigo
        End Sub
    End Class
    <Serializable()>
    Public Class DataGetIdentificadorConCodigoISO
        Public IDPais As String
        Public Documento As String
        Public Sub New(ByVal IDPais As String, ByVal Documento As String)
            Me.IDPais = IDPais
            Me.Documento = Documento
        End Sub
    End Class
    Public Class Paises
        Public Lista As Hashtable
        Public Sub New()
            Lista = New Hashtable
        End Sub
    End Class
    <Serializable()>
    Public Class DataGetClaveTipoFactura
        Public TipoCircuito As Business.BusinessEnum.Circuito
        Public IDFactura As Integer
        Public ClaveOperacion As Integer
        Public IDFacturaRectificada As Integer
        Public Importacion As Boolean
        Public DUARecibido As Boolean
        ''' <summary>
        ''' The constructor does not set REAGYP, so it stays False unless the caller assigns the
        ''' field after construction. When True it takes precedence over every other input in
        ''' GetClaveTipoFactura.
        ''' </summary>
        Public REAGYP As Boolean
        Public Sub New(ByVal TipoCircuito As Business.BusinessEnum.Circuito, _
                       ByVal IDFactura As Integer, _
                       ByVal ClaveOperacion As Integer, _
                       ByVal IDFacturaRectificada As Integer, _
                       ByVal Importacion As Boolean, _
                       ByVal DUARecibido As Boolean)
            Me.TipoCircuito = TipoCircuito
            Me.IDFactura = IDFactura
            Me.ClaveOperacion = ClaveOperacion
            Me.IDFacturaRectificada = IDFacturaRectificada
            Me.Importacion = Importacion
            Me.DUARecibido = DUARecibido
        End Sub
    End Class
#End Region

#Region "Tareas Generales"
    ''' <summary>
    ''' Each service type maps to its own SIISettings entry, indexed by the ModoPruebas flag, so the
    ''' same call returns the test or the production URL depending on the current setting.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal tipoServicio As enumSIIServicios, ByVal services As ServiceProvider) As String
        Dim UrlSvc As String
        Select Case tipoServicio
            ' Appending String.Empty turns a missing setting (Nothing) into an empty string, so
            ' the length check below sees it as not configured.
            Case enumSIIServicios.FacturasEmitidas : UrlSvc = SIISettings.FacturasEmitidas(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.FacturasRecibidas : UrlSvc = SIISettings.FacturasRecibidas(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.BienesInversion : UrlSvc = SIISettings.BienesInversion(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.OperacionesIntracomunitarias : UrlSvc = SIISettings.OperacionesIntracomunitarias(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.CobrosEmitidos : UrlSvc = SIISettings.CobrosEmitidos(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.CobrosMetalico : UrlSvc = SIISettings.CobrosMetalico(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.PagosRecibidos : UrlSvc = SIISettings.PagosRecibidos(SIISettings.ModoPruebas) & String.Empty
            Case enumSIIServicios.OperacionesSeguros : UrlSvc = SIISettings.OpSeguros(SIISettings.ModoPruebas) & String.Empty
        End Select
        ' This check also catches a tipoServicio value with no Case above, which leaves UrlSvc
        ' unassigned. The error text adds "Modo Pruebas" so the maintainer knows which set of
        ' settings is incomplete.
        If Length(UrlSvc) = 0 Then
            If SIISettings.ModoPruebas Then
                ApplicationService.GenerateError("La lista de configuración de los servicios SII no está configurado correctamente. Modo Pruebas.")
            Else
                ApplicationService.GenerateError("La lista de configuración de los servicios SII no está configurado correctamente.")
            End If
        End If
        Return UrlSvc
    End Function
    ''' <summary>
    ''' Only the first row is checked. The only value returned is True; any missing field is
    ''' reported through GenerateError.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosCabecera(ByVal data As DataTable, ByVal services As ServiceProvider) As Boolean
        If data IsNot Nothing AndAlso data.Rows.Count > 0 Then
            If Length(data.Rows(0)("NIFDeclarante")) = 0 Then ApplicationService.GenerateError("Debe indicar el NIF del Declarante.")
            If Length(data.Rows(0)("NombreRazon")) = 0 Then ApplicationService.GenerateError("Nombre-Razón Social del Declarante.")
            ' TipoComunicacion is required only when the header table has that column, so callers
            ' whose header lacks it pass this check.
            If data.Columns.Contains("TipoComunicacion") AndAlso Length(data.Rows(0)("TipoComunicacion")) = 0 Then
                ApplicationService.GenerateError("Debe indicar el Tipo de Comunicación.")
            End If
        Else
            ApplicationService.GenerateError("Debe indicar los datos de la cabecera del mensaje. (Rellene Datos Empresa) ")
        End If
        Return True
    End Function
    <Task()> Public Shared Function GetIDLista(ByVal Lista As enumSIIListaCodigos, ByVal services As ServiceProvider) As String
        ' SIIListaCodigos rows are matched on their ExpertisEnum column against the enum value,
        ' and the IDLista of the first match is the list key used by GetLista and the
        ' GetTipoDocumento tasks.
        Dim dtSIILista As DataTable = New SIIListaCodigos().Filter(New FilterItem("ExpertisEnum", Lista))
        If dtSIILista.Rows.Count > 0 Then
            Return dtSIILista.Rows(0)("IDLista") & String.Empty
        Else
            ApplicationService.GenerateError("La lista solicitada no se encuentra en el sistema. Lista {0}", Lista)
        End If
    End Function
    ''' <summary>
    ''' Valores Enumeradores SII (van con palabras normales pq vienen como retorno Enumerados de la AEAT)
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks>En algunas estamos forzados a enviar el valor para su tratamiento por parte de Expertis
    ''' normalmente porque se cruzan conceptos con las listas de expertis </remarks>
    <Task()> Public Shared Function GetEnumeradoSIILista(ByVal data As DataGetEnumeradoSIILista, ByVal services As ServiceProvider) As Integer
        ' -1 is the result for an empty code and for a code not found in the list.
        Dim Enumerado As Integer = -1
        If Length(data.IDCodigo) > 0 Then
            Dim IDCodigo As String = data.IDCodigo
            ' For the SituacionInmueble list, incoming codes are remapped before lookup, e.g. "5"
            ' through "8" all become "2" and "0" becomes "3". Any other code is looked up
            ' unchanged.
            If data.Lista = enumSIIListaCodigos.SituacionInmueble Then
                Select Case data.IDCodigo
                    Case "0" : IDCodigo = "3"
                    Case "2" : IDCodigo = "1"
                    Case "5", "6", "7", "8" : IDCodigo = "2"
                End Select
            End If
            Dim htCodigosSII As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf GetLista, data.Lista, services)
            ' Hashtable keys do not follow Option Compare Text, so the code is upper-cased to
            ' match keys stored in upper case. A missing key yields Nothing, which Nz replaces
            ' with -1.
            Enumerado = Nz(htCodigosSII.Item(UCase(IDCodigo)), -1)
        End If
        Return Enumerado
    End Function
    <Task()> Public Shared Function GetLista(ByVal lista As enumSIIListaCodigos, ByVal services As ServiceProvider) As Hashtable
        Dim Listas As ListasSII = services.GetService(Of ListasSII)()
        Dim IDLista As String = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf GetIDLista, lista, services)
        ' The list is read from SIIListaCodigosLinea only when the ListasSII cache for this
        ' IDLista is empty. A list with no lines is therefore queried again on every call.
        If Listas.ListCount(IDLista) = 0 Then
            Dim dt As DataTable = New SIIListaCodigosLinea().Filter(New FilterItem("IDLista", IDLista))
            Listas.LoadList(IDLista, dt)
        End If
        Return Listas.GetList(IDLista)
    End Function
    <Task()> Public Shared Function AplicarFormatoImporte(ByVal Importe As Double, ByVal services As ServiceProvider) As String
        If Length(Importe) > 0 Then
            ' CStr uses the current culture, so a comma decimal separator is replaced with a dot.
            ' For example, 1234.567 is rounded to 1234.57, CStr may give "1234,57", and the result
            ' is "1234.57".
            Return CStr(xRound(Importe, 2)).Replace(",", ".")
        End If
    End Function

    <Task()> Public Shared Function AplicarFormatoFechaOrigenSII(ByVal Fecha As String, ByVal services As ServiceProvider) As DateTime
        If Length(Fecha) > 0 Then
            ' The date is split on SEPARADOR_FORMATO_FECHAS ("-" by default) and the parts are
            ' read as day, month, year. "31-12-2017" becomes New DateTime(2017, 12, 31).
            Dim data As String() = Split(Fecha, SII_ETIQ_General.SEPARADOR_FORMATO_FECHAS)
            If data IsNot Nothing AndAlso data.Count = 3 Then
                ' Input that does not split into exactly three parts falls through with no Return,
                ' so the function gives the default DateTime. Non-numeric parts fail in CInt.
                Dim PsFecha As New DateTime(CInt(data(2)), CInt(data(1)), CInt(data(0)))
                Return PsFecha
            End If
        End If
    End Function

    ''' <summary>
    ''' The result is the document with its leading country ISO prefix removed, in upper case. It is
    ''' Nothing when either input is empty, the country is not found, or the country has no ISO
    ''' code.
    ''' </summary>
    <Task()> Public Shared Function GetIdentificadorConCodigoISO(ByVal data As DataGetIdentificadorConCodigoISO, ByVal services As ServiceProvider) As String
        If Length(data.IDPais) > 0 AndAlso Length(data.Documento) > 0 Then
            Dim dtPais As DataTable
            dtPais = New Business.General.Pais().SelOnPrimaryKey(data.IDPais)
            If dtPais.Rows.Count > 0 Then
                Dim CodigoISO As String = dtPais.Rows(0)("CodigoISO") & String.Empty
                Dim lngPais As Integer = Length(CodigoISO)
                If lngPais > 0 Then
                    Dim ISO As Boolean = True
                    Dim Documento As String = data.Documento
                    ' lngPais was measured before this swap, and both codes have two letters. A
                    ' Greek document starting with "EL" is therefore stripped.
                    If CodigoISO = "GR" Then CodigoISO = "EL"
                    ' The prefix is stripped only when it equals the ISO code, compared
                    ' case-insensitively. For example, with code "DE", "de123456789" becomes
                    ' "123456789", while a document whose first characters are digits is kept
                    ' whole.
                    If Length(data.Documento) > lngPais Then
                        Dim DocISO As String = Left(data.Documento, lngPais)
                        If IsNumeric(DocISO) Then
                            ISO = False
                        ElseIf DocISO = CodigoISO Then
                            Dim FR As String = 12
                            ' French documents are stripped only when longer than 12 characters.
                            ' "FR12345678901" (13) becomes "12345678901", and "FR1234567890" (12)
                            ' is kept whole. The Integer-to-String comparison works because Option
                            ' Strict Off converts "12" to a number.
                            If CodigoISO <> "FR" OrElse (CodigoISO = "FR" AndAlso Length(data.Documento) > FR) Then
                                Documento = Right(data.Documento, Length(data.Documento) - lngPais)
                            End If
                        End If
                    Else
                        ' A document no longer than the ISO code is an error for every country
                        ' except RO, whose short documents pass through unchanged.
                        If CodigoISO <> "RO" Then
                            ApplicationService.GenerateError("La longitud del documento no es correcta.")
                        End If
                    End If
                    If Length(Documento) = 0 Then
                        ApplicationService.GenerateError("La longitud del Documento sin Código ISO no es correcta.")
                    Else
                        Documento = UCase(Documento)
                    End If
                    Return Documento
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' The result is cached in the PaisPredetermidado service object. "ES" is stored first, so when
    ''' SIIParametroGeneral has no country, or the country is not found, the function result is "ES"
    ''' and later calls reuse it without querying again.
    ''' </summary>
    <Task()> Public Shared Function GetCodigoISOPais(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim codigoISO As PaisPredetermidado = services.GetService(Of PaisPredetermidado)()
        Dim ISOPais As String
        If Length(codigoISO.CodigoISO) = 0 Then
            ISOPais = "ES"
            GetCodigoISOPais = ISOPais
            codigoISO.CodigoISO = ISOPais
            Dim ParametroSII As SIIParametroGeneral = services.GetService(Of SIIParametroGeneral)()

            Dim Pais As String = ParametroSII.Pais
            If Length(Pais) > 0 Then
                Dim dtPais As DataTable = New Business.General.Pais().SelOnPrimaryKey(Pais)
                If dtPais.Rows.Count > 0 Then
                    ' A country row with no CodigoISO falls back to "ES" through Nz. The stored
                    ' value is upper-cased, so later cached returns match this one.
                    Dim strCodigoISO As String = CStr(Nz(dtPais.Rows(0)("CodigoISO"), ISOPais))
                    codigoISO.CodigoISO = UCase(strCodigoISO)
                    Return codigoISO.CodigoISO
                End If
            End If
        Else
            Return UCase(codigoISO.CodigoISO & String.Empty)
        End If
    End Function
    ''' <summary>
    ''' The default document type is the IDCodigo of the first TipoDocIdentificacion line flagged
    ''' PredeterminadoPais, cached in the TipoDocumentoPredeterminado service object.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDocumentoPredeterminado(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim tipoDoc As TipoDocumentoPredeterminado = services.GetService(Of TipoDocumentoPredeterminado)()
        If Length(tipoDoc.ID) = 0 Then
            Dim dt As DataTable
            Dim fil As Filter = New Filter()

            Dim IDLista As String = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf GetIDLista, enumSIIListaCodigos.TipoDocIdentificacion, services)
            fil.Add(New FilterItem("IDLista", IDLista))
            fil.Add(New FilterItem("PredeterminadoPais", True))
            dt = New SIIListaCodigosLinea().Filter(fil)
            ' When no line carries the flag, ID stays empty, so the next call queries again and
            ' the result is empty.
            If dt.Rows.Count > 0 Then
                tipoDoc.ID = dt.Rows(0)("IDCodigo")
            End If
            Return tipoDoc.ID
        End If
        Return tipoDoc.ID
    End Function
    ''' <summary>
    ''' Same lookup and caching as GetTipoDocumentoPredeterminado, but filtered on the NoCensado
    ''' flag and cached in TipoDocumentoNoCensado.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDocumentoNoCensado(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim tipoDoc As TipoDocumentoNoCensado = services.GetService(Of TipoDocumentoNoCensado)()
        If Length(tipoDoc.ID) = 0 Then
            Dim dt As DataTable
            Dim fil As Filter = New Filter()
            Dim IDLista As String = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf GetIDLista, enumSIIListaCodigos.TipoDocIdentificacion, services)
            fil.Add(New FilterItem("IDLista", IDLista))
            fil.Add(New FilterItem("NoCensado", True))
            dt = New SIIListaCodigosLinea().Filter(fil)
            If dt.Rows.Count > 0 Then
                tipoDoc.ID = dt.Rows(0)("IDCodigo")
            End If
            Return tipoDoc.ID
        End If
        Return tipoDoc.ID
    End Function
    ''' <summary>
    ''' Same lookup and caching as GetTipoDocumentoPredeterminado, but filtered on
    ''' PredeterminadoPaisIntra and cached in TipoDocumentoIntracomunitarioPredeterminado.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDocumentoIntraPredeterminado(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim tipoDoc As TipoDocumentoIntracomunitarioPredeterminado = services.GetService(Of TipoDocumentoIntracomunitarioPredeterminado)()
        If Length(tipoDoc.ID) = 0 Then
            Dim dt As DataTable
            Dim fil As Filter = New Filter()
            Dim IDLista As String = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf GetIDLista, enumSIIListaCodigos.TipoDocIdentificacion, services)
            fil.Add(New FilterItem("IDLista", IDLista))
            fil.Add(New FilterItem("PredeterminadoPaisIntra", True))
            dt = New SIIListaCodigosLinea().Filter(fil)
            If dt.Rows.Count > 0 Then
                tipoDoc.ID = dt.Rows(0)("IDCodigo")
            End If
            Return tipoDoc.ID
        End If
        Return tipoDoc.ID
    End Function
    <Task()> Public Shared Function GetClaveTipoFactura(ByVal data As DataGetClaveTipoFactura, ByVal services As ServiceProvider) As String
        Dim DUARecibido As Boolean = True
        ' Despite its name, this variable holds the SIIParametroGeneral service, which supplies
        ' the configured rectification keys for purchases (ClaveREctificadaFR) and sales
        ' (ClaveREctificadaFE).
        Dim Factura As SIIParametroGeneral = services.GetService(Of SIIParametroGeneral)()
        Dim ClaveTipo As String
        ' REAGYP returns "F6" at once, skipping the rectified-invoice override below.
        If data.REAGYP Then
            ClaveTipo = "F6"
            Return ClaveTipo
        End If
        ' For imports, only DUARecibido matters: not received gives "F6", received gives "F5".
        ' ClaveOperacion is ignored.
        If data.Importacion Then
            If Not data.DUARecibido Then
                ClaveTipo = "F6"
            ElseIf data.DUARecibido = DUARecibido Then
                ClaveTipo = "F5"
            End If
        Else
            ' For other invoices, ClaveOperacion selects the key: 0 gives "F1", 8 gives "F2", 9
            ' gives "R2", and any unlisted value gives "F1". Case 3 takes the configured
            ' rectification key for the circuit.
            Select Case data.ClaveOperacion
                Case 0 : ClaveTipo = "F1"
                Case 1 : ClaveTipo = "F4"
                Case 3
                    If data.TipoCircuito = Business.BusinessEnum.Circuito.Compras Then ' COMPRA
                        ClaveTipo = Factura.ClaveREctificadaFR
                    Else ' VENTA
                        ClaveTipo = Factura.ClaveREctificadaFE
                    End If
                Case 8 : ClaveTipo = "F2"
                Case 9 : ClaveTipo = "R2"
                Case 15 : ClaveTipo = "F3"
                Case Else : ClaveTipo = "F1"
            End Select
        End If
        ' A rectifying invoice whose key does not already start with "R" gets the configured
        ' rectification key. For example, a sale with ClaveOperacion 0 and IDFacturaRectificada 57
        ' goes from "F1" to ClaveREctificadaFE, while ClaveOperacion 9 keeps "R2".
        If data.IDFacturaRectificada <> 0 AndAlso Length(ClaveTipo) > 0 AndAlso Left(ClaveTipo, 1) <> "R" Then
            If data.TipoCircuito = Business.BusinessEnum.Circuito.Compras Then ' COMPRA
                ClaveTipo = Factura.ClaveREctificadaFR
            Else ' VENTA
                ClaveTipo = Factura.ClaveREctificadaFE
            End If
        End If
        Return ClaveTipo
    End Function

    <Task()> Public Shared Function ValidarFacturasContabilizadas(ByVal dtFacturas As DataTable, ByVal services As ServiceProvider) As Boolean
        Dim bResul As Boolean = True
        Dim SIIGeneral As New SIIGeneral()
        If dtFacturas IsNot Nothing AndAlso dtFacturas.Rows.Count > 0 Then
            Dim ParametroSII As New SIIParametro()
            ' The check runs only when the SIISoloContabilizados parameter is on. Otherwise, and
            ' for an empty or Nothing table, the result is True.
            If ParametroSII.SIISoloContabilizados() Then
                ' Every row not marked as posted is collected, and its NFactura values are joined
                ' with commas, e.g. "A1,A7", so one error lists all offending invoices.
                Dim dr() As DataRow = dtFacturas.Select("Contabilizado <> 1")
                If dr IsNot Nothing AndAlso dr.Length > 0 Then
                    Dim lst As String = String.Empty
                    For Each Fila As DataRow In dr
                        If Length(lst) > 0 Then lst &= ","
                        lst &= Fila("NFactura") & String.Empty
                    Next
                    bResul = False
                    ApplicationService.GenerateError("Algún registro que se intenta enviar NO está Contabilizado. Registros: {0}", Quoted(lst))
                End If
            End If
        End If
        Return bResul
    End Function

    <Task()> Public Shared Function GetModoPruebas(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
        Return SIISettings.ModoPruebas
    End Function

    <Task()> Public Shared Function GetSQLActualizacionesMasivasCompra(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Purchase headers are joined to the SII identification view, with the period columns
        ' aliased EjercicioSII and PeriodoSII. The optional left join to the import view yields
        ' DUARecibido as 1 when a NumeroDUA exists and 0 otherwise, the same flag
        ' GetClaveTipoFactura takes. There is no WHERE clause.
        Dim compras As String = "SELECT FCC.IDFactura, FCC.TipoDocIdentidad, " &
                                   "FCC.IDClaveRegimenEspecial, FCC.IDClaveRegimenEspecial1, FCC.IDClaveRegimenEspecial2, " &
                                   "FCC.Importacion, FCC.ClaveOperacion, FCC.IDClaveTipoFactura, " &
                                   "FCC.EnviarSII, FCC.CensadoAEAT, FCC.FechaOperacion, FCC.FechaRegContable, FCC.IDFacturaRectificada, " &
                                   "FR_ID.Ejercicio EjercicioSII, FR_ID.Periodo PeriodoSII, FR_ID.Contabilizado, FR_ID.Declarada, FR_ID.TipoDocIdentidadProveedor, " &
                                   "(case when FacturaImportacion.NumeroDUA IS NOT NULL then 1 else 0 end) DUARecibido, " &
                                   "FR_ID.IDFacturaAduana, " &
                                   "FacturaImportacion.SoloDUA " &
                                   "FROM tbFacturaCompraCabecera FCC " &
                                   "INNER JOIN vSIIFRIdentificacion FR_ID ON FCC.IDFactura = FR_ID.IDFactura " &
                                  "    LEFT OUTER JOIN vSIIFRImportacion FacturaImportacion ON FCC.IDFactura = FacturaImportacion.IDFacturaImportacion"

        Return compras
    End Function
    <Task()> Public Shared Function GetSQLActualizacionesMasivasVenta(ByVal data As Object, ByVal services As ServiceProvider) As String

        ' Unlike the purchase query, this one returns every header column (FVC.*) plus the SII
        ' identification fields. It also has no WHERE clause.
        Dim Ventas As String = "SELECT FVC.*, FE_ID.Ejercicio EjercicioSII, FE_ID.Periodo PeriodoSII, FE_ID.Contabilizado, FE_ID.Declarada, FE_ID.TipoDocIdentidadCliente " &
                               "FROM tbFacturaVentaCabecera FVC " &
                               "INNER JOIN vSIIFEIdentificacion FE_ID ON FVC.IDFactura = FE_ID.IDFactura"


        Return Ventas
    End Function
    ''' <summary>
    ''' Returns a new empty filter using And union, with no conditions added.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroActualizacionesMasivas(ByVal data As Object, ByVal services As ServiceProvider) As Filter
        Return New Filter(FilterUnionOperator.And)
    End Function

#End Region

End Class

#Region "Parametros Generales"
''' <summary>
''' These holders are the per-ServiceProvider caches filled by the GetTipoDocumento tasks and
''' GetCodigoISOPais. An empty value means it has not been resolved yet.
''' </summary>
Public Class TipoDocumentoPredeterminado
    Public ID As String
End Class
Public Class TipoDocumentoIntracomunitarioPredeterminado
    Public ID As String
End Class
Public Class TipoDocumentoNoCensado
    Public ID As String
End Class
Public Class PaisPredetermidado
    Public CodigoISO As String
End Class
Public Class DataGetDetalleIVA
    Public IDFactura As Integer
    Public dtIVAS As DataTable
End Class
#End Region


Public Class SII_ETIQ_General
    Public Shared DELIMITADOR_CAMPOS_IDSII As String
    Public Shared SEPARADOR_FORMATO_FECHAS As String
    Public Shared FORMATO_FECHAS As String
    Public Shared FECHA_IMPLANTACION As DateTime
    Public Shared MACRODATO_IMPORTE As Double

    ''' <summary>
    ''' The shared constructor runs once before first use of any field, giving every constant a
    ''' value. MACRODATO_IMPORTE is the large literal rounded to two decimals through xRound.
    ''' </summary>
    Shared Sub New()
        ' Apañillo para pruebas unitarias internas, al no estar valor en la variable
        DELIMITADOR_CAMPOS_IDSII = " "
        SEPARADOR_FORMATO_FECHAS = "-"
        FORMATO_FECHAS = "zz/mm/yyyy"
        FECHA_IMPLANTACION = CDate("01/01/2017")
        MACRODATO_IMPORTE = xRound(999999999999999.99, 2)
    End Sub

End Class
