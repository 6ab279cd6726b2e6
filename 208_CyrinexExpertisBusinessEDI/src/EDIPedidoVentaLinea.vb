' Turns fixed-width EDI sales order line records into rows of tbEDIPedidoVentaLinea and updates
' each line's order header. GetFicheroPVLinea drives the run: it sends each record to
' FicheroPVLinea, which parses it with the Expertis or Externo layout, keeps only records whose
' ClaveEDI is a key of the shared args, resolves the article and collects errors in ValidarDatos,
' then stores the row with ADDEdiPVLinea. Observation records are handled after all lines, because
' they overwrite Texto on rows already stored. ValidarDatos passes the error kind to EscribirError
' by registering it in the ServiceProvider, and EscribirError reads it back, so the registration
' must come right before each call. Option Compare Text makes the file's plain string comparisons
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Business entity over tbEDIPedidoVentaLinea whose shared tasks import, validate and store EDI
''' order lines.
''' </summary>
Public Class EDIPedidoVentaLinea
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name given to the base constructor; DeleteAll empties this same table.
    ''' </summary>
    Private Const cnEntidad As String = "tbEDIPedidoVentaLinea"

#Region " Constructor "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

    ''' <summary>
    ''' Base update tasks are registered first, so AsignarValoresVacios runs after them on each
    ''' saved row.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

