' Holds the header fields of a commercial offer and loads them either from a DataRow at
' construction or by primary key through Fill. The key path reads through OfertaComercialCabecera,
' raises an application error when no row comes back, and otherwise passes the first row to the
' DataRow overload of Fill. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class OfertaComercialCabeceraInfo
    Inherits ClassEntityInfo

    Public IDOferta As String
    Public DescOferta As String
    Public FechaOferta As Date
    Public FechaEntrega As Date
    Public IDCliente As String
    Public IDMoneda As String
    Public Estado As Integer
    Public IDPedido As Integer
    Public IDArticulo As String
    Public IDFormaPago As String
    Public IDCondicionPago As String
    Public IDFormaEnvio As String
    Public IDCondicionEnvio As String
    Public IDCentroGestion As String
    Public IDTipoOferta As String
    Public IDEstadoOferta As Integer
    Public CambioA As Double
    Public CambioB As Double

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = Nothing

        ' Only the first key value is used; a missing or empty one skips the read and leads to
        ' the not-found error.
        If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 AndAlso Length(PrimaryKey(0)) > 0 Then
            Dim oBw As New OfertaComercialCabecera

            dt = oBw.SelOnPrimaryKey(PrimaryKey(0))
        End If

        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
            ' The first key value, converted with CStr and quoted, fills the message placeholder;
            ' with no key, the quoted text is an empty string.
            ApplicationService.GenerateError("La Oferta Comercial | no existe.", Quoted(If(IsNothing(PrimaryKey) OrElse PrimaryKey.Length = 0, String.Empty, CStr(PrimaryKey(0)))))
        Else
            ' Only the first returned row fills the fields.
            Fill(dt.Rows(0))
        End If
    End Sub

End Class
