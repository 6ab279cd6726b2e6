' Keeps the SII send-control records: each line ties one sent register to a send, and detail rows
' hang off a line through its IDSIIControlEnvioLinea. Both entity helpers register a task that
' gives new rows a Guid key when none was supplied. GrabarRespuestaErroneaEnvio takes the
' registers of a failed send and builds one Incorrecto line per register. It adds detail rows for
' each register's element or due-date IDs, then saves lines and then details in one transaction.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports System.Xml.XPath
Imports Cyrinex.Expertis.Business.SEPASrv
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Engine.DAL

Public Class SIIControlEnvioLineaDetalle
    Inherits BusinessHelper

#Region " Declaraciones "

    ''' <summary>
    ''' Table name handed to the base helper; detail rows point to their line through the
    ''' IDSIIControlEnvioLinea column.
    ''' </summary>
    Private Const cnEntidad As String = "tbSIIControlEnvioLineaDetalle"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key task is appended after the base helper's own tasks for the update process.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Only rows in Added state are touched; a key that is already present and not Guid.Empty is
    ''' kept, so callers may preset IDs as GrabarRespuestaErroneaEnvio does.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDSIIControlEnvioLineaDetalle")) = 0 OrElse data("IDSIIControlEnvioLineaDetalle").Equals(Guid.Empty) Then
                data("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
            End If
        End If
    End Sub

End Class


Public Class SIIControlEnvioLinea
    Inherits BusinessHelper

#Region " Declaraciones "

    Private Const cnEntidad As String = "tbSIIControlEnvioLinea"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Same rule as the detail helper: new rows only, and a preset non-empty Guid is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDSIIControlEnvioLinea")) = 0 OrElse data("IDSIIControlEnvioLinea").Equals(Guid.Empty) Then
                data("IDSIIControlEnvioLinea") = Guid.NewGuid
            End If
        End If
    End Sub

    ''' <summary>
    ''' Input to GrabarRespuestaErroneaEnvio. The type of the RegsEnviados values must match
    ''' Servicio: objects exposing IDFactura and IDElementos for investment goods and
    ''' intra-community operations, DataInfoVencimientos for collections and payments, and Integer
    ''' invoice IDs otherwise.
    ''' </summary>
    <Serializable()>
    Public Class DataGrabarRespuestaErroneaEnvio
        Public IDSIIControlEnvio As Guid
        Public RegsEnviados As Hashtable
        Public Servicio As enumSIIServicios

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal RegsEnviados As Hashtable, ByVal Servicio As enumSIIServicios)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.RegsEnviados = RegsEnviados
            Me.Servicio = Servicio
        End Sub
    End Class

    ''' <summary>
    ''' A Nothing argument does nothing. The send's existing lines are loaded by IDSIIControlEnvio
    ''' so new rows get that table's schema; only the rows added here are new.
    ''' </summary>
    <Task()> Public Shared Sub GrabarRespuestaErroneaEnvio(ByVal data As DataGrabarRespuestaErroneaEnvio, ByVal services As ServiceProvider)
        Dim dtDetalle As DataTable
        If Not data Is Nothing Then
            Dim dtLineas As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio), Nothing, Nothing)
            Select Case data.Servicio
                Case enumSIIServicios.BienesInversion, enumSIIServicios.OperacionesIntracomunitarias
                    ' NoRowsFilterItem yields an empty detail table that only receives the new
                    ' rows.
                    dtDetalle = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem, Nothing, Nothing)
                    For Each reg As Object In data.RegsEnviados.Values
                        ' The line ID is generated here instead of by AsignarClavePrimaria because
                        ' the detail rows below need it before saving. Example: two registers, the
                        ' first with three element IDs, give two lines and three details that all
                        ' carry the first line's ID.
                        Dim IDLinea As Guid = Guid.NewGuid
                        Dim drLinea As DataRow = dtLineas.NewRow
                        drLinea("IDSIIControlEnvioLinea") = IDLinea
                        drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                        drLinea("EstadoRegistro") = EstadoRegistroType.Incorrecto
                        If data.Servicio = enumSIIServicios.BienesInversion Then
                            ' reg is late-bound, so IDFactura and IDElementos are resolved at run
                            ' time on whatever object the Hashtable holds.
                            drLinea("IDFacturaInversion") = reg.IDFactura
                        ElseIf data.Servicio = enumSIIServicios.OperacionesIntracomunitarias Then
                            drLinea("IDFacturaIntracomunitaria") = reg.IDFactura
                        End If
                        dtLineas.Rows.Add(drLinea)
                        ' A register with no elements still gets its line, only without detail
                        ' rows.
                        If Not reg.IDElementos Is Nothing AndAlso CType(reg.IDElementos, String()).Length > 0 Then
                            For Each IDElemento As String In reg.IDElementos
                                Dim drDetalle As DataRow = dtDetalle.NewRow
                                drDetalle("IDSIIControlEnvioLinea") = IDLinea
                                drDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
                                drDetalle("IDElemento") = IDElemento
                                dtDetalle.Rows.Add(drDetalle)
                            Next
                        End If
                    Next
                Case enumSIIServicios.CobrosEmitidas, enumSIIServicios.PagosRecibidas
                    dtDetalle = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem, Nothing, Nothing)
                    ' Each value must be a DataInfoVencimientos, or the loop's cast fails.
                    For Each info As DataInfoVencimientos In data.RegsEnviados.Values
                        Dim IDLinea As Guid = Guid.NewGuid
                        Dim drLinea As DataRow = dtLineas.NewRow
                        drLinea("IDSIIControlEnvioLinea") = IDLinea
                        drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                        drLinea("EstadoRegistro") = EstadoRegistroType.Incorrecto
                        If data.Servicio = enumSIIServicios.CobrosEmitidas Then
                            drLinea("IDFacturaCobro") = info.IDFactura
                        ElseIf data.Servicio = enumSIIServicios.PagosRecibidas Then
                            drLinea("IDFacturaPago") = info.IDFactura
                        End If
                        dtLineas.Rows.Add(drLinea)
                        If Not info.IDVencimientos Is Nothing AndAlso info.IDVencimientos.Count > 0 Then
                            For Each IDVencimiento As Integer In info.IDVencimientos
                                Dim drDetalle As DataRow = dtDetalle.NewRow
                                drDetalle("IDSIIControlEnvioLinea") = IDLinea
                                drDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
                                ' The due-date ID goes to IDCobro for collections and to IDPago
                                ' for payments.
                                If data.Servicio = enumSIIServicios.CobrosEmitidas Then
                                    drDetalle("IDCobro") = IDVencimiento
                                ElseIf data.Servicio = enumSIIServicios.PagosRecibidas Then
                                    drDetalle("IDPago") = IDVencimiento
                                End If
                                dtDetalle.Rows.Add(drDetalle)
                            Next
                        End If
                    Next
                ' No detail rows are built on this path, so dtDetalle stays Nothing and only the
                ' lines are saved.
                Case Else
                    ' Values are read as Integer invoice IDs, and the column that receives each
                    ' one depends on Servicio.
                    For Each IDFactura As Integer In data.RegsEnviados.Values
                        Dim drLinea As DataRow = dtLineas.NewRow
                        drLinea("IDSIIControlEnvioLinea") = Guid.NewGuid
                        drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                        drLinea("EstadoRegistro") = EstadoRegistroType.Incorrecto
                        Select Case data.Servicio
                            Case enumSIIServicios.FacturasEmitidas
                                drLinea("IDFacturaVenta") = IDFactura
                            Case enumSIIServicios.FacturasRecibidas
                                drLinea("IDFacturaCompra") = IDFactura
                            Case enumSIIServicios.BienesInversion
                                drLinea("IDFacturaInversion") = IDFactura
                            Case enumSIIServicios.OperacionesIntracomunitarias
                                drLinea("IDFacturaIntracomunitaria") = IDFactura
                            Case enumSIIServicios.CobrosMetalico
                                drLinea("IDCobrosMetalico") = IDFactura
                        End Select
                        dtLineas.Rows.Add(drLinea)
                    Next
            End Select

            ' Lines are written before details inside one transaction, so both sets are committed
            ' together and each detail's line is stored first.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(dtLineas)
            If Not dtDetalle Is Nothing Then BusinessHelper.UpdateTable(dtDetalle)
            AdminData.CommitTx(True)
        End If
    End Sub

End Class
