' Copies the child rows of one source document line (analytics, sales representatives, invoice
' taxes) into the in-memory tables of a target document and points them at a destination line. An
' instance carries both line IDs and the target document, and each shared task receives it. Each
' task reads rows with Filter, copies them column by column into new rows of the document's
' matching table, then overwrites the key fields. Rows are only added to the document's tables;
' nothing is saved here.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Segun mis indicaciones en cada sobrecarga, asi copiamos en mis documentos la información que queremos de un
''' documento origen. La idea es que, si quiero que la información que copie esté readaptada a los campo 
''' presentes en mis documentos, me cree una nueva sobrecarge (como está "copiarAnalitica y el procedimiento
''' tenga las transferencia que necesite)
''' </summary>
''' <remarks></remarks>
Public Class ProcesoCopiaInformacionAdicional

    ''' <summary>
    ''' Source line whose child rows are read; used only as the filter value.
    ''' </summary>
    Public IDLineaOrigen As Integer
    ''' <summary>
    ''' Written into the line key column of each copied row.
    ''' </summary>
    Public IDLineaDestino As Integer
    ''' <summary>
    ''' Receives the copied rows, and its runtime type decides which tables and key columns are
    ''' used.
    ''' </summary>
    Public documento As DocumentCabLin

    Public Sub New(ByVal IDLineaOrigen As Integer, ByVal IDLineaDestino As Integer, ByVal documento As DocumentCabLin)
        Me.IDLineaOrigen = IDLineaOrigen
        Me.IDLineaDestino = IDLineaDestino
        Me.documento = documento
    End Sub

    ''' <summary>
    ''' Picks the analytics table matching the document type. Order analytics are keyed on
    ''' IDLineaPedido and invoice analytics on IDLineaFactura, so blnDocFacturas records which key
    ''' to overwrite after the copy.
    ''' </summary>
    <Task()> Public Shared Sub CopiarAnalitica(ByVal data As ProcesoCopiaInformacionAdicional, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim blnDocFacturas As Boolean

        If TypeOf data.documento Is DocumentoPedidoCompra Then
            dt = New PedidoCompraAnalitica().Filter(New NumberFilterItem("IDLineaPedido", data.IDLineaOrigen))
        ElseIf TypeOf data.documento Is DocumentoPedidoVenta Then
            dt = New PedidoVentaAnalitica().Filter(New NumberFilterItem("IDLineaPedido", data.IDLineaOrigen))
        ElseIf TypeOf data.documento Is DocumentoFacturaCompra Then
            dt = New FacturaCompraAnalitica().Filter(New NumberFilterItem("IDLineaFactura", data.IDLineaOrigen))
            blnDocFacturas = True
        ElseIf TypeOf data.documento Is DocumentoFacturaVenta Then
            dt = New FacturaVentaAnalitica().Filter(New NumberFilterItem("IDLineaFactura", data.IDLineaOrigen))
            blnDocFacturas = True
        End If
        Dim dr As DataRow
        Dim drAnalitica As DataRow
        Dim dc As DataColumn
        For Each dr In dt.Rows
            drAnalitica = data.documento.dtAnalitica.NewRow
            ' Copies by column name, so every source column must exist in dtAnalitica; the copied
            ' line key is replaced below.
            For Each dc In dt.Columns
                drAnalitica(dc.ColumnName) = dr(dc)
            Next
            If blnDocFacturas Then
                drAnalitica("IDLineaFactura") = data.IDLineaDestino
            Else
                drAnalitica("IDLineaPedido") = data.IDLineaDestino
            End If
            data.documento.dtAnalitica.Rows.Add(drAnalitica)
        Next
    End Sub

    ''' <summary>
    ''' Sales orders only: changes just IDLineaPedido, so every other value, identifiers included,
    ''' is kept as read.
    ''' </summary>
    <Task()> Public Shared Sub CopiarRepresentantePedidoVenta(ByVal data As ProcesoCopiaInformacionAdicional, ByVal services As ServiceProvider)
        If TypeOf data.documento Is DocumentoPedidoVenta Then
            Dim dtRepre As DataTable = New PedidoVentaRepresentante().Filter(New NumberFilterItem("IDLineaPedido", FilterOperator.Equal, data.IDLineaOrigen))
            Dim doc As DocumentoPedidoVenta = data.documento
            Dim dr As DataRow
            Dim drRepre As DataRow
            Dim dc As DataColumn
            For Each dr In dtRepre.Rows
                drRepre = doc.dtVentaRepresentante.NewRow
                For Each dc In dtRepre.Columns
                    drRepre(dc.ColumnName) = dr(dc)
                Next
                drRepre("IDLineaPedido") = data.IDLineaDestino
                doc.dtVentaRepresentante.Rows.Add(drRepre)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike the order version, this skips the columns listed by
    ''' GetCamposExluidosCopiaRepresentante, so commission state, settlement link and settled amount
    ''' keep the new row's defaults. It also draws a fresh MarcaRepresentante for each copied row.
    ''' </summary>
    <Task()> Public Shared Sub CopiarRepresentanteFacturaVenta(ByVal data As ProcesoCopiaInformacionAdicional, ByVal services As ServiceProvider)
        If TypeOf data.documento Is DocumentoFacturaVenta Then
            Dim dtRepre As DataTable = New FacturaVentaRepresentante().Filter(New NumberFilterItem("IDLineaFactura", FilterOperator.Equal, data.IDLineaOrigen))
            Dim doc As DocumentoFacturaVenta = data.documento
            Dim lstFieldExclude As List(Of String) = ProcessServer.ExecuteTask(Of Object, List(Of String))(AddressOf GetCamposExluidosCopiaRepresentante, Nothing, services)
            Dim dr As DataRow
            Dim drRepre As DataRow
            Dim dc As DataColumn
            For Each dr In dtRepre.Rows
                drRepre = doc.dtVentaRepresentante.NewRow
                For Each dc In dtRepre.Columns
                    ' Excluded key columns are skipped here and set explicitly just below.
                    If Not lstFieldExclude.Contains(dc.ColumnName) Then
                        drRepre(dc.ColumnName) = dr(dc)
                    End If
                Next
                drRepre("IDLineaFactura") = data.IDLineaDestino
                drRepre("MarcaRepresentante") = AdminData.GetAutoNumeric()
                doc.dtVentaRepresentante.Rows.Add(drRepre)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The data argument is ignored. List.Contains matches names exactly, so the case must match
    ''' the column names.
    ''' </summary>
    <Task()> Public Shared Function GetCamposExluidosCopiaRepresentante(ByVal data As Object, ByVal services As ServiceProvider) As List(Of String)
        Dim lst As New List(Of String)
        With lst
            .Add("IDLineaFactura")
            .Add("EstadoComision")
            .Add("IDLiquidacion")
            .Add("MarcaRepresentante")
            .Add("ImporteLiquidado")
        End With
        Return (lst)
    End Function

    ''' <summary>
    ''' Purchase invoices only: each tax copy gets a new IDLineaImpuesto, the target header's
    ''' IDFactura and the destination line, so it belongs to the target invoice even if the source
    ''' line was on another invoice.
    ''' </summary>
    <Task()> Public Shared Sub CopiarImpuestoFacturaCompra(ByVal data As ProcesoCopiaInformacionAdicional, ByVal services As ServiceProvider)
        If TypeOf data.documento Is DocumentoFacturaCompra Then
            Dim dtImpuesto As DataTable = New FacturaCompraImpuesto().Filter(New NumberFilterItem("IDLineaFactura", FilterOperator.Equal, data.IDLineaOrigen))
            Dim doc As DocumentoFacturaCompra = data.documento
            Dim dr As DataRow
            Dim drImpuesto As DataRow
            Dim dc As DataColumn
            For Each dr In dtImpuesto.Rows
                drImpuesto = doc.dtImpuestos.NewRow
                For Each dc In dtImpuesto.Columns
                    drImpuesto(dc.ColumnName) = dr(dc)
                Next
                drImpuesto("IDLineaImpuesto") = AdminData.GetAutoNumeric()
                ' HeaderRow must already be set on the document.
                drImpuesto("IDFactura") = doc.HeaderRow("IDFactura")
                drImpuesto("IDLineaFactura") = data.IDLineaDestino
                doc.dtImpuestos.Rows.Add(drImpuesto)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same steps as CopiarImpuestoFacturaCompra, reading FacturaVentaImpuesto.
    ''' </summary>
    <Task()> Public Shared Sub CopiarImpuestoFacturaVenta(ByVal data As ProcesoCopiaInformacionAdicional, ByVal services As ServiceProvider)
        If TypeOf data.documento Is DocumentoFacturaVenta Then
            Dim dtImpuesto As DataTable = New FacturaVentaImpuesto().Filter(New NumberFilterItem("IDLineaFactura", FilterOperator.Equal, data.IDLineaOrigen))
            Dim doc As DocumentoFacturaVenta = data.documento
            Dim dr As DataRow
            Dim drImpuesto As DataRow
            Dim dc As DataColumn
            For Each dr In dtImpuesto.Rows
                drImpuesto = doc.dtImpuestos.NewRow
                For Each dc In dtImpuesto.Columns
                    drImpuesto(dc.ColumnName) = dr(dc)
                Next
                drImpuesto("IDLineaImpuesto") = AdminData.GetAutoNumeric()
                drImpuesto("IDFactura") = doc.HeaderRow("IDFactura")
                drImpuesto("IDLineaFactura") = data.IDLineaDestino
                doc.dtImpuestos.Rows.Add(drImpuesto)
            Next
        End If
    End Sub

End Class
