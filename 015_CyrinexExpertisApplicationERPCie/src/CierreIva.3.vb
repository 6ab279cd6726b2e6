' Runs the accept action of the VAT closing form. It checks the declaration year, number and
' cut-off date, then prints the purchase and sales VAT listings and VAT books. It can then stamp
' invoices with the declaration, renumber purchase VAT numbers and open the accounting simulation
' of the settlement. ImprimirInformes builds one shared invoice filter and is called once for
' purchases and once for sales; FiltroNoPagadas supplies the filter for the unpaid cash-basis
' subreport. The book report marks invoice ids under a process GUID kept in mobjGuidCompra or
' mobjGuid, and the click handler releases that GUID before each new print run. Option Compare
' Text makes string comparisons in the file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General

Partial Public Class CierreIva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ' GUID para poder hacer coincidir los registros


    Private Sub ImprimirInformes(ByVal blnCompra As Boolean)
        Dim strAlias As String
        Dim strTitulo As String = String.Empty
        Dim NDecimales As Integer
        Dim DescMoneda As String
        Dim blnResumen As Boolean
        Dim facIVAAnt As Integer

        Dim objMoneda As New Moneda
        ' The decimal count and the currency text both come from MonedaA called with
        ' Date.MinValue, and are passed as formulas to every report built below.
        NDecimales = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).NDecimalesImporte
        DescMoneda = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).Texto

        ' filReport joins two branches with OR: invoices not yet assigned to any declaration and
        ' dated up to the cut-off, and invoices already assigned to the year and number typed in
        ' the form, so a declaration already stamped with those values still appears when printed
        ' again.
        Dim filReport As New Filter(FilterUnionOperator.Or)
        Dim filFactura As New Filter
        Dim filFacturaAnterior As New Filter
        Dim filFacProcess As New Filter
        Dim filPagoProcess As New Filter
        Dim filReportNoPagadas As New Filter

        filFactura.Add(New IsNullFilterItem("AñoDeclaracionIVA", True))
        filFactura.Add(New IsNullFilterItem("NDeclaracionIVA", True))

        ' The single fiscal year restriction applies only when accounting is on and the box is
        ' checked; the NIIF year id takes precedence over the combo value when it is set.
        If mblnContabilidad AndAlso chkSoloEjercicioIndicado.Checked Then
            If Length(mIDEjercicioNIIF) > 0 Then
                filFactura.Add(New StringFilterItem("IDEjercicio", mIDEjercicioNIIF))
            Else
                filFactura.Add(New StringFilterItem("IDEjercicio", cboIDEjercicio.Value))
            End If
        End If
        filFactura.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, cbxNuevoFDIVA.Text))

        filReport.Add(filFactura)
        ' filReportNoPagadas holds only the undeclared branch, without already declared invoices,
        ' and is the base filter for the unpaid subreport.
        filReportNoPagadas.Add(filFactura)

        ' Coger las facturas cuya nueva declaración anterior a la fecha a la que obligan los nuevos campos
        If Length(txtNuevoADIVA.Text) > 0 AndAlso Length(txtNuevoNDIVA.Text) > 0 Then
            ' The already declared branch is added only when both year and number are typed, so
            ' the inner checks below are always true at this point.
            filFacturaAnterior.Clear()
            filFacturaAnterior.Add(New IsNullFilterItem("AñoDeclaracionIVA", False))
            filFacturaAnterior.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            If Length(txtNuevoADIVA.Text) > 0 Then _
                filFacturaAnterior.Add(New NumberFilterItem("AñoDeclaracionIVA", txtNuevoADIVA.Text))
            If Length(txtNuevoNDIVA.Text) > 0 Then _
                filFacturaAnterior.Add(New NumberFilterItem("NDeclaracionIVA", txtNuevoNDIVA.Text))
            filReport.Add(filFacturaAnterior)
        End If

        filFacProcess.Clear()
        filFacProcess.Add(filReport)

        filPagoProcess.Clear()
        filPagoProcess.Add(filReport)

        ' For purchases, filReportCompra drops invoices that are both cash-basis VAT and unpaid,
        ' because such a row fails both OR items; those invoices are listed instead by the
        ' NoPagadas subreport, whose filter from FiltroNoPagadas requires both flags true.
        If blnCompra Then
            Dim filReportCompra As New Filter(FilterUnionOperator.Or)
            filReportCompra.Add(New BooleanFilterItem("IVACaja", False))
            filReportCompra.Add(New BooleanFilterItem("NoPagada", False))

            filFacProcess.Add(filReportCompra)
            filPagoProcess.Add(filReportCompra)
        End If

        filPagoProcess.Add(New NumberFilterItem("ImpIntrastatA", FilterOperator.NotEqual, 0))

        ' Listado de Iva soportado/repercutido
        If Me.chkListadoIVA.Checked Then
            ' Comprobar si es compra o venta
            If blnCompra Then
                strAlias = cnDATABASEALIAS_IVA_COMPRA_TIPO_IVA
                strTitulo = "Listado IVA Soportado"
            Else
                strAlias = cnDATABASEALIAS_IVA_VENTA_TIPO_IVA
                strTitulo = "Listado IVA Repercutido"
            End If
            Dim rptIva As New Report(strAlias)
            ' The summary option appends " Resumido" to the title and sets Resumen on the main
            ' report and, for purchases, on the NoPagadas subreport.
            If chkListadoIVAResumen.Checked Then
                strTitulo = strTitulo & " Resumido"
                blnResumen = True
            Else
                blnResumen = False
            End If
            rptIva.Formulas("NDecimales").Text = NDecimales
            rptIva.Formulas("DescMoneda").Text = DescMoneda
            rptIva.Formulas("Resumen").Text = blnResumen
            ' FechaDesde is left empty, so the period is bounded only by the cut-off date.
            rptIva.Formulas("FechaDesde").Text = Nothing
            rptIva.Formulas("FechaHasta").Text = cbxNuevoFDIVA.Text
            rptIva.Formulas("Titulo").Text = UCase(strTitulo)
            rptIva.Caption = UCase(strTitulo)

            If blnCompra Then
                Dim filReportNP As Filter
                ' The declaration number and year are passed in that order, matching the
                ' NDeclaracion and AñoDeclaracion parameters of FiltroNoPagadas.
                filReportNP = FiltroNoPagadas(filReportNoPagadas, Nz(Me.txtNuevoNDIVA.Text, 0), Nz(Me.txtNuevoADIVA.Text, 0))
                rptIva.Subreports("NoPagadas").Filter.Add(filReportNP)
                rptIva.Subreports("NoPagadas").Formulas("Resumen").Text = blnResumen
            End If

            rptIva.Filter.Add(filFacProcess)
            ExpertisApp.OpenReport(rptIva)
        End If

        ' Listado de libro iva soportado/repercutido
        If Me.chkLibroIVA.Checked Then
            Dim filDetalle As New Filter
            Dim dtbDetalle As DataTable
            If blnCompra Then
                strAlias = cnDATABASEALIAS_IVA_COMPRA_LIBRO_IVA
                strTitulo = "Libro IVA Soportado"
                ' The book rows are read ahead from the view with the same filter the report uses,
                ' only to collect the invoice ids to mark.
                dtbDetalle = New DataEngine().Filter("vRptCIIVACompraLibroIVA", filFacProcess)
            Else
                strAlias = cnDATABASEALIAS_IVA_VENTA_LIBRO_IVA
                strTitulo = "Libro IVA Repercutido"
                dtbDetalle = New DataEngine().Filter("vRptCIIVAVentaLibroIVA", filFacProcess)
            End If

            Dim mTable As New Hashtable
            Dim intHash As Integer = 0
            ' Sorting by IDFactura makes repeated ids adjacent, so only the first row of each run
            ' is added; ids 5, 5, 7 give IDEnlace0=5 and IDEnlace1=7. facIVAAnt starts at 0 on
            ' each call, so an invoice id of 0 would not be added.
            For Each dr As DataRow In _
                dtbDetalle.Select(Nothing, "IDFactura")
                If facIVAAnt <> dr("IDFactura") Then
                    mTable.Add("IDEnlace" & intHash, dr("IDFactura"))
                    intHash += 1
                    facIVAAnt = dr("IDFactura")
                End If
            Next

            ' MarcarRegistro returns the GUID under which the ids were marked. Purchases and sales
            ' keep separate GUIDs so that cmbAceptar_Click can release both before the next run.
            If blnCompra Then
                mobjGuidCompra = CommonMembers.MarcarRegistro(mTable)
            Else
                mobjGuid = CommonMembers.MarcarRegistro(mTable)
            End If

            ' Records that marks were created in this run.
            mblnDesmarcarRegistros = True

            Dim rptIva As New Report(strAlias)
            rptIva.Formulas("NDecimales").Text = NDecimales
            rptIva.Formulas("DescMoneda").Text = DescMoneda
            rptIva.Formulas("FechaDesde").Text = Nothing
            rptIva.Formulas("FechaHasta").Text = cbxNuevoFDIVA.Text
            rptIva.Formulas("Titulo").Text = UCase(strTitulo)
            rptIva.Caption = UCase(strTitulo)

            ' The book report and its ResumenPorTipo subreport share the invoice filter plus the
            ' IDProcess GUID just marked, so they show only the invoices marked above.
            filDetalle.Add(filFacProcess)
            If blnCompra Then
                filDetalle.Add(New GuidFilterItem("IDProcess", mobjGuidCompra))

                Dim filReportNP As Filter
                filReportNP = FiltroNoPagadas(filReportNoPagadas, Nz(Me.txtNuevoNDIVA.Text, 0), Nz(Me.txtNuevoADIVA.Text, 0))
                rptIva.Subreports("NoPagadas").Filter.Add(filReportNP)
            Else
                filDetalle.Add(New GuidFilterItem("IDProcess", mobjGuid))
            End If

            rptIva.Filter.Add(filDetalle)
            rptIva.Subreports("ResumenPorTipo").Filter.Add(filDetalle)
            ExpertisApp.OpenReport(rptIva)
        End If


    End Sub


    ' A partir de lo que nos llega nos quedamos los registros anteriores a esa fecha.
    Private Function FiltroNoPagadas(ByVal f As Filter, ByVal NDeclaracion As Integer, ByVal AñoDeclaracion As Integer) As Filter

        ' Both branches start from the given filter when it has items, and both require IVACaja
        ' and NoPagada to be true. Only when year and number are both non-zero does the filter
        ' also require a null AñoDeclaracionIVA and match AñoDeclaracion and MesDeclaracion to the
        ' given year and number. A number of 0 with any year takes the first branch, so no
        ' declaration items are added.
        Dim filNP As New Filter
        ' Si el año o el numero de declaracion son iguales a cero
        If NDeclaracion = 0 OrElse AñoDeclaracion = 0 Then
            If Not f Is Nothing AndAlso f.Count > 0 Then
                filNP.Add(f)
            End If
            filNP.Add(New BooleanFilterItem("IVACaja", True))
            filNP.Add(New BooleanFilterItem("NoPagada", True))
        Else
            If Not f Is Nothing AndAlso f.Count > 0 Then
                filNP.Add(f)
            End If
            filNP.Add(New BooleanFilterItem("IVACaja", True))
            filNP.Add(New BooleanFilterItem("NoPagada", True))
            ' Los vista vRptCieIVAVentaNoPagada y vRptCieIVACompraNoPagada filtran por los registros a NULL (o sea no se han tratado para pasarlos a la nueva declaración)
            ' deben tener un año y un numero de decalracion menor o igual al que se le pasa al programa, todos juntos marcando el cierre del IVA.
            filNP.Add(New IsNullFilterItem("AñoDeclaracionIVA", True))
            filNP.Add(New NumberFilterItem("AñoDeclaracion", AñoDeclaracion))
            filNP.Add(New NumberFilterItem("MesDeclaracion", NDeclaracion))
        End If
        Return filNP

    End Function

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Me.Cursor = Cursors.WaitCursor

        ' Year, number and cut-off date are required only when the closure update or the posting
        ' is requested; posting also needs its own entry date.
        If chkActualizar.Checked OrElse chkAsiento.Checked Then
            ' Comprobar que exista un posible asiento a nuevo dia
            If Length(txtNuevoADIVA.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe introducir el año de declaración.")
                txtNuevoADIVA.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If Length(txtNuevoNDIVA.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe introducir el número de declaración.")
                txtNuevoNDIVA.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If Length(cbxNuevoFDIVA.Value) = 0 Then
                ExpertisApp.GenerateMessage("Debe introducir la fecha límite.")
                cbxNuevoFDIVA.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If chkAsiento.Checked AndAlso Length(cbxFechaAsiento.Value) = 0 Then
                ExpertisApp.GenerateMessage("Debe introducir la fecha del asiento.")
                cbxFechaAsiento.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' comprobar si está habilitado el importe a compensar
            If chkAsiento.Checked AndAlso (nbxImpCompensar.Value > 0 OrElse nbxImpCompensarTribut.Value > 0) AndAlso Not chkCompensar.Checked Then
                ' If posting is requested with an amount to compensate but the box unchecked, the
                ' user is asked whether to compensate. The ElseIf runs whenever compensation is
                ' already checked and zeroes at most one amount: the general one when the VAT
                ' difference is positive, otherwise the tributary one when its own difference is
                ' positive.
                If ExpertisApp.GenerateMessage("Existe un importe a compensar, pero no está habilitada la marca para ello. ¿Desea compensar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    chkCompensar.Checked = True
                End If
            ElseIf chkCompensar.Checked Then
                ' en el caso de que se marque compensar
                If nbxDiferenciaIva.Value > 0 Then
                    ' si el iva a ingresar + intereses > 0 => importe a compensar = 0
                    nbxImpCompensar.Value = 0
                ElseIf nbxDiferenciaIvaTribut.Value > 0 Then
                    ' en caso de que el iva a ingresar tributario > 0 =>  importe a compensar tributario = 0
                    nbxImpCompensarTribut.Value = 0
                End If
            End If
        End If

        ' AndAlso binds tighter than OrElse, so this reads as (accounting on and no fiscal year)
        ' or no cut-off date; the date is required even without accounting.
        If mblnContabilidad AndAlso Length(cboIDEjercicio.Value) = 0 OrElse _
           Length(cbxNuevoFDIVA.Text) = 0 Then
            If mblnContabilidad Then
                ExpertisApp.GenerateMessage("Compruebe que se han introducido un Ejercicio y una Fecha Factura Hasta.")
            Else
                ExpertisApp.GenerateMessage("Compruebe que se ha introducido una Fecha Factura Hasta.")
            End If
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Desmarcar registros
        If mobjGuidCompra.Equals(Guid.Empty) = False Then
            ' Marks left by a previous print run are released before ImprimirInformes marks new
            ' ones under fresh GUIDs.
            CommonMembers.DesmarcarRegistro(mobjGuidCompra)
        End If
        If mobjGuid.Equals(Guid.Empty) = False Then
            CommonMembers.DesmarcarRegistro(mobjGuid)
        End If

        ' Purchase reports print before sales, and both print before the closure update, so the
        ' listings show the invoices as they stand before stamping.
        ImprimirInformes(True)
        ImprimirInformes(False)

        If chkActualizar.Checked Then
            If Length(txtNuevoNDIVA.Text) = 0 OrElse Length(txtNuevoADIVA.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Año y Nº Declaración en Facturas.")
                Exit Sub
            End If

            ' The fiscal year and its restriction are sent only when accounting is on; the
            ' declaration number, year and date are always sent.
            Dim objData As New EjercicioContable.DataActualizarCierre
            If mblnContabilidad Then
                objData.IDEjercicio = cboIDEjercicio.Value
                objData.SoloEjercicioIndicado = chkSoloEjercicioIndicado.Checked
            End If
            objData.NDeclaracionIVA = txtNuevoNDIVA.Text
            objData.AñoDeclaracionIVA = txtNuevoADIVA.Text
            objData.FechaDeclaracionIVA = cbxNuevoFDIVA.Value
            ExpertisApp.ExecuteTask(Of EjercicioContable.DataActualizarCierre)(AddressOf EjercicioContable.ActualizarCierre, objData)

            cboIDEjercicio.Focus()

            ExpertisApp.GenerateMessage("Proceso de cierre finalizado correctamente.")
        End If

        If chkRenumerarNIVA.Checked Then

            If Length(txtNuevoADIVA.Text) > 0 AndAlso Length(txtNuevoNDIVA.Text) > 0 Then

                If Length(txtNumeroRenumerar.Text) > 0 AndAlso Not IsNumeric(txtNumeroRenumerar.Text) Then
                    ExpertisApp.GenerateMessage("El Primer Nº de IVA a renumerar debe ser numérico .")
                End If

                If IsNumeric(txtNuevoADIVA.Text) AndAlso IsNumeric(txtNuevoNDIVA.Text) AndAlso _
                   Length(txtNumeroRenumerar.Text) > 0 AndAlso IsNumeric(txtNumeroRenumerar.Text) Then
                    Dim facNIVA As Integer
                    Dim filNIVA As Filter
                    ' The starting number is the typed value when it is non-zero. Otherwise it is
                    ' the highest NFacturaIVA among purchase invoices that already carry the
                    ' entered year and number. If no row or a null maximum comes back, facNIVA
                    ' stays 0 and renumbering is skipped.
                    If Nz(txtNumeroRenumerar.Text, 0) <> 0 Then
                        facNIVA = txtNumeroRenumerar.Text
                    Else
                        filNIVA = New Filter
                        filNIVA.Add(New NumberFilterItem("AñoDeclaracionIVA", txtNuevoADIVA.Text))
                        filNIVA.Add(New NumberFilterItem("NDeclaracionIVA", txtNuevoNDIVA.Text))
                        Dim dtbNIVA As DataTable
                        dtbNIVA = New FacturaCompraCabecera().Filter(filNIVA, , "MAX(NFacturaIVA) AS NFacturaIVA")
                        If dtbNIVA.Rows.Count > 0 Then
                            facNIVA = Nz(dtbNIVA.Rows(0)("NFacturaIVA"), 0)
                        End If
                    End If

                    If facNIVA > 0 Then
                        Try
                            ' An error from the renumbering task is shown to the user and ends the
                            ' handler, which skips the simulation and the control reset.
                            ExpertisApp.ExecuteTask(Of FacturaCompraCabecera.DataRenumerarNFacturaIVA) _
                            (AddressOf FacturaCompraCabecera.RenumerarNFacturaIVA _
                            , New FacturaCompraCabecera.DataRenumerarNFacturaIVA(txtNuevoADIVA.Text, txtNuevoNDIVA.Text, optFechaNum.Checked, facNIVA))
                        Catch ex As Exception
                            ExpertisApp.GenerateMessage(ex.Message)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    End If
                Else
                    ExpertisApp.GenerateMessage("Los campos Año Declaración, Num. Declaración y Primer Nº de IVA a renumerar deben ser numéricos.")
                End If

            Else
                ExpertisApp.GenerateMessage("Debe indicar el Año y Nº Declaración, así como el Primer  Nº de IVA a Renumerar.")
            End If

        End If

        ' Imprimir informe de cierre contable de iva
        If mblnContabilidad AndAlso chkAsiento.Checked Then
            ' The simulation form receives the posting date, the declaration and the compensation
            ' choices, including any amount zeroed by the compensation check above.
            Dim filSimulacion As New DataSimulacionContableInfoCierreIVA
            filSimulacion.Caption = ExpertisApp.Traslate("Simulación Contable - LIQUIDACION DE IVA -")
            'Se propaga el ejercicio seleccionado incluso cuando contabilidad no es múltiple
            filSimulacion.IDEjercicio = cboIDEjercicio.Value
            ' The tributary fiscal year is sent only when accounting is multiple; the regular year
            ' is always sent.
            If mblnContabilidadMultiple Then filSimulacion.IDEjercicioTributario = mIDEjercicioTributario
            filSimulacion.FechaApunte = cbxFechaAsiento.Value
            filSimulacion.AñoDeclaracion = txtNuevoADIVA.Text
            filSimulacion.NumeroDeclaracion = txtNuevoNDIVA.Text
            filSimulacion.Compensar = chkCompensar.Checked
            filSimulacion.ImporteCompensar = nbxImpCompensar.Value
            filSimulacion.ImporteCompensarTributario = nbxImpCompensarTribut.Value

            ExpertisApp.OpenForm("CISIMUCONT", , filSimulacion, Nothing)
        End If

        ' LimpiarControles runs only when the handler reaches its end; early exits leave the
        ' inputs as typed.
        LimpiarControles()
        Me.Cursor = Cursors.Default
    End Sub


End Class
