Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.ComponentModel.Design


'''<summary>
'''There are no comments for tbDaaDetalleDocumento in the schema.
'''</summary>
<Table(Name := "dbo.tbDaaDetalleDocumento")>  _
Partial Public Class tbDaaDetalleDocumento
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _IDDaaDetalleDocumento As System.Guid
	
	Private _IDDaa As System.Guid
	
	Private _Descripcion As String
	
	Private _ReferenciaDoc As String
	
	Private _FechaCreacionAudi As System.Nullable(Of Date)
	
	Private _FechaModificacionAudi As System.Nullable(Of Date)
	
	Private _UsuarioAudi As String
	
	Private _TipoDocumentoInterno As String
	
	Private _NumeroDocumentoInterno As String
	
	Private _FechaEmisionInterno As System.Nullable(Of Date)
	
	Private _OrganismoEmisorInterno As String
	
	Private _tbDaaCabecera As EntityRef(Of tbDaaCabecera)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnCreated()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._tbDaaCabecera = CType(Nothing,EntityRef(Of tbDaaCabecera))
		OnCreated
	End Sub
	
	<Column(Storage:="_IDDaaDetalleDocumento", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDDaaDetalleDocumento() As System.Guid
		Get
			Return Me._IDDaaDetalleDocumento
		End Get
		Set
			If ((Me._IDDaaDetalleDocumento = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IDDaaDetalleDocumento = value
				Me.SendPropertyChanged("IDDaaDetalleDocumento")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")>  _
	Public Property IDDaa() As System.Guid
		Get
			Return Me._IDDaa
		End Get
		Set
			If ((Me._IDDaa = value)  _
						= false) Then
				If Me._tbDaaCabecera.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._IDDaa = value
				Me.SendPropertyChanged("IDDaa")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Descripcion", DbType:="NVarChar(300)")>  _
	Public Property Descripcion() As String
		Get
			Return Me._Descripcion
		End Get
		Set
			If (String.Equals(Me._Descripcion, value) = false) Then
				Me.SendPropertyChanging
				Me._Descripcion = value
				Me.SendPropertyChanged("Descripcion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ReferenciaDoc", DbType:="NVarChar(100)")>  _
	Public Property ReferenciaDoc() As String
		Get
			Return Me._ReferenciaDoc
		End Get
		Set
			If (String.Equals(Me._ReferenciaDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._ReferenciaDoc = value
				Me.SendPropertyChanged("ReferenciaDoc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaCreacionAudi", DbType:="DateTime")>  _
	Public Property FechaCreacionAudi() As System.Nullable(Of Date)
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
	Public Property FechaModificacionAudi() As System.Nullable(Of Date)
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
	
	<Column(Storage:="_TipoDocumentoInterno", DbType:="NVarChar(25)")>  _
	Public Property TipoDocumentoInterno() As String
		Get
			Return Me._TipoDocumentoInterno
		End Get
		Set
			If (String.Equals(Me._TipoDocumentoInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._TipoDocumentoInterno = value
				Me.SendPropertyChanged("TipoDocumentoInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_NumeroDocumentoInterno", DbType:="NVarChar(200)")>  _
	Public Property NumeroDocumentoInterno() As String
		Get
			Return Me._NumeroDocumentoInterno
		End Get
		Set
			If (String.Equals(Me._NumeroDocumentoInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._NumeroDocumentoInterno = value
				Me.SendPropertyChanged("NumeroDocumentoInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FechaEmisionInterno", DbType:="DateTime")>  _
	Public Property FechaEmisionInterno() As System.Nullable(Of Date)
		Get
			Return Me._FechaEmisionInterno
		End Get
		Set
			If (Me._FechaEmisionInterno.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FechaEmisionInterno = value
				Me.SendPropertyChanged("FechaEmisionInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_OrganismoEmisorInterno", DbType:="NVarChar(50)")>  _
	Public Property OrganismoEmisorInterno() As String
		Get
			Return Me._OrganismoEmisorInterno
		End Get
		Set
			If (String.Equals(Me._OrganismoEmisorInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._OrganismoEmisorInterno = value
				Me.SendPropertyChanged("OrganismoEmisorInterno")
			End If
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaDetalleDocumento", Storage:="_tbDaaCabecera", ThisKey:="IDDaa", OtherKey:="IDDaa", IsForeignKey:=true)>  _
	Public Property tbDaaCabecera() As tbDaaCabecera
		Get
			Return Me._tbDaaCabecera.Entity
		End Get
		Set
			Dim previousValue As tbDaaCabecera = Me._tbDaaCabecera.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._tbDaaCabecera.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._tbDaaCabecera.Entity = Nothing
					previousValue.tbDaaDetalleDocumento.Remove(Me)
				End If
				Me._tbDaaCabecera.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.tbDaaDetalleDocumento.Add(Me)
					Me._IDDaa = value.IDDaa
				Else
					Me._IDDaa = CType(Nothing,System.Guid)
				End If
				Me.SendPropertyChanged("tbDaaCabecera")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
