' Business entity for the payment rows of point-of-sale delivery notes, stored in
' tbAlbaranVentaFormaPago. Saving a payment row runs three row tasks in turn: they assign its ID,
' derive its amounts in the A and B currencies from the note header, and renumber the header when
' it still uses the provisional point-of-sale counter. Other shared tasks undo a payment, delete
' parked notes, and rewrite a note's counter and type with direct SQL. Undoing a payment can call
' DeshacerFactura, which unposts and deletes the note's invoices. MarcarRegistro and
' DesmarcarRegistro write and remove a Guid-keyed set of server check rows around the unposting.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

Public Class AlbaranVentaFormaPago

    Inherits BusinessHelper

#Region "Atributos"
    ''' <summary>
    ''' Entity name handed to the base constructor, so the inherited data methods work on this
    ''' table.
    ''' </summary>
    Private Const cnEntidad As String = "tbAlbaranVentaFormaPago"

#End Region

#Region "Constructor"

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region " Tipos y clases "

    ''' <summary>
    ''' Efectivo and Tarjeta reuse the values 0 and 1, so they are equal to enumTipoEfectivo and
    ''' enumTipoTarjeta.
    ''' </summary>
    Public Enum EnumTipoFormasPagoTPV
        enumTipoEfectivo = 0
        enumTipoTarjeta = 1
        enumTipoVale = 2
        enumTipoMultiples = 3
        enumTipoCliente = 4
        ' The payment screens' names.
        Efectivo = enumTipoEfectivo
        Tarjeta = enumTipoTarjeta
    End Enum


#End Region

#Region " Tareas "

#Region "Registro del proceso de actualización"

    ''' <summary>
    ''' The base tasks are registered first. The ID is assigned before the amounts are calculated
    ''' and before the header is renumbered.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranVentaFormaPago.AsignarIdentificador)
        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranVentaFormaPago.CalcularImporteAyB)
        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranVentaFormaPago.ActualizarNAlbaranReal)

    End Sub

    ''' <summary>
    ''' Reads the header of the row's note. Its IDMoneda, CambioA and CambioB must be non-null,
    ''' because CStr and CDbl fail on DBNull.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Sub CalcularImporteAyB(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        Dim oAlbaran As New AlbaranVentaCabecera
        Dim dr As DataRow = oAlbaran.GetItemRow(data("IDAlbaran"))

        ' The row is wrapped in a property accessor, so MantenimientoValoresAyB works on the row's
        ' own fields using the header's currency and both exchange rates.
        Dim oData As New Cyrinex.Expertis.Business.Negocio.ValoresAyB(New DataRowPropertyAccessor(data), CStr(dr("IDMoneda")), CDbl(dr("CambioA")), CDbl(dr("CambioB")))
        BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresAyB, oData, services)
    End Sub

    <BusinessProcesses.Task()> _
    Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' Only rows that are new and have no ID get one. Updated rows, and new rows that already
        ' carry an ID, keep their value.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAlbVentaFormaPago")) = 0 Then
            data("IDAlbVentaFormaPago") = AdminData.GetAutoNumeric
        End If

    End Sub

    <BusinessProcesses.Task()> _
    Public Shared Sub ActualizarNAlbaranReal(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        Dim oAlbaran As New AlbaranVentaCabecera
        Dim drAlbaran As DataRow = oAlbaran.GetItemRow(data("IDAlbaran"))

        Dim param As Business.General.ParametroGeneral = services.GetService(Of Business.General.ParametroGeneral)()
        ' The Length check means an unset provisional counter never matches a header whose counter
        ' is also empty.
        If Length(param.ContadorProvisionalTPV) > 0 _
            AndAlso param.ContadorProvisionalTPV = drAlbaran("IDContador") Then
            ' AsignarContadorTPV works on the header row through this rule data. Only non-empty
            ' results are copied back, so an empty counter or number leaves the header field
            ' unchanged.
            Dim brd As New BusinessRuleData("Ticket", drAlbaran("Ticket"), New DataRowPropertyAccessor(drAlbaran), Nothing)
            BusinessProcesses.ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AlbaranVentaCabecera.AsignarContadorTPV, brd, services)
            If Length(brd.Current("IDContador")) > 0 Then
                drAlbaran("IDContador") = brd.Current("IDContador")
            End If
            If Length(brd.Current("NAlbaran")) > 0 Then
                drAlbaran("NAlbaran") = brd.Current("NAlbaran")
            End If
            ' The header is saved through its own entity as part of saving this payment row.
            oAlbaran.Update(New UpdatePackage(drAlbaran.Table))
        End If
    End Sub

    <BusinessProcesses.Task()> _
    Public Shared Sub BorrarAlbaranesAparcados(ByVal data As DataBorrarAlbaranesAparcados, ByVal services As BusinessProcesses.ServiceProvider)

        ' A Nothing or empty array does nothing.
        If Not data.Albaranes Is Nothing AndAlso data.Albaranes.Length > 0 Then
            'Buscar el Albarán
            Dim oAlbaran As New AlbaranVentaCabecera
            Dim dt As DataTable
            Dim oLinea As New AlbaranVentaLinea

            Dim oAlbVentaFormaPago As New AlbaranVentaFormaPago
            Dim p As New Business.General.Parametro
            ' The provisional counter is read once. Only notes still on that counter are deleted;
            ' notes that already have a real counter are skipped.
            Dim IDContador As String = p.ContadorProvisionalTPV

            For n As Integer = 0 To data.Albaranes.Length - 1

                dt = oAlbaran.SelOnPrimaryKey(data.Albaranes(n).ID)
                ' SelOnPrimaryKey can return no rows, and the Count check skips those IDs.
                If dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("IDContador")) = IDContador Then
                    'Borrar la línea del albarán
                    Dim oDTLinea As DataTable = oLinea.SelOnPrimaryKey(data.Albaranes(n).IDLinea)
                    If oDTLinea.Rows.Count > 0 Then
                        ' The line named by IDLinea is deleted before its header. The line is
                        ' skipped when it no longer exists.
                        oLinea.Delete(oDTLinea)
                    End If
                    'Borrar el Albarán
                    oAlbaran.Delete(dt)
                    ' After the header is removed, any lines still filtered by this note's
                    ' IDAlbaran are deleted as well.
                    With New AlbaranVentaLinea
                        Dim dtForma As DataTable = .Filter(New FilterItem("IDAlbaran", data.Albaranes(n).ID))
                        If dtForma.Rows.Count > 0 Then
                            .Delete(dtForma)
                        End If
                    End With

                End If

            Next

        End If

    End Sub

