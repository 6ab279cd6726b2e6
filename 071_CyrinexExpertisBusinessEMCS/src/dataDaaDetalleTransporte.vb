' Holds one transport-detail record as a plain serializable object. It carries its own Guid key, a
' Guid for a header record, transport-unit and commercial-seal identities and descriptions, audit
' fields, and internal transport-mode and country codes. Each setter compares the new value with
' the stored one and assigns only on a difference, without validation or notification. IDDaa alone
' enforces a relationship rule: it throws ForeignKeyReferenceAlreadyHasValueException once the
' private header EntityRef holds a loaded or assigned entity. String comparison in the setters
' uses ordinal String.Equals, so Option Compare Text does not change their behaviour.
Option Compare Text
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Serializable()> _
Public Class DataDaaDetalleTransporte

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

	''' <summary>
	''' Default EntityRef state means no entity is loaded or assigned. Until that flag turns on,
	''' IDDaa can be changed freely.
	''' </summary>
	Private _tbDaaCabecera As System.Data.Linq.EntityRef(Of tbDaaCabecera)

	Public Sub New()
		MyBase.New
	End Sub

	''' <summary>
	''' The Guid key is assigned by the caller; the class has no code that creates one.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaDetalleTransporte", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> _
	Public Property IDDaaDetalleTransporte() As System.Guid
		Get
			Return Me._IDDaaDetalleTransporte
		End Get
		Set(ByVal value As System.Guid)
			If (Me._IDDaaDetalleTransporte <> value) Then
				Me._IDDaaDetalleTransporte = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")> _
	Public Property IDDaa() As System.Guid
		Get
			Return Me._IDDaa
		End Get
		Set(ByVal value As System.Guid)
			' Written as "equal = False"; an unchanged key skips both the reference check and the
			' store.
			If ((Me._IDDaa = value) _
						= False) Then
				' When a header entity is already present through _tbDaaCabecera, changing the raw
				' key would leave the two out of step. The setter throws instead of assigning.
				If Me._tbDaaCabecera.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me._IDDaa = value
			End If
		End Set
	End Property

	''' <summary>
	''' NVarChar(10) caps the stored unit code in the database only. The setter accepts longer
	''' strings and Nothing.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UnidadTransporte", DbType:="NVarChar(10)")> _
	Public Property UnidadTransporte() As String
		Get
			Return Me._UnidadTransporte
		End Get
		Set(ByVal value As String)
			' Ordinal comparison: "abc" and "ABC" differ, and Nothing differs from an empty
			' string, so either swap is stored.
			If (String.Equals(Me._UnidadTransporte, value) = False) Then
				Me._UnidadTransporte = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdentidadUnidadTransporte", DbType:="NVarChar(50)")> _
	Public Property IdentidadUnidadTransporte() As String
		Get
			Return Me._IdentidadUnidadTransporte
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._IdentidadUnidadTransporte, value) = False) Then
				Me._IdentidadUnidadTransporte = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdentidadPrecintoComercial", DbType:="NVarChar(50)")> _
	Public Property IdentidadPrecintoComercial() As String
		Get
			Return Me._IdentidadPrecintoComercial
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._IdentidadPrecintoComercial, value) = False) Then
				Me._IdentidadPrecintoComercial = value
			End If
		End Set
	End Property

	''' <summary>
	''' The complementary and seal descriptions share a 250-character column size. No code links a
	''' description to the identity field it sits beside.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DescComplementaria", DbType:="NVarChar(250)")> _
	Public Property DescComplementaria() As String
		Get
			Return Me._DescComplementaria
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._DescComplementaria, value) = False) Then
				Me._DescComplementaria = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DescPrecintoComercial", DbType:="NVarChar(250)")> _
	Public Property DescPrecintoComercial() As String
		Get
			Return Me._DescPrecintoComercial
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._DescPrecintoComercial, value) = False) Then
				Me._DescPrecintoComercial = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
	Public Property FechaCreacionAudi() As System.Nullable(Of Date)
		Get
			Return Me._FechaCreacionAudi
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			' Two empty Nullable dates compare equal, so clearing an already empty audit date is a
			' no-op. Empty versus a real date is a change.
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

	''' <summary>
	''' The internal transport-mode code is stored as given. No lookup or format check happens here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MedioTransporteInterno", DbType:="NVarChar(10)")> _
	Public Property MedioTransporteInterno() As String
		Get
			Return Me._MedioTransporteInterno
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._MedioTransporteInterno, value) = False) Then
                Me._MedioTransporteInterno = value
			End If
		End Set
	End Property

	''' <summary>
	''' IDPaisTransporteInterno allows 10 characters while ISOPaisTransporteInterno allows 5. The
	''' setters keep the two values independent and never derive one from the other.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDPaisTransporteInterno", DbType:="NVarChar(10)")> _
	Public Property IDPaisTransporteInterno() As String
		Get
			Return Me._IDPaisTransporteInterno
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._IDPaisTransporteInterno, value) = False) Then
				Me._IDPaisTransporteInterno = value
			End If
		End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ISOPaisTransporteInterno", DbType:="NVarChar(5)")> _
    Public Property ISOPaisTransporteInterno() As String
        Get
            Return Me._ISOPaisTransporteInterno
        End Get
        Set(ByVal value As String)
            ' Same ordinal compare-then-store rule as the other string properties. A 6-character
            ' value is kept in memory and only the database column limits it.
            If (String.Equals(Me._ISOPaisTransporteInterno, value) = False) Then
                Me._ISOPaisTransporteInterno = value
            End If
        End Set
    End Property


End Class