#Region " Funciones "
    ''' <summary>
    ''' Only added or modified rows with an empty IDLineaPedido get a new autonumeric value. Rows
    ''' that already have an ID keep it, and unchanged or deleted rows are skipped.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If (data.RowState = DataRowState.Added _
                Or data.RowState = DataRowState.Modified) _
                    AndAlso Length(data("IDLineaPedido")) = 0 Then
            data("IDLineaPedido") = AdminData.GetAutoNumeric()
        End If
    End Sub

    ''' <summary>
    ''' Expertis layout with fixed offsets: ClaveEDI is chars 0–7, ClaveLineaEDI chars 8–15, and so
    ''' on up to Texto at 572–641. A record shorter than 642 characters makes Substring throw. Text
    ''' fields are trimmed, while dates and numbers go through the General helpers.
    ''' </summary>
    <Task()> Public Shared Function LeerFormatoEDIExpertis(ByVal data As dataFicheroLinea, ByVal services As ServiceProvider) As dataEDIPedidoVentaLinea
        Dim lin As String
        lin = data.Linea

        Dim oPVL As New dataEDIPedidoVentaLinea()

        oPVL.Campos("ClaveEDI") = Trim(lin.Substring(0, 8))
        oPVL.Campos("ClaveLineaEDI") = Trim(lin.Substring(8, 8))
        oPVL.Campos("IDAlmacen") = Trim(lin.Substring(16, 10))
        oPVL.Campos("RefCliente") = Trim(lin.Substring(26, 50))
        oPVL.Campos("RefEAN") = Trim(lin.Substring(76, 17))
        oPVL.Campos("DUN14") = Trim(lin.Substring(93, 17))
        oPVL.Campos("Revision") = Trim(lin.Substring(110, 25))
        oPVL.Campos("DescRefCliente") = Trim(lin.Substring(135, 300))
        ' Date is 10 characters at offset 435; QProgramada, Precio and Factor are each 24
        ' characters.
        oPVL.Campos("FechaEntrega") = General.GetFecha(lin.Substring(435, 10))
        oPVL.Campos("QProgramada") = General.GetNumerico(lin.Substring(445, 24))
        oPVL.Campos("IDEstadoEDI") = Trim(lin.Substring(469, 3))
        oPVL.Campos("IDUDMedida") = Trim(lin.Substring(472, 2))
        oPVL.Campos("Precio") = General.GetNumerico(lin.Substring(474, 24))
        oPVL.Campos("Factor") = General.GetNumerico(lin.Substring(498, 24))
        oPVL.Campos("Muelle") = Trim(lin.Substring(522, 25))
        oPVL.Campos("PuntoDescarga") = Trim(lin.Substring(547, 25))
        oPVL.Campos("Texto") = Trim(lin.Substring(572, 70))

        Return oPVL
    End Function

    ''' <summary>
    ''' Externo layout: it has no IDAlmacen, Revision or IDEstadoEDI, but adds IDArticulo and
    ''' IDTipoIva. ClaveLineaEDI is 5 characters here against 8 in the Expertis layout, and the date
    ''' takes 12 characters. A record needs at least 361 characters (336 + 25).
    ''' </summary>
    <Task()> Public Shared Function LeerFormatoEDIExterno(ByVal data As dataFicheroLinea, ByVal services As ServiceProvider) As dataEDIPedidoVentaLinea
        Dim lin As String
        lin = data.Linea

        Dim oPVL As New dataEDIPedidoVentaLinea()

        oPVL.Campos("ClaveEDI") = Trim(lin.Substring(0, 8))
        oPVL.Campos("ClaveLineaEDI") = Trim(lin.Substring(8, 5))
        oPVL.Campos("RefEAN") = Trim(lin.Substring(13, 17))
        oPVL.Campos("DUN14") = Trim(lin.Substring(30, 14))
        oPVL.Campos("RefCliente") = Trim(lin.Substring(44, 35))
        oPVL.Campos("IDArticulo") = Trim(lin.Substring(79, 35))
        oPVL.Campos("DescRefCliente") = Trim(lin.Substring(114, 35))
        oPVL.Campos("QProgramada") = General.GetNumerico(lin.Substring(149, 15))
        oPVL.Campos("IDUDMedida") = Trim(lin.Substring(164, 3))
        oPVL.Campos("Factor") = General.GetNumerico(lin.Substring(167, 15))
        oPVL.Campos("FechaEntrega") = General.GetFecha(lin.Substring(182, 12))
        oPVL.Campos("Precio") = General.GetNumerico(lin.Substring(194, 15))
        oPVL.Campos("IDTipoIva") = Trim(lin.Substring(209, 3))
        oPVL.Campos("Texto") = Trim(lin.Substring(212, 100))
        oPVL.Campos("Muelle") = Trim(lin.Substring(312, 25))
        oPVL.Campos("PuntoDescarga") = Trim(lin.Substring(336, 25))

        Return oPVL
    End Function

    ''' <summary>
    ''' Returns True if any record came back flagged. The flag is never reset, so every record is
    ''' still processed after the first error. If LineasEDI or args is Nothing, nothing is processed
    ''' and False is returned. Observations run only when args exists, and only after all lines.
    ''' </summary>
    <Task()> Public Shared Function GetFicheroPVLinea(ByVal LIN As FicherosLineas, ByVal services As ServiceProvider) As Boolean
        Dim Error_Dato As Boolean
        If Not LIN.LineasEDI Is Nothing Then
            Dim args As SortedList = LIN.args
            If Not args Is Nothing Then
                For Each row As String In LIN.LineasEDI
                    ' Each record is wrapped together with the shared args list and the file
                    ' format, which FicheroPVLinea uses to choose the layout.
                    Dim data As New dataFicheroLinea(row, args, LIN.formato)
                    If ProcessServer.ExecuteTask(Of dataFicheroLinea, Boolean)(AddressOf FicheroPVLinea, data, services) = True Then Error_Dato = True
                Next
                If Not LIN.LineasObservaciones Is Nothing Then
                    For Each Linea As String In LIN.LineasObservaciones
                        ProcessServer.ExecuteTask(Of String)(AddressOf FicheroPVLineaObservaciones, Linea, services)
                    Next
                End If
            End If
        End If
        Return Error_Dato
    End Function

    ''' <summary>
    ''' An empty record, or a format other than Expertis or Externo (oDP stays Nothing), returns
    ''' True. A parsed record whose ClaveEDI is not a key of args is dropped silently and returns
    ''' False. Otherwise the result is what ValidarDatos returned.
    ''' </summary>
    <Task()> Public Shared Function FicheroPVLinea(ByVal data As dataFicheroLinea, ByVal services As ServiceProvider) As Boolean
        Dim Datos_Error As Boolean

        If Len(data.Linea) > 0 Then
            Dim oDP As dataEDIPedidoVentaLinea = Nothing

            Select Case CType(data.formato, enumFormatosEDI)
                Case enumFormatosEDI.Expertis
                    oDP = ProcessServer.ExecuteTask(Of dataFicheroLinea, dataEDIPedidoVentaLinea)(AddressOf LeerFormatoEDIExpertis, data, services)
                Case enumFormatosEDI.Externo
                    oDP = ProcessServer.ExecuteTask(Of dataFicheroLinea, dataEDIPedidoVentaLinea)(AddressOf LeerFormatoEDIExterno, data, services)
            End Select

            If Not oDP Is Nothing Then
                ' args is a SortedList, so Contains tests its keys; only orders listed there are
                ' imported.
                If data.args.Contains(oDP.Campos("ClaveEDI")) Then
                    Dim Error_Dato As Boolean = ProcessServer.ExecuteTask(Of dataEDIPedidoVentaLinea, Boolean)(AddressOf ValidarDatos, oDP, services)
                    ' The row is stored even when validation found errors; those errors travel in
                    ' the Errores field.
                    ProcessServer.ExecuteTask(Of dataEDIPedidoVentaLinea)(AddressOf ADDEdiPVLinea, oDP, services)

                    Datos_Error = Error_Dato
                End If
            Else
                Datos_Error = True 'Formato incorrecto
            End If
        Else
            Datos_Error = True
        End If
        Return Datos_Error
    End Function

    ''' <summary>
    ''' Looks up the header by ClaveEDI. If none is found, no article lookup runs and only the final
    ''' DescArticulo step applies. The method returns True when Errores ends up non-empty, which can
    ''' include errors copied from the header.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatos(ByVal data As dataEDIPedidoVentaLinea, ByVal services As ServiceProvider) As Boolean
        Dim tablaCCabe As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("ClaveEDI", data.Campos("ClaveEDI")))
        If Not IsNothing(tablaCCabe) AndAlso tablaCCabe.Rows.Count > 0 Then

            ' Stays empty when the header has no consignee, and the consignee lookups below then
            ' filter on an empty value.
            Dim oConsignatario As String = String.Empty
            If Length(tablaCCabe.Rows(0)("IDConsignatario")) > 0 Then
                oConsignatario = tablaCCabe.Rows(0)("IDConsignatario")
            End If
            If Length(tablaCCabe.Rows(0)("Errores")) > 0 Then
                data.Campos("Errores") = tablaCCabe.Rows(0)("Errores")
            End If

            'Necesitaremos el IDCliente para buscar artículos de cliente
            If Length(tablaCCabe.Rows(0)("IDCliente")) > 0 Then data.Campos("IDCliente") = tablaCCabe.Rows(0)("IDCliente")

            'Comprueba que le proceso del pedido no ha Fallado
            If Length(data.Campos("IDEstadoEDI")) = 0 AndAlso IsNumeric(tablaCCabe.Rows(0)("Estado")) Then data.Campos("IDEstadoEDI") = tablaCCabe.Rows(0)("Estado")

            ' ADDEdiPVLinea later reloads the header by this key.
            data.Campos("IDPedidoEDI") = tablaCCabe.Rows(0)("IDPedidoEDI")

            '--------------------- INFO ARTÍCULO ------------------------------

            Dim tablaArticulo As DataTable
            Dim odtArticulo As Articulo = New Articulo
            Dim oArtCliente As New ArticuloCliente
            Dim filtro As Filter, tArticuloCliente As DataTable

            ' A sent IDArticulo that does not exist is cleared, so the lookup chain below runs as
            ' if no article had been sent.
            If Length(data.Campos("IDArticulo")) > 0 Then
                tablaArticulo = odtArticulo.SelOnPrimaryKey(data.Campos("IDArticulo"))
                If tablaArticulo Is Nothing OrElse tablaArticulo.Rows.Count = 0 Then
                    data.Campos("IDArticulo") = String.Empty
                Else
                    data.Campos("DescArticulo") = tablaArticulo.Rows(0)("DescArticulo") & String.Empty
                End If
            End If

            ' Lookup order, first match wins: customer article by RefCliente, then customer
            ' article with RefEAN as CodigoEDI, then with DUN14, then the consignee view with
            ' RefEAN and then DUN14, and finally the article CodigoBarras with RefEAN and then
            ' DUN14.
            If Length(data.Campos("IDArticulo")) = 0 Then
                'Si no se envia el Artículo se busca mediante la Referencia Cliente
                If Length(data.Campos("RefCliente")) > 0 Then
                    filtro = New Filter
                    filtro.Add(New StringFilterItem("IDCliente", data.Campos("IDCliente")))
                    filtro.Add(New StringFilterItem("RefCliente", data.Campos("RefCliente")))
                    tArticuloCliente = oArtCliente.Filter(filtro)
                    If Not tArticuloCliente Is Nothing AndAlso tArticuloCliente.Rows.Count > 0 Then
                        data.Campos("IDArticulo") = tArticuloCliente.Rows(0)("IDArticulo")
                    End If
                End If
                ' If RefEAN is empty, the FaltaRefEAN error is written even when DUN14 is filled,
                ' because the DUN14 lookups sit inside this RefEAN branch.
                If Length(data.Campos("IDArticulo")) = 0 Then
                    'Si no se envia el Artículo se busca mediante el RefEan
                    If Length(data.Campos("RefEAN")) > 0 Then
                        filtro = New Filter
                        filtro.Add(New StringFilterItem("IDCliente", data.Campos("IDCliente")))
                        filtro.Add(New StringFilterItem("CodigoEDI", data.Campos("RefEAN")))
                        Dim tArticuloCliente2 As DataTable = oArtCliente.Filter(filtro)
                        If tArticuloCliente2.Rows.Count > 0 Then data.Campos("IDArticulo") = tArticuloCliente2.Rows(0)("IDArticulo")
                        If tArticuloCliente2.Rows.Count = 0 AndAlso Length(data.Campos("DUN14")) > 0 Then
                            filtro.Clear()
                            filtro.Add(New StringFilterItem("IDCliente", data.Campos("IDCliente")))
                            filtro.Add(New StringFilterItem("CodigoEDI", data.Campos("DUN14")))
                            tArticuloCliente2 = oArtCliente.Filter(filtro)
                            If tArticuloCliente2.Rows.Count = 0 Then
                                'Si el dato de tArticuloCliente2 = nothing se envia a tratamiento de excepciones.
                            Else
                                data.Campos("IDArticulo") = tArticuloCliente2.Rows(0)("IDArticulo")
                            End If
                        End If

                        ' Reached only when neither customer-article lookup matched. The next
                        ' lookups use the consignee view instead of the customer.
                        If Length(data.Campos("IDArticulo")) = 0 Then
                            'Busca referencia del consignatario y si no del cliente
                            filtro.Clear()
                            filtro.Add(New StringFilterItem("IDConsignatario", oConsignatario))
                            filtro.Add(New StringFilterItem("CodigoEDI", data.Campos("RefEAN")))
                            ' vAuxClienteArticuloCliente is matched by consignee and EDI code
                            ' rather than by customer.
                            tArticuloCliente2 = AdminData.GetData("vAuxClienteArticuloCliente", filtro)
                            If tArticuloCliente2.Rows.Count = 0 Then
                                If Length(data.Campos("DUN14")) > 0 Then
                                    filtro.Clear()
                                    filtro.Add(New StringFilterItem("IDConsignatario", oConsignatario))
                                    filtro.Add(New StringFilterItem("CodigoEDI", data.Campos("DUN14")))
                                    tArticuloCliente2 = New DataEngine().Filter("vAuxClienteArticuloCliente", filtro)

                                    If tArticuloCliente2.Rows.Count = 0 Then
                                        Dim Direcarticulo As DataTable
                                        Direcarticulo = odtArticulo.Filter(New StringFilterItem("CodigoBarras", data.Campos("RefEAN")))
                                        If Direcarticulo.Rows.Count = 0 Then
                                            Direcarticulo = odtArticulo.Filter(New StringFilterItem("CodigoBarras", data.Campos("DUN14")))
                                            If IsNothing(Direcarticulo) OrElse Direcarticulo.Rows.Count = 0 Then
                                                ' The error kind is stored in services so that
                                                ' EscribirError can read it. On this path the
                                                ' message is appended after any errors copied from
                                                ' the header.
                                                services.RegisterService(TipoErrorDatosEDILineas.ArticuloPedido, GetType(TipoErrorDatosEDILineas))
                                                ProcessServer.ExecuteTask(Of dataEDIPedidoVentaLinea)(AddressOf EscribirError, data, services)
                                            Else
                                                ' When any later fallback finds the article, Errores
                                                ' is set to Nothing. This also drops errors copied
                                                ' from the header, so the line then returns False.
                                                data.Campos("Errores") = Nothing
                                                data.Campos("IDArticulo") = Direcarticulo.Rows(0)("IDArticulo")
                                                data.Campos("DescArticulo") = Direcarticulo.Rows(0)("DescArticulo") & String.Empty
                                            End If
                                        Else
                                            data.Campos("Errores") = Nothing
                                            data.Campos("IDArticulo") = Direcarticulo.Rows(0)("IDArticulo")
                                            data.Campos("DescArticulo") = Direcarticulo.Rows(0)("DescArticulo") & String.Empty
                                        End If
                                    Else
                                        data.Campos("Errores") = Nothing
                                        data.Campos("IDArticulo") = tArticuloCliente2.Rows(0)("IDArticulo")
                                    End If
                                Else
                                    ' Here DUN14 is empty, so only the RefEAN barcode is tried.
                                    Dim Direcarticulo As DataTable = odtArticulo.Filter(New StringFilterItem("CodigoBarras", data.Campos("RefEAN")))
                                    If Not IsNothing(Direcarticulo) AndAlso Direcarticulo.Rows.Count > 0 Then
                                        data.Campos("Errores") = Nothing
                                        data.Campos("IDArticulo") = Direcarticulo.Rows(0)("IDArticulo")
                                        data.Campos("DescArticulo") = Direcarticulo.Rows(0)("DescArticulo") & String.Empty
                                    Else
                                        ' Errores is cleared before writing ArticuloCliente, so
                                        ' this line carries only that one message and none of the
                                        ' header's errors.
                                        data.Campos("Errores") = Nothing
                                        services.RegisterService(TipoErrorDatosEDILineas.ArticuloCliente, GetType(TipoErrorDatosEDILineas))
                                        ProcessServer.ExecuteTask(Of dataEDIPedidoVentaLinea)(AddressOf EscribirError, data, services)
                                    End If
                                End If
                            Else
                                data.Campos("Errores") = Nothing
                                data.Campos("IDArticulo") = tArticuloCliente2.Rows(0)("IDArticulo")
                            End If
                        Else
                            ' An article found through the customer-article tables by RefEAN or
                            ' DUN14 also clears Errores. An article found by RefCliente does not,
                            ' so the header's errors stay on the line in that case.
                            data.Campos("Errores") = Nothing
                        End If

                    Else
                        ' No article could be found and there is no RefEAN to search with.
                        services.RegisterService(TipoErrorDatosEDILineas.FaltaRefEAN, GetType(TipoErrorDatosEDILineas))
                        ProcessServer.ExecuteTask(Of dataEDIPedidoVentaLinea)(AddressOf EscribirError, data, services)
                    End If
                End If
            End If

        End If

        ' The customer-article tables and the consignee view return only IDArticulo, so the
        ' description is filled in here from Articulo.
        If Length(data.Campos("DescArticulo")) = 0 AndAlso Length(data.Campos("IDArticulo")) > 0 Then
            Dim infoArticulo As Articulo = New Articulo
            Dim tInfoArticulo As DataTable = infoArticulo.SelOnPrimaryKey(data.Campos("IDArticulo"))
            If tInfoArticulo.Rows.Count > 0 Then
                data.Campos("DescArticulo") = tInfoArticulo.Rows(0)("DescArticulo") & String.Empty
            End If
        End If

        Return Length(data.Campos("Errores")) > 0
    End Function

    ''' <summary>
    ''' Builds on the current Errores text. AppendLine adds the message directly after it and then a
    ''' line break. For example, Errores "A" becomes "A" + message + CRLF. A type other than the
    ''' three listed leaves the text unchanged.
    ''' </summary>
    <Task()> Public Shared Sub EscribirError(ByVal data As dataEDIPedidoVentaLinea, ByVal services As ServiceProvider)
        Dim buffer As StringBuilder
        If Length(data.Campos("Errores")) > 0 Then
            buffer = New StringBuilder(data.Campos("Errores").ToString)
        Else
            buffer = New StringBuilder
        End If

        ' Reads back the value that ValidarDatos registered under the TipoErrorDatosEDILineas
        ' type.
        Dim type As TipoErrorDatosEDILineas = CInt(services.GetService(GetType(TipoErrorDatosEDILineas)))
        Select Case type
            Case TipoErrorDatosEDILineas.ArticuloCliente
                buffer.AppendLine(String.Format("El Artículo '{0}' del Cliente '{1}' no existe en Expertis.", data.Campos("DescRefCliente"), data.Campos("IDCliente")))
            Case TipoErrorDatosEDILineas.FaltaRefEAN
                buffer.AppendLine(String.Format("Falta especificar RefEAN en el fichero del Pedido EDI {0}.", data.Campos("IDPedidoEDI")))
            Case TipoErrorDatosEDILineas.ArticuloPedido
                buffer.AppendLine(String.Format("El Artículo '{0}' del Pedido {1} no existe en Expertis.", data.Campos("DescRefCliente"), data.Campos("IDPedidoEDI")))
        End Select

        data.Campos("Errores") = buffer.ToString
    End Sub

    ''' <summary>
    ''' Creates one new row through AddNewForm and copies into it only the non-empty Campos values
    ''' whose key matches a column name. Empty values keep the defaults of the new row. The header
    ''' is saved before the line.
    ''' </summary>
    <Task()> Public Shared Sub ADDEdiPVLinea(ByVal data As dataEDIPedidoVentaLinea, ByVal services As ServiceProvider)
        Dim odt As New EDIPedidoVentaLinea
        Dim dt As DataTable
        Dim ocol As DataTable
        dt = odt.AddNewForm
        For Each Col As DataColumn In dt.Columns
            If data.Campos.ContainsKey(Col.ColumnName) _
                    AndAlso Length(data.Campos(Col.ColumnName)) > 0 Then
                dt.Rows(0)(Col.ColumnName) = data.Campos(Col.ColumnName)
            End If
        Next

        ' Set here, so AsignarValoresVacios leaves it as it is when the row is saved.
        dt.Rows(0)("IDLineaPedido") = AdminData.GetAutoNumeric()
        dt.Rows(0)("Procesar") = True

        Dim odtCa As New EDIPedidoVentaCabecera
        ocol = odtCa.SelOnPrimaryKey(data.Campos("IDPedidoEDI"))
        ocol.Rows(0)("IDArticulo") = data.Campos("IDArticulo")
        ' A line whose delivery date equals Date.MinValue takes the header's delivery date.
        If dt.Rows(0)("FechaEntrega") = Date.MinValue Then dt.Rows(0)("FechaEntrega") = ocol.Rows(0)("FechaEntrega")
        ' Runs only while the header has no program but does have a customer. The first active EDI
        ' program for customer and article sets IDPedido and IDPrograma on the header. Once it is
        ' set, later lines of the same order skip this search.
        If Length(ocol.Rows(0)("IDPrograma")) = 0 AndAlso Length(ocol.Rows(0)("IDCliente")) > 0 Then
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDCliente", ocol.Rows(0)("IDCliente")))
            filtro.Add(New StringFilterItem("IDArticulo", data.Campos("IDArticulo")))
            filtro.Add(New BooleanFilterItem("Activo", True))
            filtro.Add(New BooleanFilterItem("EDI", True))
            Dim busquedatPrograma As DataTable = New ProgramaCabecera().Filter(filtro)
            If Not busquedatPrograma Is Nothing AndAlso busquedatPrograma.Rows.Count > 0 Then
                ocol.Rows(0)("IDPedido") = busquedatPrograma.Rows(0)("IDPedido")
                ocol.Rows(0)("IDPrograma") = busquedatPrograma.Rows(0)("IDPrograma")
            End If
        End If

        ' Line errors are appended to the header's existing errors with a CRLF between them,
        ' never replacing them. The header's errors that the line copied are not appended again.
        If Length(data.Campos("Errores")) > 0 Then
            If Length(ocol.Rows(0)("Errores")) > 0 Then
                Dim erroresLinea As String = data.Campos("Errores").ToString
                ' Example: the header has "A" and the line has "A" + msg + CRLF. The copied prefix
                ' "A" is removed, so the header becomes "A" + CRLF + msg + CRLF.
                If erroresLinea.StartsWith(ocol.Rows(0)("Errores").ToString, StringComparison.Ordinal) Then erroresLinea = erroresLinea.Substring(ocol.Rows(0)("Errores").ToString.Length)
                If Length(erroresLinea) > 0 Then ocol.Rows(0)("Errores") = ocol.Rows(0)("Errores") & vbCrLf & erroresLinea
            Else
                ocol.Rows(0)("Errores") = data.Campos("Errores")
            End If
        End If
        ' Header changes (program, errors, IDArticulo) are saved first, then the new line row.
        BusinessHelper.UpdateTable(ocol)
        odt.Update(dt)
    End Sub

    ''' <summary>
    ''' Parses an observation record and puts its text into Texto of the first stored line with the
    ''' same ClaveEDI and ClaveLineaEDI. If no stored line matches, the record is ignored.
    ''' </summary>
    <Task()> Public Shared Sub FicheroPVLineaObservaciones(ByVal Linea As String, ByVal services As ServiceProvider)

        If Length(Linea) > 0 Then
            Dim oPVLO As dataEDIPedidoVentaLineaObservaciones = _
                ProcessServer.ExecuteTask(Of String, dataEDIPedidoVentaLineaObservaciones)(AddressOf AplicarFormatoPedidoVentaLineaObservaciones, Linea, services)

            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("ClaveEDI", oPVLO.ClaveEDI))
            filtro.Add(New StringFilterItem("ClaveLineaEDI", oPVLO.ClaveLineaEDI))

            Dim odtLC As DataTable = New EDIPedidoVentaLinea().Filter(filtro)

            If Not IsNothing(odtLC) AndAlso odtLC.Rows.Count > 0 Then
                odtLC.Rows(0)("Texto") = oPVLO.Texto

                BusinessHelper.UpdateTable(odtLC)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Observation layout: ClaveEDI at 0–7, ClaveLineaEDI at 8–15 and Texto at 16–85. A record
    ''' needs at least 86 characters, or Substring throws.
    ''' </summary>
    <Task()> Public Shared Function AplicarFormatoPedidoVentaLineaObservaciones(ByVal cadena As String, ByVal services As ServiceProvider) As dataEDIPedidoVentaLineaObservaciones
        Dim oPVL As New dataEDIPedidoVentaLineaObservaciones()

        oPVL.ClaveEDI = Trim(cadena.Substring(0, 8))
        oPVL.ClaveLineaEDI = Trim(cadena.Substring(8, 8))
        oPVL.Texto = Trim(cadena.Substring(16, 70))

        Return oPVL
    End Function

    ''' <summary>
    ''' Removes every row of tbEDIPedidoVentaLinea with no filter; the data argument is ignored.
    ''' </summary>
    <Task()> Public Shared Sub DeleteAll(ByVal data As Object, ByVal services As ServiceProvider)
        Dim strSQL As String
        strSQL = "DELETE FROM tbEDIPedidoVentaLinea"

        AdminData.Execute(strSQL, ExecuteCommand.ExecuteNonQuery)
    End Sub
#End Region

End Class
