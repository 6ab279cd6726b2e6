' Holds one package entry as a plain serializable object: its own Guid key, a nullable Guid for a
' line, a packaging type, a package count, seal identity and information, and audit fields. Every
' setter stores the new value only when it differs from the current one, with no validation or
' change notification. No setter performs a foreign-key check, because the class holds no
' EntityRef. String setters call ordinal String.Equals, so Option Compare Text does not alter
' them.
Option Compare Text
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Serializable()> _
Public Class DataDaaLineaPaquete

	''' <summary>
	''' The key field has no initializer and no code here assigns it, so the caller supplies the
	''' Guid.
	''' </summary>
	Private _IDDaaLineaPaquete As System.Guid

	''' <summary>
	''' Nullable, so a package can exist with no line Guid at all. The field starts empty.
	''' </summary>
	Private _IDDaaLinea As System.Nullable(Of System.Guid)

	Private _IDTipoEmbalaje As String

	Private _NumeroBultos As System.Nullable(Of Integer)

	Private _IdentificadorPrecinto As String

	Private _InformacionPrecinto As String

	Private _FechaCreacionAudi As System.Nullable(Of Date)

	Private _FechaModificacionAudi As System.Nullable(Of Date)

	Private _UsuarioAudi As String

	Public Sub New()
		MyBase.New
	End Sub

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaLineaPaquete", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> _
	Public Property IDDaaLineaPaquete() As System.Guid
		Get
			Return Me._IDDaaLineaPaquete
		End Get
		Set(ByVal value As System.Guid)
			If (Me._IDDaaLineaPaquete <> value) Then
				Me._IDDaaLineaPaquete = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaLinea", DbType:="UniqueIdentifier")> _
	Public Property IDDaaLinea() As System.Nullable(Of System.Guid)
		Get
			Return Me._IDDaaLinea
		End Get
		Set(ByVal value As System.Nullable(Of System.Guid))
			' Nullable Guid equality treats two empty values as equal and empty versus any Guid as
			' different. Clearing an already empty link does nothing.
			If (Me._IDDaaLinea.Equals(value) = False) Then
				Me._IDDaaLinea = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDTipoEmbalaje", DbType:="NVarChar(10)")> _
	Public Property IDTipoEmbalaje() As String
		Get
			Return Me._IDTipoEmbalaje
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._IDTipoEmbalaje, value) = False) Then
				Me._IDTipoEmbalaje = value
			End If
		End Set
	End Property

	''' <summary>
	''' The count is a nullable Integer. Nothing means no count was given, and 0 or negative counts
	''' are stored without a check.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroBultos", DbType:="Int")> _
	Public Property NumeroBultos() As System.Nullable(Of Integer)
		Get
			Return Me._NumeroBultos
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			' An empty count changed to 0 is stored, because Nothing and 0 are not equal.
			If (Me._NumeroBultos.Equals(value) = False) Then
				Me._NumeroBultos = value
			End If
		End Set
	End Property

	''' <summary>
	''' The 80-character limit exists only in the DbType. The seal identifier and its 300-character
	''' information are stored independently and unchanged.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdentificadorPrecinto", DbType:="NVarChar(80)")> _
	Public Property IdentificadorPrecinto() As String
		Get
			Return Me._IdentificadorPrecinto
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._IdentificadorPrecinto, value) = False) Then
				Me._IdentificadorPrecinto = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InformacionPrecinto", DbType:="NVarChar(300)")> _
	Public Property InformacionPrecinto() As String
		Get
			Return Me._InformacionPrecinto
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._InformacionPrecinto, value) = False) Then
				Me._InformacionPrecinto = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
	Public Property FechaCreacionAudi() As System.Nullable(Of Date)
		Get
			Return Me._FechaCreacionAudi
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			' Audit dates use the same empty-equals-empty rule. Nothing in this class fills them
			' automatically.
			If (Me._FechaCreacionAudi.Equals(value) = False) Then
				Me._FechaCreacionAudi = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaModificacionAudi", DbType:="DateTime")> _
	Public Property FechaModificacionAudi() As System.Nullable(Of Date)
		Get
			Return Me._FechaModificacionAudi
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If (Me._FechaModificacionAudi.Equals(value) = False) Then
				Me._FechaModificacionAudi = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")> _
	Public Property UsuarioAudi() As String
		Get
			Return Me._UsuarioAudi
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._UsuarioAudi, value) = False) Then
				Me._UsuarioAudi = value
			End If
		End Set
	End Property

End Class
