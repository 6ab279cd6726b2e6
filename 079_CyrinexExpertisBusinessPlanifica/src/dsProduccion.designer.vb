Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection
Imports System.Runtime.Serialization


Public Class MRPProduccionDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource
	
	Public Sub New()
		MyBase.New(My.MySettings.Default.xExpertisDevConnectionString, mappingSource)
        Me.CommandTimeout = 0
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(Utilidades.Conexion(connection), mappingSource)
        Me.CommandTimeout = 0
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
        Me.CommandTimeout = 0
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
        Me.CommandTimeout = 0
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
        Me.CommandTimeout = 0
	End Sub
	
	Public ReadOnly Property tbPlanifPlanFabricacion() As System.Data.Linq.Table(Of tbPlanifPlanFabricacion)
		Get
			Return Me.GetTable(Of tbPlanifPlanFabricacion)
		End Get
	End Property
	
	Public ReadOnly Property tbPlanifAlmacenTrabajoFabricacion() As System.Data.Linq.Table(Of tbPlanifAlmacenTrabajoFabricacion)
		Get
			Return Me.GetTable(Of tbPlanifAlmacenTrabajoFabricacion)
		End Get
	End Property
	
	Public ReadOnly Property tbPlanifTempFechasFabricacion() As System.Data.Linq.Table(Of tbPlanifTempFechasFabricacion)
		Get
			Return Me.GetTable(Of tbPlanifTempFechasFabricacion)
		End Get
	End Property
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="sp_PlanifEstructuraExplosion")>  _
	Public Function PlanifEstructuraExplosion(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="pArticulo", DbType:="nvarchar(25)")> ByVal pArticulo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Fabrica", DbType:="bit")> ByVal Fabrica As Boolean) As ISingleResult(Of DataPlanifEstructuraExplosion)
		Dim result As IExecuteResult =Me.ExecuteMethodCall(Me,CType(System.Reflection.MethodInfo.GetCurrentMethod,MethodInfo), pArticulo, Fabrica)
		Return CType(result.ReturnValue,ISingleResult(Of DataPlanifEstructuraExplosion))
	End Function
End Class

<Global.System.Serializable(),  _
 Global.System.Data.Linq.Mapping.TableAttribute(Name:="tbPlanifTempFechasFabricacion"),  _
 Global.System.Runtime.Serialization.DataContractAttribute()>  _