#End Region

#Region "Cambiar Contadores según Tipo"

    <BusinessProcesses.Task()> _
    Public Shared Sub CambiarContadoresTipo(ByVal data As DataCambioContadoresTipo, ByVal services As BusinessProcesses.ServiceProvider)
        'Obtenemos el ID y refrescamos cada registro
        Dim strUpdate As String
        ' ID starts at 0 and holds the last ID updated. Only consecutive repeats are skipped. For
        ' example, {5,5,7,5} runs updates for 5, 7 and 5, and an ID of 0 in first place is never
        ' updated.
        Dim ID As Integer
        For i As Integer = 0 To data.ID.Length - 1
            If ID <> data.ID(i) Then
                strUpdate = "UPDATE tbAlbaranVentaCabecera "
                ' Appending "" turns Nothing into an empty string, and doubling single quotes
                ' keeps each value a valid SQL literal. A counter value is requested for each
                ' update that runs.
                strUpdate &= "SET IDContador = '" & Replace(data.IDContador & "", "'", "''") & "', NAlbaran = '" & Replace(BusinessProcesses.ProcessServer.ExecuteTask(Of String, String)(AddressOf Business.General.Contador.CounterValueID, data.IDContador, services) & "", "'", "''") & "', "
                strUpdate &= "IDTipoAlbaran = '" & Replace(data.IDTipoAlbaran & "", "'", "''") & "' "
                ' The integer ID is appended without quotes.
                strUpdate &= "WHERE IDAlbaran = " & data.ID(i)
                AdminData.Execute(strUpdate)
                ID = data.ID(i)
            End If
        Next

    End Sub

#End Region

