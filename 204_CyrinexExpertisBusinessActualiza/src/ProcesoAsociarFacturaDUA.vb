' Moves the payment amounts of one purchase invoice (the DUA invoice) onto the payment rows of
' another purchase invoice and records the link between them, or undoes that link.
' AsociarFacturaDUA empties the DUA invoice's payment rows and spreads their A-currency total over
' the target invoice's rows. DesAsociarFacturaDUA clears the link and runs
' ProcesoFacturacionCompra.CalcularVencimientos on both invoices. Each works inside one
' transaction opened by Comunes.BeginTransaction and closed by Comunes.CommitTransaction, saving
' the DUA invoice first and then the target invoice through Comunes.UpdateDocument.
Option Explicit On

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class ProcesoAsociarFacturaDUA

#Region "API Publica"

    ''' <summary>
    ''' Task payload. The one-argument constructor leaves IDFacturaDUA at 0. That is enough for
    ''' DesAsociarFacturaDUA, which reads the linked id from the stored header instead.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsociarFacturaDUA

        Public IDFactura As Integer
        Public IDFacturaDUA As Integer

        Public Sub New(ByVal IDFactura As Integer, ByVal IDFacturaDUA As Integer)
            Me.IDFactura = IDFactura
            Me.IDFacturaDUA = IDFacturaDUA
        End Sub

        Public Sub New(ByVal IDFactura As Integer)
            Me.IDFactura = IDFactura
        End Sub

    End Class

    ''' <summary>
    ''' The DUA invoice's payment rows are deleted and saved before the target invoice is loaded,
    ''' all inside the same transaction.
    ''' </summary>
    <Task()> Public Shared Sub AsociarFacturaDUA(ByVal data As DataAsociarFacturaDUA, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)


        ' Stays 0 when the DUA invoice has no payment rows, so later only the link is saved and
        ' nothing is spread.
        Dim ImpVencimientosManuales As Double
        Dim objDocDua As New DocumentoFacturaCompra(data.IDFacturaDUA)

        If (Not objDocDua.dtPagos Is Nothing AndAlso objDocDua.dtPagos.Rows.Count > 0) Then
            objDocDua.HeaderRow("VencimientosManuales") = True

            objDocDua.HeaderRow("IDClaveTipoFactura") = "F5"
            ' Only the A-currency amounts are summed; the other amount columns are rebuilt for
            ' each row further down.
            ImpVencimientosManuales = CDbl(objDocDua.dtPagos.Compute("SUM(ImpVencimientoA)", Nothing))
            For Each row As DataRow In objDocDua.dtPagos.Rows
                row.Delete()
            Next
            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf Comunes.UpdateDocument, objDocDua, services)
        End If

        Dim objDoc As New DocumentoFacturaCompra(data.IDFactura)
        objDoc.HeaderRow("IDFacturaDUA") = data.IDFacturaDUA

        ' The payments are spread only inside this block; the linked declaration id is saved either way.
        If (Not objDoc.dtPagos Is Nothing AndAlso objDoc.dtPagos.Rows.Count > 0 _
            AndAlso Not (ImpVencimientosManuales = 0)) Then

            objDoc.HeaderRow("VencimientosManuales") = True

            Dim ImpXFac As Double
            ' Even share rounded to the currency's decimals, e.g. 100 over 3 rows with 2 decimals
            ' gives 33.33.
            ImpXFac = xRound(ImpVencimientosManuales / objDoc.dtPagos.Rows.Count, objDoc.Moneda.NDecimalesImporte)

            Dim fPagoAux As ValoresAyB
            Dim fPagoRes As fImporte
            Dim nContFacPagos As Integer = 0
            Dim nContFacPagosLast As Integer = objDoc.dtPagos.Rows.Count - 1
            For Each row1 As DataRow In objDoc.dtPagos.Rows
                ' Every row but the last takes the rounded share and lowers the remainder; the
                ' last row takes what is left, so the rounding leftover lands there, e.g. 33.33,
                ' 33.33, 33.34.
                If (nContFacPagos < nContFacPagosLast) Then
                    row1("ImpVencimientoA") += ImpXFac
                    ImpVencimientosManuales -= ImpXFac
                ElseIf nContFacPagos = nContFacPagosLast Then
                    row1("ImpVencimientoA") += ImpVencimientosManuales
                End If

                ' The new A amount is converted with the invoice's currency and exchange rates to
                ' refill the base, A and B amount columns.
                fPagoAux = New ValoresAyB(CDbl(row1("ImpVencimientoA")), objDoc.IDMoneda, objDoc.CambioA, objDoc.CambioB)
                fPagoRes = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, fPagoAux, services)

                row1("ImpVencimiento") = fPagoRes.Importe
                row1("ImpVencimientoA") = fPagoRes.ImporteA
                row1("ImpVencimientoB") = fPagoRes.ImporteB

                nContFacPagos += 1

            Next


            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf Comunes.UpdateDocument, objDoc, services)
        Else
            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf Comunes.UpdateDocument, objDoc, services)
        End If


        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

    End Sub

    <Task()> Public Shared Sub DesAsociarFacturaDUA(ByVal data As DataAsociarFacturaDUA, ByVal services As ServiceProvider)

        ' Only the stored header is read, so the link is checked before any transaction opens;
        ' with no linked id the method makes no changes.
        Dim dtFacCompra As DataTable = New FacturaCompraCabecera().Filter(New NumberFilterItem("IDFactura", data.IDFactura), , "IDFactura, IDFacturaDUA")
        If Not dtFacCompra Is Nothing AndAlso dtFacCompra.Rows.Count > 0 AndAlso Length(dtFacCompra.Rows(0)("IDFacturaDUA")) > 0 Then

            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            'Recalculamos los pagos de la Dua
            Dim objDocDUA As New DocumentoFacturaCompra(dtFacCompra.Rows(0)("IDFacturaDUA"))
            objDocDUA.HeaderRow("VencimientosManuales") = False
            ' The manual flag is cleared before CalcularVencimientos runs on each document, the
            ' reverse of the flag set during association.
            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf ProcesoFacturacionCompra.CalcularVencimientos, objDocDUA, services)
            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf Comunes.UpdateDocument, objDocDUA, services)


            Dim objDoc As New DocumentoFacturaCompra(data.IDFactura)
            objDoc.HeaderRow("IDFacturaDUA") = DBNull.Value

            objDoc.HeaderRow("VencimientosManuales") = False
            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf ProcesoFacturacionCompra.CalcularVencimientos, objDoc, services)


            ProcessServer.ExecuteTask(Of DocumentoFacturaCompra)(AddressOf Comunes.UpdateDocument, objDoc, services)

            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
        End If
    End Sub

#End Region

End Class
