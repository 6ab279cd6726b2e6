' Holds one row as a plain LINQ to SQL entity, keyed by the IDDaaControl Guid and tied to a
' required IDDaa Guid, with eight string columns. Each public property maps to a column through
' ColumnAttribute. Its Storage argument names the private field that LINQ to SQL reads and writes
' directly, so loading rows does not run the setters. Setters only store a value that differs from
' the current one and raise no change events, so the class itself tracks no edits.
Option Compare Text
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
''' <summary>
''' The Serializable attribute makes serialization copy the private fields. Storage also binds each
''' column to a field by name, so renaming a field needs both the attribute and the serialized shape
''' kept in step.
''' </summary>
<Global.System.Serializable()> _
Public Class DataDaaControlEMCS
    Inherits Object

    Private _IDDaaControl As Global.System.Guid

    Private _IDDaa As Global.System.Guid

    Private _Fichero As String

    Private _FicheroProcesado As String

    Private _MessageIdentifierExpertis As String

    Private _MessageIdentifierAEAT As String

    Private _CodigoError As String

    Private _DescError As String

    Private _LocalizacionError As String

    Private _ValorOriginal As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsPrimaryKey makes this the identity LINQ to SQL uses to match and update rows. The
    ''' constructor assigns no key, so callers must set IDDaaControl before the row is inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaControl", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=true)> _
    Public Property IDDaaControl() As Global.System.Guid
        Get
            Return Me._IDDaaControl
        End Get
        Set(ByVal value As Global.System.Guid)
            ' Guid equality compares the value, so an equal Guid skips the assignment. Either way
            ' the field ends up the same, and no other state is touched.
            If ((Me._IDDaaControl = value)  _
                        = false) Then
                Me._IDDaaControl = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")> _
    Public Property IDDaa() As Global.System.Guid
        Get
            Return Me._IDDaa
        End Get
        Set(ByVal value As Global.System.Guid)
            If ((Me._IDDaa = value)  _
                        = false) Then
                Me._IDDaa = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' None of the string setters check length against the NVarChar size. An overlong value is
    ''' accepted here and only fails when the database receives it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fichero", DbType:="NVarChar(200)")> _
    Public Property Fichero() As String
        Get
            Return Me._Fichero
        End Get
        Set(ByVal value As String)
            ' String.Equals(String, String) compares ordinally and is case-sensitive, so Option
            ' Compare Text does not apply here. Replacing "ABC" with "abc" stores the new value.
            ' Nothing against Nothing counts as equal and is skipped, while Nothing against an
            ' empty string differs and is stored.
            If (String.Equals(Me._Fichero, value) = false) Then
                Me._Fichero = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FicheroProcesado", DbType:="NVarChar(200)")> _
    Public Property FicheroProcesado() As String
        Get
            Return Me._FicheroProcesado
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FicheroProcesado, value) = false) Then
                Me._FicheroProcesado = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MessageIdentifierExpertis", DbType:="NVarChar(50)")> _
    Public Property MessageIdentifierExpertis() As String
        Get
            Return Me._MessageIdentifierExpertis
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MessageIdentifierExpertis, value) = false) Then
                Me._MessageIdentifierExpertis = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MessageIdentifierAEAT", DbType:="NVarChar(50)")> _
    Public Property MessageIdentifierAEAT() As String
        Get
            Return Me._MessageIdentifierAEAT
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MessageIdentifierAEAT, value) = false) Then
                Me._MessageIdentifierAEAT = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodigoError", DbType:="NVarChar(200)")> _
    Public Property CodigoError() As String
        Get
            Return Me._CodigoError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodigoError, value) = false) Then
                Me._CodigoError = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' DescError is the widest column at NVarChar(500). Every other string column here allows 200
    ''' characters, except the two message identifiers, which allow 50.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DescError", DbType:="NVarChar(500)")> _
    Public Property DescError() As String
        Get
            Return Me._DescError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DescError, value) = false) Then
                Me._DescError = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalizacionError", DbType:="NVarChar(200)")> _
    Public Property LocalizacionError() As String
        Get
            Return Me._LocalizacionError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LocalizacionError, value) = false) Then
                Me._LocalizacionError = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ValorOriginal", DbType:="NVarChar(200)")> _
    Public Property ValorOriginal() As String
        Get
            Return Me._ValorOriginal
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ValorOriginal, value) = false) Then
                Me._ValorOriginal = value
            End If
        End Set
    End Property

End Class