#Region "Deshacer Pago"

    ''' <summary>
    ''' Returns True only when the note's payment rows were found and deleted. A note that is
    ''' missing or has no payment rows gives False. A cash count (Arqueo) raises an error instead.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Function DeshacerPago(ByVal IDAlbaran As Integer, ByVal services As BusinessProcesses.ServiceProvider) As Boolean

        Dim rtn, blnRtn As Boolean
        Dim oAlbaran As New AlbaranVentaCabecera
        Dim dtAlbaran As DataTable = oAlbaran.SelOnPrimaryKey(IDAlbaran)
        If dtAlbaran.Rows.Count <> 0 Then
            If Nz(dtAlbaran.Rows(0)("Arqueo"), False) Then
                ApplicationService.GenerateError("Se ha realizado el Arqueo. No se puede deshacer la venta.")
            Else
                ' Notes that are not parked go straight to removing their payments. Parked notes
                ' first go through DeshacerFactura, and its result decides whether to continue.
                If dtAlbaran.Rows(0)("Estado") <> BusinessEnum.enumavcEstadoFactura.Aparcado Then
                    rtn = True
                Else
                    ' La cabecera debe haberse matado primero

                    rtn = BusinessProcesses.ProcessServer.ExecuteTask(Of Integer, Boolean)(AddressOf AlbaranVentaFormaPago.DeshacerFactura, IDAlbaran, services)

                End If
                If rtn Then
                    Dim oAlbVentaFormaPago As New AlbaranVentaFormaPago
                    Dim dt As DataTable = oAlbVentaFormaPago.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran))
                    If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                        For Each dr As DataRow In dt.Rows
                            Dim oVale As New TPVVale
                            ' For a voucher payment, rows of the same voucher on other notes are
                            ' set back to Saldado = 0. The voucher's rows for this note are then
                            ' deleted.
                            If Length(dr("IDVale")) > 0 Then
                                Dim f As New Filter
                                f.Add("IDVale", FilterOperator.Equal, dr("IDVale"))
                                f.Add("IDAlbaran", FilterOperator.NotEqual, IDAlbaran)
                                f.Add("saldado", FilterOperator.Equal, True)
                                Dim dt3 As DataTable = oVale.Filter(f)
                                If Not IsNothing(dt3) AndAlso dt3.Rows.Count > 0 Then
                                    For Each dr3 As DataRow In dt3.Rows
                                        dr3("Saldado") = 0
                                    Next
                                    oVale.Update(dt3)
                                End If

                                Dim f2 As New Filter
                                f2.Add("IDVale", FilterOperator.Equal, dr("IDVale"))
                                f2.Add("IDAlbaran", FilterOperator.Equal, IDAlbaran)
                                Dim dt2 As DataTable = oVale.Filter(f2)
                                If Not IsNothing(dt2) AndAlso dt2.Rows.Count > 0 Then
                                    oVale.Delete(dt2)
                                End If
                            End If
                        Next

                        ' The payment rows are removed after their vouchers are handled, and the
                        ' header is then saved with Aparcado set.
                        oAlbVentaFormaPago.Delete(dt)
                        dtAlbaran.Rows(0)("Aparcado") = True
                        UpdateTable(dtAlbaran)
                        blnRtn = True
                    End If
                End If
            End If
        End If
        Return blnRtn
    End Function

    ''' <summary>
    ''' Reads the vTPVDeshacerVenta view for the note. Posted invoices are unposted, then every
    ''' listed invoice is deleted. An exception in either phase returns False, and a failure while
    ''' unposting also stops the deletions.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Function DeshacerFactura(ByVal IDAlbaran As Integer, ByVal services As BusinessProcesses.ServiceProvider) As Boolean

        Dim rtn As Boolean
        'Desconta la factura
        'Borra la factura

        Dim oDE As New DataEngine
        Dim dt As DataTable = oDE.Filter("vTPVDeshacerVenta", New NumberFilterItem("IDAlbaran", IDAlbaran))
        Dim lstIDFactura As List(Of Object)

        If dt.Rows.Count > 0 Then

            Try
                ' Only invoices with a non-null Estado other than NoContabilizado are unposted,
                ' each listed once. Example: rows (F1, posted), (F1, posted), (F2,
                ' NoContabilizado), (F3, null) give [F1].
                lstIDFactura = dt.AsEnumerable.Where(Function(dr) Not dr.IsNull("Estado") AndAlso dr("Estado") <> Cyrinex.Expertis.Business.BusinessEnum.enumContabilizado.NoContabilizado).Select(Function(dr) dr("IDFactura")).Distinct.ToList

                If lstIDFactura.Count > 0 Then
                    Dim oFV As New AlbaranVentaFormaPago
                    ' The invoice IDs are stored as check rows under one Guid, so the unposting
                    ' task can receive the whole set through that Guid.
                    Dim oGuid As Guid = oFV.MarcarRegistro(lstIDFactura.ToArray(), FilterType.Numeric)
                    Dim oData As New Cyrinex.Expertis.Business.Financiero.DataDescontabilizacion(oGuid, -1)
                    BusinessProcesses.ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DataDescontabilizacion)(AddressOf Cyrinex.Expertis.Business.Financiero.ContabilizacionFacturaVenta.Descontabilizar, oData, services)
                    oFV.DesmarcarRegistro(oGuid, FilterType.Numeric)
                End If
            Catch ex As Exception
                Return False
            End Try

            Try
                Dim oFact As New Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera
                ' Every invoice in the view is deleted, whatever its posting state.
                Dim IDFacturas As List(Of Object) = dt.AsEnumerable.Select(Function(dr) dr("IDFactura")).Distinct.ToList

                Dim dt2 As DataTable = oFact.Filter(New InListFilterItem("IDFactura", IDFacturas.ToArray(), FilterType.Numeric))
                If dt2.Rows.Count > 0 Then
                    oFact.Delete(dt2)
                End If
            Catch ex As Exception
                Return False
            End Try


        End If
        Dim oAlbVentaC As New AlbaranVentaCabecera
        Dim dtvAlbC As DataTable = oAlbVentaC.SelOnPrimaryKey(IDAlbaran)
        If dtvAlbC.Rows.Count > 0 Then
            ' Returns True only when the header's Estado is Facturado or RevAnticipo after the
            ' work, even when the view had no rows.
            rtn = (dtvAlbC.Rows(0)("Estado") = Cyrinex.Expertis.Business.BusinessEnum.enumavcEstadoFactura.Facturado _
                    OrElse dtvAlbC.Rows(0)("Estado") = Cyrinex.Expertis.Business.BusinessEnum.enumavcEstadoFactura.RevAnticipo)
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Always returns a new Guid, but writes check rows only for a non-empty ID array. Pass the
    ''' same Guid and FilterType to DesmarcarRegistro to remove them.
    ''' </summary>
    Public Function MarcarRegistro(ByVal ID() As Object, ByVal FilterType As Cyrinex.Expertis.Engine.FilterType) As Guid

        Dim Idprocess As Guid = Guid.NewGuid
        If Not ID Is Nothing AndAlso ID.Length > 0 Then
            Dim dt As DataTable = Cyrinex.Expertis.Engine.Global.CreateCheckDataTable(FilterType)
            For i As Integer = 0 To ID.Length - 1
                Dim drNew As DataRow = dt.NewRow
                drNew("IDProcess") = Idprocess
                drNew("IDEnlace") = ID(i)
                dt.Rows.Add(drNew)
            Next
            Dim oDE As New Cyrinex.Expertis.Engine.BE.DataEngine
            oDE.SaveServerChecks(dt)
        End If
        Return Idprocess

    End Function

    Public Sub DesmarcarRegistro(ByVal G As Guid, ByVal FilterType As Cyrinex.Expertis.Engine.FilterType)
        Dim oDE As New Cyrinex.Expertis.Engine.BE.DataEngine

        oDE.DeleteServerChecks(G, FilterType)

    End Sub

#End Region

#End Region

#Region " Clases auxiliares "

    ''' <summary>
    ''' ID is the header removed by BorrarAlbaranesAparcados; IDLinea is the line deleted first.
    ''' </summary>
    <Serializable()> _
    Public Class DataAlbaran
        Public ID As Integer
        Public IDLinea As Integer
    End Class

    <Serializable()> _
    Public Class DataBorrarAlbaranesAparcados
        Public Albaranes() As DataAlbaran
    End Class

    <Serializable()> _
    Public Class DataCambioContadoresTipo
        ''' <summary>
        ''' Processed in order. Only adjacent duplicate IDs are collapsed.
        ''' </summary>
        Public ID() As Integer
        Public IDContador As String
        Public IDTipoAlbaran As String
    End Class

#End Region

End Class
