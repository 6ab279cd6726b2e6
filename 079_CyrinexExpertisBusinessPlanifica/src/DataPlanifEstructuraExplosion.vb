' Holds one row returned by the MRPProduccionDataContext call PlanifEstructuraExplosion, which
' General.ObtenerListaEstructuraExplosion turns into a list that ExplosionArticuloInfo caches per
' article. LINQ to SQL fills each property through its backing field, as named in the Storage
' argument of its Column attribute. Every setter compares the incoming value with the stored one
' and writes only when they differ. No change tracking is raised, so the guard never has any other
' effect.
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' Serializable lets lists of these rows be returned from tasks run by ProcessServer.ExecuteTask.
''' </summary>
<Serializable()> _
Public Class DataPlanifEstructuraExplosion
    Private _ID As Integer
    Private _IdComponente As String
    Private _Nivel As Integer
    Private _Cantidad As Decimal
    Private _Merma As Decimal
    Private _IDPadre As Integer
    Private _IDArticuloAnterior As String

    ''' <summary>
    ''' ID is the only column marked IsPrimaryKey, so LINQ to SQL uses it for the row's identity.
    ''' </summary>
    <Column(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            If ((_ID = value) = False) Then
                _ID = value
            End If
        End Set
    End Property

    <Column(Storage:="_IdComponente", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False)> _
    Public Property IdComponente() As String
        Get
            Return _IdComponente
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side, so the first assignment
            ' over an uninitialised field does not throw.
            If ((String.Equals(_IdComponente, value) = False)) Then
                _IdComponente = value
            End If
        End Set
    End Property

    <Column(Storage:="_Nivel", DbType:="Int NOT NULL")> _
    Public Property Nivel() As Integer
        Get
            Return _Nivel
        End Get
        Set(ByVal value As Integer)
            If ((_Nivel = value) = False) Then
                _Nivel = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(23,8) keeps eight decimal places, and the .NET Decimal holds that scale without
    ''' rounding.
    ''' </summary>
    <Column(Storage:="_Cantidad", DbType:="Decimal(23,8) NOT NULL")> _
    Public Property Cantidad() As Decimal
        Get
            Return _Cantidad
        End Get
        Set(ByVal value As Decimal)
            If ((_Cantidad = value) = False) Then
                _Cantidad = value
            End If
        End Set
    End Property

    <Column(Storage:="_Merma", DbType:="Decimal(23,8) NOT NULL")> _
    Public Property Merma() As Decimal
        Get
            Return _Merma
        End Get
        Set(ByVal value As Decimal)
            If ((_Merma = value) = False) Then
                _Merma = value
            End If
        End Set
    End Property

    <Column(Storage:="_IDPadre", DbType:="Int NOT NULL")> _
    Public Property IDPadre() As Integer
        Get
            Return _IDPadre
        End Get
        Set(ByVal value As Integer)
            If ((_IDPadre = value) = False) Then
                _IDPadre = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' CanBeNull False matches the NOT NULL column, so LINQ to SQL does not expect Nothing in this
    ''' string.
    ''' </summary>
    <Column(Storage:="_IDArticuloAnterior", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False)> _
    Public Property IDArticuloAnterior() As String
        Get
            Return _IDArticuloAnterior
        End Get
        Set(ByVal value As String)
            If ((String.Equals(_IDArticuloAnterior, value) = False)) Then
                _IDArticuloAnterior = value
            End If
        End Set
    End Property
End Class
