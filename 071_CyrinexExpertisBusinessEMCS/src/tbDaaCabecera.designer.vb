Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name:="dbo.tbDaaCabecera")>  _
Partial Public Class tbDaaCabecera
       Implements INotifyPropertyChanging, INotifyPropertyChanged

       Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _IDDaa As Guid
	
	Private _NDaa As String
	
	Private _IDContador As String
	
	Private _RegimenFiscal As String
	
	Private _TestEMCS As Boolean
	
	Private _EmisorMensaje As String
	
	Private _NombreEmisorMensaje As String
	
	Private _DestinatarioMensaje As String
	
       Private _FechaPreparacion As Global.System.Nullable(Of DateTime)
	
       Private _HoraPreparacion As Global.System.Nullable(Of DateTime)
	
	Private _IDMensaje As String
	
	Private _CMensaje As String
	
	Private _TipoInformacion As String
	
       Private _IndicadorPresentacionDiferida As Global.System.Nullable(Of Boolean)
	
	Private _TipoDAA As Integer
	
	Private _TipoEnvioDAA As Integer
	
	Private _LenguaGruposDatos As String
	
	Private _SYNOLORDestinatario As String
	
	Private _Destinatario As String
	
	Private _DireccionDestinatario As String
	
	Private _CodPostalDestinatario As String
	
	Private _PoblacionDestinatario As String
	
	Private _SYNOLORExpedidor As String
	
	Private _Expedidor As String
	
	Private _DireccionExpedidor As String
	
	Private _CodPostalExpedidor As String
	
	Private _PoblacionExpedidor As String
	
	Private _SYNOLORLugarDespacho As String
	
	Private _LugarDespacho As String
	
	Private _DireccionLugarDespacho As String
	
	Private _CodPostalLugarDespacho As String
	
	Private _PoblacionLugarDespacho As String
	
	Private _CodigoAduanaImportacion As String
	
	Private _EstadoMiembro As String
	
	Private _NumeroCertificado As String
	
	Private _IDCAELugarEntrega As String
	
	Private _RazonSocialLugarEntrega As String
	
	Private _DireccionLugarEntrega As String
	
	Private _CodPostalLugarEntrega As String
	
	Private _PoblacionLugarEntrega As String
	
	Private _CodigoAduanaExportacion As String
	
	Private _CodigoAduanaDespacho As String
	
	Private _NIFResponsableTransporte As String
	
	Private _ResponsableTransporte As String
	
	Private _DireccionResponableTransporte As String
	
	Private _CodigoPostalResponableTransporte As String
	
	Private _PoblacionResponableTransporte As String
	
	Private _NIFTransportista As String
	
	Private _Transportista As String
	
	Private _DireccionTransportista As String
	
	Private _CodigoPostalTransportista As String
	
	Private _PoblacionTransportista As String
	
	Private _IDPaisTransportista As String
	
	Private _DuracionTransporte As String
	
       Private _CodigoTipoDestino As Global.System.Nullable(Of Integer)
	
	Private _OrganizacionTransporte As String
	
	Private _IDModoTransporte As String
	
	Private _CodigoMedioTransporte As String
	
	Private _InfoExtraMedioTransporte As String
	
	Private _TipoGarante As String
	
	Private _SYNOLORGarante As String
	
	Private _NumeroGarante As String
	
	Private _Garante As String
	
	Private _DireccionGarante As String
	
	Private _CodigoPostalDireccionGarante As String
	
	Private _PoblacionGarante As String
	
	Private _NumeroDocumento As String
	
       Private _FechaDocumento As Global.System.Nullable(Of DateTime)
	
	Private _TipoExpedidorDocumento As String
	
       Private _FechaDespacho As Global.System.Nullable(Of DateTime)
	
       Private _HoraDespacho As Global.System.Nullable(Of DateTime)
	
       Private _AutCesionInfAgri As Global.System.Nullable(Of Boolean)
	
	Private _DuaImportacion01 As String
	
	Private _DuaImportacion02 As String
	
	Private _DuaImportacion03 As String
	
	Private _DuaImportacion04 As String
	
	Private _DuaImportacion05 As String
	
	Private _DuaImportacion06 As String
	
	Private _DuaImportacion07 As String
	
	Private _DuaImportacion08 As String
	
	Private _DuaImportacion09 As String
	
	Private _UltimoMessageIdentifier As String
	
	Private _UltimoMessageIdentifierCancelacion As String
	
	Private _UltimoMessageIdentifierPerdidasExcesos As String
	
	Private _UltimoFicheroEnviado As String
	
	Private _UltimoFicheroEnviadoCancelacion As String
	
	Private _UltimoFicheroEnviadoPerdidasExcesos As String
	
	Private _AadReferenceCode As String
	
	Private _DateAndTimeOfValidationOfPerdidasExcesos As String
	
	Private _DateAndTimeOfValidationOfEaad As String
	
	Private _DateAndTimeOfValidationOfCancellation As String
	
	Private _CertificadoElectronico As String
	
	Private _CertificadoElectronicoCancelacion As String
	
	Private _CertificadoElectronicoPerdidasExcesos As String
	
	Private _CodigoCancelacion As String
	
	Private _DescMotivoCancelacion As String
	
	Private _Garantia As String
	
	Private _TipoDestinoInterno As String
	
	Private _NIFDestinatario As String
	
	Private _TipoOrganismoExento As String
	
	Private _IDPaisOrganismoExento As String
	
	Private _CodigoMedioTransporteInterno As String
	
	Private _UnidadTransporteInterno As String
	
	Private _IDPaisDetalleTransporte As String
	
	Private _CodigoAutoridadExpedicion As String
	
	Private _CodigoAutoridadDestino As String
	
	Private _CesionInformacion As String
	
	Private _FechaIntroduccion As Global.System.Nullable(Of DateTime)
	
	Private _IDDireccionDestino As Global.System.Nullable(Of Integer)
	
	Private _IDDireccionEntrega As Global.System.Nullable(Of Integer)
	
       Private _FechaCreacionAudi As Global.System.Nullable(Of DateTime)
	
       Private _FechaModificacionAudi As Global.System.Nullable(Of DateTime)
	
	Private _UsuarioAudi As String
	
	Private _NumeroSecuenciaPerExc As String
	
       Private _FechaAnalisisPerExc As Global.System.Nullable(Of DateTime)
	
	Private _CIFExpedidor As String
	
	Private _IDPaisDestinatario As String
	
	Private _ISOPaisDestinatario As String
	
	Private _ISOPaisOrganismoExento As String
	
	Private _ISOPaisTransportista As String
	
	Private _IDTipoDocumento As String
	
       Private _FechaRecepcion As Global.System.Nullable(Of DateTime)
	
	Private _ResultadoRecepcion As String
	
	Private _InformacionComplementaria As String
	
	Private _DaaRecepcion As Boolean
	
	Private _UltimoMessageIdentifierRc As String
	
	Private _UltimoMessageIdentifierRcCancelacion As String
	
	Private _UltimoMessageIdentifierRcPerdidasExcesos As String
	
	Private _UltimoFicheroEnviadoRc As String
	
	Private _UltimoFicheroEnviadoRcCancelacion As String
	
	Private _UltimoFicheroEnviadoRcPerdidasExcesos As String
	
	Private _DateAndTimeOfValidationOfEaadRc As String
	
	Private _DateAndTimeOfValidationOfCancellationRc As String
	
	Private _DateAndTimeOfValidationOfPerdidasExcesosRc As String
	
	Private _CertificadoElectronicoRc As String
	
	Private _CertificadoElectronicoCancelacionRc As String
	
	Private _CertificadoElectronicoPerdidasExcesosRc As String
	
	Private _tbDaaLinea As EntitySet(Of tbDaaLinea)
	
	Private _tbDaaDetalleTransporte As EntitySet(Of tbDaaDetalleTransporte)
	
	Private _tbDaaDetalleDocumento As EntitySet(Of tbDaaDetalleDocumento)
	
	Private _tbDaaControlEMCS As EntitySet(Of tbDaaControlEMCS)
	
	Public Sub New()
		MyBase.New
           Me._tbDaaLinea = New EntitySet(Of tbDaaLinea)(AddressOf Me.attach_tbDaaLinea, AddressOf Me.detach_tbDaaLinea)
           Me._tbDaaDetalleTransporte = New EntitySet(Of tbDaaDetalleTransporte)(AddressOf Me.attach_tbDaaDetalleTransporte, AddressOf Me.detach_tbDaaDetalleTransporte)
           Me._tbDaaDetalleDocumento = New EntitySet(Of tbDaaDetalleDocumento)(AddressOf Me.attach_tbDaaDetalleDocumento, AddressOf Me.detach_tbDaaDetalleDocumento)
           Me._tbDaaControlEMCS = New EntitySet(Of tbDaaControlEMCS)(AddressOf Me.attach_tbDaaControlEMCS, AddressOf Me.detach_tbDaaControlEMCS)
       End Sub
	
	<Column(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDDaa() As Guid
		Get
			Return Me._IDDaa
		End Get
		Set
			If ((Me._IDDaa = value)  _
						= false) Then
				Me.SendPropertyChanging
                   Me._IDDaa = value
                   Me.SendPropertyChanged("IDDaa")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NDaa", DbType:="NVarChar(25)")>  _
	Public Property NDaa() As String
		Get
			Return Me._NDaa
		End Get
		Set
			If (String.Equals(Me._NDaa, value) = false) Then
				Me.SendPropertyChanging
                   Me._NDaa = value
                   Me.SendPropertyChanged("NDaa")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDContador", DbType:="NVarChar(10)")>  _
	Public Property IDContador() As String
		Get
			Return Me._IDContador
		End Get
		Set
			If (String.Equals(Me._IDContador, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDContador = value
                   Me.SendPropertyChanged("IDContador")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RegimenFiscal", DbType:="NVarChar(10)")>  _
	Public Property RegimenFiscal() As String
		Get
			Return Me._RegimenFiscal
		End Get
		Set
			If (String.Equals(Me._RegimenFiscal, value) = false) Then
				Me.SendPropertyChanging
                   Me._RegimenFiscal = value
                   Me.SendPropertyChanged("RegimenFiscal")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TestEMCS", DbType:="Bit NOT NULL")>  _
	Public Property TestEMCS() As Boolean
		Get
			Return Me._TestEMCS
		End Get
		Set
			If ((Me._TestEMCS = value)  _
						= false) Then
				Me.SendPropertyChanging
                   Me._TestEMCS = value
                   Me.SendPropertyChanged("TestEMCS")
			End If
		End Set
	End Property
	
	<Column(Storage:="_EmisorMensaje", DbType:="NVarChar(18)")>  _
	Public Property EmisorMensaje() As String
		Get
			Return Me._EmisorMensaje
		End Get
		Set
			If (String.Equals(Me._EmisorMensaje, value) = false) Then
				Me.SendPropertyChanging
                   Me._EmisorMensaje = value
                   Me.SendPropertyChanged("EmisorMensaje")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NombreEmisorMensaje", DbType:="NVarChar(600)")>  _
	Public Property NombreEmisorMensaje() As String
		Get
			Return Me._NombreEmisorMensaje
		End Get
		Set
			If (String.Equals(Me._NombreEmisorMensaje, value) = false) Then
				Me.SendPropertyChanging
                   Me._NombreEmisorMensaje = value
                   Me.SendPropertyChanged("NombreEmisorMensaje")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DestinatarioMensaje", DbType:="NVarChar(10)")>  _
	Public Property DestinatarioMensaje() As String
		Get
			Return Me._DestinatarioMensaje
		End Get
		Set
			If (String.Equals(Me._DestinatarioMensaje, value) = false) Then
				Me.SendPropertyChanging
                   Me._DestinatarioMensaje = value
                   Me.SendPropertyChanged("DestinatarioMensaje")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaPreparacion", DbType:="DateTime")>  _
	Public Property FechaPreparacion() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaPreparacion
		End Get
		Set
			If (Me._FechaPreparacion.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaPreparacion = value
                   Me.SendPropertyChanged("FechaPreparacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_HoraPreparacion", DbType:="DateTime")>  _
	Public Property HoraPreparacion() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._HoraPreparacion
		End Get
		Set
			If (Me._HoraPreparacion.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._HoraPreparacion = value
                   Me.SendPropertyChanged("HoraPreparacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDMensaje", DbType:="NVarChar(20)")>  _
	Public Property IDMensaje() As String
		Get
			Return Me._IDMensaje
		End Get
		Set
			If (String.Equals(Me._IDMensaje, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDMensaje = value
                   Me.SendPropertyChanged("IDMensaje")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CMensaje", DbType:="NVarChar(40)")>  _
	Public Property CMensaje() As String
		Get
			Return Me._CMensaje
		End Get
		Set
			If (String.Equals(Me._CMensaje, value) = false) Then
				Me.SendPropertyChanging
                   Me._CMensaje = value
                   Me.SendPropertyChanged("CMensaje")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoInformacion", DbType:="NVarChar(10)")>  _
	Public Property TipoInformacion() As String
		Get
			Return Me._TipoInformacion
		End Get
		Set
			If (String.Equals(Me._TipoInformacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._TipoInformacion = value
                   Me.SendPropertyChanged("TipoInformacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IndicadorPresentacionDiferida", DbType:="Bit")>  _
	Public Property IndicadorPresentacionDiferida() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._IndicadorPresentacionDiferida
		End Get
		Set
			If (Me._IndicadorPresentacionDiferida.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._IndicadorPresentacionDiferida = value
                   Me.SendPropertyChanged("IndicadorPresentacionDiferida")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoDAA", DbType:="Int NOT NULL")>  _
	Public Property TipoDAA() As Integer
		Get
			Return Me._TipoDAA
		End Get
		Set
			If ((Me._TipoDAA = value)  _
						= false) Then
				Me.SendPropertyChanging
                   Me._TipoDAA = value
                   Me.SendPropertyChanged("TipoDAA")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoEnvioDAA", DbType:="Int NOT NULL")>  _
	Public Property TipoEnvioDAA() As Integer
		Get
			Return Me._TipoEnvioDAA
		End Get
		Set
			If ((Me._TipoEnvioDAA = value)  _
						= false) Then
				Me.SendPropertyChanging
                   Me._TipoEnvioDAA = value
                   Me.SendPropertyChanged("TipoEnvioDAA")
			End If
		End Set
	End Property
	
	<Column(Storage:="_LenguaGruposDatos", DbType:="NVarChar(10)")>  _
	Public Property LenguaGruposDatos() As String
		Get
			Return Me._LenguaGruposDatos
		End Get
		Set
			If (String.Equals(Me._LenguaGruposDatos, value) = false) Then
				Me.SendPropertyChanging
                   Me._LenguaGruposDatos = value
                   Me.SendPropertyChanged("LenguaGruposDatos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SYNOLORDestinatario", DbType:="NVarChar(18)")>  _
	Public Property SYNOLORDestinatario() As String
		Get
			Return Me._SYNOLORDestinatario
		End Get
		Set
			If (String.Equals(Me._SYNOLORDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._SYNOLORDestinatario = value
                   Me.SendPropertyChanged("SYNOLORDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Destinatario", DbType:="NVarChar(600)")>  _
	Public Property Destinatario() As String
		Get
			Return Me._Destinatario
		End Get
		Set
			If (String.Equals(Me._Destinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._Destinatario = value
                   Me.SendPropertyChanged("Destinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionDestinatario", DbType:="NVarChar(300)")>  _
	Public Property DireccionDestinatario() As String
		Get
			Return Me._DireccionDestinatario
		End Get
		Set
			If (String.Equals(Me._DireccionDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionDestinatario = value
                   Me.SendPropertyChanged("DireccionDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodPostalDestinatario", DbType:="NVarChar(25)")>  _
	Public Property CodPostalDestinatario() As String
		Get
			Return Me._CodPostalDestinatario
		End Get
		Set
			If (String.Equals(Me._CodPostalDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodPostalDestinatario = value
                   Me.SendPropertyChanged("CodPostalDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionDestinatario", DbType:="NVarChar(200)")>  _
	Public Property PoblacionDestinatario() As String
		Get
			Return Me._PoblacionDestinatario
		End Get
		Set
			If (String.Equals(Me._PoblacionDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionDestinatario = value
                   Me.SendPropertyChanged("PoblacionDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SYNOLORExpedidor", DbType:="NVarChar(18)")>  _
	Public Property SYNOLORExpedidor() As String
		Get
			Return Me._SYNOLORExpedidor
		End Get
		Set
			If (String.Equals(Me._SYNOLORExpedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._SYNOLORExpedidor = value
                   Me.SendPropertyChanged("SYNOLORExpedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Expedidor", DbType:="NVarChar(600)")>  _
	Public Property Expedidor() As String
		Get
			Return Me._Expedidor
		End Get
		Set
			If (String.Equals(Me._Expedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._Expedidor = value
                   Me.SendPropertyChanged("Expedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionExpedidor", DbType:="NVarChar(100)")>  _
	Public Property DireccionExpedidor() As String
		Get
			Return Me._DireccionExpedidor
		End Get
		Set
			If (String.Equals(Me._DireccionExpedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionExpedidor = value
                   Me.SendPropertyChanged("DireccionExpedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodPostalExpedidor", DbType:="NVarChar(25)")>  _
	Public Property CodPostalExpedidor() As String
		Get
			Return Me._CodPostalExpedidor
		End Get
		Set
			If (String.Equals(Me._CodPostalExpedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodPostalExpedidor = value
                   Me.SendPropertyChanged("CodPostalExpedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionExpedidor", DbType:="NVarChar(100)")>  _
	Public Property PoblacionExpedidor() As String
		Get
			Return Me._PoblacionExpedidor
		End Get
		Set
			If (String.Equals(Me._PoblacionExpedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionExpedidor = value
                   Me.SendPropertyChanged("PoblacionExpedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SYNOLORLugarDespacho", DbType:="NVarChar(18)")>  _
	Public Property SYNOLORLugarDespacho() As String
		Get
			Return Me._SYNOLORLugarDespacho
		End Get
		Set
			If (String.Equals(Me._SYNOLORLugarDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._SYNOLORLugarDespacho = value
                   Me.SendPropertyChanged("SYNOLORLugarDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_LugarDespacho", DbType:="NVarChar(600)")>  _
	Public Property LugarDespacho() As String
		Get
			Return Me._LugarDespacho
		End Get
		Set
			If (String.Equals(Me._LugarDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._LugarDespacho = value
                   Me.SendPropertyChanged("LugarDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionLugarDespacho", DbType:="NVarChar(100)")>  _
	Public Property DireccionLugarDespacho() As String
		Get
			Return Me._DireccionLugarDespacho
		End Get
		Set
			If (String.Equals(Me._DireccionLugarDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionLugarDespacho = value
                   Me.SendPropertyChanged("DireccionLugarDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodPostalLugarDespacho", DbType:="NVarChar(25)")>  _
	Public Property CodPostalLugarDespacho() As String
		Get
			Return Me._CodPostalLugarDespacho
		End Get
		Set
			If (String.Equals(Me._CodPostalLugarDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodPostalLugarDespacho = value
                   Me.SendPropertyChanged("CodPostalLugarDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionLugarDespacho", DbType:="NVarChar(100)")>  _
	Public Property PoblacionLugarDespacho() As String
		Get
			Return Me._PoblacionLugarDespacho
		End Get
		Set
			If (String.Equals(Me._PoblacionLugarDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionLugarDespacho = value
                   Me.SendPropertyChanged("PoblacionLugarDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoAduanaImportacion", DbType:="NVarChar(10)")>  _
	Public Property CodigoAduanaImportacion() As String
		Get
			Return Me._CodigoAduanaImportacion
		End Get
		Set
			If (String.Equals(Me._CodigoAduanaImportacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoAduanaImportacion = value
                   Me.SendPropertyChanged("CodigoAduanaImportacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_EstadoMiembro", DbType:="NVarChar(100)")>  _
	Public Property EstadoMiembro() As String
		Get
			Return Me._EstadoMiembro
		End Get
		Set
			If (String.Equals(Me._EstadoMiembro, value) = false) Then
				Me.SendPropertyChanging
                   Me._EstadoMiembro = value
                   Me.SendPropertyChanged("EstadoMiembro")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NumeroCertificado", DbType:="NVarChar(100)")>  _
	Public Property NumeroCertificado() As String
		Get
			Return Me._NumeroCertificado
		End Get
		Set
			If (String.Equals(Me._NumeroCertificado, value) = false) Then
				Me.SendPropertyChanging
                   Me._NumeroCertificado = value
                   Me.SendPropertyChanged("NumeroCertificado")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDCAELugarEntrega", DbType:="NVarChar(25)")>  _
	Public Property IDCAELugarEntrega() As String
		Get
			Return Me._IDCAELugarEntrega
		End Get
		Set
			If (String.Equals(Me._IDCAELugarEntrega, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDCAELugarEntrega = value
                   Me.SendPropertyChanged("IDCAELugarEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RazonSocialLugarEntrega", DbType:="NVarChar(300)")>  _
	Public Property RazonSocialLugarEntrega() As String
		Get
			Return Me._RazonSocialLugarEntrega
		End Get
		Set
			If (String.Equals(Me._RazonSocialLugarEntrega, value) = false) Then
				Me.SendPropertyChanging
                   Me._RazonSocialLugarEntrega = value
                   Me.SendPropertyChanged("RazonSocialLugarEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionLugarEntrega", DbType:="NVarChar(100)")>  _
	Public Property DireccionLugarEntrega() As String
		Get
			Return Me._DireccionLugarEntrega
		End Get
		Set
			If (String.Equals(Me._DireccionLugarEntrega, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionLugarEntrega = value
                   Me.SendPropertyChanged("DireccionLugarEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodPostalLugarEntrega", DbType:="NVarChar(25)")>  _
	Public Property CodPostalLugarEntrega() As String
		Get
			Return Me._CodPostalLugarEntrega
		End Get
		Set
			If (String.Equals(Me._CodPostalLugarEntrega, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodPostalLugarEntrega = value
                   Me.SendPropertyChanged("CodPostalLugarEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionLugarEntrega", DbType:="NVarChar(100)")>  _
	Public Property PoblacionLugarEntrega() As String
		Get
			Return Me._PoblacionLugarEntrega
		End Get
		Set
			If (String.Equals(Me._PoblacionLugarEntrega, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionLugarEntrega = value
                   Me.SendPropertyChanged("PoblacionLugarEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoAduanaExportacion", DbType:="NVarChar(10)")>  _
	Public Property CodigoAduanaExportacion() As String
		Get
			Return Me._CodigoAduanaExportacion
		End Get
		Set
			If (String.Equals(Me._CodigoAduanaExportacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoAduanaExportacion = value
                   Me.SendPropertyChanged("CodigoAduanaExportacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoAduanaDespacho", DbType:="NVarChar(10)")>  _
	Public Property CodigoAduanaDespacho() As String
		Get
			Return Me._CodigoAduanaDespacho
		End Get
		Set
			If (String.Equals(Me._CodigoAduanaDespacho, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoAduanaDespacho = value
                   Me.SendPropertyChanged("CodigoAduanaDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NIFResponsableTransporte", DbType:="NVarChar(25)")>  _
	Public Property NIFResponsableTransporte() As String
		Get
			Return Me._NIFResponsableTransporte
		End Get
		Set
			If (String.Equals(Me._NIFResponsableTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._NIFResponsableTransporte = value
                   Me.SendPropertyChanged("NIFResponsableTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ResponsableTransporte", DbType:="NVarChar(300)")>  _
	Public Property ResponsableTransporte() As String
		Get
			Return Me._ResponsableTransporte
		End Get
		Set
			If (String.Equals(Me._ResponsableTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._ResponsableTransporte = value
                   Me.SendPropertyChanged("ResponsableTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionResponableTransporte", DbType:="NVarChar(300)")>  _
	Public Property DireccionResponableTransporte() As String
		Get
			Return Me._DireccionResponableTransporte
		End Get
		Set
			If (String.Equals(Me._DireccionResponableTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionResponableTransporte = value
                   Me.SendPropertyChanged("DireccionResponableTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoPostalResponableTransporte", DbType:="NVarChar(300)")>  _
	Public Property CodigoPostalResponableTransporte() As String
		Get
			Return Me._CodigoPostalResponableTransporte
		End Get
		Set
			If (String.Equals(Me._CodigoPostalResponableTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoPostalResponableTransporte = value
                   Me.SendPropertyChanged("CodigoPostalResponableTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionResponableTransporte", DbType:="NVarChar(300)")>  _
	Public Property PoblacionResponableTransporte() As String
		Get
			Return Me._PoblacionResponableTransporte
		End Get
		Set
			If (String.Equals(Me._PoblacionResponableTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionResponableTransporte = value
                   Me.SendPropertyChanged("PoblacionResponableTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NIFTransportista", DbType:="NVarChar(25)")>  _
	Public Property NIFTransportista() As String
		Get
			Return Me._NIFTransportista
		End Get
		Set
			If (String.Equals(Me._NIFTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._NIFTransportista = value
                   Me.SendPropertyChanged("NIFTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Transportista", DbType:="NVarChar(300)")>  _
	Public Property Transportista() As String
		Get
			Return Me._Transportista
		End Get
		Set
			If (String.Equals(Me._Transportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._Transportista = value
                   Me.SendPropertyChanged("Transportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionTransportista", DbType:="NVarChar(300)")>  _
	Public Property DireccionTransportista() As String
		Get
			Return Me._DireccionTransportista
		End Get
		Set
			If (String.Equals(Me._DireccionTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionTransportista = value
                   Me.SendPropertyChanged("DireccionTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoPostalTransportista", DbType:="NVarChar(300)")>  _
	Public Property CodigoPostalTransportista() As String
		Get
			Return Me._CodigoPostalTransportista
		End Get
		Set
			If (String.Equals(Me._CodigoPostalTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoPostalTransportista = value
                   Me.SendPropertyChanged("CodigoPostalTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionTransportista", DbType:="NVarChar(300)")>  _
	Public Property PoblacionTransportista() As String
		Get
			Return Me._PoblacionTransportista
		End Get
		Set
			If (String.Equals(Me._PoblacionTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionTransportista = value
                   Me.SendPropertyChanged("PoblacionTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDPaisTransportista", DbType:="NVarChar(10)")>  _
	Public Property IDPaisTransportista() As String
		Get
			Return Me._IDPaisTransportista
		End Get
		Set
			If (String.Equals(Me._IDPaisTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDPaisTransportista = value
                   Me.SendPropertyChanged("IDPaisTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuracionTransporte", DbType:="NVarChar(25)")>  _
	Public Property DuracionTransporte() As String
		Get
			Return Me._DuracionTransporte
		End Get
		Set
			If (String.Equals(Me._DuracionTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuracionTransporte = value
                   Me.SendPropertyChanged("DuracionTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoTipoDestino", DbType:="Int")>  _
	Public Property CodigoTipoDestino() As Global.System.Nullable(Of Integer)
		Get
			Return Me._CodigoTipoDestino
		End Get
		Set
			If (Me._CodigoTipoDestino.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoTipoDestino = value
                   Me.SendPropertyChanged("CodigoTipoDestino")
			End If
		End Set
	End Property
	
	<Column(Storage:="_OrganizacionTransporte", DbType:="NVarChar(10)")>  _
	Public Property OrganizacionTransporte() As String
		Get
			Return Me._OrganizacionTransporte
		End Get
		Set
			If (String.Equals(Me._OrganizacionTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._OrganizacionTransporte = value
                   Me.SendPropertyChanged("OrganizacionTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDModoTransporte", DbType:="NVarChar(10)")>  _
	Public Property IDModoTransporte() As String
		Get
			Return Me._IDModoTransporte
		End Get
		Set
			If (String.Equals(Me._IDModoTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDModoTransporte = value
                   Me.SendPropertyChanged("IDModoTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoMedioTransporte", DbType:="NVarChar(10)")>  _
	Public Property CodigoMedioTransporte() As String
		Get
			Return Me._CodigoMedioTransporte
		End Get
		Set
			If (String.Equals(Me._CodigoMedioTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoMedioTransporte = value
                   Me.SendPropertyChanged("CodigoMedioTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_InfoExtraMedioTransporte", DbType:="NVarChar(600)")>  _
	Public Property InfoExtraMedioTransporte() As String
		Get
			Return Me._InfoExtraMedioTransporte
		End Get
		Set
			If (String.Equals(Me._InfoExtraMedioTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._InfoExtraMedioTransporte = value
                   Me.SendPropertyChanged("InfoExtraMedioTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoGarante", DbType:="NVarChar(10)")>  _
	Public Property TipoGarante() As String
		Get
			Return Me._TipoGarante
		End Get
		Set
			If (String.Equals(Me._TipoGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._TipoGarante = value
                   Me.SendPropertyChanged("TipoGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SYNOLORGarante", DbType:="NVarChar(300)")>  _
	Public Property SYNOLORGarante() As String
		Get
			Return Me._SYNOLORGarante
		End Get
		Set
			If (String.Equals(Me._SYNOLORGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._SYNOLORGarante = value
                   Me.SendPropertyChanged("SYNOLORGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NumeroGarante", DbType:="NVarChar(300)")>  _
	Public Property NumeroGarante() As String
		Get
			Return Me._NumeroGarante
		End Get
		Set
			If (String.Equals(Me._NumeroGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._NumeroGarante = value
                   Me.SendPropertyChanged("NumeroGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Garante", DbType:="NVarChar(300)")>  _
	Public Property Garante() As String
		Get
			Return Me._Garante
		End Get
		Set
			If (String.Equals(Me._Garante, value) = false) Then
				Me.SendPropertyChanging
                   Me._Garante = value
                   Me.SendPropertyChanged("Garante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DireccionGarante", DbType:="NVarChar(300)")>  _
	Public Property DireccionGarante() As String
		Get
			Return Me._DireccionGarante
		End Get
		Set
			If (String.Equals(Me._DireccionGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._DireccionGarante = value
                   Me.SendPropertyChanged("DireccionGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoPostalDireccionGarante", DbType:="NVarChar(300)")>  _
	Public Property CodigoPostalDireccionGarante() As String
		Get
			Return Me._CodigoPostalDireccionGarante
		End Get
		Set
			If (String.Equals(Me._CodigoPostalDireccionGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoPostalDireccionGarante = value
                   Me.SendPropertyChanged("CodigoPostalDireccionGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PoblacionGarante", DbType:="NVarChar(300)")>  _
	Public Property PoblacionGarante() As String
		Get
			Return Me._PoblacionGarante
		End Get
		Set
			If (String.Equals(Me._PoblacionGarante, value) = false) Then
				Me.SendPropertyChanging
                   Me._PoblacionGarante = value
                   Me.SendPropertyChanged("PoblacionGarante")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NumeroDocumento", DbType:="NVarChar(25)")>  _
	Public Property NumeroDocumento() As String
		Get
			Return Me._NumeroDocumento
		End Get
		Set
			If (String.Equals(Me._NumeroDocumento, value) = false) Then
				Me.SendPropertyChanging
                   Me._NumeroDocumento = value
                   Me.SendPropertyChanged("NumeroDocumento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaDocumento", DbType:="DateTime")>  _
	Public Property FechaDocumento() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaDocumento
		End Get
		Set
			If (Me._FechaDocumento.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaDocumento = value
                   Me.SendPropertyChanged("FechaDocumento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoExpedidorDocumento", DbType:="NVarChar(10)")>  _
	Public Property TipoExpedidorDocumento() As String
		Get
			Return Me._TipoExpedidorDocumento
		End Get
		Set
			If (String.Equals(Me._TipoExpedidorDocumento, value) = false) Then
				Me.SendPropertyChanging
                   Me._TipoExpedidorDocumento = value
                   Me.SendPropertyChanged("TipoExpedidorDocumento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaDespacho", DbType:="DateTime")>  _
	Public Property FechaDespacho() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaDespacho
		End Get
		Set
			If (Me._FechaDespacho.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaDespacho = value
                   Me.SendPropertyChanged("FechaDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_HoraDespacho", DbType:="DateTime")>  _
	Public Property HoraDespacho() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._HoraDespacho
		End Get
		Set
			If (Me._HoraDespacho.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._HoraDespacho = value
                   Me.SendPropertyChanged("HoraDespacho")
			End If
		End Set
	End Property
	
	<Column(Storage:="_AutCesionInfAgri", DbType:="Bit")>  _
	Public Property AutCesionInfAgri() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._AutCesionInfAgri
		End Get
		Set
			If (Me._AutCesionInfAgri.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._AutCesionInfAgri = value
                   Me.SendPropertyChanged("AutCesionInfAgri")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion01", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion01() As String
		Get
			Return Me._DuaImportacion01
		End Get
		Set
			If (String.Equals(Me._DuaImportacion01, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion01 = value
                   Me.SendPropertyChanged("DuaImportacion01")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion02", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion02() As String
		Get
			Return Me._DuaImportacion02
		End Get
		Set
			If (String.Equals(Me._DuaImportacion02, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion02 = value
                   Me.SendPropertyChanged("DuaImportacion02")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion03", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion03() As String
		Get
			Return Me._DuaImportacion03
		End Get
		Set
			If (String.Equals(Me._DuaImportacion03, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion03 = value
                   Me.SendPropertyChanged("DuaImportacion03")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion04", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion04() As String
		Get
			Return Me._DuaImportacion04
		End Get
		Set
			If (String.Equals(Me._DuaImportacion04, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion04 = value
                   Me.SendPropertyChanged("DuaImportacion04")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion05", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion05() As String
		Get
			Return Me._DuaImportacion05
		End Get
		Set
			If (String.Equals(Me._DuaImportacion05, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion05 = value
                   Me.SendPropertyChanged("DuaImportacion05")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion06", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion06() As String
		Get
			Return Me._DuaImportacion06
		End Get
		Set
			If (String.Equals(Me._DuaImportacion06, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion06 = value
                   Me.SendPropertyChanged("DuaImportacion06")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion07", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion07() As String
		Get
			Return Me._DuaImportacion07
		End Get
		Set
			If (String.Equals(Me._DuaImportacion07, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion07 = value
                   Me.SendPropertyChanged("DuaImportacion07")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion08", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion08() As String
		Get
			Return Me._DuaImportacion08
		End Get
		Set
			If (String.Equals(Me._DuaImportacion08, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion08 = value
                   Me.SendPropertyChanged("DuaImportacion08")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DuaImportacion09", DbType:="NVarChar(25)")>  _
	Public Property DuaImportacion09() As String
		Get
			Return Me._DuaImportacion09
		End Get
		Set
			If (String.Equals(Me._DuaImportacion09, value) = false) Then
				Me.SendPropertyChanging
                   Me._DuaImportacion09 = value
                   Me.SendPropertyChanged("DuaImportacion09")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifier", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifier() As String
		Get
			Return Me._UltimoMessageIdentifier
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifier, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifier = value
                   Me.SendPropertyChanged("UltimoMessageIdentifier")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifierCancelacion", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifierCancelacion() As String
		Get
			Return Me._UltimoMessageIdentifierCancelacion
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifierCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifierCancelacion = value
                   Me.SendPropertyChanged("UltimoMessageIdentifierCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifierPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifierPerdidasExcesos() As String
		Get
			Return Me._UltimoMessageIdentifierPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifierPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifierPerdidasExcesos = value
                   Me.SendPropertyChanged("UltimoMessageIdentifierPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviado", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviado() As String
		Get
			Return Me._UltimoFicheroEnviado
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviado, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviado = value
                   Me.SendPropertyChanged("UltimoFicheroEnviado")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviadoCancelacion", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviadoCancelacion() As String
		Get
			Return Me._UltimoFicheroEnviadoCancelacion
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviadoCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviadoCancelacion = value
                   Me.SendPropertyChanged("UltimoFicheroEnviadoCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviadoPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviadoPerdidasExcesos() As String
		Get
			Return Me._UltimoFicheroEnviadoPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviadoPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviadoPerdidasExcesos = value
                   Me.SendPropertyChanged("UltimoFicheroEnviadoPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_AadReferenceCode", DbType:="NVarChar(50)")>  _
	Public Property AadReferenceCode() As String
		Get
			Return Me._AadReferenceCode
		End Get
		Set
			If (String.Equals(Me._AadReferenceCode, value) = false) Then
				Me.SendPropertyChanging
                   Me._AadReferenceCode = value
                   Me.SendPropertyChanged("AadReferenceCode")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfPerdidasExcesos() As String
		Get
			Return Me._DateAndTimeOfValidationOfPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfPerdidasExcesos = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfEaad", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfEaad() As String
		Get
			Return Me._DateAndTimeOfValidationOfEaad
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfEaad, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfEaad = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfEaad")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfCancellation", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfCancellation() As String
		Get
			Return Me._DateAndTimeOfValidationOfCancellation
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfCancellation, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfCancellation = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfCancellation")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronico", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronico() As String
		Get
			Return Me._CertificadoElectronico
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronico, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronico = value
                   Me.SendPropertyChanged("CertificadoElectronico")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronicoCancelacion", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronicoCancelacion() As String
		Get
			Return Me._CertificadoElectronicoCancelacion
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronicoCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronicoCancelacion = value
                   Me.SendPropertyChanged("CertificadoElectronicoCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronicoPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronicoPerdidasExcesos() As String
		Get
			Return Me._CertificadoElectronicoPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronicoPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronicoPerdidasExcesos = value
                   Me.SendPropertyChanged("CertificadoElectronicoPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoCancelacion", DbType:="NVarChar(50)")>  _
	Public Property CodigoCancelacion() As String
		Get
			Return Me._CodigoCancelacion
		End Get
		Set
			If (String.Equals(Me._CodigoCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoCancelacion = value
                   Me.SendPropertyChanged("CodigoCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DescMotivoCancelacion", DbType:="NVarChar(250)")>  _
	Public Property DescMotivoCancelacion() As String
		Get
			Return Me._DescMotivoCancelacion
		End Get
		Set
			If (String.Equals(Me._DescMotivoCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._DescMotivoCancelacion = value
                   Me.SendPropertyChanged("DescMotivoCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Garantia", DbType:="NVarChar(300)")>  _
	Public Property Garantia() As String
		Get
			Return Me._Garantia
		End Get
		Set
			If (String.Equals(Me._Garantia, value) = false) Then
				Me.SendPropertyChanging
                   Me._Garantia = value
                   Me.SendPropertyChanged("Garantia")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoDestinoInterno", DbType:="NVarChar(10)")>  _
	Public Property TipoDestinoInterno() As String
		Get
			Return Me._TipoDestinoInterno
		End Get
		Set
			If (String.Equals(Me._TipoDestinoInterno, value) = false) Then
				Me.SendPropertyChanging
                   Me._TipoDestinoInterno = value
                   Me.SendPropertyChanged("TipoDestinoInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NIFDestinatario", DbType:="NVarChar(25)")>  _
	Public Property NIFDestinatario() As String
		Get
			Return Me._NIFDestinatario
		End Get
		Set
			If (String.Equals(Me._NIFDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._NIFDestinatario = value
                   Me.SendPropertyChanged("NIFDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoOrganismoExento", DbType:="NVarChar(10)")>  _
	Public Property TipoOrganismoExento() As String
		Get
			Return Me._TipoOrganismoExento
		End Get
		Set
			If (String.Equals(Me._TipoOrganismoExento, value) = false) Then
				Me.SendPropertyChanging
                   Me._TipoOrganismoExento = value
                   Me.SendPropertyChanged("TipoOrganismoExento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDPaisOrganismoExento", DbType:="NVarChar(10)")>  _
	Public Property IDPaisOrganismoExento() As String
		Get
			Return Me._IDPaisOrganismoExento
		End Get
		Set
			If (String.Equals(Me._IDPaisOrganismoExento, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDPaisOrganismoExento = value
                   Me.SendPropertyChanged("IDPaisOrganismoExento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoMedioTransporteInterno", DbType:="NVarChar(10)")>  _
	Public Property CodigoMedioTransporteInterno() As String
		Get
			Return Me._CodigoMedioTransporteInterno
		End Get
		Set
			If (String.Equals(Me._CodigoMedioTransporteInterno, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoMedioTransporteInterno = value
                   Me.SendPropertyChanged("CodigoMedioTransporteInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UnidadTransporteInterno", DbType:="NVarChar(10)")>  _
	Public Property UnidadTransporteInterno() As String
		Get
			Return Me._UnidadTransporteInterno
		End Get
		Set
			If (String.Equals(Me._UnidadTransporteInterno, value) = false) Then
				Me.SendPropertyChanging
                   Me._UnidadTransporteInterno = value
                   Me.SendPropertyChanged("UnidadTransporteInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDPaisDetalleTransporte", DbType:="NVarChar(10)")>  _
	Public Property IDPaisDetalleTransporte() As String
		Get
			Return Me._IDPaisDetalleTransporte
		End Get
		Set
			If (String.Equals(Me._IDPaisDetalleTransporte, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDPaisDetalleTransporte = value
                   Me.SendPropertyChanged("IDPaisDetalleTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoAutoridadExpedicion", DbType:="NVarChar(10)")>  _
	Public Property CodigoAutoridadExpedicion() As String
		Get
			Return Me._CodigoAutoridadExpedicion
		End Get
		Set
			If (String.Equals(Me._CodigoAutoridadExpedicion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoAutoridadExpedicion = value
                   Me.SendPropertyChanged("CodigoAutoridadExpedicion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoAutoridadDestino", DbType:="NVarChar(10)")>  _
	Public Property CodigoAutoridadDestino() As String
		Get
			Return Me._CodigoAutoridadDestino
		End Get
		Set
			If (String.Equals(Me._CodigoAutoridadDestino, value) = false) Then
				Me.SendPropertyChanging
                   Me._CodigoAutoridadDestino = value
                   Me.SendPropertyChanged("CodigoAutoridadDestino")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CesionInformacion", DbType:="NVarChar(10)")>  _
	Public Property CesionInformacion() As String
		Get
			Return Me._CesionInformacion
		End Get
		Set
			If (String.Equals(Me._CesionInformacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._CesionInformacion = value
                   Me.SendPropertyChanged("CesionInformacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaIntroduccion", DbType:="DateTime")>  _
	Public Property FechaIntroduccion() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaIntroduccion
		End Get
		Set
			If (Me._FechaIntroduccion.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaIntroduccion = value
                   Me.SendPropertyChanged("FechaIntroduccion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDDireccionDestino", DbType:="Int")>  _
	Public Property IDDireccionDestino() As Global.System.Nullable(Of Integer)
		Get
			Return Me._IDDireccionDestino
		End Get
		Set
			If (Me._IDDireccionDestino.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._IDDireccionDestino = value
                   Me.SendPropertyChanged("IDDireccionDestino")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDDireccionEntrega", DbType:="Int")>  _
	Public Property IDDireccionEntrega() As Global.System.Nullable(Of Integer)
		Get
			Return Me._IDDireccionEntrega
		End Get
		Set
			If (Me._IDDireccionEntrega.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._IDDireccionEntrega = value
                   Me.SendPropertyChanged("IDDireccionEntrega")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaCreacionAudi", DbType:="DateTime")>  _
	Public Property FechaCreacionAudi() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaCreacionAudi
		End Get
		Set
			If (Me._FechaCreacionAudi.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaCreacionAudi = value
                   Me.SendPropertyChanged("FechaCreacionAudi")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaModificacionAudi", DbType:="DateTime")>  _
	Public Property FechaModificacionAudi() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaModificacionAudi
		End Get
		Set
			If (Me._FechaModificacionAudi.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaModificacionAudi = value
                   Me.SendPropertyChanged("FechaModificacionAudi")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")>  _
	Public Property UsuarioAudi() As String
		Get
			Return Me._UsuarioAudi
		End Get
		Set
			If (String.Equals(Me._UsuarioAudi, value) = false) Then
				Me.SendPropertyChanging
                   Me._UsuarioAudi = value
                   Me.SendPropertyChanged("UsuarioAudi")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NumeroSecuenciaPerExc", DbType:="NVarChar(10)")>  _
	Public Property NumeroSecuenciaPerExc() As String
		Get
			Return Me._NumeroSecuenciaPerExc
		End Get
		Set
			If (String.Equals(Me._NumeroSecuenciaPerExc, value) = false) Then
				Me.SendPropertyChanging
                   Me._NumeroSecuenciaPerExc = value
                   Me.SendPropertyChanged("NumeroSecuenciaPerExc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaAnalisisPerExc", DbType:="DateTime")>  _
	Public Property FechaAnalisisPerExc() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaAnalisisPerExc
		End Get
		Set
			If (Me._FechaAnalisisPerExc.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaAnalisisPerExc = value
                   Me.SendPropertyChanged("FechaAnalisisPerExc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CIFExpedidor", DbType:="NVarChar(25)")>  _
	Public Property CIFExpedidor() As String
		Get
			Return Me._CIFExpedidor
		End Get
		Set
			If (String.Equals(Me._CIFExpedidor, value) = false) Then
				Me.SendPropertyChanging
                   Me._CIFExpedidor = value
                   Me.SendPropertyChanged("CIFExpedidor")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDPaisDestinatario", DbType:="NVarChar(10)")>  _
	Public Property IDPaisDestinatario() As String
		Get
			Return Me._IDPaisDestinatario
		End Get
		Set
			If (String.Equals(Me._IDPaisDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDPaisDestinatario = value
                   Me.SendPropertyChanged("IDPaisDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ISOPaisDestinatario", DbType:="NVarChar(5)")>  _
	Public Property ISOPaisDestinatario() As String
		Get
			Return Me._ISOPaisDestinatario
		End Get
		Set
			If (String.Equals(Me._ISOPaisDestinatario, value) = false) Then
				Me.SendPropertyChanging
                   Me._ISOPaisDestinatario = value
                   Me.SendPropertyChanged("ISOPaisDestinatario")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ISOPaisOrganismoExento", DbType:="NVarChar(5)")>  _
	Public Property ISOPaisOrganismoExento() As String
		Get
			Return Me._ISOPaisOrganismoExento
		End Get
		Set
			If (String.Equals(Me._ISOPaisOrganismoExento, value) = false) Then
				Me.SendPropertyChanging
                   Me._ISOPaisOrganismoExento = value
                   Me.SendPropertyChanged("ISOPaisOrganismoExento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ISOPaisTransportista", DbType:="NVarChar(5)")>  _
	Public Property ISOPaisTransportista() As String
		Get
			Return Me._ISOPaisTransportista
		End Get
		Set
			If (String.Equals(Me._ISOPaisTransportista, value) = false) Then
				Me.SendPropertyChanging
                   Me._ISOPaisTransportista = value
                   Me.SendPropertyChanged("ISOPaisTransportista")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDTipoDocumento", DbType:="NVarChar(3)")>  _
	Public Property IDTipoDocumento() As String
		Get
			Return Me._IDTipoDocumento
		End Get
		Set
			If (String.Equals(Me._IDTipoDocumento, value) = false) Then
				Me.SendPropertyChanging
                   Me._IDTipoDocumento = value
                   Me.SendPropertyChanged("IDTipoDocumento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaRecepcion", DbType:="DateTime")>  _
	Public Property FechaRecepcion() As Global.System.Nullable(Of DateTime)
		Get
			Return Me._FechaRecepcion
		End Get
		Set
			If (Me._FechaRecepcion.Equals(value) = false) Then
				Me.SendPropertyChanging
                   Me._FechaRecepcion = value
                   Me.SendPropertyChanged("FechaRecepcion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ResultadoRecepcion", DbType:="NVarChar(10)")>  _
	Public Property ResultadoRecepcion() As String
		Get
			Return Me._ResultadoRecepcion
		End Get
		Set
			If (String.Equals(Me._ResultadoRecepcion, value) = false) Then
				Me.SendPropertyChanging
                   Me._ResultadoRecepcion = value
                   Me.SendPropertyChanged("ResultadoRecepcion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_InformacionComplementaria", DbType:="NVarChar(500)")>  _
	Public Property InformacionComplementaria() As String
		Get
			Return Me._InformacionComplementaria
		End Get
		Set
			If (String.Equals(Me._InformacionComplementaria, value) = false) Then
				Me.SendPropertyChanging
                   Me._InformacionComplementaria = value
                   Me.SendPropertyChanged("InformacionComplementaria")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DaaRecepcion", DbType:="Bit NOT NULL")>  _
	Public Property DaaRecepcion() As Boolean
		Get
			Return Me._DaaRecepcion
		End Get
		Set
			If ((Me._DaaRecepcion = value)  _
						= false) Then
				Me.SendPropertyChanging
                   Me._DaaRecepcion = value
                   Me.SendPropertyChanged("DaaRecepcion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifierRc", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifierRc() As String
		Get
			Return Me._UltimoMessageIdentifierRc
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifierRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifierRc = value
                   Me.SendPropertyChanged("UltimoMessageIdentifierRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifierRcCancelacion", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifierRcCancelacion() As String
		Get
			Return Me._UltimoMessageIdentifierRcCancelacion
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifierRcCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifierRcCancelacion = value
                   Me.SendPropertyChanged("UltimoMessageIdentifierRcCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoMessageIdentifierRcPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property UltimoMessageIdentifierRcPerdidasExcesos() As String
		Get
			Return Me._UltimoMessageIdentifierRcPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._UltimoMessageIdentifierRcPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoMessageIdentifierRcPerdidasExcesos = value
                   Me.SendPropertyChanged("UltimoMessageIdentifierRcPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviadoRc", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviadoRc() As String
		Get
			Return Me._UltimoFicheroEnviadoRc
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviadoRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviadoRc = value
                   Me.SendPropertyChanged("UltimoFicheroEnviadoRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviadoRcCancelacion", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviadoRcCancelacion() As String
		Get
			Return Me._UltimoFicheroEnviadoRcCancelacion
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviadoRcCancelacion, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviadoRcCancelacion = value
                   Me.SendPropertyChanged("UltimoFicheroEnviadoRcCancelacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UltimoFicheroEnviadoRcPerdidasExcesos", DbType:="NVarChar(50)")>  _
	Public Property UltimoFicheroEnviadoRcPerdidasExcesos() As String
		Get
			Return Me._UltimoFicheroEnviadoRcPerdidasExcesos
		End Get
		Set
			If (String.Equals(Me._UltimoFicheroEnviadoRcPerdidasExcesos, value) = false) Then
				Me.SendPropertyChanging
                   Me._UltimoFicheroEnviadoRcPerdidasExcesos = value
                   Me.SendPropertyChanged("UltimoFicheroEnviadoRcPerdidasExcesos")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfEaadRc", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfEaadRc() As String
		Get
			Return Me._DateAndTimeOfValidationOfEaadRc
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfEaadRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfEaadRc = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfEaadRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfCancellationRc", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfCancellationRc() As String
		Get
			Return Me._DateAndTimeOfValidationOfCancellationRc
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfCancellationRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfCancellationRc = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfCancellationRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateAndTimeOfValidationOfPerdidasExcesosRc", DbType:="NVarChar(50)")>  _
	Public Property DateAndTimeOfValidationOfPerdidasExcesosRc() As String
		Get
			Return Me._DateAndTimeOfValidationOfPerdidasExcesosRc
		End Get
		Set
			If (String.Equals(Me._DateAndTimeOfValidationOfPerdidasExcesosRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._DateAndTimeOfValidationOfPerdidasExcesosRc = value
                   Me.SendPropertyChanged("DateAndTimeOfValidationOfPerdidasExcesosRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronicoRc", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronicoRc() As String
		Get
			Return Me._CertificadoElectronicoRc
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronicoRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronicoRc = value
                   Me.SendPropertyChanged("CertificadoElectronicoRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronicoCancelacionRc", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronicoCancelacionRc() As String
		Get
			Return Me._CertificadoElectronicoCancelacionRc
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronicoCancelacionRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronicoCancelacionRc = value
                   Me.SendPropertyChanged("CertificadoElectronicoCancelacionRc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CertificadoElectronicoPerdidasExcesosRc", DbType:="NVarChar(50)")>  _
	Public Property CertificadoElectronicoPerdidasExcesosRc() As String
		Get
			Return Me._CertificadoElectronicoPerdidasExcesosRc
		End Get
		Set
			If (String.Equals(Me._CertificadoElectronicoPerdidasExcesosRc, value) = false) Then
				Me.SendPropertyChanging
                   Me._CertificadoElectronicoPerdidasExcesosRc = value
                   Me.SendPropertyChanged("CertificadoElectronicoPerdidasExcesosRc")
			End If
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaLinea", Storage:="_tbDaaLinea", ThisKey:="IDDaa", OtherKey:="IDDaa")>  _
	Public Property tbDaaLinea() As EntitySet(Of tbDaaLinea)
		Get
               Return Me._tbDaaLinea
		End Get
		Set
               Me._tbDaaLinea.Assign(value)
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaDetalleTransporte", Storage:="_tbDaaDetalleTransporte", ThisKey:="IDDaa", OtherKey:="IDDaa")>  _
	Public Property tbDaaDetalleTransporte() As EntitySet(Of tbDaaDetalleTransporte)
		Get
			Return Me._tbDaaDetalleTransporte
		End Get
		Set
			Me._tbDaaDetalleTransporte.Assign(value)
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaDetalleDocumento", Storage:="_tbDaaDetalleDocumento", ThisKey:="IDDaa", OtherKey:="IDDaa")>  _
	Public Property tbDaaDetalleDocumento() As EntitySet(Of tbDaaDetalleDocumento)
		Get
			Return Me._tbDaaDetalleDocumento
		End Get
		Set
			Me._tbDaaDetalleDocumento.Assign(value)
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaControlEMCS", Storage:="_tbDaaControlEMCS", ThisKey:="IDDaa", OtherKey:="IDDaa")>  _
	Public Property tbDaaControlEMCS() As EntitySet(Of tbDaaControlEMCS)
		Get
			Return Me._tbDaaControlEMCS
		End Get
		Set
			Me._tbDaaControlEMCS.Assign(value)
		End Set
	End Property

       Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
       Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

       Protected Overridable Sub SendPropertyChanging()
           RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
       End Sub

       Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
           RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
       End Sub

       Private Sub attach_tbDaaLinea(ByVal entity As tbDaaLinea)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Me
       End Sub

       Private Sub detach_tbDaaLinea(ByVal entity As tbDaaLinea)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Nothing
       End Sub

       Private Sub attach_tbDaaDetalleTransporte(ByVal entity As tbDaaDetalleTransporte)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Me
       End Sub

       Private Sub detach_tbDaaDetalleTransporte(ByVal entity As tbDaaDetalleTransporte)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Nothing
       End Sub

       Private Sub attach_tbDaaDetalleDocumento(ByVal entity As tbDaaDetalleDocumento)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Me
       End Sub

       Private Sub detach_tbDaaDetalleDocumento(ByVal entity As tbDaaDetalleDocumento)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Nothing
       End Sub

       Private Sub attach_tbDaaControlEMCS(ByVal entity As tbDaaControlEMCS)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Me
       End Sub

       Private Sub detach_tbDaaControlEMCS(ByVal entity As tbDaaControlEMCS)
           Me.SendPropertyChanging()
           entity.tbDaaCabecera = Nothing
       End Sub
   End Class
