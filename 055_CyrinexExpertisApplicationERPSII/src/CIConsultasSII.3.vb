' Builds an SII query filter from the form's filter controls, sends it to the ServiciosSII query
' that matches the selected register tab, and binds the returned table to that tab's grid. Any log
' the service returns is shown in a log window. On the issued and received invoice tabs, the
' checked rows or the current row become arrays of invoice IDs, used to query collections or
' payments shown in a lower split panel. Changing tabs reloads initial values, resets which
' filters and commands are visible, and then filters again. Every service call receives the shared
' mListaCodigos, and the selected tab key decides both how the filter is built and which query
' runs. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class CIConsultasSII
    Inherits CIMntoBase


#Region " Filtro"

    ''' <summary>
    ''' Starts from a filter whose strings are all empty and whose dates are all DateTime.MinValue,
    ''' then copies in only the controls that hold a value. MinValue therefore means "no date", and
    ''' Nz maps an empty date picker to MinValue so it is skipped.
    ''' </summary>
    Protected Overridable Function CrearFiltroSII() As DataConsultaSII
        Dim filtro As New DataConsultaSII("", "", DateTime.MinValue, DateTime.MinValue, _
                                          False, False, False, _
                                          "", "", "", "", "", "", _
                                          "", DateTime.MinValue, DateTime.MinValue, _
                                          DateTime.MinValue, DateTime.MinValue, _
                                          DateTime.MinValue, DateTime.MinValue, _
                                          DateTime.MinValue)

        ' Periodo Fiscal
        If Length(cmbEjercicio.Value) > 0 Then
            filtro.Ejercicio = CStr(cmbEjercicio.Value)
        End If
        If Length(cmbPeriodo.Value) > 0 Then
            filtro.Periodo = CStr(cmbPeriodo.Value)
        End If

        ' Datos box "Rango"
        If Nz(clbFechaPresentacionD.Value, DateTime.MinValue) <> DateTime.MinValue Then
            filtro.FechaPresentacionDesde = CDate(clbFechaPresentacionD.Value)
        End If
        If Nz(clbFechaPresentacionH.Value, DateTime.MinValue) <> DateTime.MinValue Then
            filtro.FechaPresentacionHasta = CDate(clbFechaPresentacionH.Value)
        End If
        If Nz(clbFechaCuadreD.Value, DateTime.MinValue) <> DateTime.MinValue Then
            filtro.FechaCuadreDesde = CDate(clbFechaCuadreD.Value)
        End If
        If Nz(clbFechaCuadreH.Value, DateTime.MinValue) <> DateTime.MinValue Then
            filtro.FechaCuadreHasta = CDate(clbFechaCuadreH.Value)
        End If
        If Length(txtNSerieNFactura.Text) > 0 Then
            ' The series/number text is upper-cased before it goes into the filter, so "a-12" is
            ' sent as "A-12".
            filtro.NumSerieFacturaEmisor = UCase(txtNSerieNFactura.Text)
        End If

        If Nz(clbFechaExpedicionFra.Value, DateTime.MinValue) <> DateTime.MinValue Then
            filtro.FechaExpedicionFacturaEmisor = CDate(clbFechaExpedicionFra.Value)
        End If

        ' The "modified" flag normally comes from chkFacturaModificada, but the cash collections
        ' tab reads chkCobroModificado instead. On the clients tab, name and NIF are copied
        ' without a length check, so blank boxes send empty strings.
        Dim chkModificada As Janus.Windows.EditControls.UICheckBox = chkFacturaModificada
        Select Case TabLibrosRegistro.SelectedTab.Key
            Case TabPageCobrosMetalico.Key
                chkModificada = chkCobroModificado

            Case TabPageClientes.Key
                filtro.NombreRazonConsulta = txtNombreRazon.Text
                filtro.NIFConsulta = txtNIF.Text
        End Select
        ' The tri-state checkbox maps to a value/Specified pair. Checked sends True, Unchecked
        ' sends False, and Indeterminate clears Specified so the flag is left out of the query.
        If chkModificada.CheckState = CheckState.Checked Then
            filtro.FacturaModificada = True
            filtro.FacturaModificadaSpecified = True
        ElseIf chkModificada.CheckState = CheckState.Unchecked Then
            filtro.FacturaModificada = False
            filtro.FacturaModificadaSpecified = True
        ElseIf chkModificada.CheckState = CheckState.Indeterminate Then
            filtro.FacturaModificadaSpecified = False
        End If


        ' EstadoCuadreSpecified follows the combo: it is False when nothing is selected, so no
        ' reconciliation state is requested.
        If Length(cmbEstadoCuadre.Value) > 0 Then
            filtro.EstadoCuadre = CStr(cmbEstadoCuadre.Value)
            filtro.EstadoCuadreSpecified = True
        Else
            filtro.EstadoCuadreSpecified = False
        End If

        If Length(txtDocumentoID.Text) > 0 Then
            filtro.ContraparteDocumentoID = txtDocumentoID.Text
        End If
        ' Type and country are copied only when type, country and counterpart name all have
        ' values. For example, with type and country chosen but the name blank, neither of them is
        ' sent.
        If Length(cmbTipoDocumentoID.Value) > 0 AndAlso Length(cmbPais.Value) > 0 AndAlso Length(txtContraNombreRazon.Text) > 0 Then
            filtro.ContraparteTipoID = CStr(cmbTipoDocumentoID.Value)
            filtro.ContraparteCodigoISO = CStr(cmbPais.Value)
        End If
        If Length(txtContraNombreRazon.Text) > 0 Then
            filtro.ContraparteNombreRazon = txtContraNombreRazon.Text
        End If


        Return filtro
    End Function


#End Region


#Region " Consulta"

    ''' <summary>
    ''' Runs the query for the selected tab, binds the result to that tab's grid, and then shows the
    ''' log if one came back. Log is assigned only when the result carries one, so a run without a
    ''' log opens no window.
    ''' </summary>
    Protected Overridable Sub EjecutarConsulta()
        Cursor = Cursors.WaitCursor

        Dim filtro As DataConsultaSII = CrearFiltroSII()
        Dim Log As LogProcess
        ' Each case follows the same pattern with its own service method and grid. A tab key that
        ' matches no case runs no query and shows no log.
        Select Case TabLibrosRegistro.SelectedTab.Key
            Case TabPageFacturasEmitidas.Key
                ' Only the issued invoices case clears the collections grid before querying, so
                ' rows from a previous collections lookup are not left beside new invoice results.
                GridCobrosEmitidas.DataSource = Nothing

                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaFacturasEmitidas(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        ' The check column is added to the table before it is bound.
                        ' AccionConsultaCobros later reads the rows checked in this grid through
                        ' CheckedRecords.
                        GridEstadosSIIFE.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    ' A result whose dt is Nothing still replaces the DataSource, which empties
                    ' the grid. A Nothing result leaves the previous rows in place.
                    GridEstadosSIIFE.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

            Case TabPageFacturasRecibidas.Key
                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaFacturasRecibidas(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        GridEstadosSIIFR.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    GridEstadosSIIFR.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

            Case TabPageFacturasInversion.Key
                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaBienesInversion(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        GridEstadosSIIFI.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    GridEstadosSIIFI.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

            Case TabPageFacturasIntracomunitarias.Key
                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaOpIntracomunitarias(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        GridEstadosSIIOI.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    GridEstadosSIIOI.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

            Case TabPageCobrosMetalico.Key
                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaCobrosMetalico(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        GridEstadosSIICM.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    GridEstadosSIICM.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

            Case TabPageClientes.Key
                Dim result As ServiciosSII.DataConsultaSIIResult
                Dim srv As New ServiciosSII
                result = srv.ConsultaClientes(filtro, mListaCodigos)
                If Not result Is Nothing Then
                    If Not result.dt Is Nothing Then
                        GridEstadosClientes.AddCheckColumnToDataSource(result.dt, Nothing)
                    End If
                    GridEstadosClientes.DataSource = result.dt
                End If
                If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
                    Log = result.Log
                End If

        End Select

        ' The wait cursor is restored before the log window opens, so the user is not shown a busy
        ' cursor while reading the log.
        Cursor = Cursors.Default

        If Not Log Is Nothing Then
            Dim f As New frmMostrarLog
            ' The log window receives the errors and created elements of the log returned by the
            ' last query run.
            f.Abrir(Log.Errors, Log.CreatedElements, "", False)
        End If


    End Sub

    ''' <summary>
    ''' Gathers every checked issued-invoice row into an array of invoice IDs and passes it to
    ''' AccionEjecutarConsultaCobros. Nothing happens when no row is checked.
    ''' </summary>
    Protected Overridable Sub AccionConsultaCobros()

        If GridEstadosSIIFE.CheckedRecordsCount > 0 Then

            Dim lstIDFacturas() As DataIDFacturas = {}

            For Each row As DataRow In GridEstadosSIIFE.CheckedRecords.Rows

                Dim oData As New DataIDFacturas
                oData.IDEmisorFactura = CStr(row("IDEmisorFactura"))
                oData.NumSerieFacturaEmisor = CStr(row("NumSerieFacturaEmisor"))
                oData.FechaExpedicionFacturaEmisor = CDate(row("FechaExpedicionFacturaEmisor"))
                ' The upper bound is set to the current length, so each pass grows the array by
                ' one and the new item goes in the last slot. Three checked rows give lengths 1, 2
                ' and 3.
                ReDim Preserve lstIDFacturas(lstIDFacturas.Length)
                lstIDFacturas(lstIDFacturas.Length - 1) = oData

            Next

            Me.AccionEjecutarConsultaCobros(lstIDFacturas)

        End If

    End Sub


    ''' <summary>
    ''' Works like AccionConsultaCobros for received invoices, but each ID also carries the
    ''' counterpart's name, ISO country code and ID type.
    ''' </summary>
    Protected Overridable Sub AccionConsultaPagos()

        If GridEstadosSIIFR.CheckedRecordsCount > 0 Then

            Dim lstIDFacturas() As DataIDFacturas = {}

            For Each row As DataRow In GridEstadosSIIFR.CheckedRecords.Rows

                Dim oData As New DataIDFacturas
                oData.IDEmisorFactura = CStr(row("IDEmisorFactura"))
                oData.NumSerieFacturaEmisor = CStr(row("NumSerieFacturaEmisor"))
                oData.FechaExpedicionFacturaEmisor = CDate(row("FechaExpedicionFacturaEmisor"))
                oData.NombreRazon = CStr(row("ContraparteNombreRazon"))
                ' Concatenating String.Empty turns a null country code into an empty string, so
                ' CStr does not fail on a DBNull value.
                oData.IDEmisorFacturaCodigoISO = CStr(row("ContraparteCodigoISO") & String.Empty)
                Dim IDEmisorFacturaTipo As String = String.Empty
                ' A non-empty ID type gets a leading "0", so a value of 2 is sent as "02". An
                ' empty type stays "".
                If Length(row("ContraparteIDTipo")) > 0 Then
                    IDEmisorFacturaTipo = CStr("0" & row("ContraparteIDTipo"))
                End If
                oData.IDEmisorFacturaIDTipo = IDEmisorFacturaTipo
                ReDim Preserve lstIDFacturas(lstIDFacturas.Length)
                lstIDFacturas(lstIDFacturas.Length - 1) = oData

            Next

            Me.AccionEjecutarConsultaPagos(lstIDFacturas)

        End If

    End Sub
    ''' <summary>
    ''' Opens the SII parameters dialog through General.AccionParametrosSII. Only when it sets
    ''' bCancelar to True is the test-mode panel shown or hidden again from the current
    ''' SIIModoPruebas parameter.
    ''' </summary>
    Protected Overridable Sub AccionVerParametros()
        Dim bCancelar As Boolean
        General.AccionParametrosSII(bCancelar)
        If bCancelar Then
            Dim oParam As New SIIParametro
            pnlModoPruebas.Visible = oParam.SIIModoPruebas()
        End If
    End Sub
    Protected Overridable Sub AccionGridEstadosSIIFEConsultaCobros()
        ' Dim with upper bound 0 gives a one-element array, so only the grid's current row is
        ' queried, whatever is checked.
        Dim lstIDFacturas(0) As DataIDFacturas
        lstIDFacturas(0) = New DataIDFacturas
        lstIDFacturas(0).IDEmisorFactura = CStr(GridEstadosSIIFE.Value("IDEmisorFactura"))
        lstIDFacturas(0).NumSerieFacturaEmisor = CStr(GridEstadosSIIFE.Value("NumSerieFacturaEmisor"))
        lstIDFacturas(0).FechaExpedicionFacturaEmisor = CDate(GridEstadosSIIFE.Value("FechaExpedicionFacturaEmisor"))
        Me.AccionEjecutarConsultaCobros(lstIDFacturas)
    End Sub
    ''' <summary>
    ''' Returns at once on a Nothing or empty array. Otherwise it expands the lower panel of the
    ''' issued invoices split, queries collections for the given invoices, and binds them to
    ''' GridCobrosEmitidas.
    ''' </summary>
    Protected Overridable Sub AccionEjecutarConsultaCobros(ByVal IDFacturas() As DataIDFacturas)

        If IDFacturas Is Nothing OrElse IDFacturas.Count = 0 Then Exit Sub

        If SplitFrasEmitidas.Panel2Collapsed Then
            SplitFrasEmitidas.Panel2Collapsed = False
        End If
        Cursor = Cursors.WaitCursor

        Dim Log As LogProcess
        Dim result As ServiciosSII.DataConsultaSIIResult
        Dim srv As New ServiciosSII

        result = srv.ConsultaCobrosEmitidos(IDFacturas, mListaCodigos)
        If Not result Is Nothing Then
            GridCobrosEmitidas.DataSource = result.dt
        End If
        ' Checks are cleared after each lookup, whether or not it returned data, so the next
        ' lookup starts from an empty selection.
        UnCheckAllRecords()

        If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
            Log = result.Log
        End If

        Cursor = Cursors.Default

        If Not Log Is Nothing Then
            Dim f As New frmMostrarLog
            f.Abrir(Log.Errors, Log.CreatedElements, "", False)
        End If

    End Sub

    ''' <summary>
    ''' Builds the same counterpart fields as AccionConsultaPagos, including the "0" prefix on the
    ''' ID type, so both paths send IDs in the same format.
    ''' </summary>
    Protected Overridable Sub AccionGridEstadosSIIFRConsultaPagos()
        Dim lstIDFacturas(0) As DataIDFacturas
        lstIDFacturas(0) = New DataIDFacturas
        lstIDFacturas(0).IDEmisorFactura = CStr(GridEstadosSIIFR.Value("IDEmisorFactura"))
        lstIDFacturas(0).NumSerieFacturaEmisor = CStr(GridEstadosSIIFR.Value("NumSerieFacturaEmisor"))
        lstIDFacturas(0).FechaExpedicionFacturaEmisor = CDate(GridEstadosSIIFR.Value("FechaExpedicionFacturaEmisor"))
        lstIDFacturas(0).NombreRazon = CStr(GridEstadosSIIFR.Value("ContraparteNombreRazon"))
        lstIDFacturas(0).IDEmisorFacturaCodigoISO = CStr(GridEstadosSIIFR.Value("ContraparteCodigoISO") & String.Empty)
        Dim IDEmisorFacturaTipo As String = String.Empty
        If Length(GridEstadosSIIFR.Value("ContraparteIDTipo")) > 0 Then
            IDEmisorFacturaTipo = CStr("0" & GridEstadosSIIFR.Value("ContraparteIDTipo"))
        End If
        lstIDFacturas(0).IDEmisorFacturaIDTipo = IDEmisorFacturaTipo
        Me.AccionEjecutarConsultaPagos(lstIDFacturas)
    End Sub
    ''' <summary>
    ''' Mirrors AccionEjecutarConsultaCobros for received invoices: it expands the lower panel of
    ''' SplitFrasRecibidas, queries payments, and binds the result to GridPagosRecibidas.
    ''' </summary>
    Protected Overridable Sub AccionEjecutarConsultaPagos(ByVal IDFacturas() As DataIDFacturas)

        If IDFacturas Is Nothing OrElse IDFacturas.Count = 0 Then Exit Sub

        If SplitFrasRecibidas.Panel2Collapsed Then
            SplitFrasRecibidas.Panel2Collapsed = False
        End If
        Cursor = Cursors.WaitCursor

        Dim Log As LogProcess
        Dim result As ServiciosSII.DataConsultaSIIResult
        Dim srv As New ServiciosSII

        result = srv.ConsultaPagosRecibidos(IDFacturas, mListaCodigos)
        If Not result Is Nothing Then
            GridPagosRecibidas.DataSource = result.dt
        End If
        UnCheckAllRecords()

        If Not result Is Nothing AndAlso Not result.Log Is Nothing Then
            Log = result.Log
        End If

        Cursor = Cursors.Default

        If Not Log Is Nothing Then
            Dim f As New frmMostrarLog
            f.Abrir(Log.Errors, Log.CreatedElements, "", False)
        End If

    End Sub

#End Region

    Protected Overridable Sub TabLibrosRegistro_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabLibrosRegistro.SelectedTabChanged
        ' The order matters: initial values are reloaded, then SettingForm fixes which filters are
        ' visible for the new tab, and only then does FiltrarDatos run.
        LoadInitValues()
        SettingForm()
        FiltrarDatos()

    End Sub
    ''' <summary>
    ''' Records the counterpart frame's visibility as it was before this call changes it. It then
    ''' resets commands and reconciliation filters to hidden and the expedition date and modified
    ''' check to shown, before the tab-specific case overrides them.
    ''' </summary>
    Protected Overridable Sub SettingForm()
        mblnContraparteVisible = FraDatosContraparte.Visible
        ' Contains is checked before indexing, so a command key missing from UiCommandManager1 is
        ' skipped instead of looked up.
        If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_COBROS) Then
            UiCommandManager1.Commands(cnACCION_CONSULTA_COBROS).Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
        If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_PAGOS) Then
            UiCommandManager1.Commands(cnACCION_CONSULTA_PAGOS).Visible = Janus.Windows.UI.InheritableBoolean.False
        End If

        lblEstadoCuadre.Visible = False
        cmbEstadoCuadre.Visible = False
        lblFechaCuadreD.Visible = False
        clbFechaCuadreD.Visible = False
        lblFechaCuadreH.Visible = False
        clbFechaCuadreH.Visible = False
        lblFechaExpedicionFra.Visible = True
        clbFechaExpedicionFra.Visible = True
        chkFacturaModificada.Visible = True

        ' Each tab sets its grid as the primary object. Only the issued and received invoice tabs
        ' show the reconciliation filters and the collections or payments command. Cash
        ' collections hides the invoice frame, while clients hides the counterpart frame, the
        ' expedition date and the modified check.
        Select Case TabLibrosRegistro.SelectedTab.Key
            Case TabPageFacturasEmitidas.Key
                Me.SetCIPrimaryObject(GridEstadosSIIFE, False)
                If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_COBROS) Then
                    UiCommandManager1.Commands(cnACCION_CONSULTA_COBROS).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_PAGOS) Then
                    UiCommandManager1.Commands(cnACCION_CONSULTA_PAGOS).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If

                lblEstadoCuadre.Visible = True
                cmbEstadoCuadre.Visible = True
                lblFechaCuadreD.Visible = True
                clbFechaCuadreD.Visible = True
                lblFechaCuadreH.Visible = True
                clbFechaCuadreH.Visible = True
                FraDatosFactura.Visible = True
                FraDatosContraparte.Visible = True
            Case TabPageFacturasRecibidas.Key
                Me.SetCIPrimaryObject(GridEstadosSIIFR, False)
                If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_COBROS) Then
                    UiCommandManager1.Commands(cnACCION_CONSULTA_COBROS).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If UiCommandManager1.Commands.Contains(cnACCION_CONSULTA_PAGOS) Then
                    UiCommandManager1.Commands(cnACCION_CONSULTA_PAGOS).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If

                lblEstadoCuadre.Visible = True
                cmbEstadoCuadre.Visible = True
                lblFechaCuadreD.Visible = True
                clbFechaCuadreD.Visible = True
                lblFechaCuadreH.Visible = True
                clbFechaCuadreH.Visible = True
                FraDatosFactura.Visible = True
                FraDatosContraparte.Visible = True
            Case TabPageFacturasInversion.Key
                Me.SetCIPrimaryObject(GridEstadosSIIFI, False)
                FraDatosFactura.Visible = True
                FraDatosContraparte.Visible = True
            Case TabPageFacturasIntracomunitarias.Key
                Me.SetCIPrimaryObject(GridEstadosSIIOI, False)
                FraDatosFactura.Visible = True
                FraDatosContraparte.Visible = False

            Case TabPageCobrosMetalico.Key
                Me.SetCIPrimaryObject(GridEstadosSIICM, False)
                FraDatosFactura.Visible = False
                FraDatosContraparte.Visible = True
            Case TabPageClientes.Key
                Me.SetCIPrimaryObject(GridEstadosClientes, False)
                FraDatosContraparte.Visible = False
                FraDatosFactura.Visible = True
                lblFechaExpedicionFra.Visible = False
                clbFechaExpedicionFra.Visible = False
                chkFacturaModificada.Visible = False
        End Select
        ' The resize handler is called directly so the layout is recalculated after the visibility
        ' changes above.
        CIConsultasSII_Resize(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Applies General.AplicarFormatoError to each row of five of the status grids;
    ''' GridEstadosClientes is not among the handled grids.
    ''' </summary>
    Protected Overridable Sub GridsEstados_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEstadosSIIFE.FormattingRow, GridEstadosSIIFR.FormattingRow, GridEstadosSIIFI.FormattingRow, GridEstadosSIIOI.FormattingRow, GridEstadosSIICM.FormattingRow
        General.AplicarFormatoError(CType(sender, Grid), e)
    End Sub
End Class
