''' <summary>
''' The header of a DAA, the excise document that goes with a movement of goods (table
''' tbDaaCabecera, keyed by IDDaa): its consignor, consignee, transport and guarantee, the
''' reference code (ARC) and sequence the agency gives it, and the last messages sent and received.
''' A header added without its key gets a new one.
''' </summary>
Public Class BdgDAACabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaCabecera"

    ''' <summary>
    ''' How the document travels (TipoEnvioDAA): an internal electronic document (e-DA inside the
    ''' country, IE115/IE101), an intra-community one (IE815/IE801), or one on paper (administrative,
    ''' simplified, intra-community or international). eRcCRINT/eRcCRINTRA name the receipt
    ''' certificate of a received internal or intra-community document.
    ''' </summary>
    Public Enum enumTipoEnvioDAA As Int32
        EMCSInterno = 0
        EMCSIntracomunitario = 1
        Administrativo = 2
        Simplificado = 3
        Intracomunitario = 4
        International = 5
        eRcCRINT = 6
        eRcCRINTRA = 7
    End Enum

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaa")) = 0 Then data("IDDaa") = Guid.NewGuid
    End Sub

    ' The document types of a DAA (IDTipoDocumento): the three-letter prefixes of the EMCS
    ' document-type list (tbEMCSCodigos, TipoEMCSCodigo.TipoDocumentoEMCS) for a delivery note, an
    ' invoice, and any other document, which EMCSGeneral.GetTipoDocumento also gives a number whose
    ' prefix is not on the list.
    Public Const TipoDocumentoAlbaran As String = "ALB"
    Public Const TipoDocumentoFactura As String = "FAC"
    Public Const TipoDocumentoOtros As String = "OTR"

    <Task()> Public Shared Function GetTipoDocumentoAlbaran(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return TipoDocumentoAlbaran
    End Function

    <Task()> Public Shared Function GetTipoDocumentoFactura(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return TipoDocumentoFactura
    End Function

    <Task()> Public Shared Function GetTipoDocumentoOtros(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return TipoDocumentoOtros
    End Function

    ''' <summary>
    ''' What DesvincularDAAOrigenes unlinked: the sales orders and the delivery notes, each by its
    ''' number with the DAA numbers it no longer points to.
    ''' </summary>
    <Serializable()> Public Class DataDesvincularDAAOrigenes
        Public Pedidos As New Dictionary(Of String, List(Of String))
        Public Albaranes As New Dictionary(Of String, List(Of String))
    End Class

    ''' <summary>
    ''' Unlinks the documents the DAA was made from: the sales orders and delivery notes of the
    ''' current database that point to it lose their DAA (IDDAA, NDAA), and its origin rows are
    ''' deleted, all in one transaction.
    ''' </summary>
    <Task()> Public Shared Function DesvincularDAAOrigenes(ByVal IDDaa As Guid, ByVal services As ServiceProvider) As DataDesvincularDAAOrigenes
        Dim result As New DataDesvincularDAAOrigenes
        Dim dtDAA As DataTable = New BdgDAACabecera().SelOnPrimaryKey(IDDaa)
        Dim ndaa As String = String.Empty
        If dtDAA.Rows.Count > 0 Then ndaa = dtDAA.Rows(0)("NDaa") & String.Empty

        Dim origenes As New BdgDAAOrigenes
        Dim dtOrigenes As DataTable = origenes.Filter(New GuidFilterItem("IDDAA", IDDaa))
        Dim baseDatos As Guid = AdminData.GetSessionInfo.DataBase.DataBaseID
        Dim pedidos As New Cyrinex.Expertis.Business.Negocio.PedidoVentaCabecera
        Dim albaranes As New Cyrinex.Expertis.Business.Negocio.AlbaranVentaCabecera

        AdminData.BeginTx()
        Try
            For Each dr As DataRow In dtOrigenes.Rows
                If Not IsDBNull(dr("IDBaseDatos")) AndAlso Not dr("IDBaseDatos").Equals(baseDatos) Then Continue For
                If Length(dr("IDPedido")) > 0 Then
                    Dim dt As DataTable = pedidos.Filter(New NumberFilterItem("IDPedido", FilterOperator.Equal, dr("IDPedido")))
                    If dt.Rows.Count > 0 Then
                        Desvincular(dt.Rows(0), result.Pedidos, dt.Rows(0)("NPedido") & String.Empty, ndaa)
                        pedidos.Update(dt)
                    End If
                ElseIf Length(dr("IDAlbaran")) > 0 Then
                    Dim dt As DataTable = albaranes.Filter(New NumberFilterItem("IDAlbaran", FilterOperator.Equal, dr("IDAlbaran")))
                    If dt.Rows.Count > 0 Then
                        Desvincular(dt.Rows(0), result.Albaranes, dt.Rows(0)("NAlbaran") & String.Empty, ndaa)
                        albaranes.Update(dt)
                    End If
                End If
            Next
            For Each dr As DataRow In dtOrigenes.Rows
                dr.Delete()
            Next
            origenes.Update(dtOrigenes)
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
            Throw
        End Try
        Return result
    End Function

    Private Shared Sub Desvincular(ByVal documento As DataRow, ByVal lista As Dictionary(Of String, List(Of String)), ByVal numero As String, ByVal ndaa As String)
        If documento.Table.Columns.Contains("IDDAA") Then documento("IDDAA") = DBNull.Value
        If documento.Table.Columns.Contains("NDAA") Then documento("NDAA") = DBNull.Value
        If Not lista.ContainsKey(numero) Then lista.Add(numero, New List(Of String))
        If Length(ndaa) > 0 AndAlso Not lista(numero).Contains(ndaa) Then lista(numero).Add(ndaa)
    End Sub

End Class
