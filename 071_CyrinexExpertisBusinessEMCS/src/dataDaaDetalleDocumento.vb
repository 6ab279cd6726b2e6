' Holds one document-detail record as a plain serializable object. It carries its own Guid key, a
' Guid for a header record, a description and a reference, three audit fields and four
' internal-document fields. Every setter compares the incoming value with the stored one and
' writes only when they differ; no setter raises change events or checks length. The IDDaa setter
' is the only one with an extra rule: it throws the LINQ to SQL foreign-key exception once the
' private tbDaaCabecera reference has loaded or assigned an entity. Option Compare Text does not
' affect these setters, because the static String.Equals they call compares ordinally and
' case-sensitively.
Option Compare Text
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Serializable()> _
Public Class DataDaaDetalleDocumento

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

	''' <summary>
	''' EntityRef is a structure, so this field starts in its default state with nothing loaded or
	''' assigned. The IDDaa setter reads only its HasLoadedOrAssignedValue flag.
	''' </summary>
	Private _tbDaaCabecera As System.Data.Linq.EntityRef(Of tbDaaCabecera)

	Public Sub New()
		MyBase.New
	End Sub

	''' <summary>
	''' IsPrimaryKey marks this Guid as the row key. Nothing in the class generates or assigns a
	''' key, so the caller sets a distinct value before the row is written.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaDetalleDocumento", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> _
	Public Property IDDaaDetalleDocumento() As System.Guid
		Get
			Return Me._IDDaaDetalleDocumento
		End Get
		Set(ByVal value As System.Guid)
			If (Me._IDDaaDetalleDocumento <> value) Then
				Me._IDDaaDetalleDocumento = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")> _
	Public Property IDDaa() As System.Guid
		Get
			Return Me._IDDaa
		End Get
		Set(ByVal value As System.Guid)
			' The double negative means "if the value differs". Assigning the same key returns
			' before the reference check, so re-setting an unchanged IDDaa never throws.
			If ((Me._IDDaa = value) _
						= False) Then
				' Once a header entity is attached or loaded through _tbDaaCabecera, the key has
				' to follow that entity. A direct change therefore throws rather than letting the
				' Guid and the reference disagree.
				If Me._tbDaaCabecera.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me._IDDaa = value
			End If
		End Set
	End Property

	''' <summary>
	''' The 300-character limit exists only in the DbType. The setter stores a string of any length,
	''' and also Nothing.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcion", DbType:="NVarChar(300)")> _
	Public Property Descripcion() As String
		Get
			Return Me._Descripcion
		End Get
		Set(ByVal value As String)
			' String.Equals treats Nothing and an empty string as different. Assigning "" over
			' Nothing therefore stores it, while assigning "ABC" over "abc" also counts as a
			' change.
			If (String.Equals(Me._Descripcion, value) = False) Then
				Me._Descripcion = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReferenciaDoc", DbType:="NVarChar(100)")> _
	Public Property ReferenciaDoc() As String
		Get
			Return Me._ReferenciaDoc
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._ReferenciaDoc, value) = False) Then
				Me._ReferenciaDoc = value
			End If
		End Set
	End Property

	''' <summary>
	''' Nullable.Equals returns True when both sides are empty, so assigning Nothing to an empty
	''' date does nothing. An empty date compared with any real date counts as a change and is
	''' stored.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
	Public Property FechaCreacionAudi() As System.Nullable(Of Date)
		Get
			Return Me._FechaCreacionAudi
		End Get
		Set(ByVal value As System.Nullable(Of Date))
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TipoDocumentoInterno", DbType:="NVarChar(25)")> _
	Public Property TipoDocumentoInterno() As String
		Get
			Return Me._TipoDocumentoInterno
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._TipoDocumentoInterno, value) = False) Then
				Me._TipoDocumentoInterno = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroDocumentoInterno", DbType:="NVarChar(200)")> _
	Public Property NumeroDocumentoInterno() As String
		Get
			Return Me._NumeroDocumentoInterno
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._NumeroDocumentoInterno, value) = False) Then
				Me._NumeroDocumentoInterno = value
			End If
		End Set
	End Property

	''' <summary>
	''' The issue date follows the same compare-then-store pattern. No range or ordering check ties
	''' it to the audit dates.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaEmisionInterno", DbType:="DateTime")> _
	Public Property FechaEmisionInterno() As System.Nullable(Of Date)
		Get
			Return Me._FechaEmisionInterno
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If (Me._FechaEmisionInterno.Equals(value) = False) Then
				Me._FechaEmisionInterno = value
			End If
		End Set
	End Property

	''' <summary>
	''' The 50-character organism field, like the other internal-document strings, is independent of
	''' ReferenciaDoc. No setter copies or checks one against another.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrganismoEmisorInterno", DbType:="NVarChar(50)")> _
	Public Property OrganismoEmisorInterno() As String
		Get
			Return Me._OrganismoEmisorInterno
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._OrganismoEmisorInterno, value) = False) Then
				Me._OrganismoEmisorInterno = value
			End If
		End Set
	End Property

End Class
