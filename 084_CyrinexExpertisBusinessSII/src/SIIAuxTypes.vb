' Builds serializable SII data objects from DataRow values: the header, the declarant, the tax
' period, and invoice and counterparty identifiers. Identifiers are upper-cased and text codes are
' mapped to integer codes through SIIGeneral lists. Option Compare Text makes every = string
' comparison in this file case-insensitive. GetCabeceraSii builds its holder through
' GetPersonaFisicaJuridicaES, and GetIDFacturaOtroID relies on GetContraparteID. GetContraparteID
' can take a row built by either PrepararDatosContraparte method, and it writes default values
' back into the row it receives, so the caller sees those changes.
Option Compare Text

Imports Lornezo.Business.SepaSrv
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global

Public Class SIIAuxTypes

    ''' <summary>
    ''' TipoComunicacion keeps -1 when the row has no TipoComunicacion column. -1 is also the
    ''' fallback passed to Nz when the column exists.
    ''' </summary>
    <Serializable()> Public Class CabeceraSii
        Public IDVersionSii As Integer
        Public TipoComunicacion As Integer = -1
        Public Titular As PersonaFisicaJuridicaES
    End Class

    <Serializable()> Public Class PersonaFisicaJuridicaES
        Public NIF As String
        Public NIFRepresentante As String
        Public NombreRazon As String
    End Class

    <Serializable()> Public Class RegistroSiiPeriodoImpositivo
        Public Ejercicio As String
        ''' <summary>
        ''' Periodo stays -1 when the row's period is DBNull. -1 is also the fallback for the
        ''' code-list lookup.
        ''' </summary>
        Public Periodo As Integer = -1

    End Class

    <Serializable()> Public Class IDFacturaNIF
        Public IDEmisorFactura As String
        Public NumSerieFacturaEmisor As String
        Public NumSerieFacturaEmisorResumenFin As String
        Public FechaExpedicionFacturaEmisor As String
    End Class

    <Serializable()> Public Class IDFacturaOtroID
        ''' <summary>
        ''' Has no declared type, so it is Object. GetIDFacturaOtroID stores here either an
        ''' upper-cased NIF string or an IDOtroType.
        ''' </summary>
        Public IDEmisorFactura
        Public NumSerieFacturaEmisor As String
        Public NumSerieFacturaEmisorResumenFin As String
        Public FechaExpedicionFacturaEmisor As String
    End Class
    <Serializable()> Public Class IDOtroType
        ''' <summary>
        ''' GetContraparteID sets CodigoPaisSpecified before it looks up the country. The flag
        ''' therefore stays True even when the lookup returns -1 and CodigoPais is not assigned.
        ''' </summary>
        Public CodigoPais As Integer
        Public CodigoPaisSpecified As Boolean  ' Se han regenerado las clases del servicio web para:
        Public IDType As Integer               ' Adicion de estas propiedades (necesarias para el modelo de datos)
        Public ID As String
    End Class

    <Task()> Public Shared Function GetCabeceraSii(ByVal Row As DataRow, ByVal services As ServiceProvider) As CabeceraSii
        Dim mRow As New CabeceraSii()
        ' IDVersionSii is read without a column check, so the row must have that column.
        ' TipoComunicacion is read only when its column exists.
        mRow.IDVersionSii = Nz(Row("IDVersionSii"), 0)
        If Row.Table.Columns.Contains("TipoComunicacion") Then mRow.TipoComunicacion = Nz(Row("TipoComunicacion"), -1)
        mRow.Titular = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaES)(AddressOf GetPersonaFisicaJuridicaES, Row, services)
        ' Each header build registers the declarant's NIF, prefixed with "SII:", together with its
        ' name.
        If Not mRow.Titular Is Nothing Then SepaServices.RegisterUse("SII:" & mRow.Titular.NIF, mRow.Titular.NombreRazon)
        Return mRow
    End Function

    <Task()> Public Shared Function GetPersonaFisicaJuridicaES(ByVal Row As DataRow, ByVal services As ServiceProvider) As PersonaFisicaJuridicaES
        Dim mRow As New PersonaFisicaJuridicaES()
        ' Concatenating String.Empty turns a DBNull into an empty string before upper-casing.
        ' NIFRepresentante stays Nothing unless the row holds a non-empty value.
        mRow.NIF = UCase(Row("NIFDeclarante") & String.Empty)
        If Length(Row("NIFRepresentante")) > 0 Then mRow.NIFRepresentante = UCase(Row("NIFRepresentante"))
        mRow.NombreRazon = Row("NombreRazon") & String.Empty
        Return mRow
    End Function

    <Task()> Public Shared Function GetRegistroSiiPeriodoImpositivo(ByVal Row As DataRow, ByVal services As ServiceProvider) As RegistroSiiPeriodoImpositivo
        Dim mRow As New RegistroSiiPeriodoImpositivo()
        mRow.Ejercicio = Row("Ejercicio") & String.Empty
        ' The Periodo code list is fetched on every call. The row's period text is upper-cased and
        ' used as the key into it.
        Dim lista As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        If Not Row("Periodo") Is DBNull.Value Then mRow.Periodo = Nz(lista(UCase(CStr(Row("Periodo")))), -1)
        Return mRow
    End Function

    <Task()> Public Shared Function GetIDFacturaNIF(ByVal Row As DataRow, ByVal services As ServiceProvider) As IDFacturaNIF
        Dim mRow As New IDFacturaNIF()
        mRow.IDEmisorFactura = UCase(Row("IDEmisorFactura") & String.Empty)
        mRow.NumSerieFacturaEmisor = UCase(Row("NumSerieFacturaEmisor") & String.Empty)
        ' The summary-end series column is optional. AndAlso skips reading it when the table lacks
        ' the column, and an empty value leaves the field Nothing.
        If Row.Table.Columns.Contains("NumSerieFacturaEmisorResuFin") AndAlso Length(Row("NumSerieFacturaEmisorResuFin")) > 0 Then mRow.NumSerieFacturaEmisorResumenFin = UCase(Row("NumSerieFacturaEmisorResuFin"))
        ' CStr throws on DBNull, so every row passed in must carry an issue date.
        mRow.FechaExpedicionFacturaEmisor = CStr(Row("FechaExpedicionFacturaEmisor"))
        Return mRow
    End Function

    <Task()> Public Shared Function GetIDFacturaOtroID(ByVal Row As DataRow, ByVal services As ServiceProvider) As IDFacturaOtroID
        Dim mRow As New IDFacturaOtroID()
        Dim contraparteId As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf GetContraparteID, Row, services)
        ' Holds whatever GetContraparteID decided: the counterparty NIF string, an IDOtroType, or
        ' Nothing.
        mRow.IDEmisorFactura = contraparteId
        mRow.NumSerieFacturaEmisor = UCase(Row("NumSerieFacturaEmisor") & String.Empty)
        If Row.Table.Columns.Contains("NumSerieFacturaEmisorResuFin") AndAlso Length(Row("NumSerieFacturaEmisorResuFin")) > 0 Then mRow.NumSerieFacturaEmisorResumenFin = UCase(Row("NumSerieFacturaEmisorResuFin"))
        mRow.FechaExpedicionFacturaEmisor = CStr(Row("FechaExpedicionFacturaEmisor"))
        Return mRow
    End Function

    ''' <summary>
    ''' Wraps the query's counterparty fields in a one-row table using the column names
    ''' GetContraparteID reads. No CensadoAEAT column is added, so GetContraparteID takes the NIF
    ''' branch whenever the identification type is NIF-like. The same document value fills both
    ''' ContraparteNIF and ContraparteDocumentoID.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContraparteID(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataRow
        Dim dt As New DataTable()
        dt.Columns.Add("ContraparteCodigoISO", GetType(String))
        dt.Columns.Add("ContraparteClaveIdentificacion", GetType(String))
        dt.Columns.Add("ContraparteNIF", GetType(String))
        dt.Columns.Add("ContraparteDocumentoID", GetType(String))
        Dim mRow As DataRow = dt.NewRow()
        mRow("ContraparteCodigoISO") = data.ContraparteCodigoISO
        mRow("ContraparteClaveIdentificacion") = data.ContraparteTipoID
        mRow("ContraparteNIF") = data.ContraparteDocumentoID
        mRow("ContraparteDocumentoID") = data.ContraparteDocumentoID
        dt.Rows.Add(mRow)
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Same row shape as PrepararDatosContraparteID, built from DataConsultaSIIVencimientos. Both
    ''' methods must keep the same column names for GetContraparteID.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContraparteIDVtos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As DataRow
        Dim dt As New DataTable()
        dt.Columns.Add("ContraparteCodigoISO", GetType(String))
        dt.Columns.Add("ContraparteClaveIdentificacion", GetType(String))
        dt.Columns.Add("ContraparteNIF", GetType(String))
        dt.Columns.Add("ContraparteDocumentoID", GetType(String))
        Dim mRow As DataRow = dt.NewRow()
        mRow("ContraparteCodigoISO") = data.ContraparteCodigoISO
        mRow("ContraparteClaveIdentificacion") = data.ContraparteTipoID
        mRow("ContraparteNIF") = data.ContraparteDocumentoID
        mRow("ContraparteDocumentoID") = data.ContraparteDocumentoID
        dt.Rows.Add(mRow)
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Returns the upper-cased ContraparteNIF for a NIF-type identification (the default type or
    ''' "05") when the row has no CensadoAEAT column or it is True. Otherwise it builds an
    ''' IDOtroType. The NIF branch returns Nothing if ContraparteNIF is empty. The IDOtroType comes
    ''' back with default fields if the type, document or ISO code is empty.
    ''' </summary>
    <Task()> Public Shared Function GetContraparteID(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim codigoIsoPredeterminado As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetCodigoISOPais, Nothing, services)
        Dim tipoDocPredeterminado As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetTipoDocumentoPredeterminado, Nothing, services)
        ' An empty ISO code or identification type is replaced in the row itself, so the checks
        ' below and the caller see the default values.
        If Length(data("ContraparteCodigoISO")) = 0 Then data("ContraparteCodigoISO") = codigoIsoPredeterminado
        If Length(data("ContraparteClaveIdentificacion")) = 0 Then data("ContraparteClaveIdentificacion") = tipoDocPredeterminado
        Dim esPredterminado As Boolean = UCase(data("ContraparteCodigoISO")) = codigoIsoPredeterminado
        Dim esNIF As Boolean = data("ContraparteClaveIdentificacion") = tipoDocPredeterminado Or data("ContraparteClaveIdentificacion") = "05"
        If esNIF AndAlso (Not data.Table.Columns.Contains("CensadoAEAT") OrElse Nz(data("CensadoAEAT"), False)) Then
            If Length(data("ContraparteNIF")) > 0 Then
                Return UCase(data("ContraparteNIF") & String.Empty)
            End If
        Else
            Dim oid As New IDOtroType()
            ' A NIF-type counterparty from the default country that is marked as not in the census
            ' gets the non-census document type written into its row. The type lookup below then
            ' uses that type.
            If esPredterminado AndAlso esNIF AndAlso data.Table.Columns.Contains("CensadoAEAT") AndAlso Not Nz(data("CensadoAEAT"), False) Then data("ContraparteClaveIdentificacion") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetTipoDocumentoNoCensado, Nothing, services)
            If Length(data("ContraparteClaveIdentificacion")) > 0 AndAlso Length(data("ContraparteDocumentoID")) > 0 AndAlso Length(data("ContraparteCodigoISO")) > 0 Then
                Dim dataTipoDoc As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoDocIdentificacion, CStr(data("ContraparteClaveIdentificacion")))
                Dim tipoIDF As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, dataTipoDoc, services)
                ' A result of -1 is treated as an unknown document type and reported with the type
                ' and the ISO code on separate lines.
                If Not tipoIDF = -1 Then
                    oid.IDType = tipoIDF
                Else
                    ApplicationService.GenerateError("Revise el Documento Identificativo.{0}Tipo Documento: {1}{2}Cód. ISO: {3}", Chr(13) + Chr(10), data("ContraparteClaveIdentificacion"), Chr(13) + Chr(10), data("ContraparteCodigoISO"))
                End If

                oid.ID = UCase(data("ContraparteDocumentoID") & String.Empty)
                If Length(data("ContraparteCodigoISO")) > 0 Then
                    oid.CodigoPaisSpecified = True
                    Dim codigoIso As String = UCase(data("ContraparteCodigoISO") & String.Empty)
                    Dim dataPais As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CodigoPais, codigoIso)
                    Dim codigoPais As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, dataPais, services)
                    If Not (codigoPais = -1) Then
                        oid.CodigoPais = codigoPais
                        Dim tipoDocIntraPredeterminado As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetTipoDocumentoIntraPredeterminado, Nothing, services)
                        If codigoIso = "GR" Then
                            ' El ONI (antes ISO-2) de Grecia es GR, y en el SII se llama EL
                            codigoIso = "EL"
                        End If
                        ' For the intra-community type, the ID must start with the country prefix.
                        ' Example: ISO "GR" with ID "123456789" gives Left = "12", which is not
                        ' "EL". If "12" is not in the country list, the ID becomes "EL123456789".
                        ' An ID that already starts with another listed country code is kept as it
                        ' is.
                        If data("ContraparteClaveIdentificacion") = tipoDocIntraPredeterminado AndAlso Not Left(oid.ID, Length(codigoIso)) = codigoIso Then
                            dataPais = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CodigoPais, Left(oid.ID, Length(codigoIso)))
                            codigoPais = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, dataPais, services)
                            If codigoPais = -1 Then
                                oid.ID = codigoIso & oid.ID
                            End If
                        End If
                    Else
                        ' Raised when the row's ISO code has no entry in the SII country list.
                        ' CodigoPais is then left unset.
                        ApplicationService.GenerateError("Revise la Lista de Paises del SII, no se ha encontrado el asociado al código {0}", Quoted(CStr(data("ContraparteCodigoISO"))))
                    End If
                End If
            End If
            ' Returned even if the type lookup failed or some fields were never filled.
            Return oid
        End If

    End Function

End Class
