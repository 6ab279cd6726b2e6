' Windows form that runs a treasury cash-flow simulation over a date range, shows the resulting
' movements with a running balance beside the own-bank balances, and lets the user filter,
' annotate, save and reload them. CalcularSimulacion asks the business layer for a DataTable kept
' in mdtSimulacion. ConsultaInteractivaSimulacion then composes the on-screen filters, writes the
' cumulative balance and binds a DataView, and CargarDescripcionesSituacion fills status texts
' through that view, so these three must run in that order. Saving writes mdtSimulacion and
' mdtSaldosBancosPropios into one XML DataSet with its schema, and opening reads both tables back
' under the same names. Printing relies on two base-class events: SetReportDesignObjects asks for
' four periods and a continue flag, and SetReportDataSource reads them to build the report data.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAConstants
Imports System.ComponentModel

Imports Cyrinex.Expertis.Business.Negocio.SimulacionTesoreria
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI


Public Class CISimulacionTesoreria
    Inherits CIMntoBase

    ''' <summary>
    ''' Simulation result, either calculated or loaded from a file; the filter, save, row-edit and
    ''' status-text methods all work on this same table.
    ''' </summary>
    Public mdtSimulacion As DataTable
    ''' <summary>
    ''' Own-bank balances as of today, loaded on form load or replaced from a saved file, and bound
    ''' to the balances grid.
    ''' </summary>
    Public mdtSaldosBancosPropios As DataTable
    ''' <summary>
    ''' Extension appended to save and open file names when the chosen name does not already contain
    ''' it.
    ''' </summary>
    Public cnEXT_FICHERO As String = ".xml"
    ''' <summary>
    ''' Path chosen in the save dialog, or empty when the dialog is cancelled; an empty value skips
    ''' the write.
    ''' </summary>
    Public mstrFicheroSave As String
    Public mstrFicheroOpen As String
    ''' <summary>
    ''' Report aliases that SetReportDataSource answers with data from the business layer; any other
    ''' alias is left untouched.
    ''' </summary>
    Public cn_DATABASE_ALIAS_ANT_DEUDA As String = "ANTDEUDA"
    Public cn_DATABASE_ALIAS_PREV_COBROS As String = "PREVTESORERIA"
    ''' <summary>
    ''' Four period values typed in the periods dialog before printing; SetReportDataSource passes
    ''' them to the report query, so they must be set by SetReportDesignObjects first.
    ''' </summary>
    Public mlngP1 As Long
    Public mlngP2 As Long
    Public mlngP3 As Long
    Public mlngP4 As Long
    ''' <summary>
    ''' True when the periods dialog was confirmed; while it is false, SetReportDataSource supplies
    ''' no data.
    ''' </summary>
    Public mblnContinue As Boolean
    ''' <summary>
    ''' Currency information for today's date; its NDecimalesImporte sets the rounding of the
    ''' running balance.
    ''' </summary>
    Public MonA As New MonedaInfo

    ''' <summary>
    ''' The toolbar command can only be enabled after InitializeComponent has created the toolbar
    ''' commands.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        Toolbar.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True

    End Sub


    ''' <summary>
    ''' At run time, order matters: the action lists and enum lists must exist before the grids are
    ''' used, the balances are loaded, parameter-driven checkboxes are hidden, and finally the
    ''' simulation grid becomes the primary object for queries and printing.
    ''' </summary>
    Public Sub CISimulacionTesoreria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadEnums()
            LoadGridActions()
            LoadMonedas()
            CargarSaldosBancosPropios()
            ComprobarParametros()
            SettingCIPrimaryObject()
            Me.UiCommandManager1.Commands("Print").Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Registers the three form actions; Clear first so that calling this again does not add them
    ''' twice.
    ''' </summary>
    Public Sub LoadToolbarActions()
        Me.FormActions.Clear()
        Me.FormActions.Add("Calcular Simulación", _
                            AddressOf AccionCalcularSimulacion)

        Me.FormActions.Add("Abrir Simulación", _
                            AddressOf AccionAbrirSimulacion)

        Me.FormActions.Add("Guardar Simulación", _
                            AddressOf AccionGuardarSimulacion)
    End Sub

    ''' <summary>
    ''' Registers the per-row actions of the simulation grid; each one opens a source document and
    ''' checks the row's type first.
    ''' </summary>
    Public Sub LoadGridActions()
        Me.jngSimulacion.Actions.Clear()
        Me.jngSimulacion.Actions.Add("Factura Venta", _
                                AddressOf AccionGridAbrirFacturaVenta)

        Me.jngSimulacion.Actions.Add("Factura Compra", _
                                AddressOf AccionGridAbrirFacturaCompra)

        Me.jngSimulacion.Actions.Add("Albaran Venta", _
                                AddressOf AccionGridAbrirAlbaranVenta)

        Me.jngSimulacion.Actions.Add("Albaran Compra", _
                                AddressOf AccionGridAbrirAlbaranCompra)

        Me.jngSimulacion.Actions.Add("Pedido Venta", _
                                AddressOf AccionGridAbrirPedidoVenta)

        Me.jngSimulacion.Actions.Add("Pedido Compra", _
                                AddressOf AccionGridAbrirPedidoCompra)
    End Sub

    Public Sub LoadMonedas()
        ' Runs the business task for today's date; the returned currency sets the decimals used
        ' when rounding amounts.
        MonA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Today.Date)
    End Sub

    Public Sub LoadEnums()
        ' The modified-row combo starts as Indiferente, which adds no condition in
        ' ConstruirFiltroGeneral.
        Me.cboModificado.DataSource = New EnumData("enumBoolean")
        Me.cboModificado.Value = enumBoolean.Indiferente

        ' Document-type codes are shown through a value list and locked, because other handlers
        ' decide their behaviour from this column.
        EnumData.PopulateValueList("enumSimulacionTesoreria", Me.jngSimulacion.Columns("EnumTipoDocumento"))
        Me.jngSimulacion.Columns("EnumTipoDocumento").EditType = Janus.Windows.GridEX.EditType.NoEdit
    End Sub

    ''' <summary>
    ''' Loads own-bank balances as of today and binds the raw table; filtering happens later in
    ''' ConsultaInteractivaSaldos.
    ''' </summary>
    Public Sub CargarSaldosBancosPropios()
        Me.mdtSaldosBancosPropios = _
        ExpertisApp.ExecuteTask(Of Date, DataTable)(AddressOf BancoPropio.SaldosBancosPropiosAFecha, Today.Date)

        Me.jngSaldos.DataSource = mdtSaldosBancosPropios
    End Sub

    ''' <summary>
    ''' Hides options the company parameters do not use. Hidden checkboxes keep their Checked value,
    ''' and CalcularSimulacion still reads that value.
    ''' </summary>
    Public Sub ComprobarParametros()
        Dim oParam As New Cyrinex.Expertis.Business.General.Parametro()

        chkPromotoras.Visible = IIf(oParam.GestionPromotoras, True, False)

        ChkConstructoras.Visible = IIf(oParam.GestionConstructoras, True, False)

        ' In this mode the delivery-note, order and constructoras checkboxes are hidden from both
        ' the calculation and the filter panels.
        If oParam.ExpertisSAAS Then
            chkAlbaranesV.Visible = False
            chkAlbaranesC.Visible = False
            chkPedidosV.Visible = False
            chkPedidosC.Visible = False
            chkAlbaranesPS.Visible = False
            chkPedidosPS.Visible = False
            ChkConstructoras.Visible = False
        End If
        ' With accounting enabled, the bank balance column is locked against editing.
        If oParam.Contabilidad Then
            Me.jngSaldos.Columns("Saldo").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
    End Sub

    Public Sub SettingCIPrimaryObject()
        SetCIPrimaryObject(Me.jngSimulacion, False)
    End Sub

    ''' <summary>
    ''' Refreshes the view only when the calculation actually ran; if a date was missing, the grid
    ''' keeps its current contents.
    ''' </summary>
    Public Sub AccionCalcularSimulacion()
        Me.Cursor = Cursors.WaitCursor
        If CalcularSimulacion() Then
            ConsultaInteractivaSimulacion()
            CargarDescripcionesSituacion()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Validates the three calculation dates in a fixed order and reports only the first one
    ''' missing. If a date is missing, it returns False and changes no data. Otherwise it replaces
    ''' mdtSimulacion with a fresh result and binds the raw table; the caller then rebinds it as a
    ''' filtered view.
    ''' </summary>
    Public Function CalcularSimulacion() As Boolean
        Dim bProcesado As Boolean = False
        Dim objData As Business.Negocio.SimulacionTesoreria.DataSimulTes

        ' Appending String.Empty turns a null or DBNull control value into an empty string, so an
        ' unset date counts as missing.
        If Length(cbxFechaDesdePS.Value & String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("Falta por informar la Fecha Desde", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, _
                                        ExpertisApp.Title)
        ElseIf Length(cbxFechaHastaPS.Value & String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("Falta por informar la Fecha Hasta", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, _
                                        ExpertisApp.Title)
        ElseIf Length(cbxValidezPS.Value & String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("Falta por informar la Fecha Validez", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, _
                                        ExpertisApp.Title)
        Else
            bProcesado = True
            ' Everything the business task needs goes into one parameter object: the three dates
            ' and the six inclusion checkboxes from the calculation panel.
            objData = New Business.Negocio.SimulacionTesoreria.DataSimulTes(CDate(cbxFechaDesdePS.Value), _
                       CDate(cbxFechaHastaPS.Value), CDate(cbxValidezPS.Value), _
                       chkBancosPropiosPS.Checked, chkFacturasPS.Checked, _
                       chkAlbaranesPS.Checked, chkPedidosPS.Checked, ChkConstructoras.Checked, chkPromotoras.Checked)

            Me.mdtSimulacion = ExpertisApp.ExecuteTask(Of DataSimulTes, DataTable)(AddressOf Business.Negocio.SimulacionTesoreria.SimulacionTesoreria, objData)
            Me.jngSimulacion.DataSource = mdtSimulacion
        End If

        Return bProcesado
    End Function

    ''' <summary>
    ''' Asks for a file and loads a saved simulation. The checkbox and date values stored in the
    ''' first row are restored into the calculation panel, and then whichever tab is selected is
    ''' refreshed.
    ''' </summary>
    Public Sub AccionAbrirSimulacion()
        Dim nPos As Integer
        Dim oDs As DataSet
        Dim strFiltroAux As String

        Me.OpenFileDialog1.FileName = "*" & cnEXT_FICHERO
        Me.OpenFileDialog1.RestoreDirectory = True
        If Me.OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            mstrFicheroOpen = Me.OpenFileDialog1.FileName
            ' The name is compared without regard to case, and it counts as having the extension
            ' if it contains it anywhere. For example, "datos" becomes "datos.xml", while
            ' "DATOS.XML" is left as it is.
            nPos = InStr(1, mstrFicheroOpen, cnEXT_FICHERO, CompareMethod.Text)
            If nPos = 0 Then
                mstrFicheroOpen = mstrFicheroOpen & cnEXT_FICHERO
            End If
        Else
            mstrFicheroOpen = String.Empty
        End If

        If Length(mstrFicheroOpen) > 0 Then
            oDs = New DataSet
            Dim oReaderSettings As New System.Xml.XmlReaderSettings
            ' With DTDs prohibited and no resolver, the reader refuses DTDs and fetches nothing
            ' external while loading the file.
            oReaderSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            oReaderSettings.XmlResolver = Nothing
            Using oReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(mstrFicheroOpen, oReaderSettings)
                ' ReadSchema rebuilds the columns and types from the schema that
                ' AccionGuardarSimulacion writes inline, so the table names must match those used
                ' when saving.
                oDs.ReadXml(oReader, XmlReadMode.ReadSchema)
            End Using
            ' Copy detaches the table from the temporary DataSet so that the DataSet can be
            ' released.
            Me.mdtSimulacion = oDs.Tables("Simulacion").Copy
            If Not IsNothing(mdtSimulacion) AndAlso mdtSimulacion.Rows.Count > 0 Then
                ' The parameters travel as a "Name=Value;Name=Value" string in the first row; a
                ' missing key yields Nothing.
                strFiltroAux = CType(mdtSimulacion.Rows(0).Item("ParametrosSimulacion"), String)
                If Length(strFiltroAux) > 0 Then
                    Me.cbxFechaDesdePS.Value = GetPropertyValue(strFiltroAux, "FechaDesde")
                    Me.cbxFechaHastaPS.Value = GetPropertyValue(strFiltroAux, "FechaHasta")
                    Me.cbxValidezPS.Value = GetPropertyValue(strFiltroAux, "FechaValidez")
                    ' A box is unchecked only when the stored value is "False", compared without
                    ' regard to case under Option Compare Text. A missing key returns Nothing,
                    ' which is not equal to "False", so the box ends up checked.
                    Me.chkBancosPropiosPS.Checked = IIf(GetPropertyValue(strFiltroAux, "BancosPropios") = "False", False, True)
                    Me.chkFacturasPS.Checked = IIf(GetPropertyValue(strFiltroAux, "Facturas") = "False", False, True)
                    Me.chkAlbaranesPS.Checked = IIf(GetPropertyValue(strFiltroAux, "Albaranes") = "False", False, True)
                    Me.chkPedidosPS.Checked = IIf(GetPropertyValue(strFiltroAux, "Pedidos") = "False", False, True)
                End If
            End If
            Me.mdtSaldosBancosPropios = oDs.Tables("SaldosBancosPropios").Copy
            oDs = Nothing
            ' Only the visible tab is rebound. The other grid picks up the loaded table on the
            ' next query, when its tab becomes primary.
            Select Case Me.TabSimulacion.SelectedTab.Key
                Case "Simulacion"
                    ConsultaInteractivaSimulacion()
                Case "Saldos"
                    ConsultaInteractivaSaldos()
            End Select
        Else
            ExpertisApp.GenerateMessage("Debe introducir el nombre de un fichero.")
        End If
    End Sub

    ''' <summary>
    ''' Scans a separator-delimited list and returns the whole "Name=Value" entry whose name matches
    ''' case-insensitively after trimming, or Nothing. For example, with "A=1;B=2" and name "B": the
    ''' first pass takes "A=1" and moves piLast to 0+3+1=4; the second finds no separator, takes
    ''' "B=2" and returns it.
    ''' </summary>
    Public Function GetProperty(ByVal strPropertiesString As String, _
                                ByVal strPropertyName As String, _
                                Optional ByVal strListSeparator As String = ";") As String
        Dim sResult As String = Nothing
        Dim piIndex As Object
        Dim strTempProperty As String
        Dim strTempPropertyName As String
        Dim piLast As Object

        If Not strPropertiesString Is Nothing Then
            piLast = 0
            ' The loop ends once piLast passes the string length. With "A=1;B=2" (length 7) and an
            ' unknown name, piLast goes 0, 4, 8, and the function returns Nothing.
            While piLast <= strPropertiesString.Length
                piIndex = strPropertiesString.IndexOf(strListSeparator, piLast)
                If piIndex = -1 Then
                    strTempProperty = strPropertiesString.Substring(piLast)
                Else
                    strTempProperty = strPropertiesString.Substring(piLast, piIndex - piLast)
                End If
                ' Entries without '=' are skipped, but their length still advances the position.
                piIndex = strTempProperty.IndexOf("=", 0)
                If piIndex > -1 Then
                    strTempPropertyName = strTempProperty.Substring(0, piIndex).Trim
                    If String.Compare(strTempPropertyName, strPropertyName, True) = 0 Then
                        Return strTempProperty
                    End If
                End If
                piLast = piLast + strTempProperty.Length + strListSeparator.Length
            End While
        End If

        Return sResult
    End Function

    ''' <summary>
    ''' Returns the trimmed text after the first '=' of the matching entry; for "B = 2" that is "2".
    ''' It returns Nothing when the name is absent.
    ''' </summary>
    Public Function GetPropertyValue(ByVal strPropertiesString As String, _
                                     ByVal strPropertyName As String, _
                                     Optional ByVal strListSeparator As String = ";") As String

        Dim strResult As String = Nothing
        Dim piIndex As Object
        Dim strTempProperty As String

        strTempProperty = GetProperty(strPropertiesString, strPropertyName, strListSeparator)
        If strTempProperty IsNot Nothing AndAlso strTempProperty.Length > 0 Then
            piIndex = strTempProperty.IndexOf("=", 0)
            If piIndex > -1 Then
                Return strTempProperty.Substring(piIndex + 1).Trim
            End If
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' Saves only when the simulation grid has data, so there is something calculated or loaded.
    ''' Both tables are written with their schema into one XML file.
    ''' </summary>
    Public Sub AccionGuardarSimulacion()
        Dim nPos As Integer
        Dim oDs As DataSet

        If Not IsNothing(Me.jngSimulacion.DataSource) Then
            Me.SaveFileDialog1.FileName = "*" & cnEXT_FICHERO
            Me.SaveFileDialog1.RestoreDirectory = True
            If Me.SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                mstrFicheroSave = Me.SaveFileDialog1.FileName
                nPos = InStr(1, mstrFicheroSave, cnEXT_FICHERO, CompareMethod.Text)
                If nPos = 0 Then
                    mstrFicheroSave = mstrFicheroSave & cnEXT_FICHERO
                End If
            Else
                mstrFicheroSave = String.Empty
            End If

            If Length(mstrFicheroSave) > 0 Then
                oDs = New DataSet
                ' These table names are the keys AccionAbrirSimulacion reads back, so renaming
                ' them breaks loading of saved files.
                Me.mdtSimulacion.TableName = "Simulacion"
                Me.mdtSaldosBancosPropios.TableName = "SaldosBancosPropios"
                ' Copies are added because a DataTable can belong to only one DataSet, and the
                ' live tables stay bound to the grids.
                oDs.Tables.Add(Me.mdtSimulacion.Copy)
                oDs.Tables.Add(Me.mdtSaldosBancosPropios.Copy)
                oDs.WriteXml(mstrFicheroSave, XmlWriteMode.WriteSchema)
                oDs = Nothing
            Else
                ExpertisApp.GenerateMessage("Debe introducir el nombre de un fichero.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only shows the not-available message.
    ''' </summary>
    Public Sub AccionEnviarAOLAP()
        OpcionNoDisponible()
    End Sub


    Public Sub OpcionNoDisponible()
        ExpertisApp.GenerateMessage("Opción no disponible.")
    End Sub


    ''' <summary>
    ''' Switching tabs moves the base form's primary object, which decides which grid QueryExecuting
    ''' refreshes and which one the print command uses.
    ''' </summary>
    Public Sub TabSimulacion_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabSimulacion.SelectedTabChanged
        Dim strTabKey As String = e.Page.Key

        Select Case strTabKey
            Case "Simulacion"
                SetCIPrimaryObject(Me.jngSimulacion, False)
            Case "Saldos"
                SetCIPrimaryObject(Me.jngSaldos, False)
        End Select
    End Sub

    ''' <summary>
    ''' Each time the from-date loses focus, the validity date is overwritten with the same day one
    ''' year earlier, replacing any value the user typed.
    ''' </summary>
    Public Sub cbxFechaDesdePS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaDesdePS.LostFocus
        If Not Length(cbxFechaDesdePS.Value & String.Empty) = 0 Then
            Me.cbxValidezPS.Value = DateAdd(DateInterval.Year, -1, cbxFechaDesdePS.Value)
        End If
    End Sub

    ''' <summary>
    ''' A cleared combo is put back to Indiferente so the comparisons in ConstruirFiltroGeneral
    ''' always see a valid enum value.
    ''' </summary>
    Public Sub cboModificado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboModificado.Validating
        If cboModificado.Value & String.Empty = String.Empty Then
            cboModificado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Indiferente
        End If
    End Sub

    ''' <summary>
    ''' Query on the primary grid re-applies the on-screen filters to the data already in memory and
    ''' does not recalculate. It is cancelled while the grid has no data yet.
    ''' </summary>
    Public Sub CISimulacionTesoreria_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Me.CIPrimaryObject Is Me.jngSimulacion Then
            If IsNothing(Me.jngSimulacion.DataSource) Then
                e.Cancel = True
            Else
                ConsultaInteractivaSimulacion()
                CargarDescripcionesSituacion()
            End If
        ElseIf Me.CIPrimaryObject Is Me.jngSaldos Then
            If IsNothing(Me.jngSaldos.DataSource) Then
                e.Cancel = True
            Else
                ConsultaInteractivaSaldos()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the combined filter (general ranges, type exclusions, payment type and situation),
    ''' then walks the matching rows in ascending date order to write a running balance. It binds a
    ''' DataView with the same filter and sort. Rows outside the filter keep the Acumulado value
    ''' from an earlier pass.
    ''' </summary>
    Public Sub ConsultaInteractivaSimulacion()
        Dim objFiltroCompras As Filter
        Dim oDataView As DataView
        Dim stkRow As DataRow
        Dim saldo As Double = 0

        Dim objFilter As New Filter
        objFilter.Clear()
        objFilter = ConstruirFiltroGeneral(objFilter)

        Dim objfiltroChecksVentas As New Filter
        objfiltroChecksVentas = ConstruirFiltroChecksVentas(objfiltroChecksVentas)
        If objfiltroChecksVentas.Count > 0 Then
            objFilter.Add(objfiltroChecksVentas)
        End If

        objFiltroCompras = New Filter
        objFiltroCompras = ConstruirFiltroChecksCompras(objFiltroCompras)
        If objFiltroCompras.Count > 0 Then
            objFilter.Add(objFiltroCompras)
        End If

        Dim objFiltroTipoVentas As New Filter
        Dim objFiltroTipoCompras As New Filter
        ' The type and situation builders receive the same two group filters, so conditions added
        ' by the first builder are still in those groups when the second one adds them again.
        objFilter = ConstruirFiltroTipoPagoCobro(objFilter, objFiltroTipoVentas, objFiltroTipoCompras)

        objFilter = ConstruirFiltroSituacionPagoCobro(objFilter, objFiltroTipoVentas, objFiltroTipoCompras)

        If Not IsNothing(Me.mdtSimulacion) Then
            For Each stkRow In Me.mdtSimulacion.Select(objFilter.Compose(New AdoFilterComposer), "Fecha")
                ' Running balance, rounded to the currency's decimals. Amounts 100, -30 and 50 in
                ' date order give 100, 70 and 120.
                stkRow.Item("Acumulado") = xRound(CDbl(stkRow.Item("Importe") + saldo), Me.MonA.NDecimalesImporte)
                saldo = CDbl(stkRow.Item("Acumulado"))
            Next

            oDataView = New DataView(Me.mdtSimulacion, objFilter.Compose(New AdoFilterComposer), "Fecha", DataViewRowState.CurrentRows)
            Me.jngSimulacion.DataSource = oDataView
            ' AcceptChanges clears the Modified state the Acumulado writes caused; without it,
            ' jngSimulacion_RecordUpdated would flag every recalculated row as Modificado.
            Me.mdtSimulacion.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Adds the filter-panel conditions that apply to every row type. The view date range here is
    ''' separate from the calculation dates in the PS fields.
    ''' </summary>
    Public Function ConstruirFiltroGeneral(ByVal objFilter As Filter) As Filter
        If IsNothing(objFilter) Then objFilter = New Filter
        If Length(cbxFechaDesde.Value & String.Empty) <> 0 Then
            objFilter.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value))
        End If

        If Length(cbxFechaHasta.Value & String.Empty) <> 0 Then
            objFilter.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value))
        End If

        ' An amount bound of zero counts as not set, so the range cannot be limited at exactly
        ' zero.
        If Length(Me.txtImporteDesde.Value) <> 0 AndAlso txtImporteDesde.Value <> 0 Then
            objFilter.Add(New NumberFilterItem("Importe", FilterOperator.GreaterThanOrEqual, Me.txtImporteDesde.Value))
        End If

        If Length(Me.txtImporteHasta.Value) <> 0 AndAlso txtImporteHasta.Value <> 0 Then
            objFilter.Add(New NumberFilterItem("Importe", FilterOperator.LessThanOrEqual, Me.txtImporteHasta.Value))
        End If

        If Length(Me.advBancoPropio.Value & String.Empty) <> 0 Then
            objFilter.Add(New StringFilterItem("IdBancoPropio", Me.advBancoPropio.Value))
        End If

        ' Own-bank rows are excluded by document type when their box is cleared.
        If chkBancosPropios.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.BancoPropio))
        End If

        If Length(AdvFPago.Value & String.Empty) <> 0 Then
            objFilter.Add(New StringFilterItem("FormaPago", FilterOperator.Equal, AdvFPago.Value))
        End If

        ' SiPrudencia keeps only rows flagged as modified. NoPrudencia keeps rows whose flag is
        ' null or false, through an OR group, because rows never edited have no value. Indiferente
        ' adds nothing.
        If cboModificado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SiPrudencia Then
            objFilter.Add(New BooleanFilterItem("Modificado", True))
        ElseIf cboModificado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.NoPrudencia Then
            Dim oFil As New Filter(FilterUnionOperator.Or)
            oFil.Add(New IsNullFilterItem("Modificado"))
            oFil.Add(New BooleanFilterItem("Modificado", False))
            objFilter.Add(oFil)
            oFil = Nothing
        End If

        Return objFilter
    End Function

    ''' <summary>
    ''' Each cleared sales-side checkbox adds a "type is different from" condition, removing that
    ''' document type from the view. With all boxes checked it adds nothing, and the caller then
    ''' skips the filter.
    ''' </summary>
    Public Function ConstruirFiltroChecksVentas(ByVal objFilter As Filter) As Filter
        If IsNothing(objFilter) Then objFilter = New Filter
        If chkCobros.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.Cobro))
        End If
        If chkCobrosPer.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.CobrosPeriodicos))
        End If
        If chkFacturasV.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.FacturaVenta))
        End If
        If chkAlbaranesV.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.AlbaranVenta))
        End If
        If chkPedidosV.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.PedidoVenta))
        End If
        Return objFilter
    End Function

    ''' <summary>
    ''' Purchase-side counterpart of ConstruirFiltroChecksVentas, one exclusion for each cleared
    ''' checkbox.
    ''' </summary>
    Public Function ConstruirFiltroChecksCompras(ByVal objFilter As Filter) As Filter
        If IsNothing(objFilter) Then objFilter = New Filter
        If chkPagos.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.Pago))
        End If
        If chkPagosPer.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.PagosPeriodicos))
        End If
        If chkFacturasC.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.FacturaCompra))
        End If
        If chkAlbaranesC.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.AlbaranCompra))
        End If
        If chkPedidosC.Checked = False Then
            objFilter.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.Different, enumSimulacionTesoreria.PedidoCompra))
        End If
        Return objFilter
    End Function

    ''' <summary>
    ''' When a collection type is chosen, the sales group keeps rows with that IDTipoCobroPago that
    ''' are Cobro or CobrosPeriodicos. A chosen payment type does the same with Pago or
    ''' PagosPeriodicos on the purchase group. When both are chosen, the groups are joined with OR,
    ''' so a row passes by satisfying either one.
    ''' </summary>
    Public Function ConstruirFiltroTipoPagoCobro(ByVal objFilter As Filter, ByVal objFilterVentas As Filter, ByVal objFilterCompras As Filter) As Filter
        Dim objFil As Filter

        If IsNothing(objFilter) Then objFilter = New Filter
        If Length(Me.advTipoCobro.Value & String.Empty) > 0 OrElse Length(Me.advTipoPago.Value & String.Empty) > 0 Then
            If Length(Me.advTipoCobro.Value & String.Empty) <> 0 Then
                objFilterVentas.Add(New NumberFilterItem("IDTipoCobroPago", Me.advTipoCobro.Value))
                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.Cobro))
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.CobrosPeriodicos))
                objFilterVentas.Add(objFil)
            End If

            If Length(Me.advTipoPago.Value & String.Empty) <> 0 Then
                objFilterCompras.Add(New NumberFilterItem("IDTipoCobroPago", Me.advTipoPago.Value))
                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.Pago))
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.PagosPeriodicos))
                objFilterCompras.Add(objFil)
            End If

            ' The OR wrapper is needed only when both groups have conditions; with one group, that
            ' group is added directly.
            If objFilterVentas.Count > 0 AndAlso objFilterCompras.Count > 0 Then
                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(objFilterVentas)
                objFil.Add(objFilterCompras)
                objFilter.Add(objFil)

            ElseIf objFilterVentas.Count > 0 Then
                objFilter.Add(objFilterVentas)
            ElseIf objFilterCompras.Count > 0 Then
                objFilter.Add(objFilterCompras)
            End If
        End If
        Return objFilter
    End Function

    ''' <summary>
    ''' Same structure as ConstruirFiltroTipoPagoCobro, but it matches the Situacion column against
    ''' the chosen collection or payment situation. The type OR group limits each situation to its
    ''' own document kinds, so a collection situation code never matches payment rows.
    ''' </summary>
    Public Function ConstruirFiltroSituacionPagoCobro(ByVal objFilter As Filter, ByVal objFilterVentas As Filter, ByVal objFilterCompras As Filter) As Filter
        If IsNothing(objFilter) Then objFilter = New Filter
        If Length(Me.AdvSituacionCobro.Value & String.Empty) > 0 OrElse Length(Me.AdvSituacionPago.Value & String.Empty) > 0 Then
            Dim objFil As Filter

            If Length(Me.AdvSituacionCobro.Value & String.Empty) <> 0 Then
                objFilterVentas.Add(New NumberFilterItem("Situacion", Me.AdvSituacionCobro.Value))

                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.Cobro))
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.CobrosPeriodicos))
                objFilterVentas.Add(objFil)
            End If

            If Length(Me.AdvSituacionPago.Value & String.Empty) <> 0 Then
                objFilterCompras.Add(New NumberFilterItem("Situacion", Me.AdvSituacionPago.Value))

                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.Pago))
                objFil.Add(New NumberFilterItem("EnumTipoDocumento", enumSimulacionTesoreria.PagosPeriodicos))
                objFilterCompras.Add(objFil)
            End If

            If objFilterVentas.Count > 0 AndAlso objFilterCompras.Count > 0 Then
                objFil = New Filter(FilterUnionOperator.Or)
                objFil.Add(objFilterVentas)
                objFil.Add(objFilterCompras)
                objFilter.Add(objFil)
            ElseIf objFilterVentas.Count > 0 Then
                objFilter.Add(objFilterVentas)
            ElseIf objFilterCompras.Count > 0 Then
                objFilter.Add(objFilterCompras)
            End If
        End If
        Return objFilter
    End Function

    ''' <summary>
    ''' Filters the bank balances with the same amount bounds, applied to Saldo, and the same bank
    ''' selector as the simulation view. Rows are not sorted.
    ''' </summary>
    Public Sub ConsultaInteractivaSaldos()
        Dim oDataView As DataView
        Dim objFilter As New Filter

        objFilter.Clear()

        If (Length(Me.txtImporteDesde.Value & String.Empty) <> 0 AndAlso Me.txtImporteDesde.Value <> 0) Then
            objFilter.Add(New NumberFilterItem("Saldo", FilterOperator.GreaterThanOrEqual, Me.txtImporteDesde.Value))
        End If

        If (Length(Me.txtImporteHasta.Value & String.Empty) <> 0 AndAlso Me.txtImporteHasta.Value <> 0) Then
            objFilter.Add(New NumberFilterItem("Saldo", FilterOperator.LessThanOrEqual, Me.txtImporteHasta.Value))
        End If

        If Length(Me.advBancoPropio.Value & String.Empty) <> 0 Then
            objFilter.Add(New StringFilterItem("IdBancoPropio", Me.advBancoPropio.Value))
        End If

        If Not IsNothing(Me.mdtSaldosBancosPropios) Then
            oDataView = New DataView(Me.mdtSaldosBancosPropios, objFilter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
            Me.jngSaldos.DataSource = oDataView
        End If
    End Sub

    ''' <summary>
    ''' Restores every view filter to its neutral value: all type checkboxes checked, so nothing is
    ''' excluded, and ranges and selectors empty. The calculation-panel fields are left as they are.
    ''' </summary>
    Public Sub CISimulacionTesoreria_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Me.txtImporteDesde.Value = DBNull.Value
        Me.txtImporteHasta.Value = DBNull.Value
        Me.chkCobros.Checked = True
        Me.chkPagos.Checked = True
        Me.chkCobrosPer.Checked = True
        Me.chkPagosPer.Checked = True
        Me.chkFacturasV.Checked = True
        Me.chkFacturasC.Checked = True
        Me.chkAlbaranesV.Checked = True
        Me.chkAlbaranesC.Checked = True
        Me.chkPedidosV.Checked = True
        Me.chkPedidosC.Checked = True
        Me.chkBancosPropios.Checked = True
        Me.cbxFechaDesde.Value = DBNull.Value
        Me.cbxFechaHasta.Value = DBNull.Value
        Me.advTipoCobro.Text = String.Empty
        Me.advTipoPago.Text = String.Empty
        Me.advBancoPropio.Text = String.Empty
        Me.cboModificado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Indiferente
        AdvFPago.Value = String.Empty
        AdvSituacionCobro.Value = String.Empty
        AdvSituacionPago.Value = String.Empty
    End Sub

    ''' <summary>
    ''' Builds the filter handed to the report query. Here the type-exclusion filters are passed in
    ''' as the sales and purchase groups, so they reach the result only through the type and
    ''' situation builders.
    ''' </summary>
    Function ObtenerFiltrosPantalla() As Filter
        Dim objFiltroCompras As Filter

        Dim objFilter As New Filter
        objFilter = ConstruirFiltroGeneral(objFilter)

        Dim objfiltroChecksVentas As New Filter
        objfiltroChecksVentas = ConstruirFiltroChecksVentas(objfiltroChecksVentas)

        objFiltroCompras = New Filter
        objFiltroCompras = ConstruirFiltroChecksCompras(objFiltroCompras)

        objFilter = ConstruirFiltroTipoPagoCobro(objFilter, objfiltroChecksVentas, objFiltroCompras)
        objFilter = ConstruirFiltroSituacionPagoCobro(objFilter, objfiltroChecksVentas, objFiltroCompras)

        Return objFilter
    End Function

    ''' <summary>
    ''' After a grid edit, every row in the Modified state is flagged Modificado = True. This works
    ''' because the refresh methods call AcceptChanges, so only rows the user edited are in that
    ''' state. Rows already flagged are skipped.
    ''' </summary>
    Sub jngSimulacion_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngSimulacion.RecordUpdated
        Dim drSimul As DataRow
        For Each drSimul In mdtSimulacion.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If drSimul.RowState = DataRowState.Modified AndAlso (drSimul.IsNull("Modificado") OrElse Not drSimul("Modificado")) Then
                drSimul("Modificado") = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' The own-bank column cannot be edited on own-bank rows. On other rows it becomes a drop-down
    ''' list. The column settings are shared, so they are set again on each edit.
    ''' </summary>
    Public Sub jngSimulacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngSimulacion.EditingCell
        With Me.jngSimulacion
            Select Case e.Column.Index
                Case .Columns("IDBancoPropio").Index
                    If .CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.BancoPropio Then
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    Else
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.DropDownList
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Colours the amount and the running balance by sign for each row as it is drawn.
    ''' </summary>
    Public Sub jngSimulacion_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngSimulacion.FormattingRow
        Me.FormateoPositivoNegativo(sender, "Importe", e)
        Me.FormateoPositivoNegativo(sender, "Acumulado", e)
    End Sub

    Public Sub jngSaldos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngSaldos.FormattingRow
        Me.FormateoPositivoNegativo(sender, "Saldo", e)
    End Sub

    ''' <summary>
    ''' Zero counts as positive. The style names must exist in the grid's FormatStyles.
    ''' </summary>
    Public Sub FormateoPositivoNegativo(ByVal objGrid As Cyrinex.Expertis.Engine.UI.Grid, ByVal strColumnName As String, ByRef e As Janus.Windows.GridEX.RowLoadEventArgs)
        If e.Row.Cells(strColumnName).Value >= 0 Then
            e.Row.Cells(strColumnName).FormatStyle = objGrid.FormatStyles("fmsPositivo")
        Else
            e.Row.Cells(strColumnName).FormatStyle = objGrid.FormatStyles("fmsNegativo")
        End If
    End Sub

    ''' <summary>
    ''' Expects the grid's source to be the DataView set by ConsultaInteractivaSimulacion, so it
    ''' must run after that method. It writes a status text into each visible row; rows of other
    ''' types keep their current text.
    ''' </summary>
    Public Sub CargarDescripcionesSituacion()
        Dim dvSimulacion As New DataView
        dvSimulacion = Me.jngSimulacion.DataSource

        For Each drowSimulacion As DataRowView In dvSimulacion
            Select Case drowSimulacion.Item("EnumTipoDocumento")
                Case enumSimulacionTesoreria.Cobro, enumSimulacionTesoreria.Cobro
                    ' Collection and payment rows get the enum description for their numeric
                    ' Situacion. Delivery notes, invoices and orders get fixed pending-status
                    ' texts.
                    drowSimulacion.Item("DescSituacion") = Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.RecuperarDescripcionEnumerado("enumCobroSituacion", CType(drowSimulacion.Item("Situacion"), Integer))
                Case enumSimulacionTesoreria.Pago, enumSimulacionTesoreria.Pago
                    drowSimulacion.Item("DescSituacion") = Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.RecuperarDescripcionEnumerado("enumPagoSituacion", CType(drowSimulacion.Item("Situacion"), Integer))
                Case enumSimulacionTesoreria.AlbaranCompra, enumSimulacionTesoreria.AlbaranVenta
                    drowSimulacion.Item("DescSituacion") = "Pendiente Facturar"
                Case enumSimulacionTesoreria.FacturaCompra, enumSimulacionTesoreria.FacturaVenta
                    drowSimulacion.Item("DescSituacion") = "Pendiente Contabilizar"
                Case enumSimulacionTesoreria.PedidoCompra, enumSimulacionTesoreria.PedidoVenta
                    drowSimulacion.Item("DescSituacion") = "Pendiente Servir"
            End Select
        Next
        ' As in ConsultaInteractivaSimulacion, accepting changes keeps the description writes from
        ' counting as user modifications.
        Me.mdtSimulacion.AcceptChanges()
        Me.jngSimulacion.DataSource = dvSimulacion
    End Sub

    ''' <summary>
    ''' Opens the source document only when the current row is of the matching type; otherwise it
    ''' shows a warning. A null IDOrigen becomes 0. The five actions below follow the same pattern
    ''' with their own form code and key column.
    ''' </summary>
    Sub AccionGridAbrirFacturaVenta()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.FacturaVenta Then
            Dim lngId As Long = Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0)
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IdFactura", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    Sub AccionGridAbrirFacturaCompra()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.FacturaCompra Then
            Dim lngId As Long = Nz(Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0), 0)
            ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IdFactura", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    Sub AccionGridAbrirAlbaranVenta()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.AlbaranVenta Then
            Dim lngId As Long = Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0)
            ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    Sub AccionGridAbrirAlbaranCompra()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.AlbaranCompra Then
            Dim lngId As Long = Nz(Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0), 0)
            ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    Sub AccionGridAbrirPedidoVenta()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.PedidoVenta Then
            Dim lngId As Long = Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0)
            ExpertisApp.OpenForm("MPED", New NumberFilterItem("IDPedido", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    Sub AccionGridAbrirPedidoCompra()
        If Me.jngSimulacion.CurrentRecord.GetValue("EnumTipoDocumento") = enumSimulacionTesoreria.PedidoCompra Then
            Dim lngId As Long = Nz(Nz(Me.jngSimulacion.CurrentRecord.GetValue("IDOrigen"), 0), 0)
            ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", lngId), , Me)
        Else
            ExpertisApp.GenerateMessage("Compruebe que la acción solicitada es la correcta.")
        End If
    End Sub

    ''' <summary>
    ''' Supplies report data for the two known aliases, and only after the periods dialog was
    ''' confirmed. Both calls send the calculation-panel dates and flags, the screen filter and the
    ''' four periods. The last argument is 1 for the PREVTESORERIA alias and -1 for the ANTDEUDA
    ''' alias. If the task returns Nothing, the data source is left unset.
    ''' </summary>
    Public Sub CISimulacionTesoreria_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        Dim oFiltroDatos As Filter
        Dim objSimulTes As Business.Negocio.SimulacionTesoreria
        Dim dtCoches As DataTable
        Dim objDatosTes As Business.Negocio.SimulacionTesoreria.DatosInformeTes
        Dim dtMantenimiento As DataTable
        Dim objDatosManten As Business.Negocio.SimulacionTesoreria.DatosInformeTes


        Select Case e.Alias
            Case Me.cn_DATABASE_ALIAS_ANT_DEUDA, Me.cn_DATABASE_ALIAS_PREV_COBROS
                If Me.mblnContinue Then
                    oFiltroDatos = New Filter()

                    oFiltroDatos = Me.ObtenerFiltrosPantalla()
                    objSimulTes = New Business.Negocio.SimulacionTesoreria()

                    If e.Alias = Me.cn_DATABASE_ALIAS_PREV_COBROS Then
                        objDatosTes = New DatosInformeTes(CDate(Me.cbxFechaDesdePS.Value), _
                                                     CDate(Me.cbxFechaHastaPS.Value), _
                                                     CDate(Me.cbxValidezPS.Value), Me.chkBancosPropiosPS.Checked, _
                                                     Me.chkFacturasPS.Checked, Me.chkAlbaranesPS.Checked, _
                                                     Me.chkPedidosPS.Checked, False, chkPromotoras.Checked, oFiltroDatos, Me.mlngP1, Me.mlngP2, Me.mlngP3, Me.mlngP4, 1)
                        dtCoches = ExpertisApp.ExecuteTask(Of DatosInformeTes, DataTable)(AddressOf Business.Negocio.SimulacionTesoreria.DatosInforme, objDatosTes)

                        If dtCoches IsNot Nothing Then
                            e.DataSource = dtCoches
                        End If
                    Else
                        objDatosManten = New DatosInformeTes(CDate(Me.cbxFechaDesdePS.Value), _
                                                     CDate(Me.cbxFechaHastaPS.Value), _
                                                     CDate(Me.cbxValidezPS.Value), Me.chkBancosPropiosPS.Checked, _
                                                     Me.chkFacturasPS.Checked, Me.chkAlbaranesPS.Checked, _
                                                     Me.chkPedidosPS.Checked, False, chkPromotoras.Checked, oFiltroDatos, Me.mlngP1, Me.mlngP2, Me.mlngP3, Me.mlngP4, -1)
                        dtMantenimiento = ExpertisApp.ExecuteTask(Of DatosInformeTes, DataTable)(AddressOf Business.Negocio.SimulacionTesoreria.DatosInforme, objDatosManten)

                        If dtMantenimiento IsNot Nothing Then
                            e.DataSource = dtMantenimiento
                        End If
                    End If
                End If
        End Select
    End Sub


    ''' <summary>
    ''' For any report alias other than "SIMTESMODI", a modal dialog asks for four periods. They are
    ''' stored for SetReportDataSource and written into the report formulas together with the
    ''' database and company names. If the dialog was not confirmed, printing is cancelled with a
    ''' message. For "SIMTESMODI" the stored periods and flag keep their previous values.
    ''' </summary>
    Public Sub CISimulacionTesoreria_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Dim objfrmPeriodosVencimientos As frmPeriodosVencimientos

        If e.Alias <> "SIMTESMODI" Then
            objfrmPeriodosVencimientos = New frmPeriodosVencimientos()
            objfrmPeriodosVencimientos.ShowDialog()

            Me.mlngP1 = objfrmPeriodosVencimientos.Periodo1
            Me.mlngP2 = objfrmPeriodosVencimientos.Periodo2
            Me.mlngP3 = objfrmPeriodosVencimientos.Periodo3
            Me.mlngP4 = objfrmPeriodosVencimientos.Periodo4
            Me.mblnContinue = objfrmPeriodosVencimientos.Accion

            objfrmPeriodosVencimientos = Nothing

            e.Formulas("p1").Text = CStr(Me.mlngP1)
            e.Formulas("p2").Text = CStr(Me.mlngP2)
            e.Formulas("p3").Text = CStr(Me.mlngP3)
            e.Formulas("p4").Text = CStr(Me.mlngP4)
            e.Formulas("BD").Text = ExpertisApp.DataBaseName
            e.Formulas("Enterprise").Text = ExpertisApp.EnterpriseName

            If Not Me.mblnContinue Then
                ExpertisApp.GenerateMessage("Se ha cancelado la impresión del documento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        End If
    End Sub

End Class
