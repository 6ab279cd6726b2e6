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
'''There are no comments for tbDaaLineaOperacion in the schema.
'''</summary>
<Table(Name := "dbo.tbDaaLineaOperacion")>  _
Partial Public Class tbDaaLineaOperacion
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _IDDaaLineaOperacion As System.Guid
	
	Private _IDDaaLinea As System.Nullable(Of System.Guid)
	
	Private _CodigoManipulacionVitivinicola As String
	
	Private _FechaCreacionAudi As System.Nullable(Of Date)
	
	Private _FechaModificacionAudi As System.Nullable(Of Date)
	
	Private _UsuarioAudi As String
	
	Private _tbDaaLinea As EntityRef(Of tbDaaLinea)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnCreated()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._tbDaaLinea = CType(Nothing,EntityRef(Of tbDaaLinea))
		OnCreated
	End Sub
	
	<Column(Storage:="_IDDaaLineaOperacion", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDDaaLineaOperacion() As System.Guid
		Get
			Return Me._IDDaaLineaOperacion
		End Get
		Set
			If ((Me._IDDaaLineaOperacion = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IDDaaLineaOperacion = value
				Me.SendPropertyChanged("IDDaaLineaOperacion")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDDaaLinea", DbType:="UniqueIdentifier")>  _
	Public Property IDDaaLinea() As System.Nullable(Of System.Guid)
		Get
			Return Me._IDDaaLinea
		End Get
		Set
			If (Me._IDDaaLinea.Equals(value) = false) Then
				If Me._tbDaaLinea.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._IDDaaLinea = value
				Me.SendPropertyChanged("IDDaaLinea")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CodigoManipulacionVitivinicola", DbType:="NVarChar(10)")>  _
	Public Property CodigoManipulacionVitivinicola() As String
		Get
			Return Me._CodigoManipulacionVitivinicola
		End Get
		Set
			If (String.Equals(Me._CodigoManipulacionVitivinicola, value) = false) Then
				Me.SendPropertyChanging
				Me._CodigoManipulacionVitivinicola = value
				Me.SendPropertyChanged("CodigoManipulacionVitivinicola")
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
	
	<Association(Name:="tbDaaLinea_tbDaaLineaOperacion", Storage:="_tbDaaLinea", ThisKey:="IDDaaLinea", OtherKey:="IDDaaLinea", IsForeignKey:=true)>  _
	Public Property tbDaaLinea() As tbDaaLinea
		Get
			Return Me._tbDaaLinea.Entity
		End Get
		Set
			Dim previousValue As tbDaaLinea = Me._tbDaaLinea.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._tbDaaLinea.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._tbDaaLinea.Entity = Nothing
					previousValue.tbDaaLineaOperacion.Remove(Me)
				End If
				Me._tbDaaLinea.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.tbDaaLineaOperacion.Add(Me)
					Me._IDDaaLinea = value.IDDaaLinea
				Else
					Me._IDDaaLinea = CType(Nothing,Global.System.Nullable(Of System.Guid))
				End If
				Me.SendPropertyChanged("tbDaaLinea")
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
