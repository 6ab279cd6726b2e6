' Maps one header row to database columns through LINQ to SQL Column attributes and carries three
' child collections beside it in plain list fields. Each property is auto-implemented, so Visual
' Basic names its hidden backing field with a leading underscore, and that is exactly the name
' each Storage argument gives; the mapper therefore reads and writes those fields directly instead
' of going through the accessors. The class holds data only, with no constructor, validation or
' behaviour, so callers fill the properties, add items to the lists and pass the object on to be
' saved or serialized. Option Compare Text makes any string comparison written in this file
' case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.Linq.Mapping

''' <summary>
''' Serializable lets the runtime formatter copy every field, including the hidden backing fields
''' and the three lists, so a serialized header carries its child items with it; each element type
''' must also be serializable for that to succeed.
''' </summary>
<System.Serializable()> _
Public Class DataDaaCabecera
    ''' <summary>
    ''' These three lists are public fields with no Column attribute, so the column mapping ignores
    ''' them. Each new instance starts with empty lists, so callers can Add without a null check
    ''' unless the field has been replaced. The lowercase list resolves to the same generic List
    ''' type, because Visual Basic names are case-insensitive.
    ''' </summary>
    Public Lineas as New list(Of DataDaaLinea)
    ''' <summary>
    ''' Holds any number of DataDaaDetalleTransporte items, apart from the single-valued transport
    ''' columns further down, which store one set of values on the header row itself.
    ''' </summary>
    Public Transportes as New List(Of DataDaaDetalleTransporte)
    ''' <summary>
    ''' Holds any number of DataDaaDetalleDocumento items, while NumeroDocumento, FechaDocumento and
    ''' TipoExpedidorDocumento on this row hold just one set of document values.
    ''' </summary>
    Public Documentos as New List(Of DataDaaDetalleDocumento)


    ''' <summary>
    ''' The primary key is a non-nullable Guid to match the NOT NULL column. The attribute does not
    ''' mark it as generated by the database, so the caller must assign a value that is unique per
    ''' header before the row is inserted.
    ''' </summary>
    <Column(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> _
    Public Property IDDaa As Guid


    ''' <summary>
    ''' String properties may be Nothing, which is written as NULL, because none of the NVarChar
    ''' columns here are declared NOT NULL. The lengths in DbType only describe the column: nothing
    ''' in this class checks them when a property is assigned.
    ''' </summary>
    <Column(Storage:="_NDaa", DbType:="NVarChar(25)")> _
    Public Property NDaa As String

    <Column(Storage:="_SuNDaa", DbType:="NVarChar(50)")> _
    Public Property SuNDaa As String

    <Column(Storage:="_IDContador", DbType:="NVarChar(10)")> _
    Public Property IDContador As String

    <Column(Storage:="_RegimenFiscal", DbType:="NVarChar(10)")> _
    Public Property RegimenFiscal As String

    ''' <summary>
    ''' A Boolean mapped to Bit NOT NULL cannot hold NULL; a new instance starts at False, and that
    ''' is what gets stored unless the caller sets it.
    ''' </summary>
    <Column(Storage:="_TestEMCS", DbType:="Bit NOT NULL")> _
    Public Property TestEMCS As Boolean

    <Column(Storage:="_EmisorMensaje", DbType:="NVarChar(18)")> _
    Public Property EmisorMensaje As String

    <Column(Storage:="_NombreEmisorMensaje", DbType:="NVarChar(600)")> _
    Public Property NombreEmisorMensaje As String

    <Column(Storage:="_DestinatarioMensaje", DbType:="NVarChar(10)")> _
    Public Property DestinatarioMensaje As String

    ''' <summary>
    ''' FechaPreparacion and HoraPreparacion are separate nullable DateTime columns, each holding a
    ''' full DateTime. Nothing here combines or trims them, so the two can carry unrelated values.
    ''' </summary>
    <Column(Storage:="_FechaPreparacion", DbType:="DateTime")> _
    Public Property FechaPreparacion As Nullable(Of DateTime)

    <Column(Storage:="_HoraPreparacion", DbType:="DateTime")> _
    Public Property HoraPreparacion As Nullable(Of DateTime)

    <Column(Storage:="_IDMensaje", DbType:="NVarChar(20)")> _
    Public Property IDMensaje As String

    <Column(Storage:="_CMensaje", DbType:="NVarChar(40)")> _
    Public Property CMensaje As String

    <Column(Storage:="_TipoInformacion", DbType:="NVarChar(10)")> _
    Public Property TipoInformacion As String

    ''' <summary>
    ''' Nullable(Of Boolean) gives this Bit column three states: True, False, or Nothing for NULL.
    ''' </summary>
    <Column(Storage:="_IndicadorPresentacionDiferida", DbType:="Bit")> _
    Public Property IndicadorPresentacionDiferida As Nullable(Of Boolean)

    ''' <summary>
    ''' TipoDAA and TipoEnvioDAA are plain Integers on NOT NULL columns, so they cannot be NULL and
    ''' are stored as 0 unless assigned.
    ''' </summary>
    <Column(Storage:="_TipoDAA", DbType:="Int NOT NULL")> _
    Public Property TipoDAA As Integer

    <Column(Storage:="_TipoEnvioDAA", DbType:="Int NOT NULL")> _
    Public Property TipoEnvioDAA As Integer

    <Column(Storage:="_LenguaGruposDatos", DbType:="NVarChar(10)")> _
    Public Property LenguaGruposDatos As String

    ''' <summary>
    ''' From here each party is stored as a flat group of columns on this one row, so a header holds
    ''' exactly one value set per group. Widths differ between groups: DireccionDestinatario allows
    ''' 300 characters while DireccionExpedidor allows 100.
    ''' </summary>
    <Column(Storage:="_SYNOLORDestinatario", DbType:="NVarChar(18)")> _
    Public Property SYNOLORDestinatario As String

    <Column(Storage:="_Destinatario", DbType:="NVarChar(600)")> _
    Public Property Destinatario As String

    <Column(Storage:="_DireccionDestinatario", DbType:="NVarChar(300)")> _
    Public Property DireccionDestinatario As String

    <Column(Storage:="_CodPostalDestinatario", DbType:="NVarChar(25)")> _
    Public Property CodPostalDestinatario As String

    <Column(Storage:="_PoblacionDestinatario", DbType:="NVarChar(200)")> _
    Public Property PoblacionDestinatario As String

    <Column(Storage:="_SYNOLORExpedidor", DbType:="NVarChar(18)")> _
    Public Property SYNOLORExpedidor As String

    <Column(Storage:="_Expedidor", DbType:="NVarChar(600)")> _
    Public Property Expedidor As String

    <Column(Storage:="_DireccionExpedidor", DbType:="NVarChar(100)")> _
    Public Property DireccionExpedidor As String

    <Column(Storage:="_CodPostalExpedidor", DbType:="NVarChar(25)")> _
    Public Property CodPostalExpedidor As String

    <Column(Storage:="_PoblacionExpedidor", DbType:="NVarChar(100)")> _
    Public Property PoblacionExpedidor As String

    <Column(Storage:="_SYNOLORLugarDespacho", DbType:="NVarChar(18)")> _
    Public Property SYNOLORLugarDespacho As String

    <Column(Storage:="_LugarDespacho", DbType:="NVarChar(600)")> _
    Public Property LugarDespacho As String

    <Column(Storage:="_DireccionLugarDespacho", DbType:="NVarChar(100)")> _
    Public Property DireccionLugarDespacho As String

    <Column(Storage:="_CodPostalLugarDespacho", DbType:="NVarChar(25)")> _
    Public Property CodPostalLugarDespacho As String

    <Column(Storage:="_PoblacionLugarDespacho", DbType:="NVarChar(100)")> _
    Public Property PoblacionLugarDespacho As String

    ''' <summary>
    ''' The customs codes here and at CodigoAduanaExportacion and CodigoAduanaDespacho are
    ''' independent NVarChar(10) columns; nothing ties them to each other or to EstadoMiembro.
    ''' </summary>
    <Column(Storage:="_CodigoAduanaImportacion", DbType:="NVarChar(10)")> _
    Public Property CodigoAduanaImportacion As String

    <Column(Storage:="_EstadoMiembro", DbType:="NVarChar(100)")> _
    Public Property EstadoMiembro As String

    <Column(Storage:="_NumeroCertificado", DbType:="NVarChar(100)")> _
    Public Property NumeroCertificado As String

    <Column(Storage:="_IDCAELugarEntrega", DbType:="NVarChar(25)")> _
    Public Property IDCAELugarEntrega As String

    <Column(Storage:="_RazonSocialLugarEntrega", DbType:="NVarChar(300)")> _
    Public Property RazonSocialLugarEntrega As String

    <Column(Storage:="_DireccionLugarEntrega", DbType:="NVarChar(100)")> _
    Public Property DireccionLugarEntrega As String

    <Column(Storage:="_CodPostalLugarEntrega", DbType:="NVarChar(25)")> _
    Public Property CodPostalLugarEntrega As String

    <Column(Storage:="_PoblacionLugarEntrega", DbType:="NVarChar(100)")> _
    Public Property PoblacionLugarEntrega As String

    <Column(Storage:="_CodigoAduanaExportacion", DbType:="NVarChar(10)")> _
    Public Property CodigoAduanaExportacion As String

    <Column(Storage:="_CodigoAduanaDespacho", DbType:="NVarChar(10)")> _
    Public Property CodigoAduanaDespacho As String

    <Column(Storage:="_NIFResponsableTransporte", DbType:="NVarChar(25)")> _
    Public Property NIFResponsableTransporte As String

    <Column(Storage:="_ResponsableTransporte", DbType:="NVarChar(300)")> _
    Public Property ResponsableTransporte As String

    ''' <summary>
    ''' ResponableTransporte is spelled the same way in the property names and in their Storage
    ''' values, and the two must stay identical. Renaming only the property changes its hidden field
    ''' name, so the Storage name would no longer match any field and the mapping would fail.
    ''' </summary>
    <Column(Storage:="_DireccionResponableTransporte", DbType:="NVarChar(300)")> _
    Public Property DireccionResponableTransporte As String

    <Column(Storage:="_CodigoPostalResponableTransporte", DbType:="NVarChar(300)")> _
    Public Property CodigoPostalResponableTransporte As String

    <Column(Storage:="_PoblacionResponableTransporte", DbType:="NVarChar(300)")> _
    Public Property PoblacionResponableTransporte As String

    <Column(Storage:="_NIFTransportista", DbType:="NVarChar(25)")> _
    Public Property NIFTransportista As String

    <Column(Storage:="_Transportista", DbType:="NVarChar(300)")> _
    Public Property Transportista As String

    <Column(Storage:="_DireccionTransportista", DbType:="NVarChar(300)")> _
    Public Property DireccionTransportista As String

    <Column(Storage:="_CodigoPostalTransportista", DbType:="NVarChar(300)")> _
    Public Property CodigoPostalTransportista As String

    <Column(Storage:="_PoblacionTransportista", DbType:="NVarChar(300)")> _
    Public Property PoblacionTransportista As String

    ''' <summary>
    ''' IDPaisTransportista (10 characters) and ISOPaisTransportista (5 characters, further down)
    ''' are separate columns; nothing here keeps them consistent.
    ''' </summary>
    <Column(Storage:="_IDPaisTransportista", DbType:="NVarChar(10)")> _
    Public Property IDPaisTransportista As String

    <Column(Storage:="_DuracionTransporte", DbType:="NVarChar(25)")> _
    Public Property DuracionTransporte As String

    ''' <summary>
    ''' A nullable Integer on an Int column lets the code be absent: Nothing is written as NULL.
    ''' </summary>
    <Column(Storage:="_CodigoTipoDestino", DbType:="Int")> _
    Public Property CodigoTipoDestino As Nullable(Of Integer)

    <Column(Storage:="_OrganizacionTransporte", DbType:="NVarChar(10)")> _
    Public Property OrganizacionTransporte As String

    <Column(Storage:="_IDModoTransporte", DbType:="NVarChar(10)")> _
    Public Property IDModoTransporte As String

    <Column(Storage:="_CodigoMedioTransporte", DbType:="NVarChar(10)")> _
    Public Property CodigoMedioTransporte As String

    <Column(Storage:="_InfoExtraMedioTransporte", DbType:="NVarChar(600)")> _
    Public Property InfoExtraMedioTransporte As String

    <Column(Storage:="_TipoGarante", DbType:="NVarChar(10)")> _
    Public Property TipoGarante As String

    <Column(Storage:="_SYNOLORGarante", DbType:="NVarChar(300)")> _
    Public Property SYNOLORGarante As String

    <Column(Storage:="_NumeroGarante", DbType:="NVarChar(300)")> _
    Public Property NumeroGarante As String

    <Column(Storage:="_Garante", DbType:="NVarChar(300)")> _
    Public Property Garante As String

    <Column(Storage:="_DireccionGarante", DbType:="NVarChar(300)")> _
    Public Property DireccionGarante As String

    <Column(Storage:="_CodigoPostalDireccionGarante", DbType:="NVarChar(300)")> _
    Public Property CodigoPostalDireccionGarante As String

    <Column(Storage:="_PoblacionGarante", DbType:="NVarChar(300)")> _
    Public Property PoblacionGarante As String

    <Column(Storage:="_NumeroDocumento", DbType:="NVarChar(25)")> _
    Public Property NumeroDocumento As String

    ''' <summary>
    ''' FechaDocumento belongs to the header's single document value set and is independent of any
    ''' dates held by items in Documentos.
    ''' </summary>
    <Column(Storage:="_FechaDocumento", DbType:="DateTime")> _
    Public Property FechaDocumento As Nullable(Of DateTime)

    <Column(Storage:="_TipoExpedidorDocumento", DbType:="NVarChar(10)")> _
    Public Property TipoExpedidorDocumento As String

    <Column(Storage:="_FechaDespacho", DbType:="DateTime")> _
    Public Property FechaDespacho As Nullable(Of DateTime)

    <Column(Storage:="_HoraDespacho", DbType:="DateTime")> _
    Public Property HoraDespacho As Nullable(Of DateTime)

    ''' <summary>
    ''' AutCesionInfAgri is a three-state Bit like IndicadorPresentacionDiferida: True, False or
    ''' Nothing for NULL.
    ''' </summary>
    <Column(Storage:="_AutCesionInfAgri", DbType:="Bit")> _
    Public Property AutCesionInfAgri As Nullable(Of Boolean)

    ''' <summary>
    ''' The nine DuaImportacion columns are fixed slots, not a list, so a header stores at most nine
    ''' such values. Each slot is an independent nullable NVarChar(25), so the slots can be filled
    ''' out of order.
    ''' </summary>
    <Column(Storage:="_DuaImportacion01", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion01 As String

    <Column(Storage:="_DuaImportacion02", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion02 As String

    <Column(Storage:="_DuaImportacion03", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion03 As String

    <Column(Storage:="_DuaImportacion04", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion04 As String

    <Column(Storage:="_DuaImportacion05", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion05 As String

    <Column(Storage:="_DuaImportacion06", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion06 As String

    <Column(Storage:="_DuaImportacion07", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion07 As String

    <Column(Storage:="_DuaImportacion08", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion08 As String

    <Column(Storage:="_DuaImportacion09", DbType:="NVarChar(25)")> _
    Public Property DuaImportacion09 As String

    ''' <summary>
    ''' The message identifier, sent file, validation time and certificate columns come in sets of
    ''' three: a plain one, a Cancelacion one and a PerdidasExcesos one. Each holds a single value,
    ''' so writing a new one overwrites the earlier value and only the latest is kept.
    ''' </summary>
    <Column(Storage:="_UltimoMessageIdentifier", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifier As String

    <Column(Storage:="_UltimoMessageIdentifierCancelacion", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifierCancelacion As String

    <Column(Storage:="_UltimoMessageIdentifierPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifierPerdidasExcesos As String

    <Column(Storage:="_UltimoFicheroEnviado", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviado As String

    <Column(Storage:="_UltimoFicheroEnviadoCancelacion", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviadoCancelacion As String

    <Column(Storage:="_UltimoFicheroEnviadoPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviadoPerdidasExcesos As String

    ''' <summary>
    ''' AadReferenceCode is plain NVarChar(50) text; no format is applied or checked here.
    ''' </summary>
    <Column(Storage:="_AadReferenceCode", DbType:="NVarChar(50)")> _
    Public Property AadReferenceCode As String

    <Column(Storage:="_ArcSecuencia", DbType:="Int NULL")> _
    Public Property ArcSecuencia As Integer

    ''' <summary>
    ''' The validation date-and-time columns are stored as NVarChar(50) text, not DateTime. Whatever
    ''' text is assigned is stored as is, and any sorting or comparison on them is textual.
    ''' </summary>
    <Column(Storage:="_DateAndTimeOfValidationOfPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfPerdidasExcesos As String

    <Column(Storage:="_DateAndTimeOfValidationOfEaad", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfEaad As String

    <Column(Storage:="_DateAndTimeOfValidationOfCancellation", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfCancellation As String

    ''' <summary>
    ''' The certificate columns also follow the plain, Cancelacion and PerdidasExcesos pattern, each
    ''' NVarChar(50).
    ''' </summary>
    <Column(Storage:="_CertificadoElectronico", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronico As String

    <Column(Storage:="_CertificadoElectronicoCancelacion", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronicoCancelacion As String

    <Column(Storage:="_CertificadoElectronicoPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronicoPerdidasExcesos As String

    ''' <summary>
    ''' CodigoCancelacion (50 characters) and DescMotivoCancelacion (250 characters) form the only
    ''' cancellation reason pair on the row, so a later cancellation overwrites both.
    ''' </summary>
    <Column(Storage:="_CodigoCancelacion", DbType:="NVarChar(50)")> _
    Public Property CodigoCancelacion As String

    <Column(Storage:="_DescMotivoCancelacion", DbType:="NVarChar(250)")> _
    Public Property DescMotivoCancelacion As String

    <Column(Storage:="_Garantia", DbType:="NVarChar(300)")> _
    Public Property Garantia As String

    <Column(Storage:="_TipoDestinoInterno", DbType:="NVarChar(10)")> _
    Public Property TipoDestinoInterno As String

    ''' <summary>
    ''' NIFDestinatario is a separate column from SYNOLORDestinatario and Destinatario above;
    ''' nothing here keeps them consistent.
    ''' </summary>
    <Column(Storage:="_NIFDestinatario", DbType:="NVarChar(25)")> _
    Public Property NIFDestinatario As String

    <Column(Storage:="_TipoOrganismoExento", DbType:="NVarChar(10)")> _
    Public Property TipoOrganismoExento As String

    <Column(Storage:="_IDPaisOrganismoExento", DbType:="NVarChar(10)")> _
    Public Property IDPaisOrganismoExento As String

    <Column(Storage:="_CodigoMedioTransporteInterno", DbType:="NVarChar(10)")> _
    Public Property CodigoMedioTransporteInterno As String

    <Column(Storage:="_UnidadTransporteInterno", DbType:="NVarChar(10)")> _
    Public Property UnidadTransporteInterno As String

    <Column(Storage:="_IDPaisDetalleTransporte", DbType:="NVarChar(10)")> _
    Public Property IDPaisDetalleTransporte As String

    <Column(Storage:="_CodigoAutoridadExpedicion", DbType:="NVarChar(10)")> _
    Public Property CodigoAutoridadExpedicion As String

    <Column(Storage:="_CodigoAutoridadDestino", DbType:="NVarChar(10)")> _
    Public Property CodigoAutoridadDestino As String

    <Column(Storage:="_CesionInformacion", DbType:="NVarChar(10)")> _
    Public Property CesionInformacion As String

    ''' <summary>
    ''' FechaIntroduccion is nullable, so a header can exist without it.
    ''' </summary>
    <Column(Storage:="_FechaIntroduccion", DbType:="DateTime")> _
    Public Property FechaIntroduccion As Nullable(Of DateTime)

    ''' <summary>
    ''' IDDireccionDestino and IDDireccionEntrega are nullable Integers. This class does not link
    ''' them to any other object; Nothing is stored as NULL.
    ''' </summary>
    <Column(Storage:="_IDDireccionDestino", DbType:="Int")> _
    Public Property IDDireccionDestino As Nullable(Of Integer)

    <Column(Storage:="_IDDireccionEntrega", DbType:="Int")> _
    Public Property IDDireccionEntrega As Nullable(Of Integer)

    ''' <summary>
    ''' The audit columns are not set by this class; they stay Nothing until the caller assigns
    ''' them.
    ''' </summary>
    <Column(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
    Public Property FechaCreacionAudi As Nullable(Of DateTime)

    <Column(Storage:="_FechaModificacionAudi", DbType:="DateTime")> _
    Public Property FechaModificacionAudi As Nullable(Of DateTime)

    <Column(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")> _
    Public Property UsuarioAudi As String

    ''' <summary>
    ''' NumeroSecuenciaPerExc is text, not a number, so ordering on it is textual. For example "10"
    ''' sorts before "9", because "1" comes before "9".
    ''' </summary>
    <Column(Storage:="_NumeroSecuenciaPerExc", DbType:="NVarChar(10)")> _
    Public Property NumeroSecuenciaPerExc As String

    <Column(Storage:="_FechaAnalisisPerExc", DbType:="DateTime")> _
    Public Property FechaAnalisisPerExc As Nullable(Of DateTime)

    <Column(Storage:="_CIFExpedidor", DbType:="NVarChar(25)")> _
    Public Property CIFExpedidor As String

    <Column(Storage:="_IDPaisDestinatario", DbType:="NVarChar(10)")> _
    Public Property IDPaisDestinatario As String

    ''' <summary>
    ''' The ISO country columns are only 5 characters wide, while the matching IDPais columns allow
    ''' 10.
    ''' </summary>
    <Column(Storage:="_ISOPaisDestinatario", DbType:="NVarChar(5)")> _
    Public Property ISOPaisDestinatario As String

    <Column(Storage:="_ISOPaisOrganismoExento", DbType:="NVarChar(5)")> _
    Public Property ISOPaisOrganismoExento As String

    <Column(Storage:="_ISOPaisTransportista", DbType:="NVarChar(5)")> _
    Public Property ISOPaisTransportista As String

    ''' <summary>
    ''' IDTipoDocumento allows only 3 characters.
    ''' </summary>
    <Column(Storage:="_IDTipoDocumento", DbType:="NVarChar(3)")> _
    Public Property IDTipoDocumento As String

    <Column(Storage:="_FechaRecepcion", DbType:="DateTime")> _
    Public Property FechaRecepcion As Nullable(Of DateTime)

    <Column(Storage:="_ResultadoRecepcion", DbType:="NVarChar(10)")> _
    Public Property ResultadoRecepcion As String

    <Column(Storage:="_InformacionComplementaria", DbType:="NVarChar(500)")> _
    Public Property InformacionComplementaria As String

    ''' <summary>
    ''' DaaRecepcion is a Bit NOT NULL Boolean, so it is False on a new instance and is stored as
    ''' False unless set.
    ''' </summary>
    <Column(Storage:="_DaaRecepcion", DbType:="Bit NOT NULL")> _
    Public Property DaaRecepcion As Boolean

    ''' <summary>
    ''' The Rc columns mirror the earlier identifier, file, validation time and certificate sets one
    ''' for one: twelve columns, all NVarChar(50). Each is independent of its counterpart without
    ''' the suffix, so writing one set leaves the other unchanged.
    ''' </summary>
    <Column(Storage:="_UltimoMessageIdentifierRc", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifierRc As String

    <Column(Storage:="_UltimoMessageIdentifierRcCancelacion", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifierRcCancelacion As String

    <Column(Storage:="_UltimoMessageIdentifierRcPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property UltimoMessageIdentifierRcPerdidasExcesos As String

    <Column(Storage:="_UltimoFicheroEnviadoRc", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviadoRc As String

    <Column(Storage:="_UltimoFicheroEnviadoRcCancelacion", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviadoRcCancelacion As String

    <Column(Storage:="_UltimoFicheroEnviadoRcPerdidasExcesos", DbType:="NVarChar(50)")> _
    Public Property UltimoFicheroEnviadoRcPerdidasExcesos As String

    <Column(Storage:="_DateAndTimeOfValidationOfEaadRc", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfEaadRc As String

    <Column(Storage:="_DateAndTimeOfValidationOfCancellationRc", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfCancellationRc As String

    <Column(Storage:="_DateAndTimeOfValidationOfPerdidasExcesosRc", DbType:="NVarChar(50)")> _
    Public Property DateAndTimeOfValidationOfPerdidasExcesosRc As String

    <Column(Storage:="_CertificadoElectronicoRc", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronicoRc As String

    <Column(Storage:="_CertificadoElectronicoCancelacionRc", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronicoCancelacionRc As String

    ''' <summary>
    ''' This is the last mapped column; the child lists declared at the top remain the only unmapped
    ''' state on the class.
    ''' </summary>
    <Column(Storage:="_CertificadoElectronicoPerdidasExcesosRc", DbType:="NVarChar(50)")> _
    Public Property CertificadoElectronicoPerdidasExcesosRc As String

End Class
