' Checks EDI delivery data against what Expertis last shipped, hands grouped EDI programs and
' orders to their creation processes, and afterwards cleans up the records involved.
' ValidarVerificacionEDI asks ObtenerUltimoEnvio for the last delivery note and accumulated
' quantity that Expertis holds for the header's client and article. It then compares them as the
' client's VerificarEDI setting dictates. The cleanup tasks share the List(Of ComercialCab) held
' in the service provider. Both Gestionar tasks delete the program or order lines that their views
' flag with Eliminar, and EliminarPedidosEDI then removes the EDI order lines and headers by
' IDPedidoEDI.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

<Transactional()>
Public Class FuncionesIntegracionEDI
    Inherits ContextBoundObject

    ''' <summary>
    ''' Returns True unless a check applies and fails: the header needs IDUltimoAlbaran and
    ''' IDCliente, and the client needs a VerificarEDI value. Example: EDI note 100 with quantity
    ''' 500 against Expertis note 100 with 480 gives False for Actualizar, VerificarCantidad and
    ''' VerificarFecha, and True for VerificarAlbaran.
    ''' </summary>
    <Task()> Public Shared Function ValidarVerificacionEDI(ByVal cabeceraEDI As DataRow, ByVal services As ServiceProvider) As Boolean
        Dim bRes As Boolean = True

        If Length(cabeceraEDI("IDUltimoAlbaran")) > 0 AndAlso Length(cabeceraEDI("IDCliente")) > 0 Then
            Dim oCliente As New Cliente()
            Dim dt As DataTable = oCliente.SelOnPrimaryKey(cabeceraEDI("IDCliente"))
            If dt.Rows.Count > 0 AndAlso Length(dt.Rows(0)("VerificarEDI")) > 0 Then
                Dim tipo As enumVerificarEDI = dt.Rows(0)("VerificarEDI")
                Dim idUltimoAlbaranEDI As Integer = CType(cabeceraEDI("IDUltimoAlbaran"), Integer)
                ' QAcumuladaRecibida is converted without a length check, so it must hold a number
                ' whenever the two checked fields are set.
                Dim CantidadAcumuladaEDI As Double = CType(cabeceraEDI("QAcumuladaRecibida"), Double)

                ' The lookup runs as a task through ProcessServer, passing the same services the
                ' caller received.
                Dim uEnvio As EDIPedidoVentaCabeceraInfo = ProcessServer.ExecuteTask(Of DataRow, EDIPedidoVentaCabeceraInfo)( _
                                                                                New Task(Of DataRow, EDIPedidoVentaCabeceraInfo)(AddressOf ObtenerUltimoEnvio), cabeceraEDI, services)

                If Not uEnvio Is Nothing Then
                    Dim idUltimoAlbaranExpertis As Integer = uEnvio.IDUltimoAlbaranExpertis
                    Dim CantidadAcumuladaExpertis As Double = uEnvio.CantidadAcumuladaExpertis

                    Select Case tipo
                        Case enumVerificarEDI.Actualizar
                            bRes = idUltimoAlbaranEDI = idUltimoAlbaranExpertis And CantidadAcumuladaEDI = CantidadAcumuladaExpertis
                        Case enumVerificarEDI.VerificarAlbaran
                            bRes = idUltimoAlbaranEDI = idUltimoAlbaranExpertis
                        ' Quantities are compared as exact Double equality, and a date check
                        ' compares only the quantities here.
                        Case enumVerificarEDI.VerificarCantidad, enumVerificarEDI.VerificarFecha
                            bRes = CantidadAcumuladaEDI = CantidadAcumuladaExpertis
                        ' Any other VerificarEDI value skips the comparison and keeps True.
                        Case Else
                            bRes = True
                    End Select
                End If
            End If
        End If

        Return bRes
    End Function

    ''' <summary>
    ''' Always returns an instance, and any field it cannot find is left as the new object holds it.
    ''' Both lookups filter by IDCliente and IDArticulo, and the second reuses the same filter
    ''' narrowed by the first row's FechaAlbaran.
    ''' </summary>
    <Task()> Public Shared Function ObtenerUltimoEnvio(ByVal cabeceraEDI As DataRow, ByVal services As ServiceProvider) As EDIPedidoVentaCabeceraInfo
        Dim UltimoEnvio As New EDIPedidoVentaCabeceraInfo()

        'Repasamos los programas de entrega ultimos de Expertis confirmados una vez hecha la integracion de programas
        'Recuperamos la CantidadAcumulada de la cabecera del programa que acabamos de integrar
        Dim da As New DataEngine

        ' Without both client and article, nothing is queried.
        If Length(cabeceraEDI("IDCliente")) > 0 And Length(cabeceraEDI("IDArticulo")) > 0 Then
            Dim dt As DataTable
            Dim Fil As New Filter
            Fil.Add(New StringFilterItem("IDCliente", cabeceraEDI("IDCliente")))
            Fil.Add(New StringFilterItem("IDArticulo", cabeceraEDI("IDArticulo")))

            dt = da.Filter("vCTLCIVerificacionCantidad", Fil)
            ' Only the first row of the quantity view is read, and this call names no sort order.
            If dt.Rows.Count > 0 AndAlso Length(dt.Rows(0).Item("QAcumulada")) > 0 Then
                UltimoEnvio.CantidadAcumuladaExpertis = dt.Rows(0).Item("QAcumulada")
                If IsDate(dt.Rows(0).Item("FechaAlbaran")) Then
                    Fil.Add(New DateFilterItem("FechaAlbaran", dt.Rows(0).Item("FechaAlbaran")))
                    ' Only IDAlbaran is selected, newest FechaAlbaran first, so row 0 is the most
                    ' recent note matching the filter.
                    dt = da.Filter("vCTLCIVerificacionAlbaran", Fil, "IDAlbaran", "FechaAlbaran DESC")
                    If dt.Rows.Count > 0 AndAlso Length(dt.Rows(0).Item("IDAlbaran")) > 0 Then
                        UltimoEnvio.IDUltimoAlbaranExpertis = dt.Rows(0).Item("IDAlbaran")
                    End If
                End If
            End If
        End If

        Return UltimoEnvio

    End Function

    ''' <summary>
    ''' Each grouped program is created by its own PrcCrearProgramaVenta run, in list order.
    ''' </summary>
    <Task()> Public Shared Sub IntegrarProgramaVenta(ByVal datosproceso As DatosProcesoIntegracionEDI, ByVal services As ServiceProvider)
        If datosproceso.ProgramasEDI.Count > 0 Then
            For Each Programa As ProgramaCabEDI In datosproceso.ProgramasEDI
                ProcessServer.RunProcess(Of PrcCrearProgramaVenta)(Programa, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each grouped order gets its own PrcCrearPedidoVenta run.
    ''' </summary>
    <Task()> Public Shared Sub IntegrarPedidoVenta(ByVal datosproceso As DatosProcesoIntegracionEDI, ByVal services As ServiceProvider)
        If datosproceso.PedidosEDI.Count > 0 Then
            For Each Pedido As PedCabEDI In datosproceso.PedidosEDI
                ProcessServer.RunProcess(Of PrcCrearPedidoVenta)(Pedido, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Headers flagged Mantener keep their header and lose only the lines marked Procesar, while
    ''' the others lose all lines and the header. Example: Mantener with three lines, two of them
    ''' with Procesar True, deletes those two and leaves one line and the header.
    ''' </summary>
    <Task()> Public Shared Sub EliminarPedidosEDI(ByVal obj As Object, ByVal services As ServiceProvider)
        Dim datos As List(Of ComercialCab) = services.GetService(Of List(Of ComercialCab))()
        Dim oPedidoEDI As Nullable(Of Integer)
        Dim mantener As Boolean
        If Not datos Is Nothing AndAlso datos.Count > 0 Then
            For Each d As ComercialCab In datos
                ' Reset for each item, so a header of neither EDI type counts as not kept.
                mantener = False
                If TypeOf d Is PedCabEDI Then
                    oPedidoEDI = CType(d, PedCabEDI).IDPedidoEDI
                    mantener = CType(d, PedCabEDI).Mantener
                ElseIf TypeOf d Is ProgramaCabEDI Then
                    oPedidoEDI = CType(d, ProgramaCabEDI).IDPedidoEDI
                    mantener = CType(d, ProgramaCabEDI).Mantener
                End If

                If oPedidoEDI.HasValue Then
                    Dim oPedidoVentaCabecera As New EDIPedidoVentaCabecera
                    Dim lnCab As New EDIPedidoVentaLinea
                    Dim dtLinea As DataTable = lnCab.Filter(New NumberFilterItem("IDPedidoEDI", oPedidoEDI))
                    If dtLinea.Rows.Count > 0 Then
                        If mantener Then
                            ' Se eliminan las lineas procesadas
                            Dim dtElim As DataTable = dtLinea.Clone()
                            For Each dr As DataRow In dtLinea.Rows
                                If CType(dr("Procesar"), Boolean) Then dtElim.ImportRow(dr)
                            Next
                            lnCab.Delete(dtElim)
                        Else
                            ' Lines are deleted only when the header exists, and before the header
                            ' itself.
                            Dim dt As DataTable = oPedidoVentaCabecera.SelOnPrimaryKey(oPedidoEDI)
                            If dt.Rows.Count > 0 Then
                                lnCab.Delete(dtLinea)
                                oPedidoVentaCabecera.Delete(dt)
                            End If
                        End If
                    Else
                        ' With no lines, only the header is removed.
                        Dim dt As DataTable = oPedidoVentaCabecera.SelOnPrimaryKey(oPedidoEDI)
                        If dt.Rows.Count > 0 Then oPedidoVentaCabecera.Delete(dt)
                    End If

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' For every header with an IDPedidoEDI, reads the VCTLCIProgramasEDI rows marked Eliminar and
    ''' deletes the matching ProgramaLinea records in one call per header. It is registered before
    ''' EliminarPedidosEDI, so the EDI order with that id is still present.
    ''' </summary>
    <Task()> Public Shared Sub GestionarProgramasSinConfirmar(ByVal obj As Object, ByVal services As ServiceProvider)
        Dim datos As List(Of ComercialCab) = services.GetService(Of List(Of ComercialCab))()
        Dim oPedidoEDI As Nullable(Of Integer)
        If Not datos Is Nothing AndAlso datos.Count > 0 Then
            For Each d As ComercialCab In datos
                If TypeOf d Is PedCabEDI Then
                    oPedidoEDI = CType(d, PedCabEDI).IDPedidoEDI
                ElseIf TypeOf d Is ProgramaCabEDI Then
                    oPedidoEDI = CType(d, ProgramaCabEDI).IDPedidoEDI
                End If

                If oPedidoEDI.HasValue Then
                    Dim f As New Filter()
                    f.Add(New NumberFilterItem("IDPedidoEDI", oPedidoEDI))
                    f.Add(New BooleanFilterItem("Eliminar", True))
                    Dim da As New DataEngine()
                    Dim dt As DataTable = da.Filter("VCTLCIProgramasEDI", f)
                    Dim oProgramaCabEDI As New ProgramaCabecera()
                    Dim oProgramaLinEDI As New ProgramaLinea()
                    ' The table from AddNew collects rows fetched one by one by primary key. Ids
                    ' that are not found are skipped, and Delete runs only if something was
                    ' collected.
                    Dim dtELimin As DataTable = oProgramaLinEDI.AddNew()
                    For Each linea As DataRow In dt.Rows
                        Dim dtLinea As DataTable = oProgramaLinEDI.SelOnPrimaryKey(linea("IDLineaPrograma"))
                        If dtLinea.Rows.Count > 0 Then dtELimin.ImportRow(dtLinea.Rows(0))
                    Next
                    If dtELimin.Rows.Count > 0 Then oProgramaLinEDI.Delete(dtELimin)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as GestionarProgramasSinConfirmar, but on VCTLCIPedidosEDI and PedidoVentaLinea
    ''' keyed by IDLineaPedido. It is the first of the three cleanup tasks to be registered.
    ''' </summary>
    <Task()> Public Shared Sub GestionarPedidosConfirmados(ByVal obj As Object, ByVal services As ServiceProvider)
        Dim datos As List(Of ComercialCab) = services.GetService(Of List(Of ComercialCab))()
        Dim oPedidoEDI As Nullable(Of Integer)
        If Not datos Is Nothing AndAlso datos.Count > 0 Then
            For Each d As ComercialCab In datos
                If TypeOf d Is PedCabEDI Then
                    oPedidoEDI = CType(d, PedCabEDI).IDPedidoEDI
                ElseIf TypeOf d Is ProgramaCabEDI Then
                    oPedidoEDI = CType(d, ProgramaCabEDI).IDPedidoEDI
                End If

                If oPedidoEDI.HasValue Then
                    Dim f As New Filter()
                    f.Add(New NumberFilterItem("IDPedidoEDI", oPedidoEDI))
                    f.Add(New BooleanFilterItem("Eliminar", True))
                    Dim da As New DataEngine()
                    Dim dt As DataTable = da.Filter("VCTLCIPedidosEDI", f)
                    Dim oPedidoCabEDI As New PedidoVentaCabecera()
                    Dim oPedidoLinEDI As New PedidoVentaLinea()
                    Dim dtELimin As DataTable = oPedidoLinEDI.AddNew()
                    For Each linea As DataRow In dt.Rows
                        Dim dtLinea As DataTable = oPedidoLinEDI.SelOnPrimaryKey(linea("IDLineaPedido"))
                        If dtLinea.Rows.Count > 0 Then dtELimin.ImportRow(dtLinea.Rows(0))
                    Next
                    If dtELimin.Rows.Count > 0 Then oPedidoLinEDI.Delete(dtELimin)
                End If
            Next
        End If
    End Sub


End Class
