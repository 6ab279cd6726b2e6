' Drives sales invoicing from a grid of marked delivery-note rows. Facturar filters the rows, asks
' for confirmation, and builds either a list of delivery-note header IDs or per-line quantity
' records. Each set is checked against permanent-inventory accounting before a business process
' runs. The general or auto-invoicing process returns a ResultFacturacion. Depending on the
' FacturacionSinPropuesta parameter, its log is shown at once, or a provisional proposal is shown
' first and confirmed through PrcActualizarFactura. Option Compare Text makes string comparisons
' in this module case-insensitive.
Option Compare Text
Imports System.Data
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.UI

Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses
Imports Cyrinex.Lornezo.Business.CentroGestion
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Business.Negocio
Imports Cyrinex.Lornezo.Business.BusinessEnum
Imports Cyrinex.Lornezo.Business.General

Imports Cyrinex.Lornezo.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Lornezo.Engine.UI.WinControls


Public Module General

#Region "Constantes"

    Public Const cnEntidad = "FacturaVentaCabecera"
#End Region

#Region "Enumerados"

    Public Enum IconIndex
        ExistenEntregas = 0
    End Enum

#End Region

    ''' <summary>
    ''' Runs the business task that looks up the current user's default counter, passing
    ''' ContadorEntidad.Facturas as its argument, and returns its string result unchanged.
    ''' </summary>
    Public Function LoadContadorPorDefecto() As String

        Return LornezoApp.ExecuteTask(Of Business.Negocio.CentroGestion.ContadorEntidad, String) _
         (AddressOf Business.Negocio.CentroGestion.GetContadorPredeterminadoCGestionUsuario, Business.Negocio.CentroGestion.ContadorEntidad.Facturas)

    End Function 'LoadContadorPorDefecto

    ''' <summary>
    ''' Opens the form registered as MALB, filtered to one IDAlbaran; a zero or negative ID is
    ''' ignored silently and no form opens.
    ''' </summary>
    Public Sub AbrirMntoAlbaran(ByVal intIDAlbaran As Integer)
        If intIDAlbaran > 0 Then
            LornezoApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", intIDAlbaran))
        End If
    End Sub

    ''' <summary>
    ''' Entry point for invoicing marked rows. blnAutoFacturacion chooses between invoicing whole
    ''' delivery notes and invoicing per-line quantities. DteFechaFactura defaults to Nothing, which
    ''' for DateTime is DateTime.MinValue, and is passed as is to the process data objects.
    ''' </summary>
    Public Sub Facturar(ByVal dtMarcados As DataTable, ByVal strIDContador As String, ByVal oCursor As Cursor, Optional ByVal blnAutoFacturacion As Boolean = False, Optional ByVal DteFechaFactura As DateTime = Nothing)

        Dim drMarcados As DataRow()

        Dim oFilMarcados As Filter
        oFilMarcados = New Filter

        ' In auto mode only rows with a non-zero first marked quantity take part; otherwise no
        ' condition is added to the filter.
        If blnAutoFacturacion Then oFilMarcados.Add("CantidadMarca1", FilterOperator.NotEqual, 0)

        drMarcados = dtMarcados.Select(oFilMarcados.Compose(New AdoFilterComposer))

        If Not IsNothing(drMarcados) AndAlso drMarcados.Length > 0 Then

            Cursor.Current = Cursors.WaitCursor

            If LornezoApp.GenerateMessage("Se va a proceder a la Facturación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                Dim oBE As New Cyrinex.Lornezo.Engine.BE.DataEngine
                ' True when the FacturacionSinPropuesta parameter is off; in that case the
                ' result's PropuestaFacturas is offered for acceptance before PrcActualizarFactura
                ' runs.
                Dim dFacturacionSinPropuesta As Boolean = Not (New Parametro).FacturacionSinPropuesta
                Dim oResultFact As ResultFacturacion

                If Not blnAutoFacturacion Then


                    Dim lstAlbaranesFacturar As Integer()
                    Dim oDataPrcFacturacion As dataPrcFacturacionGeneral


                    ' Collects header IDs of the marked rows. An empty result means either nothing
                    ' to invoice or a failed accounting check, which has already shown its own
                    ' message, so the sub ends without another one.
                    lstAlbaranesFacturar = AlbaranesFacturar(dtMarcados)

                    If lstAlbaranesFacturar Is Nothing OrElse lstAlbaranesFacturar.Length = 0 Then Exit Sub

                    oDataPrcFacturacion = New dataPrcFacturacionGeneral(lstAlbaranesFacturar _
                                                                        , strIDContador _
                                                                        , DteFechaFactura _
                                                                        , dFacturacionSinPropuesta)

                    oResultFact = CType(oBE.RunProcess(GetType(PrcFacturacionGeneral), oDataPrcFacturacion), ResultFacturacion)

                Else


                    Dim oDatosAutoFact As DataAutoFact()
                    Dim oDataPrcAutoFacturacion As dataPrcAutofacturacion


                    ' Builds one DataAutoFact per row with a non-zero CantidadMarca1; Nothing or
                    ' an empty array ends the sub, as in the other branch.
                    oDatosAutoFact = AlbaranesAutoFacturar(dtMarcados)

                    If oDatosAutoFact Is Nothing OrElse oDatosAutoFact.Length = 0 Then Exit Sub

                    oDataPrcAutoFacturacion = New dataPrcAutofacturacion(oDatosAutoFact _
                                                                         , strIDContador _
                                                                         , DteFechaFactura _
                                                                         , dFacturacionSinPropuesta)

                    oResultFact = CType(oBE.RunProcess(GetType(PrcAutofacturacion), oDataPrcAutoFacturacion), ResultFacturacion)

                End If

                Cursor.Current = Cursors.Default

                If dFacturacionSinPropuesta Then

                    ' A proposal with at least one row goes to the provisional form; OK runs the
                    ' update process on it and shows the resulting log.
                    If Not IsNothing(oResultFact) AndAlso Not oResultFact.PropuestaFacturas Is Nothing AndAlso oResultFact.PropuestaFacturas.Rows.Count > 0 Then

                        Dim oFrmFac As frmFacturacionProvisional = New frmFacturacionProvisional
                        Dim oDialogResult As DialogResult

                        oDialogResult = oFrmFac.AbrirFormulario(oResultFact.PropuestaFacturas)

                        If oDialogResult = Windows.Forms.DialogResult.OK Then

                            Dim oDataPrcActFactura As dataPrcActualizarFactura
                            Dim oResultFact_Act As ResultFacturacion

                            Cursor.Current = Cursors.WaitCursor

                            ' The update receives the whole first result, not only its proposal
                            ' table, tagged as a sales invoice.
                            oDataPrcActFactura = New dataPrcActualizarFactura(oResultFact, enumTipoFactura.FacturaVenta)
                            oResultFact_Act = CType(oBE.RunProcess(GetType(PrcActualizarFactura), oDataPrcActFactura), ResultFacturacion)

                            TratarLog(oResultFact_Act.Log, enumTipoDocumentoCreado.Factura, True, True)

                            Cursor.Current = Cursors.Default

                        Else

                            LornezoApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Else

                        'No se ha generado ninguna factura
                        If (Not oResultFact Is Nothing AndAlso Not oResultFact.Log Is Nothing AndAlso (oResultFact.Log.CreatedElements.Length > 0 OrElse oResultFact.Log.Errors.Length > 0)) Then

                            ' Without a proposal, the log is still shown if it recorded created
                            ' elements or errors, so failures reach the user; only a missing or
                            ' empty log gives the generic warning.
                            TratarLog(oResultFact.Log, enumTipoDocumentoCreado.Factura, True, True)

                        Else

                            LornezoApp.GenerateMessage("No se ha podido generar la Factura.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        End If

                    End If

                Else


                    ' With the parameter on, the process creates invoices directly and its log is
                    ' shown without a proposal step.
                    TratarLog(oResultFact.Log, enumTipoDocumentoCreado.Factura, True, True)

                    Cursor.Current = Cursors.Default

                End If

            Else

                LornezoApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else

            LornezoApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

    ''' <summary>
    ''' Returns the IDAlbaran of every row in the table, with duplicates kept; rows with IDAlbaran
    ''' 5, 5 and 7 give {5, 5, 7}. It returns an empty array for a missing or empty table, or when
    ''' the accounting check fails.
    ''' </summary>
    Private Function AlbaranesFacturar(ByVal dtMarcados As DataTable) As Integer()

        Dim lstAux As Integer() = New Integer() {}

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then

            Dim drAlbaran As DataRow

            For Each drAlbaran In dtMarcados.Select

                ' Starting from an empty array, UBound is -1, so each pass grows the array by one
                ' slot and writes to the new last index.
                ReDim Preserve lstAux(UBound(lstAux) + 1)
                lstAux(UBound(lstAux)) = drAlbaran("IDAlbaran")

            Next

            If lstAux.Length > 0 Then
                ' Cabeceras True makes the check filter by delivery-note header IDs.
                If Not ValidarLineasAlbaranContabilizadas(lstAux, True) Then
                    lstAux = New Integer() {}
                End If
            End If


        End If

        Return lstAux

    End Function


    ''' <summary>
    ''' Returns True unless permanent inventory management is on and the view has at least one
    ''' matching row with updated stock (EstadoStock = 1) that is not accounted (Contabilizado
    ''' &lt;&gt; 1). In that case it shows a message and returns False, and the caller discards its
    ''' list. Cabeceras chooses whether ID holds header IDs or line IDs.
    ''' </summary>
    Private Function ValidarLineasAlbaranContabilizadas(ByVal ID() As Integer, Optional ByVal Cabeceras As Boolean = False) As Boolean

        Dim blnResult As Boolean = True

        Dim oParam As New Parametro

        If Not oParam.GestionInventarioPermanente Then Return blnResult

        Dim ValoresID() As Object

        ReDim ValoresID(ID.Length - 1)

        ' The IDs are given to the filter as Objects, so the Integer array is copied into an
        ' Object array of the same length.
        ID.CopyTo(ValoresID, 0)

        Dim oFilter As New Filter

        If Cabeceras Then
            oFilter.Add(New InListFilterItem("IDAlbaran", ValoresID, FilterType.Numeric))
        Else
            oFilter.Add(New InListFilterItem("IDLineaAlbaran", ValoresID, FilterType.Numeric))
        End If

        oFilter.Add("EstadoStock", 1)
        oFilter.Add("Contabilizado", FilterOperator.NotEqual, 1)

        Dim Data As DataTable = New Cyrinex.Lornezo.Engine.BE.DataEngine().Filter("vInvPerValidarLineasAlbaranFacturar", oFilter)

        If Data.Rows.Count > 0 Then
            blnResult = False
            LornezoApp.GenerateMessage("Existen Líneas con Stock actualizado no Contabilizadas. Se cancelará el proceso.")
        End If

        Return blnResult

    End Function

    ''' <summary>
    ''' Returns Nothing for a missing or empty table, otherwise one DataAutoFact per row with a
    ''' non-zero CantidadMarca1. For example, marks 2, 0 and 3 give two records with QFacturar 2 and
    ''' 3, each with QIntAFacturar taken from its CantidadMarca2. It returns an empty array when the
    ''' line-level accounting check fails.
    ''' </summary>
    Private Function AlbaranesAutoFacturar(ByVal dtMarcados As DataTable) As DataAutoFact()

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then

            Dim drMarcados As DataRow()

            Dim oFilMarcados As Filter
            Dim oRetDatos() As DataAutoFact = New DataAutoFact() {}
            ' Declared with upper bound -1, so it starts empty; each pass resizes it to its
            ' current length, adding one slot for the line ID.
            Dim aryLineasAlbaran(-1) As Integer

            oFilMarcados = New Filter

            oFilMarcados.Add("CantidadMarca1", FilterOperator.NotEqual, 0)

            drMarcados = dtMarcados.Select(oFilMarcados.Compose(New AdoFilterComposer))

            Dim drMarcado As DataRow

            For Each drMarcado In drMarcados

                Dim oDataAutoFact As DataAutoFact = New DataAutoFact

                ReDim Preserve oRetDatos(UBound(oRetDatos) + 1)

                oDataAutoFact.IDLineaAlbaran = CInt(drMarcado("IDLineaAlbaran"))
                oDataAutoFact.QFacturar = CDbl(drMarcado("CantidadMarca1"))
                oDataAutoFact.QIntAFacturar = CDbl(drMarcado("CantidadMarca2"))

                oRetDatos(UBound(oRetDatos)) = oDataAutoFact

                'Añadir una fila a la tabla temporal
                ReDim Preserve aryLineasAlbaran(aryLineasAlbaran.Length)
                aryLineasAlbaran(aryLineasAlbaran.Length - 1) = CInt(drMarcado("IDLineaAlbaran"))

            Next drMarcado

            If aryLineasAlbaran.Length > 0 Then
                ' Called without Cabeceras, so the check filters by IDLineaAlbaran.
                If Not ValidarLineasAlbaranContabilizadas(aryLineasAlbaran) Then
                    oRetDatos = New DataAutoFact() {}
                End If
            End If

            Return oRetDatos
        End If

        Return Nothing

    End Function

End Module 'General
