' Reads EDI sales-order header records from fixed-width text lines in either of two layouts,
' checks them against customers and customer addresses, and inserts them as rows of
' tbEDIPedidoVentaCabecera. GetFicheroPVCabecera drives a batch: each line goes to
' FicheroPVCabecera, which parses it with LeerFormatoEDIExpertis or LeerFormatoEDIExterno, runs
' ValidarDatos and then saves it through ADDEDIPVCabecera. The validation tasks share one
' DatosServicioProcesoValidacionDatosEDI service per line: TipoError chooses the message that
' EscribirError appends, and Grupo makes ValidarReceptor search the group's addresses. Observation
' lines are applied only after all headers are saved, because they find their header in the
' database by ClaveEDI. UpdateHistoricos copies view data into four history tables, and DeleteAll
' removes headers whose Mantener is 0.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Text

Public Class EDIPedidoVentaCabecera

    Inherits BusinessHelper
    ''' <summary>
    ''' Entity name given to the base helper, so Filter, AddNewForm and Update in this class work on
    ''' this table.
    ''' </summary>
    Const cnEntidad As String = "tbEDIPedidoVentaCabecera"
    Const cnEntidadDetalle As String = "tbEDIPedidoVentaLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Business Methods "

    ''' <summary>
    ''' Método que registra las tareas que se ejecutan al actualizar
    ''' </summary>
    ''' <param name="updateProcess">Proceso a completar</param>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        ' The base update tasks run first, then AsignarValoresVacios on the row being saved.
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' A new header gets its number at once, so that the lines read before it is saved (035
    ''' GestionDelfor97) can point to it.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' Only Added or Modified rows with an empty IDPedidoEDI get a new autonumeric, so an existing
    ''' ID is never replaced, and Unchanged or Deleted rows are not touched.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If ((data.RowState = DataRowState.Added) Or (data.RowState = DataRowState.Modified)) AndAlso Length(data("IDPedidoEDI")) = 0 Then
            data("IDPedidoEDI") = AdminData.GetAutoNumeric
        End If
    End Sub

    ''' <summary>
    ''' Fixed-width layout where each field starts where the previous one ends: ClaveEDI takes 0-7,
    ''' CompradorEDI takes 8 plus 17 characters, so EmisorEDI starts at 25. The last field starts at
    ''' 319 and is 24 wide, so a line shorter than 343 characters makes Substring throw. Text fields
    ''' are trimmed; numbers and dates go untrimmed to General.GetNumerico and General.GetFecha.
    ''' </summary>
    <Task()> Public Shared Function LeerFormatoEDIExpertis(ByVal data As dataFicheroCabecera, ByVal services As ServiceProvider) As dataEDIPedidoVentaCabecera
        Dim Linea As String = data.Linea
        Dim oData As New dataEDIPedidoVentaCabecera

        oData.Campos("ClaveEDI") = Trim(Linea.Substring(0, 8))
        oData.Campos("CompradorEDI") = Trim(Linea.Substring(8, 17))
        oData.Campos("EmisorEDI") = Trim(Linea.Substring(25, 17))
        oData.Campos("Receptor") = Trim(Linea.Substring(42, 17))
        oData.Campos("IDConsignatario") = Trim(Linea.Substring(59, 17))
        oData.Campos("Estado") = General.GetNumerico(Linea.Substring(76, 8))
        oData.Campos("PedidoCliente") = Trim(Linea.Substring(84, 50))
        oData.Campos("FechaPedido") = General.GetFecha(Linea.Substring(134, 10))
        oData.Campos("FechaEntrega") = General.GetFecha(Linea.Substring(144, 10))
        oData.Campos("PedidoAbierto") = Trim(Linea.Substring(154, 25))
        oData.Campos("Departamento") = Trim(Linea.Substring(179, 17))
        oData.Campos("Sucursal") = Trim(Linea.Substring(196, 17))
        oData.Campos("Muelle") = Trim(Linea.Substring(213, 25))
        oData.Campos("PuntoDescarga") = Trim(Linea.Substring(238, 25))
        oData.Campos("IDUltimoAlbaran") = General.GetNumerico(Linea.Substring(263, 8))
        oData.Campos("QContratada") = General.GetNumerico(Linea.Substring(271, 24))
        oData.Campos("QAcumuladaPrograma") = General.GetNumerico(Linea.Substring(295, 24))
        oData.Campos("QAcumuladaRecibida") = General.GetNumerico(Linea.Substring(319, 24))

        Return oData

    End Function
    ''' <summary>
    ''' Second fixed-width layout. Its dates are 12 characters wide instead of 10, and the last
    ''' field, Sucursal, ends at 383 + 17 = 400, so shorter lines make Substring throw. Only this
    ''' layout fills IDConsignatarioFactura, so only these headers reach
    ''' ValidarConsignatarioFactura.
    ''' </summary>
    <Task()> Public Shared Function LeerFormatoEDIExterno(ByVal data As dataFicheroCabecera, ByVal services As ServiceProvider) As dataEDIPedidoVentaCabecera
        Dim Linea As String = data.Linea
        Dim oData As New dataEDIPedidoVentaCabecera

        oData.Campos("ClaveEDI") = Trim(Linea.Substring(0, 8))
        oData.Campos("Estado") = General.GetNumerico(Linea.Substring(8, 3))
        oData.Campos("FuncionPedido") = General.GetNumerico(Linea.Substring(11, 3))
        oData.Campos("PedidoCliente") = Trim(Linea.Substring(14, 15))
        oData.Campos("FechaPedido") = General.GetFecha(Linea.Substring(29, 12))
        oData.Campos("FechaEntrega") = General.GetFecha(Linea.Substring(41, 12))
        oData.Campos("IDFormaPago") = Trim(Linea.Substring(53, 3))
        oData.Campos("IDConsignatario") = Trim(Linea.Substring(56, 17))
        oData.Campos("IDConsignatarioFactura") = Trim(Linea.Substring(73, 17))
        oData.Campos("Receptor") = Trim(Linea.Substring(90, 17))
        oData.Campos("Muelle") = Trim(Linea.Substring(107, 17))
        oData.Campos("Vendedor") = Trim(Linea.Substring(124, 17))
        oData.Campos("EmisorEDI") = Trim(Linea.Substring(141, 17))
        oData.Campos("IDCondicionEnvio") = Trim(Linea.Substring(158, 3))
        oData.Campos("IDCondicionPago") = Trim(Linea.Substring(161, 5))
        oData.Campos("ObservacionesComerciales") = Trim(Linea.Substring(166, 100))
        oData.Campos("Texto") = Trim(Linea.Substring(266, 100))
        oData.Campos("Departamento") = Trim(Linea.Substring(366, 17))
        oData.Campos("Sucursal") = Trim(Linea.Substring(383, 17))

        Return oData

    End Function
    ''' <summary>
    ''' Tratamiento de ficheros del tipo Cabeceras
    ''' </summary>
    <Task()> Public Shared Function GetFicheroPVCabecera(ByVal CAB As FicherosCabeceras, ByVal services As ServiceProvider) As ResultadoPVCabecera
        ' Starts False and only ever turns True, so one failing line marks the whole batch as
        ' having errors.
        Dim Errores As Boolean
        Dim args As SortedList
        ' With no header lines the result is Nothing rather than an empty result, and observation
        ' lines are not processed either.
        If Not CAB.CabecerasEDI Is Nothing Then
            args = New SortedList
            Dim oData As dataFicheroCabecera
            Dim strLinea As String
            Dim oResultado As Resultado

            For Each strLinea In CAB.CabecerasEDI
                oData = New dataFicheroCabecera(strLinea, CAB.formato)
                oResultado = ProcessServer.ExecuteTask(Of dataFicheroCabecera, Resultado)( _
                            AddressOf FicheroPVCabecera, oData, services)

                ' A line can be saved and still report errors; only the flag is collected here,
                ' not the messages.
                If oResultado.Errores Then
                    Errores = True
                End If

                ' SortedList.Add throws on a duplicate key, so two lines with the same
                ' ClaveEDI in one batch stop the loop. An empty or unread line has no ClaveEDI.
                If Not oResultado.ClaveEDI Is Nothing Then args.Add(oResultado.ClaveEDI, oResultado.ClaveEDI)

            Next

            ' Runs after every header line has been saved, because FicheroPVCabeceraObservaciones
            ' looks up its header in the database by ClaveEDI.
            If Not CAB.CabecerasObservaciones Is Nothing Then

                Dim Texto As String
                For Each Texto In CAB.CabecerasObservaciones

                    ProcessServer.ExecuteTask(Of String)( _
                    AddressOf FicheroPVCabeceraObservaciones, Texto, services)

                Next
            End If
            ' args holds each ClaveEDI of the batch as both key and value.
            Dim retorno As New ResultadoPVCabecera
            retorno.Errores = Errores
            retorno.args = args
            Return retorno
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The consignee check comes first because it fills IDCliente and IDGrupo. The receptor, group
    ''' and invoice-consignee checks run only when IDCliente has a value, and in this file only
    ''' ValidarConsignatario assigns it.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatos(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        If Length(data.Campos("IDConsignatario")) > 0 Then
            ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf ValidarConsignatario, data, services)

        End If
        If Length(data.Campos("IDCliente")) > 0 Then
            If Length(data.Campos("Receptor")) > 0 Then
                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf ValidarReceptor, data, services)

            End If

            If Length(data.Campos("IDGrupo")) > 0 Then
                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf ValidarGrupo, data, services)

            End If
            ' The external layout is the only one that fills this field.
            If Length(data.Campos("IDConsignatarioFactura")) > 0 Then
                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf ValidarConsignatarioFactura, data, services)
            End If

        End If


    End Sub
    ''' <summary>
    ''' Customers are matched on IDConsignatario. DepartamentoEDI and SeccionEDI narrow the match
    ''' only when both Departamento and Sucursal are present; with just one of them, that value is
    ''' ignored. When several customers match, the first row wins.
    ''' </summary>
    <Task()> Public Shared Sub ValidarConsignatario(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        Dim oCliente As New Cliente

        f.Add(New StringFilterItem("IDConsignatario", data.Campos("IDConsignatario")))
        If Length(data.Campos("Departamento")) > 0 AndAlso Length(data.Campos("Sucursal")) > 0 Then
            f.Add(New StringFilterItem("DepartamentoEDI", FilterOperator.Equal, data.Campos("Departamento")))
            f.Add(New StringFilterItem("SeccionEDI", FilterOperator.Equal, data.Campos("Sucursal")))

        End If
        dt = oCliente.Filter(f)
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
            ' TipoError has to be set before EscribirError runs, since that method reads it from
            ' the same service to choose its message.
            Dim objFormatoError As DatosServicioProcesoValidacionDatosEDI = CType(services.GetService(GetType(DatosServicioProcesoValidacionDatosEDI)), DatosServicioProcesoValidacionDatosEDI)
            objFormatoError.TipoError = TipoErrorDatosEDICabacera.Consignatario
            ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf EscribirError, data, services)

        Else
            ' Concatenating with String.Empty turns a DBNull column into an empty string, so the
            ' later Length checks see 0 instead of failing.
            data.Campos("IDCliente") = dt.Rows(0).Item("IDCliente") & String.Empty
            data.Campos("IDGrupo") = dt.Rows(0).Item("IDGrupoCliente") & String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Receptor is matched against the IDConsignatario of an address that belongs to the customer,
    ''' or to the group when ValidarGrupo has set Grupo. A matching address marked Envio becomes
    ''' IDDireccionEnvio. Otherwise the customer's delivery address from ObtenerDireccionEnvio is
    ''' used. If neither gives a row, IDDireccionEnvio stays unset and no error is written.
    ''' </summary>
    <Task()> Public Shared Sub ValidarReceptor(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim objFormatoError As DatosServicioProcesoValidacionDatosEDI = CType(services.GetService(GetType(DatosServicioProcesoValidacionDatosEDI)), DatosServicioProcesoValidacionDatosEDI)
        Dim strIDCliente As String = IIf(objFormatoError.Grupo, data.Campos("IDGrupo"), data.Campos("IDCliente"))

        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", strIDCliente))
        f.Add(New StringFilterItem("IDConsignatario", data.Campos("Receptor")))
        Dim objDireccionEnvio As New ClienteDireccion
        dt = objDireccionEnvio.Filter(f)
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then

            objFormatoError.TipoError = TipoErrorDatosEDICabacera.Receptor
            ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf EscribirError, data, services)

        Else
            If CBool(dt.Rows(0).Item("Envio")) Then
                data.Campos("IDDireccionEnvio") = dt.Rows(0).Item("IDDireccion")
            Else
                Dim dtDirEnv As DataTable
                Dim oDireccion As ClienteDireccion.DataDirecEnvio = New ClienteDireccion.DataDirecEnvio(strIDCliente, enumcdTipoDireccion.Envio)
                ' The lookup gets a new ServiceProvider, not the one carrying this line's error
                ' state.
                dtDirEnv = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, oDireccion, New ServiceProvider)
                If Not dtDirEnv Is Nothing AndAlso dtDirEnv.Rows.Count > 0 Then
                    data.Campos("IDDireccionEnvio") = dtDirEnv.Rows(0).Item("IDDireccion")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The group is loaded as a customer by its primary key. It must exist and have an
    ''' IDConsignatario, or a Grupo error is appended. When it is valid but IDCliente is empty,
    ''' Grupo is set on the shared service and the receptor is checked against the group's
    ''' addresses.
    ''' </summary>
    <Task()> Public Shared Sub ValidarGrupo(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim objFormatoError As DatosServicioProcesoValidacionDatosEDI = CType(services.GetService(GetType(DatosServicioProcesoValidacionDatosEDI)), DatosServicioProcesoValidacionDatosEDI)
        Dim oCliente As New Cliente
        Dim dt As DataTable = oCliente.SelOnPrimaryKey(data.Campos("IDGrupo"))
        If IsNothing(dt) OrElse dt.Rows.Count = 0 OrElse Length(dt.Rows(0).Item("IDConsignatario")) = 0 Then
            objFormatoError.TipoError = TipoErrorDatosEDICabacera.Grupo
            ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf EscribirError, data, services)
        ElseIf Length(data.Campos("IDCliente")) = 0 Then
            ' The flag stays set for the rest of this line, because FicheroPVCabecera registers a
            ' new service instance only for the next parsed line.
            objFormatoError.Grupo = True
            ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)(AddressOf ValidarReceptor, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Works like ValidarReceptor but for the invoice address: a match marked Factura is used
    ''' directly, otherwise the customer's Facturacion address is looked up. When nothing matches,
    ''' the empty Then branch leaves IDDireccionFactura unset and records no error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarConsignatarioFactura(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        Dim oClienteDireccion As New ClienteDireccion

        f.Add(New StringFilterItem("IDCliente", data.Campos("IDCliente")))
        f.Add(New StringFilterItem("IDConsignatario", data.Campos("IDConsignatarioFactura")))
        dt = oClienteDireccion.Filter(f)
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
        Else
            If CBool(dt.Rows(0).Item("Factura")) Then
                data.Campos("IDDireccionFactura") = dt.Rows(0).Item("IDDireccion")
            Else
                Dim dtDirEnv As DataTable
                Dim oDireccion As ClienteDireccion.DataDirecEnvio = New ClienteDireccion.DataDirecEnvio(data.Campos("IDCliente"), enumcdTipoDireccion.Facturacion)
                dtDirEnv = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, oDireccion, New ServiceProvider)
                If Not dtDirEnv Is Nothing AndAlso dtDirEnv.Rows.Count > 0 Then
                    data.Campos("IDDireccionFactura") = dtDirEnv.Rows(0).Item("IDDireccion")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Appends one line to any text already in Errores, so several failures on one header pile up.
    ''' For example, a Receptor error followed by a Grupo error leaves two lines. A TipoError not
    ''' listed in the Select appends nothing, but Errores is still written back.
    ''' </summary>
    <Task()> Public Shared Sub EscribirError(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim strBuilder As StringBuilder
        If Length(data.Campos("Errores")) > 0 Then
            strBuilder = New StringBuilder(data.Campos("Errores").ToString)
        Else
            strBuilder = New StringBuilder
        End If
        Dim objFormatoError As DatosServicioProcesoValidacionDatosEDI = CType(services.GetService(GetType(DatosServicioProcesoValidacionDatosEDI)), DatosServicioProcesoValidacionDatosEDI)
        Select Case objFormatoError.TipoError
            Case TipoErrorDatosEDICabacera.Consignatario
                If Length(data.Campos("Departamento")) > 0 AndAlso Length(data.Campos("Sucursal")) > 0 Then
                    strBuilder.AppendLine(String.Format("El Consignatario '{0}' tiene el Departamento '{1}' y la Sucursal '{2}' que no coincide con ningún Cliente de Expertis.", _
                        data.Campos("IDConsignatario"), data.Campos("Departamento"), data.Campos("Sucursal")))

                Else
                    strBuilder.AppendLine(String.Format("El Consignatario '{0}' no coincide con ningún Cliente de Expertis.", data.Campos("IDConsignatario")))
                End If
            Case TipoErrorDatosEDICabacera.Receptor
                strBuilder.AppendLine(String.Format("El Receptor '{0}' no coincide con ninguna dirección de Cliente de Expertis.", data.Campos("Receptor")))

            Case TipoErrorDatosEDICabacera.Grupo
                strBuilder.AppendLine(String.Format("El Consignatario '{0}' debería pertenecer a un Grupo y este a su vez a un Consignatario.", data.Campos("IDConsignatario")))

        End Select
        data.Campos("Errores") = strBuilder.ToString
    End Sub


    ''' <summary>
    ''' An empty line returns the Resultado as constructed, with nothing parsed or saved. A format
    ''' that neither case handles leaves oDatos as Nothing, which is reported as an error with no
    ''' insert.
    ''' </summary>
    <Task()> Public Shared Function FicheroPVCabecera(ByVal data As dataFicheroCabecera, ByVal services As ServiceProvider) As Resultado
        Dim oResultado As New Resultado
        If Len(data.Linea) > 0 Then
            Dim oDatos As dataEDIPedidoVentaCabecera = Nothing
            Select Case data.formato
                Case enumFormatosEDI.Expertis
                    'Lamada a la funcion de parseo del fichero
                    oDatos = ProcessServer.ExecuteTask(Of dataFicheroCabecera, dataEDIPedidoVentaCabecera)(AddressOf LeerFormatoEDIExpertis, data, services)

                Case enumFormatosEDI.ExternoEstandar
                    'Lamada a la funcion de parseo del fichero
                    oDatos = ProcessServer.ExecuteTask(Of dataFicheroCabecera, dataEDIPedidoVentaCabecera)(AddressOf LeerFormatoEDIExterno, data, services)

            End Select
            If Not oDatos Is Nothing Then
                ' A new error-state instance is registered for each parsed line before validation,
                ' since the validators read TipoError and Grupo from it through GetService.
                Dim objFormatoError As New DatosServicioProcesoValidacionDatosEDI
                services.RegisterService(objFormatoError, GetType(DatosServicioProcesoValidacionDatosEDI))

                'Llamada a la validacion de datos
                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)( _
                AddressOf ValidarDatos, oDatos, services)

                'Llamada a insercion del fichero en el ADD
                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaCabecera)( _
                AddressOf ADDEDIPVCabecera, oDatos, services)

                ' The error flag comes only from whether any message text was written, not from
                ' the validators' return values.
                oResultado.Errores = Length(oDatos.Campos("Errores")) > 0
                oResultado.ClaveEDI = oDatos.Campos("ClaveEDI")

            Else
                oResultado.Errores = True
            End If
        End If
        Return oResultado

    End Function

    ''' <summary>
    ''' AddNewForm is used for the single new row at index 0. Only fields that exist as columns and
    ''' have a non-empty value are copied, so blank fields keep the column defaults. When
    ''' PedidoCliente and IDCliente are both set, the first ProgramaCabecera whose ProgramaCliente
    ''' equals PedidoCliente for that customer supplies IDPrograma and IDPedido.
    ''' </summary>
    <Task()> Public Shared Sub ADDEDIPVCabecera(ByVal data As dataEDIPedidoVentaCabecera, ByVal services As ServiceProvider)
        Dim oPVC As New EDIPedidoVentaCabecera
        Dim dt As DataTable
        dt = oPVC.AddNewForm
        For Each dc As DataColumn In dt.Columns
            If data.Campos.ContainsKey(dc.ColumnName) AndAlso Length(data.Campos(dc.ColumnName)) > 0 Then
                dt.Rows(0).Item(dc.ColumnName) = data.Campos(dc.ColumnName)
            End If
        Next
        ' The ID is assigned here, overwriting any IDPedidoEDI copied from the parsed fields.
        dt.Rows(0).Item("IDPedidoEDI") = AdminData.GetAutoNumeric
        If Length(dt.Rows(0).Item("PedidoCliente")) > 0 AndAlso Length(dt.Rows(0).Item("IDCliente")) > 0 Then
            Dim dtPrograma As DataTable
            Dim f As New Filter
            f.Add(New StringFilterItem("ProgramaCliente", dt.Rows(0).Item("PedidoCliente")))
            f.Add(New StringFilterItem("IDCliente", dt.Rows(0).Item("IDCliente")))
            dtPrograma = New ProgramaCabecera().Filter(f)
            If Not dtPrograma Is Nothing AndAlso dtPrograma.Rows.Count > 0 Then
                dt.Rows(0).Item("IDPrograma") = dtPrograma.Rows(0).Item("IDPrograma")
                dt.Rows(0).Item("IDPedido") = dtPrograma.Rows(0).Item("IDPedido")
            End If
        End If


        oPVC.Update(dt)


    End Sub

    ''' <summary>
    ''' Overwrites the Texto of the first header that has the line's ClaveEDI, including any Texto
    ''' the external layout had already filled. A key with no saved header is ignored without an
    ''' error.
    ''' </summary>
    <Task()> Public Shared Sub FicheroPVCabeceraObservaciones(ByVal Linea As String, ByVal services As ServiceProvider)
        Dim oDatosLineas As dataEDIPedidoVentaCabeceraObservaciones
        Dim dtPVC As DataTable

        If Length(Linea) > 0 Then
            'Lamada a la funcion de parseo del fichero
            oDatosLineas = ProcessServer.ExecuteTask(Of String, dataEDIPedidoVentaCabeceraObservaciones)(AddressOf AplicarFormatoPedidoVentaCabeceraObservaciones, Linea, services)
            dtPVC = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("ClaveEDI", oDatosLineas.ClaveEDI))

            If Not IsNothing(dtPVC) AndAlso dtPVC.Rows.Count > 0 Then
                dtPVC.Rows(0).Item("Texto") = oDatosLineas.Texto
                UpdateTable(dtPVC)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Layout is an 8-character key followed by 70 characters of text, so lines shorter than 78
    ''' characters make Substring throw.
    ''' </summary>
    <Task()> Public Shared Function AplicarFormatoPedidoVentaCabeceraObservaciones(ByVal cadena As String, ByVal services As ServiceProvider) As dataEDIPedidoVentaCabeceraObservaciones
        Dim data As New dataEDIPedidoVentaCabeceraObservaciones

        data.ClaveEDI = Trim(cadena.Substring(0, 8))
        data.Texto = Trim(cadena.Substring(8, 70))

        Return data
    End Function

    ''' <summary>
    ''' Pairs a source table with the history table that CopiaDatatable appends to.
    ''' </summary>
    <Serializable()> _
    Public Class dataCopiaDatatable
        Public dt As DataTable
        Public dtHistorico As DataTable
        Public Sub New(ByVal dt As DataTable, ByVal dtHistorico As DataTable)
            Me.dt = dt
            Me.dtHistorico = dtHistorico
        End Sub
    End Class

    ''' <summary>
    ''' Reads the headers returned by Filter with a Nothing criterion. For each one, the four views
    ''' are read filtered by its IDPedidoEDI, and their rows are added to four new history tables.
    ''' These tables build up in memory across all headers and are saved once, after the loop.
    ''' </summary>
    <Task()> Public Shared Sub UpdateHistoricos(ByVal data As Object, ByVal services As ServiceProvider)
        Dim dtPVC As DataTable
        Dim dtHistoricoPVC As DataTable
        Dim dtHistoricoPVL As DataTable
        Dim dtHistoricoPP As DataTable
        Dim dtHistoricoPedido As DataTable
        dtPVC = New EDIPedidoVentaCabecera().Filter(CStr(Nothing))
        If Not dtPVC Is Nothing AndAlso dtPVC.Rows.Count > 0 Then
            dtHistoricoPVC = New EDIHistoricoCabecera().AddNew
            dtHistoricoPVL = New EDIHistoricoLinea().AddNew
            dtHistoricoPP = New EDIHistoricoPrograma().AddNew
            dtHistoricoPedido = New EDIHistoricoPedido().AddNew
            For Each dr As DataRow In dtPVC.Select

                Dim f As New Filter
                f.Add(New NumberFilterItem("IDPedidoEDI", dr.Item("IDPedidoEDI")))

                Dim dt As DataTable = AdminData.GetData("vEDIHistoricoCabecera", f)
                Dim dataCopia As New dataCopiaDatatable(dt, dtHistoricoPVC)
                ' The history table is reassigned from the task result, and the next header's copy
                ' appends to it.
                dtHistoricoPVC = ProcessServer.ExecuteTask(Of dataCopiaDatatable, DataTable)(AddressOf CopiaDatatable, dataCopia, services)

                dt = AdminData.GetData("vEDIHistoricoLinea", f)
                dataCopia = New dataCopiaDatatable(dt, dtHistoricoPVL)
                dtHistoricoPVL = ProcessServer.ExecuteTask(Of dataCopiaDatatable, DataTable)(AddressOf CopiaDatatable, dataCopia, services)

                dt = AdminData.GetData("vCTLCIHistoricoPrograma", f, , "IDPedidoEDI")
                Dim dataCopiaP As New dataCopiaDatatable(dt, dtHistoricoPP)
                dtHistoricoPP = ProcessServer.ExecuteTask(Of dataCopiaDatatable, DataTable)(AddressOf CopiaDatatable, dataCopiaP, services)

                dt = AdminData.GetData("vCTLCIHistoricoPedido", f, , "IDPedidoEDI")
                Dim dataCopiaPD As New dataCopiaDatatable(dt, dtHistoricoPedido)
                dtHistoricoPedido = ProcessServer.ExecuteTask(Of dataCopiaDatatable, DataTable)(AddressOf CopiaDatatable, dataCopiaPD, services)

            Next

            ' Tables that received no rows are skipped, so no empty update is sent.
            If dtHistoricoPVC.Rows.Count > 0 Then UpdateTable(dtHistoricoPVC)
            If dtHistoricoPVL.Rows.Count > 0 Then UpdateTable(dtHistoricoPVL)
            If dtHistoricoPP.Rows.Count > 0 Then UpdateTable(dtHistoricoPP)
            If dtHistoricoPedido.Rows.Count > 0 Then UpdateTable(dtHistoricoPedido)

        End If

    End Sub

    ''' <summary>
    ''' Each source row becomes a new row of the history table, copying only the columns whose names
    ''' exist in both tables. For example, source columns A, B, C and target columns A, C, D give a
    ''' row with A and C copied and D left at its default. If either table is Nothing, the target is
    ''' returned unchanged.
    ''' </summary>
    <Task()> Public Shared Function CopiaDatatable(ByVal data As dataCopiaDatatable, ByVal services As ServiceProvider) As DataTable
        Dim drNuevo As DataRow
        Dim drActual As DataRow
        Dim dcActual As DataColumn
        If Not data.dt Is Nothing And Not data.dtHistorico Is Nothing Then
            For Each drActual In data.dt.Rows

                drNuevo = data.dtHistorico.NewRow

                For Each dcActual In data.dt.Columns

                    If data.dtHistorico.Columns.Contains(dcActual.ColumnName) Then
                        drNuevo(dcActual.ColumnName) = drActual(dcActual.ColumnName)
                    End If
                Next
                data.dtHistorico.Rows.Add(drNuevo)
            Next
        End If
        Return data.dtHistorico

    End Function

    ''' <summary>
    ''' Plain SQL that bypasses the business tasks. Rows with Mantener equal to 0 are deleted; rows
    ''' where it is NULL do not satisfy the condition and stay. The lines table is not touched by
    ''' this statement.
    ''' </summary>
    <Task()> Public Shared Sub DeleteAll(ByVal data As Object, ByVal services As ServiceProvider)
        Dim strSQL As String
        strSQL = "DELETE FROM tbEDIPedidoVentaCabecera WHERE Mantener=0"
        AdminData.Execute(strSQL, ExecuteCommand.ExecuteNonQuery)
    End Sub

#End Region

End Class
