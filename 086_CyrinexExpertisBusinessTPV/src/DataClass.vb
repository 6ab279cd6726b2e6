' Serializable data holders carry a new sale's context (its data table, management centre, till,
' seller and counter IDs) and a tree of article categories with image bytes. Categories nest
' through Hijos, and each names its parent by IDPadre while listing its own articles. Option
' Compare Text makes string comparisons in this file ignore case.
Option Compare Text
Imports System.Collections.Generic

<Serializable()> _
Public Class DataNuevaVenta
    Public CurrentData As DataTable
    Public IDCentroGestion As String
    Public IDCaja As String
    Public IDVendedor As String
    Public IDContadorProvisional As String
    Public IDContadorAlbaranVentaTPV As String
    Public IDContadorFacturaVentaTPV As String
    Public DescCentroGestion As String

    ''' <summary>
    ''' Only the table and the three IDs are set here; the counter IDs and DescCentroGestion stay
    ''' Nothing until assigned.
    ''' </summary>
    Public Sub New(ByVal CurrentData As DataTable, ByVal IDCentroGestion As String, ByVal IDCaja As String, ByVal IDVendedor As String)
        Me.CurrentData = CurrentData
        Me.IDCentroGestion = IDCentroGestion
        Me.IDCaja = IDCaja
        Me.IDVendedor = IDVendedor
    End Sub
End Class

<Serializable()> _
Public Class DataArticle
    Public IDArticulo As String
    Public DescArticulo As String
    Public Image() As Byte
    Public Sub New()

    End Sub
    Public Sub New(ByVal IDArticulo As String, ByVal DescArticulo As String, ByVal Image() As Byte)
        Me.IDArticulo = IDArticulo
        Me.DescArticulo = DescArticulo
        Me.Image = Image
    End Sub
End Class

<Serializable()> _
Public Class DataArticleCategories
    Public IDCategoria As String
    Public DescCategoria As String
    Public Image() As Byte
    Public IDPadre As String
    ''' <summary>
    ''' The parameterless constructor keeps these empty lists.
    ''' </summary>
    Public Hijos As New List(Of DataArticleCategories)
    Public Articulos As New List(Of DataArticle)
    Public Sub New()

    End Sub
    Public Sub New(ByVal IDCategoria As String, _
                   ByVal DescCategoria As String, _
                   ByVal Image() As Byte, ByVal IDPadre As String, _
                   Optional ByVal Hijos As List(Of DataArticleCategories) = Nothing, _
                   Optional ByVal Articulos As List(Of DataArticle) = Nothing)
        Me.IDCategoria = IDCategoria
        Me.DescCategoria = DescCategoria
        Me.Image = Image
        Me.IDPadre = IDPadre
        ' Both lists are replaced by the arguments, so omitting them leaves Hijos and Articulos as
        ' Nothing.
        Me.Hijos = Hijos
        Me.Articulos = Articulos
    End Sub
End Class
