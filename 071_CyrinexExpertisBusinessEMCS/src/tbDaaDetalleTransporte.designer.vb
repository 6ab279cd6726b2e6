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
'''There are no comments for tbDaaDetalleTransporte in the schema.
'''</summary>
<Table(Name := "dbo.tbDaaDetalleTransporte")>  _
Partial Public Class tbDaaDetalleTransporte
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _IDDaaDetalleTransporte As System.Guid
	
	Private _IDDaa As System.Guid
	
	Private _UnidadTransporte As String
	
	Private _IdentidadUnidadTransporte As String
	
	Private _IdentidadPrecintoComercial As String
	
	Private _DescComplementaria As String
	
	Private _DescPrecintoComercial As String
	
	Private _FechaCreacionAudi As System.Nullable(Of Date)
	
	Private _FechaModificacionAudi As System.Nullable(Of Date)
	
	Private _UsuarioAudi As String
	
	Private _MedioTransporteInterno As String
	
	Private _IDPaisTransporteInterno As String
	
	Private _ISOPaisTransporteInterno As String
	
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
	
	<Column(Storage:="_IDDaaDetalleTransporte", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDDaaDetalleTransporte() As System.Guid
		Get
			Return Me._IDDaaDetalleTransporte
		End Get
		Set
			If ((Me._IDDaaDetalleTransporte = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IDDaaDetalleTransporte = value
				Me.SendPropertyChanged("IDDaaDetalleTransporte")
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
	
	<Column(Storage:="_UnidadTransporte", DbType:="NVarChar(10)")>  _
	Public Property UnidadTransporte() As String
		Get
			Return Me._UnidadTransporte
		End Get
		Set
			If (String.Equals(Me._UnidadTransporte, value) = false) Then
				Me.SendPropertyChanging
				Me._UnidadTransporte = value
				Me.SendPropertyChanged("UnidadTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IdentidadUnidadTransporte", DbType:="NVarChar(50)")>  _
	Public Property IdentidadUnidadTransporte() As String
		Get
			Return Me._IdentidadUnidadTransporte
		End Get
		Set
			If (String.Equals(Me._IdentidadUnidadTransporte, value) = false) Then
				Me.SendPropertyChanging
				Me._IdentidadUnidadTransporte = value
				Me.SendPropertyChanged("IdentidadUnidadTransporte")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IdentidadPrecintoComercial", DbType:="NVarChar(50)")>  _
	Public Property IdentidadPrecintoComercial() As String
		Get
			Return Me._IdentidadPrecintoComercial
		End Get
		Set
			If (String.Equals(Me._IdentidadPrecintoComercial, value) = false) Then
				Me.SendPropertyChanging
				Me._IdentidadPrecintoComercial = value
				Me.SendPropertyChanged("IdentidadPrecintoComercial")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DescComplementaria", DbType:="NVarChar(250)")>  _
	Public Property DescComplementaria() As String
		Get
			Return Me._DescComplementaria
		End Get
		Set
			If (String.Equals(Me._DescComplementaria, value) = false) Then
				Me.SendPropertyChanging
				Me._DescComplementaria = value
				Me.SendPropertyChanged("DescComplementaria")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DescPrecintoComercial", DbType:="NVarChar(250)")>  _
	Public Property DescPrecintoComercial() As String
		Get
			Return Me._DescPrecintoComercial
		End Get
		Set
			If (String.Equals(Me._DescPrecintoComercial, value) = false) Then
				Me.SendPropertyChanging
				Me._DescPrecintoComercial = value
				Me.SendPropertyChanged("DescPrecintoComercial")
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
	
	<Column(Storage:="_MedioTransporteInterno", DbType:="NVarChar(10)")>  _
	Public Property MedioTransporteInterno() As String
		Get
			Return Me._MedioTransporteInterno
		End Get
		Set
			If (String.Equals(Me._MedioTransporteInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._MedioTransporteInterno = value
				Me.SendPropertyChanged("MedioTransporteInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDPaisTransporteInterno", DbType:="NVarChar(10)")>  _
	Public Property IDPaisTransporteInterno() As String
		Get
			Return Me._IDPaisTransporteInterno
		End Get
		Set
			If (String.Equals(Me._IDPaisTransporteInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._IDPaisTransporteInterno = value
				Me.SendPropertyChanged("IDPaisTransporteInterno")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ISOPaisTransporteInterno", DbType:="NVarChar(5)")>  _
	Public Property ISOPaisTransporteInterno() As String
		Get
			Return Me._ISOPaisTransporteInterno
		End Get
		Set
			If (String.Equals(Me._ISOPaisTransporteInterno, value) = false) Then
				Me.SendPropertyChanging
				Me._ISOPaisTransporteInterno = value
				Me.SendPropertyChanged("ISOPaisTransporteInterno")
			End If
		End Set
	End Property
	
	<Association(Name:="tbDaaCabecera_tbDaaDetalleTransporte", Storage:="_tbDaaCabecera", ThisKey:="IDDaa", OtherKey:="IDDaa", IsForeignKey:=true)>  _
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
					previousValue.tbDaaDetalleTransporte.Remove(Me)
				End If
				Me._tbDaaCabecera.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.tbDaaDetalleTransporte.Add(Me)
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
