' Holds one row as a plain LINQ to SQL entity, keyed by the IDDaaLineaOperacion Guid. It carries
' an optional IDDaaLinea Guid, a short code, and audit columns for creation date, modification
' date and user. As in the other entity, Storage lets LINQ to SQL fill the private fields without
' the setters. Setters only assign changed values and do nothing else.
Option Compare Text
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
<Global.System.Serializable()> _
Public Class DataDaaLineaOperacion
    Inherits Object

    Private _IDDaaLineaOperacion As Global.System.Guid

    ''' <summary>
    ''' The field is Nullable because its column has no NOT NULL, so a row may exist without any
    ''' IDDaaLinea value.
    ''' </summary>
    Private _IDDaaLinea As Global.System.Nullable(Of Global.System.Guid)

    Private _CodigoManipulacionVitivinicola As String

    Private _FechaCreacionAudi As Global.System.Nullable(Of Global.System.DateTime)

    Private _FechaModificacionAudi As Global.System.Nullable(Of Global.System.DateTime)

    Private _UsuarioAudi As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This is the primary key, and the constructor leaves it unassigned. Callers must set it
    ''' before insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaLineaOperacion", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)> _
    Public Property IDDaaLineaOperacion() As Global.System.Guid
        Get
            Return Me._IDDaaLineaOperacion
        End Get
        Set(ByVal value As Global.System.Guid)
            If ((Me._IDDaaLineaOperacion = value)  _
                        = false) Then
                Me._IDDaaLineaOperacion = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaLinea", DbType:="UniqueIdentifier")> _
    Public Property IDDaaLinea() As Global.System.Nullable(Of Global.System.Guid)
        Get
            Return Me._IDDaaLinea
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Guid))
            ' Nullable.Equals treats two values without content as equal, so assigning Nothing
            ' over Nothing is skipped. A value compared with no value differs, so it is stored.
            If (Me._IDDaaLinea.Equals(value) = false) Then
                Me._IDDaaLinea = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodigoManipulacionVitivinicola", DbType:="NVarChar(10)")> _
    Public Property CodigoManipulacionVitivinicola() As String
        Get
            Return Me._CodigoManipulacionVitivinicola
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodigoManipulacionVitivinicola, value) = false) Then
                Me._CodigoManipulacionVitivinicola = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class fills the audit dates, so callers must set them. The SQL DateTime type
    ''' cannot store dates before 1753, so DateTime.MinValue is accepted here but fails at the
    ''' database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
    Public Property FechaCreacionAudi() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._FechaCreacionAudi
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            If (Me._FechaCreacionAudi.Equals(value) = false) Then
                Me._FechaCreacionAudi = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaModificacionAudi", DbType:="DateTime")> _
    Public Property FechaModificacionAudi() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._FechaModificacionAudi
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            If (Me._FechaModificacionAudi.Equals(value) = false) Then
                Me._FechaModificacionAudi = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The user name is limited to NVarChar(75) only by the column. The setter checks only
    ''' equality, using ordinal comparison.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")> _
    Public Property UsuarioAudi() As String
        Get
            Return Me._UsuarioAudi
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._UsuarioAudi, value) = false) Then
                Me._UsuarioAudi = value
            End If
        End Set
    End Property

End Class
