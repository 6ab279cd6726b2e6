' Carries an EDI order row as a sales-program header: the base class receives the whole row, and
' the public fields copy selected columns for the creation process. That process treats an empty
' IDPrograma as a new program and uses IDPedidoEDI to select the order's lines.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports System.Data


Public Class ProgramaCabEDI
    Inherits Negocio.ComercialCab

    Public IDPedidoEDI As Integer
    Public IDPrograma As String
    Public Descripcion As String
    Public ProgramaCliente As String
    Public IDArticulo As String
    Public IDPedido As Integer
    Public Mantener As Boolean

#Region "Constructores"

    ''' <summary>
    ''' IDPedidoEDI and Mantener are copied unconditionally, so the row must hold non-null values
    ''' there; the other columns are copied only when non-empty and otherwise keep Nothing or 0.
    ''' DirectCast requires IDPedido to be boxed exactly as Integer.
    ''' </summary>
    Sub New(ByVal data As DataRow)
        MyBase.New(New Engine.BE.DataRowPropertyAccessor(data))
        Me.IDPedidoEDI = data("IDPedidoEDI")
        Me.Edi = True
        If Length(data("IDPrograma")) > 0 Then
            Me.IDPrograma = data("IDPrograma")
        End If
        If Length(data("IDArticulo")) <> 0 Then
            Me.IDArticulo = data("IDArticulo")
        End If
        If Length(data("PedidoCliente")) <> 0 Then
            Me.ProgramaCliente = data("PedidoCliente")
        End If
        If Length(data("IDPedido")) <> 0 Then
            Me.IDPedido = DirectCast(data("IDPedido"), Integer)
        End If
        Me.Mantener = data("Mantener")
    End Sub
#End Region


End Class
