' A sales invoice maintenance form that lists invoices in a grid, filters them from search
' controls, creates or removes their electronic invoice files (PDF or XML), and prints DAA reports
' for the checked invoices. The Load handler sets up enums, incoming parameters, form actions and
' the file-state combo. QueryExecuting turns the search controls into a query filter.
' QueryExecuted derives each row's Fichero state from its file paths and hides rows that do not
' match CmbFichGen. Each action works on the grid's checked records, then unchecks them and runs
' the query again, so the grid shows the new paths and states.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo.FacturacionElectronica
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Option Compare Text above makes string comparisons in this class case-insensitive, including the
''' action-name match in CheckGaiaNetParam.
''' </summary>
Public Class MntoPrintFV
#Region "Enumerado"


#End Region

#Region "Delegado"

    ''' <summary>
    ''' The signature must match FacturacionElectronica.GenerarFirmarEnviarFacturasPDF, because
    ''' FrmProgresoProceso.Start gets this delegate plus an object array whose items fill these
    ''' parameters in this order.
    ''' </summary>
    Public Delegate Sub GenerarFirmarEnviarFacturasPDF(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, ByVal IntOpcionGen As Integer, ByVal AliasInforme As String)
    ''' <summary>
    ''' Same as the PDF delegate but without AliasInforme, so the XML argument array passed to Start
    ''' has six items instead of seven.
    ''' </summary>
    Public Delegate Sub GenerarFirmarEnviarFacturaXML(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, ByVal IntOpcionGen As Integer)

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Motor - Uso del Mnto"
    Private Sub LoadEnums()

        ' The Estado column shows enumfvcEstado texts instead of raw numbers.
        EnumData.PopulateValueList("enumfvcEstado", Me.Grid.Columns("Estado"))

        ' Grid actions work on the current row: each one opens a related form filtered by that
        ' row's ID.
        Me.Grid.Actions.Add("Abrir Factura", AddressOf AbrirFactura)
        Me.Grid.Actions.Add("Abrir Cliente", AddressOf AbrirCliente)

        ' The first three columns stay visible while the grid scrolls horizontally.
        Me.Grid.FrozenColumns = 3

        ' The FacturaElectronica column and the CmbPermiso search combo share the
        ' enumPermisoFactElec list, so the value picked in CmbPermiso is the same number stored in
        ' that column.
        Me.Grid.Columns("FacturaElectronica").DropDown.SetDataBinding(EnumData.EnumView("enumPermisoFactElec"), Nothing)
        Me.CmbPermiso.DataSource = EnumData.EnumView("enumPermisoFactElec")

    End Sub

    'Privado MntoT
    Private Sub LoadParams()

        ' Params is Nothing when the form is opened without arguments; the form then waits for the
        ' user to search.
        If Not Me.Params Is Nothing Then
            Dim params As Hashtable
            params = Me.Params

            ' When a customer ID is passed in, the search is preset to it and run at once. Text is
            ' also set because QueryExecuting reads AdvCliente.Text, not Value.
            If params.ContainsKey("IDCliente") Then
                Me.AdvCliente.Value = params.Item("IDCliente")
                Me.AdvCliente.Text = params.Item("IDCliente")
                Me.Execute()
            End If
        End If

    End Sub

    Private Sub LoadFormActions()
        ' The two file actions act on checked records; the configuration action opens a dialog and
        ' does not depend on the grid.
        Me.FormActions.Add("Generación / Envío Facturas Electrónicas", AddressOf AccionGenerarFacturasElectronicas, ExpertisApp.GetIcon("outbox.ico"))
        Me.FormActions.Add("Quitar Factura Electrónica", AddressOf AccionQuitarFacturaElectronicas, ExpertisApp.GetIcon("inbox_into.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Configuración Facturas Electrónicas", AddressOf AccionConfigElec, ExpertisApp.GetIcon("server_preferences.ico"))
    End Sub

    Protected Overridable Sub AccionGenerarFacturasElectronicas()
        Dim dtCheck As DataTable = Me.Grid.CheckedRecords
        If Not dtCheck Is Nothing AndAlso dtCheck.Rows.Count > 0 Then
            ' These are the checked rows whose customer has no electronic invoice permission
            ' (Ninguno).
            Dim drFacturas() As DataRow = dtCheck.Select("FacturaElectronica = " & CInt(enumFacturaElectronica.Ninguno))
            ' The dialog opens only if at least one checked row has some permission. For example,
            ' with 3 rows checked and all 3 set to Ninguno, both counts are 3 and the warning at
            ' the end is shown.
            If drFacturas.Length() <> dtCheck.Rows.Count Then

                Dim Dlg As New FrmSelFactElec
                ' Both formats are offered (Forzar): each checked row is filtered below by its
                ' customer's permission; the dialog's TipoFichero is 0 for PDF, 1 for XML.
                Dlg.TipoPermiso = Business.BusinessEnum.enumPermisoFactElec.Forzar

                Dim drGen() As DataRow
                Dim mensaje As String
                Dim titulo As String
                Dim progresoFrm As FrmProgresoProceso
                Dim filtroTipo As Filter
                Dim filterIsNull As Filter

                If Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' For OpcionFichero 2 or higher the code checks the Email column. It stops
                    ' only when every checked row lacks an email; if some rows have one, the
                    ' process continues.
                    If Dlg.OpcionFichero >= 2 Then
                        drGen = dtCheck.Select("Email IS NULL")
                        If drGen.Length = dtCheck.Rows.Count Then
                            ExpertisApp.GenerateMessage("El/los cliente/s seleccionados no tiene/n ningún email configurado para el envío por correo electrónico.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return
                        End If
                    End If


                    ' TipoFichero 0 runs the PDF branch and 1 runs the XML branch; any other value
                    ' does nothing.
                    Select Case Dlg.TipoFichero

                        Case 0 ' PDF

                            ' Customers allowed PDF are those set to PDF only or to PDF plus XML,
                            ' so the two conditions are ORed.
                            filtroTipo = New Filter(FilterUnionOperator.Or)
                            filtroTipo.Add("FacturaElectronica", FilterOperator.Equal, enumFacturaElectronica.PDFFacturae)
                            filtroTipo.Add("FacturaElectronica", FilterOperator.Equal, enumFacturaElectronica.PDFXMLFacturae)
                            drGen = dtCheck.Select(filtroTipo.Compose(New AdoFilterComposer))

                            If drGen.Length() > 0 Then
                                ' The permission group is combined with a null DirecFacturaPDF
                                ' test, which leaves only permitted rows that still have no PDF
                                ' path.
                                filterIsNull = New Filter()
                                filterIsNull.Add(filtroTipo)
                                filterIsNull.Add(New IsNullFilterItem("DirecFacturaPDF"))

                                drGen = dtCheck.Select(filterIsNull.Compose(New AdoFilterComposer))

                                If drGen.Length > 0 Then

                                    mensaje = "La Generación de Pdfs / Gestion Doc. / Firma / Envio se está realizando."
                                    titulo = "Lanzando Generación / Firma Pdfs / Envio"
                                    progresoFrm = New FrmProgresoProceso
                                    Dim actualizar As New GenerarFirmarEnviarFacturasPDF(AddressOf Cyrinex.Expertis.Application.ERP.FactElecCorreo.FacturacionElectronica.GenerarFirmarEnviarFacturasPDF)
                                    ' The whole checked table is passed, not drGen; drGen only
                                    ' decides whether the process starts. The column names in the
                                    ' array tell the generator which fields hold the key, the mail
                                    ' address, the invoice number and the permission.
                                    progresoFrm.Start(actualizar, New Object() {dtCheck, "IDFactura", "EMail", "NFactura", "FacturaElectronica", Dlg.OpcionFichero, Dlg.AliasInforme}, mensaje, titulo)

                                    ' Unchecking and running the query again reloads the rows, so
                                    ' the new file paths and Fichero states appear.
                                    Me.UnCheckAllRecords()
                                    Me.Execute()
                                Else
                                    ExpertisApp.GenerateMessage("No se pueden generar facturas electrónicas en PDF. Todas las facturas seleccionadas ya se generaron sus ficheros PDF.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Else
                                ExpertisApp.GenerateMessage("No se pueden generar las facturas electrónicas en PDF. Ningún cliente de los registros seleccionados tiene permiso de Factura electrónica PDF.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                            End If

                        Case 1 ' XML

                            ' Same as the PDF branch, but with the XML permissions and the
                            ' DirecFacturaXML path. No report alias is passed because the delegate
                            ' has no such parameter.
                            filtroTipo = New Filter(FilterUnionOperator.Or)
                            filtroTipo.Add("FacturaElectronica", FilterOperator.Equal, enumFacturaElectronica.XMLFacturae)
                            filtroTipo.Add("FacturaElectronica", FilterOperator.Equal, enumFacturaElectronica.PDFXMLFacturae)
                            drGen = dtCheck.Select(filtroTipo.Compose(New AdoFilterComposer))

                            If drGen.Length() > 0 Then
                                filterIsNull = New Filter()
                                filterIsNull.Add(filtroTipo)
                                filterIsNull.Add(New IsNullFilterItem("DirecFacturaXML"))

                                drGen = dtCheck.Select(filterIsNull.Compose(New AdoFilterComposer))

                                If drGen.Length > 0 Then
                                    mensaje = "La Generación del XML / Gestion Doc. / Firma se está realizando."
                                    titulo = "Lanzando Generación / Firma XML"
                                    progresoFrm = New FrmProgresoProceso
                                    Dim actualizar As New GenerarFirmarEnviarFacturaXML(AddressOf Cyrinex.Expertis.Application.ERP.FactElecCorreo.FacturacionElectronica.GenerarFirmarEnviarFacturaXML)
                                    progresoFrm.Start(actualizar, New Object() {dtCheck, "IDFactura", "EMail", "NFactura", "FacturaElectronica", Dlg.OpcionFichero}, mensaje, titulo)

                                    Me.UnCheckAllRecords()
                                    Me.Execute()

                                Else
                                    ExpertisApp.GenerateMessage("No se puede generar el fichero XML Facturae. Todas las facturas seleccionadas ya se generaron sus ficheros XML.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Else
                                ExpertisApp.GenerateMessage("No se puede generar el fichero XML Facturae. El cliente de los registros seleccionados no tiene permiso de Factura Electrónica XML (Facturae).|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                            End If
                    End Select
                End If
            Else
                ExpertisApp.GenerateMessage("El/los cliente/s seleccionados no tiene/n ningún permiso de generación de facturas electrónicas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' For each checked invoice that has a file, it deletes the files on disk, removes the linked
    ''' document-management record, and then clears the electronic invoice data through business
    ''' tasks.
    ''' </summary>
    Private Sub AccionQuitarFacturaElectronicas()
        Dim dtCheck As DataTable = Me.Grid.CheckedRecords
        If Not dtCheck Is Nothing AndAlso dtCheck.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea eliminar las facturas electrónicas del/los registro/s seleccionado/s?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim drDel() As DataRow
                Dim dr As DataRow
                Dim strPathFile As String
                Dim dt As DataTable
                Dim fil As Filter
                Dim DcmDocEnt As DcmDocumentoEntidad
                Dim DcmMaestroDoc As DcmMaestroDocumento
                Dim dtDocumentosEliminar As DataTable

                ' Rows with a PDF path, an XML path or both are processed here.
                drDel = dtCheck.Select("NOT DirecFacturaPDF IS NULL OR NOT DirecFacturaXML IS NULL")
                For Each dr In drDel
                    If [Global].Length(dr("DirecFacturaPDF")) > 0 Then
                        strPathFile = dr("DirecFacturaPDF")
                        ' File.Delete does not fail when the file is already gone, but it throws
                        ' for an invalid path or a missing directory. That exception ends the
                        ' loop, and later rows are not processed.
                        File.Delete(strPathFile)
                    End If
                    If [Global].Length(dr("DirecFacturaXML")) > 0 Then
                        strPathFile = dr("DirecFacturaXML")
                        File.Delete(strPathFile)
                    End If
                    ' Links in document management are found by entity name, key field name and
                    ' key value. The invoice ID is compared as a string because that is how Valor1
                    ' is filtered.
                    fil = New Filter

                    fil.Add("Entidad", FilterOperator.Equal, "FacturaVentaCabecera")
                    fil.Add("Campo1", FilterOperator.Equal, "IDFactura")
                    fil.Add("Valor1", FilterOperator.Equal, dr("IDFactura"), FilterType.String)

                    DcmDocEnt = New DcmDocumentoEntidad
                    'no añado Delete() porque sin el DcmEliminaFileEnc no se elimina el fichero
                    dt = DcmDocEnt.Filter(fil)

                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        DcmMaestroDoc = New DcmMaestroDocumento
                        ' Only the first matching link row is used; its IDDocumento is loaded and
                        ' deleted through DcmMaestroDocumento.
                        dtDocumentosEliminar = DcmMaestroDoc.SelOnPrimaryKey(dt.Rows(0)("IDDocumento"))
                        DcmMaestroDoc.Delete(dtDocumentosEliminar)
                    End If
                    ' This runs for every row with a path, whether or not a document link was
                    ' found.
                    ExpertisApp.ExecuteTask(New Task(Of Integer)(AddressOf FacturaVentaCabecera.QuitarFacturaElectronica), dr("IDFactura"))
                    ' The XML check reads the row taken from the checked table before the tasks
                    ' ran, so it reflects the XML path the row had when it was checked.
                    If [Global].Length(dr("DirecFacturaXML")) > 0 Then ExpertisApp.ExecuteTask(New Task(Of Integer)(AddressOf FacturaVentaCabecera.QuitarFacturaElectronicaXML), dr("IDFactura"))
                Next
                ' The confirmation is shown once, after all rows are done, and then the grid is
                ' refreshed.
                ExpertisApp.GenerateMessage("Proceso Completado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AbrirFactura()
        ' IDFactura is filtered as a number here, while AbrirCliente filters IDCliente with a
        ' plain equality item.
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", Me.Grid.GetValue("IDFactura")))
    End Sub

    Private Sub AbrirCliente()
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")))
    End Sub

    Private Sub AccionConfigElec()
        Dim Frm As New FrmParamFactElec
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the four file states as a Text/Value table. The same table feeds CmbFichGen and the
    ''' grid's Fichero column, so the combo value can be compared directly with the Fichero values
    ''' set in QueryExecuted.
    ''' </summary>
    Private Sub LoadCmbEnviado()

        Dim dt As New DataTable("Fichero")
        Dim dr0 As DataRow
        Dim dr1 As DataRow
        Dim dr2 As DataRow
        Dim dr3 As DataRow

        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))

        dr0 = dt.NewRow
        dr0("Text") = "Ningun Fichero Enviado"
        dr0("Value") = enumFacturaElectronica.Ninguno

        dt.Rows.Add(dr0)

        dr1 = dt.NewRow
        dr1("Text") = "Fichero PDF Enviado"
        dr1("Value") = enumFacturaElectronica.PDFFacturae
        dt.Rows.Add(dr1)

        dr2 = dt.NewRow
        dr2("Text") = "Fichero XML Enviado"
        dr2("Value") = enumFacturaElectronica.XMLFacturae
        dt.Rows.Add(dr2)

        dr3 = dt.NewRow
        dr3("Text") = "Ambos Ficheros Enviados"
        dr3("Value") = enumFacturaElectronica.PDFXMLFacturae
        dt.Rows.Add(dr3)

        ' Marks the rows just built as unchanged before the table is bound.
        dt.AcceptChanges()

        Me.CmbFichGen.DataSource = dt

        Me.Grid.Columns("Fichero").DropDown.SetDataBinding(dt, Nothing)
    End Sub

#End Region

#Region "Eventos del Mnto"
    ' Evento que indica que se ha activado una forma
    Private Sub MntoPrintFV_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Activated fires each time the form regains focus, so the parameter is checked again on
        ' every activation.
        Me.CheckGaiaNetParam()

    End Sub

    'Comprobar parámetro GaiaNetExchange
    ' Si está a false ocultamos la opción. 
    Private Sub CheckGaiaNetParam()
        ' A new Parametro instance is created on each call to read GAIANetExchange.
        If Not New Parametro().GAIANetExchange Then
            Dim i As Integer
            ' Finds the first action with this name (case-insensitive) and hides its UI command by
            ' its IDAction key; if no action has that name, nothing changes.
            For i = 0 To Me.FormActions.Count - 1
                If Me.FormActions(i).ActionName = "Enviar Facturas Gaia Net Exchange" Then
                    Me.UiCommandManager1.Commands(Me.FormActions(i).IDAction.ToString).Visible = Janus.Windows.UI.InheritableBoolean.False
                    Exit For
                End If
            Next
        End If
    End Sub
    ' Evento que indica que se esta cargando una forma

    Protected Overridable Sub MntoPrintFV_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' DesignMode skips setup in the designer, where the data and enums are not available.
        ' LoadEnums runs before LoadParams because LoadParams may run the query right away.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadParams()
            Me.LoadFormActions()
            Me.LoadCmbEnviado()
        End If
    End Sub

    ' Evento que indica que se va a realizar la búsqueda
    Protected Overridable Sub MntoPrintFV_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Each search control adds one AND condition only when it has a value; empty controls add
        ' nothing.
        If Cyrinex.Expertis.Engine.Global.Length(AdvCliente.Text) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Text, FilterType.String)
        End If

        If Cyrinex.Expertis.Engine.Global.Length(AdvContador.Text) > 0 Then
            e.Filter.Add("IdContador", FilterOperator.Equal, AdvContador.Text, FilterType.String)
        End If

        ' The invoice range bounds are inclusive and are sent as strings; either bound can be used
        ' alone.
        If Cyrinex.Expertis.Engine.Global.Length(AdvFacturaDesde.Text) > 0 Then
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Text, FilterType.String)
        End If

        If Cyrinex.Expertis.Engine.Global.Length(AdvFacturaHasta.Text) > 0 Then
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Text, FilterType.String)
        End If

        ' Dates are inclusive on both ends and are sent with FilterType.Date.
        If Cyrinex.Expertis.Engine.Global.Length(ClbFechaDesde.Value) > 0 Then
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.Date)
        End If

        If Cyrinex.Expertis.Engine.Global.Length(ClbFechaHasta.Value) > 0 Then
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.Date)
        End If

        ' This filters on the customer's permission column, not on which files already exist; the
        ' file state is filtered later, in QueryExecuted, through CmbFichGen.
        If Cyrinex.Expertis.Engine.Global.Length(CmbPermiso.Value) > 0 Then
            e.Filter.Add("FacturaElectronica", FilterOperator.Equal, CmbPermiso.Value, FilterType.Numeric)
        End If

    End Sub

    ' Evento que indica que se ha pulsado el botón "Eliminar Filtro"
    Protected Overridable Sub MntoPrintFV_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared

        ' Both the text box and Value are cleared, because QueryExecuting reads Value and clearing
        ' only the visible text could leave an old date in use.
        Me.ClbFechaDesde.TextBox.Clear()
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaHasta.TextBox.Clear()
        Me.ClbFechaHasta.Value = Nothing

    End Sub

    ' Evento que indica que se va a realizar un informe
    Private Sub MntoPrintFV_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource

        ' The number of copies printed per record comes from each record's NumberOfCopies column.
        e.AuxiliarTableSettings.CopiesSource = "NumberOfCopies"

    End Sub

    ' Evento que indica que se va a realizar un filtro predefinido

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' The counter search only offers counters of the FacturaVentaCabecera entity.
        e.Filter.Add(New StringFilterItem("Entidad", "FacturaVentaCabecera"))
    End Sub

    ' Evento que indica que la búsqueda se ha realizado
    Private Sub MntoPrintFV_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted

        ' Fichero is worked out here on the client from the two path columns after every query. It
        ' is not read from the database.
        Dim dt As DataTable = Me.Grid.DataSource
        Dim drs() As DataRow
        Dim dr As DataRow

        drs = dt.Select()
        For Each dr In drs

            ' Example: PDF path set and XML empty skips the first two tests, then the PDF test
            ' sets PDFFacturae and the XML test leaves it unchanged.
            If [Global].Length(dr("DirecFacturaPDF")) > 0 _
            AndAlso [Global].Length(dr("DirecFacturaXML")) > 0 Then

                dr("Fichero") = enumFacturaElectronica.PDFXMLFacturae

            ElseIf [Global].Length(dr("DirecFacturaPDF")) = 0 _
            AndAlso [Global].Length(dr("DirecFacturaXML")) = 0 Then

                dr("Fichero") = enumFacturaElectronica.Ninguno

            Else

                If [Global].Length(dr("DirecFacturaPDF")) > 0 Then

                    dr("Fichero") = enumFacturaElectronica.PDFFacturae

                End If

                If [Global].Length(dr("DirecFacturaXML")) > 0 Then

                    dr("Fichero") = enumFacturaElectronica.XMLFacturae

                End If

            End If

        Next

        ' With a file state chosen, every row whose Fichero differs is removed. Choosing
        ' XMLFacturae, for example, drops rows with PDF only, both files, or none.
        If [Global].Length(Me.CmbFichGen.Value) > 0 Then

            Dim filtro As String = "Fichero <> " & CmbFichGen.Value

            Dim drArray() As DataRow = dt.Select(filtro)

            Dim drD As DataRow

            For Each drD In drArray
                'Quitar los borrados para que no salgan en la rejilla
                drD.Delete()
            Next

        End If

        ' Accepting changes commits the Fichero values and the deletions, so deleted rows are
        ' removed from the table instead of staying as pending changes.
        dt.AcceptChanges()

    End Sub

    Private Enum EnumGenFichero
        ''' <summary>
        ''' AccionGenerarFicheros
        ''' </summary>
        ''' <remarks>
        ''' enumFacturaElectronica.Ninguno = 0
        ''' GenFicheroPDF = 1
        ''' GenFicheroXML = 2
        ''' Ambos = 3
        ''' </remarks>
        Ninguno = 0
        GenFicheroPDF = 1
        GenFicheroXML = 2
        Ambos = 3
    End Enum

    ''' <summary>
    ''' For alias BDGDAAALL the normal export is cancelled. The DAAs linked to the checked invoices'
    ''' delivery notes are collected and printed through one or two DAA reports, depending on each
    ''' DAA's shipment type.
    ''' </summary>
    Private Sub MntoPrintFV_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions

        Select Case e.Alias

            Case "BDGDAAALL"

                ' The export is cancelled even when nothing is checked, so that case only shows
                ' the warning.
                e.Cancel = True

                Dim dtRecords As DataTable = Me.Grid.CheckedRecords

                If Not dtRecords Is Nothing AndAlso dtRecords.Rows.Count > 0 Then

                    Dim recordFilter500 As New Filter(FilterUnionOperator.Or)
                    Dim recordFilter525 As New Filter(FilterUnionOperator.Or)
                    ' Despite its name, this object queries delivery note headers; it is used to
                    ' read each delivery note's IDDAA.
                    Dim businessFacturaCabecera As New AlbaranVentaCabecera
                    Dim businessDaa As New BdgDAACabecera
                    Dim recordFilter As Filter
                    Dim DtResultado As DataTable
                    Dim DtAAC As DataTable
                    Dim DtDAA As DataTable

                    For Each row As DataRow In dtRecords.Select

                        recordFilter = New Filter()
                        recordFilter.Add("IDFactura", FilterOperator.Equal, row("IDFactura"))
                        ' Only invoice lines that come from a delivery note are considered.
                        recordFilter.Add(New IsNullFilterItem("IDAlbaran", False))

                        DtResultado = (New FacturaVentaLinea).Filter(recordFilter)

                        If Not DtResultado Is Nothing AndAlso DtResultado.Rows.Count > 0 Then

                            ' Lines are sorted by IDAlbaran, and consecutive repeats are skipped.
                            ' Lines from delivery notes 7, 7 and 9 lead to lookups for 7 and 9
                            ' only. The tracker restarts for each invoice, so a delivery note
                            ' shared by two invoices can add its DAA twice; in an OR filter that
                            ' still selects the same DAA.
                            Dim IDAlbaran As Integer = 0
                            For Each RowAAC As DataRow In DtResultado.Select(String.Empty, "IDAlbaran")
                                If IDAlbaran <> RowAAC("IDAlbaran") Then
                                    'Obtenemos el DAA del albarán
                                    DtAAC = businessFacturaCabecera.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, RowAAC("IDAlbaran")), "IDAlbaran", "IDDAA")

                                    ' Delivery notes without a DAA are skipped.
                                    If Not DtAAC Is Nothing AndAlso DtAAC.Rows.Count > 0 AndAlso [Global].Length(DtAAC.Rows(0)("IDDAA")) > 0 Then

                                        'Obtenemos el tipo
                                        DtDAA = businessDaa.Filter(New GuidFilterItem("IDDAA", DtAAC.Rows(0)("IDDAA")), Nothing, Nothing)

                                        If Not DtDAA Is Nothing AndAlso DtDAA.Rows.Count > 0 Then
                                            ' Export DAAs go to the BDGMODELO501 filter and
                                            ' intra-community DAAs to the BDGMODELO525 filter; any
                                            ' other type goes to neither report.
                                            Select Case CInt(DtDAA.Rows(0)("TipoEnvioDAA"))
                                                Case enumBdgTipoEnvDAA.EnvioExportacion

                                                    recordFilter500.Add(New GuidFilterItem("IDDAA", DtAAC.Rows(0)("IDDAA")))

                                                Case enumBdgTipoEnvDAA.EnvioIntraComunitario

                                                    recordFilter525.Add(New GuidFilterItem("IDDAA", DtAAC.Rows(0)("IDDAA")))

                                                Case Else
                                                    'No se crea el informe porque no tiene ningún tipo
                                            End Select
                                        End If
                                    End If

                                    IDAlbaran = CInt(RowAAC("IDAlbaran"))
                                End If

                            Next

                        End If

                    Next

                    'Impresion del informe del BDGMODELO501
                    If recordFilter500.Count > 0 Then

                        Dim Rpt500 As New Report("BDGMODELO501")
                        Rpt500.Filter.Add(recordFilter500)
                        ExpertisApp.OpenReport(Rpt500)

                    End If

                    'Impresion del informe del BDGMODELO525
                    If recordFilter525.Count > 0 Then

                        Dim Rpt525 As New Report("BDGMODELO525")
                        Rpt525.Filter.Add(recordFilter525)
                        ExpertisApp.OpenReport(Rpt525)

                    End If

                Else
                    ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

        End Select

    End Sub

#End Region

End Class