Public Class tbPlanifTempFechasFabricacion
	
	Private _IDArticulo As String
	
	Private _FechaNecesidad As Date
	
	Private _Cantidad As Decimal
	
	Private _CantidadNeta As Decimal
	
	Private _CantidadUnitaria As Decimal
	
	Private _IDOrigen As Integer
	
	Private _IDLineaPlan As System.Guid
	
	Private _IDLineaNecesidad As System.Nullable(Of Integer)
	
	Private _AporteStock As Integer
	
	Private _Plazo As Decimal
	
	Private _IDUsuario As System.Guid
	
	Private _ID As Integer
	
	Private _IDArticuloAnterior As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=1),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=false)>  _
	Public Property IDArticulo() As String
		Get
			Return Me._IDArticulo
		End Get
		Set
			If (String.Equals(Me._IDArticulo, value) = false) Then
				Me._IDArticulo = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=2),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaNecesidad", DbType:="DateTime NOT NULL")>  _
	Public Property FechaNecesidad() As Date
		Get
			Return Me._FechaNecesidad
		End Get
		Set
			If ((Me._FechaNecesidad = value)  _
						= false) Then
				Me._FechaNecesidad = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=3),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cantidad", DbType:="Decimal(23,8) NOT NULL")>  _
	Public Property Cantidad() As Decimal
		Get
			Return Me._Cantidad
		End Get
		Set
			If ((Me._Cantidad = value)  _
						= false) Then
				Me._Cantidad = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=4),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CantidadNeta", DbType:="Decimal(23,8) NOT NULL")>  _
	Public Property CantidadNeta() As Decimal
		Get
			Return Me._CantidadNeta
		End Get
		Set
			If ((Me._CantidadNeta = value)  _
						= false) Then
				Me._CantidadNeta = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=5),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CantidadUnitaria", DbType:="Decimal(23,8) NOT NULL")>  _
	Public Property CantidadUnitaria() As Decimal
		Get
			Return Me._CantidadUnitaria
		End Get
		Set
			If ((Me._CantidadUnitaria = value)  _
						= false) Then
				Me._CantidadUnitaria = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=6),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDOrigen", DbType:="Int NOT NULL")>  _
	Public Property IDOrigen() As Integer
		Get
			Return Me._IDOrigen
		End Get
		Set
			If ((Me._IDOrigen = value)  _
						= false) Then
				Me._IDOrigen = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=7),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDLineaPlan", DbType:="uniqueidentifier NOT NULL")>  _
	Public Property IDLineaPlan() As System.Guid
		Get
			Return Me._IDLineaPlan
		End Get
		Set
			If ((Me._IDLineaPlan = value)  _
						= false) Then
				Me._IDLineaPlan = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=8),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDLineaNecesidad", DbType:="Int")>  _
	Public Property IDLineaNecesidad() As System.Nullable(Of Integer)
		Get
			Return Me._IDLineaNecesidad
		End Get
		Set
			If (Me._IDLineaNecesidad.Equals(value) = false) Then
				Me._IDLineaNecesidad = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=9),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AporteStock", DbType:="Int NOT NULL")>  _
	Public Property AporteStock() As Integer
		Get
			Return Me._AporteStock
		End Get
		Set
			If ((Me._AporteStock = value)  _
						= false) Then
				Me._AporteStock = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=10),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Plazo", DbType:="Decimal(23,8) NOT NULL")>  _
	Public Property Plazo() As Decimal
		Get
			Return Me._Plazo
		End Get
		Set
			If ((Me._Plazo = value)  _
						= false) Then
				Me._Plazo = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=11),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDUsuario() As System.Guid
		Get
			Return Me._IDUsuario
		End Get
		Set
			If ((Me._IDUsuario = value)  _
						= false) Then
				Me._IDUsuario = value
			End If
		End Set
	End Property
	
	<Global.System.Runtime.Serialization.DataMemberAttribute([Order]:=12),  _
	 Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						= false) Then
				Me._ID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDArticuloAnterior", DbType:="NVarChar(25) NOT NULL", CanBeNull:=false)>  _
	Public Property IDArticuloAnterior() As String
		Get
			Return Me._IDArticuloAnterior
		End Get
		Set
			If (String.Equals(Me._IDArticuloAnterior, value) = false) Then
				Me._IDArticuloAnterior = value
			End If
		End Set
	End Property
	
End Class

<Global.System.Serializable()>  _
Public Class DataPlanifComponentesOF
	
	Public _IDOrdenEstructura As Integer
	
	Public _IDOrden As Integer
	
	Public _NOrden As String
	
	Public _IDComponente As String
	
	Public _Cantidad As Decimal
	
	Public _Merma As Decimal
	
	Public _QConsumida As Decimal
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDOrdenEstructura", DbType:="Int NULL")>  _
	Public Property IDOrdenEstructura() As Integer
		Get
			Return Me._IDOrdenEstructura
		End Get
		Set
			If ((Me._IDOrdenEstructura = value)  _
						= false) Then
				Me._IDOrdenEstructura = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDOrden", DbType:="Int NULL")>  _
	Public Property IDOrden() As Integer
		Get
			Return Me._IDOrden
		End Get
		Set
			If ((Me._IDOrden = value)  _
						= false) Then
				Me._IDOrden = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NOrden", DbType:="NVarChar(25) NULL")>  _
	Public Property NOrden() As String
		Get
			Return Me._NOrden
		End Get
		Set
			If (String.Equals(Me._NOrden, value) = false) Then
				Me._NOrden = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDComponente", DbType:="NVarChar(25) NULL")>  _
	Public Property IDComponente() As String
		Get
			Return Me._IDComponente
		End Get
		Set
			If (String.Equals(Me._IDComponente, value) = false) Then
				Me._IDComponente = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cantidad", DbType:="Decimal(23,8) NULL")>  _
	Public Property Cantidad() As Decimal
		Get
			Return Me._Cantidad
		End Get
		Set
			If ((Me._Cantidad = value)  _
						= false) Then
				Me._Cantidad = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Merma", DbType:="Decimal(23,8) NULL")>  _
	Public Property Merma() As Decimal
		Get
			Return Me._Merma
		End Get
		Set
			If ((Me._Merma = value)  _
						= false) Then
				Me._Merma = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QConsumida", DbType:="Decimal(23,8) NULL")>  _
	Public Property QConsumida() As Decimal
		Get
			Return Me._QConsumida
		End Get
		Set
			If ((Me._QConsumida = value)  _
						= false) Then
				Me._QConsumida = value
			End If
		End Set
	End Property
	
End Class
