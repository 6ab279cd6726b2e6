' Lets the user query, maintain and export the accounting journal for the fiscal year held in
' mstrEjercicioActual, which both the query filter and every action read. On query,
' ConstruirFiltroConsulta turns the filter boxes into conditions, taking the year from the
' selected tab when none is set; FilterClearing puts those boxes back to their neutral values.
' Most actions first confirm through EjercicioContable.EjercicioCerrado that the year is open,
' then show a modal dialog and call Execute to reload the grid. The entry-editing actions open the
' MASINUE form, closing any open instance first, and hook its Disposed event to FrmActionClosed.
' String comparisons here ignore case, so the currency check accepts "a" as well as "A".
Option Compare Text

Imports System.Drawing.Printing
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumeradores
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Application.ERP.DiarioContable.DiarioContableGeneral
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioContBase
    Inherits CIMnto

#Region " Elementos MenuItem del menú de acciones "

    'Modificar asientos

#End Region

#Region " Eventos producidos en el CIMnto "

#Region " Consulta "
    ''' <summary>
    ''' Every query passes through here, so all filter conditions are appended by
    ''' ConstruirFiltroConsulta onto the filter it receives by reference.
    ''' </summary>
    Protected Overridable Sub CIDiarioCont_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ConstruirFiltroConsulta(e.Filter)
    End Sub

    ''' <summary>
    ''' After this reset, ConstruirFiltroConsulta adds only the year condition, plus the zero-amount
    ''' exclusion, because ChkNoMostrarValorCero is not cleared here.
    ''' </summary>
    Protected Overridable Sub CIDiarioCont_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        fwiCuentaDesde.Text = String.Empty
        fwiCuentaHasta.Text = String.Empty
        fwiImpApunteDesde.Value = DBNull.Value
        fwiImpApunteHasta.Value = DBNull.Value
        fwiFechaDesde.Value = DBNull.Value
        fwiFechaHasta.Value = DBNull.Value
        fwiAsientoDesde.Text = String.Empty
        fwiAsientoHasta.Text = String.Empty
        fwiIDTipoApunte.Value = DBNull.Value
        fwiTipoGeneracion.Value = enumBoolean.Todos
        ' "A" selects the ImpApunteA amount columns in ConstruirFiltroConsulta.
        fwiMoneda.Value = "A"
        fwiDescApunte.Text = String.Empty
    End Sub

#End Region


#End Region

#Region " Acciones "

#Region " Modificar asientos "
    ''' <summary>
    ''' Asks for an entry number and date, looks the entry up in the current year, refuses it when
    ''' its first row carries a MesCierre, and then opens MASINUE in modification mode; automatic
    ''' postings need the user's confirmation first.
    ''' </summary>
    Protected Overridable Sub AccionModificarAsiento()
        ' Si el ejercicio no está cerrado 
        If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
            ' Desplegamos la pantalla de búsqueda por asiento y fecha
            Dim frmModAs As New frmModificarAsiento

            ' Any result other than OK ends the action without a message.
            If frmModAs.ShowDialog = DialogResult.OK Then
                Dim NumAsiento As Long = CType(frmModAs.NAsiento, Long)
                Dim FApunte As Date = CType(frmModAs.FechaApunteModificacion, Date)
                ' Tipo de Apunte para decidir si mantenemos el Asiento en Masinue
                Dim TipoApunte As Long = CType(frmModAs.TipoApunte, Long)

                ' The lookup is limited to the current year, so an entry number from another year
                ' returns no rows and nothing opens.
                Dim objFilter As New Filter
                objFilter.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
                objFilter.Add(New NumberFilterItem("NAsiento", NumAsiento))

                Dim dt As DataTable
                Dim obj As New Business.Financiero.DiarioContable
                dt = obj.Filter(objFilter)

                ' Se seleccionó un asiento en la búsqueda
                If dt.Rows.Count <> 0 Then
                    ' El asiento no pertenece a un periodo cerrado 
                    If Not IsDBNull(dt.Rows(0).Item("MesCierre")) Then
                        ' A non-null MesCierre on the first returned row blocks the edit; only
                        ' that row is read.
                        ExpertisApp.GenerateMessage("Algún apunte pertenece a un periodo ya cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' A zero entry number, or a date equal to Nothing (the default Date
                        ' value), skips opening the form silently.
                        If NumAsiento <> 0 AndAlso FApunte <> Nothing Then
                            ' Si no son apuntes automáticos, mantenemos Masinue abierto
                            If TipoApunte Then
                                ' This branch runs when TipoApunte is nonzero, since a Long
                                ' converts to True; zero takes the Else branch, which asks before
                                ' editing automatic postings. Every parameter except the screen
                                ' mode is passed as a string.
                                Dim hstParams As New Hashtable
                                hstParams.Add("IDEjercicio", mstrEjercicioActual)
                                hstParams.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Modificacion)
                                hstParams.Add("NAsiento", CStr(NumAsiento))
                                hstParams.Add("TipoApunte", CStr(TipoApunte))
                                hstParams.Add("FechaApunteModificacion", CStr(FApunte))

                                ' Si Masinue está abierto lo cerramos para poder pasarle los correctos parámetros
                                If ExpertisApp.IsFormOpen("MASINUE") Then
                                    ExpertisApp.CloseForm("MASINUE")
                                End If

                                ' Me is passed as owner, and the Disposed subscription makes
                                ' FrmActionClosed run on this screen once the entry form goes
                                ' away.
                                Dim frm As Windows.Forms.Form = ExpertisApp.OpenForm("MASINUE", , hstParams, Me)
                                AddHandler frm.Disposed, AddressOf FrmActionClosed
                            Else
                                ' Only a Yes answer opens the entry; any other answer leaves the
                                ' action with nothing done.
                                If ExpertisApp.GenerateMessage("Los apuntes del Asiento Seleccionado son automáticos. " _
                             + "Si los modifica pasarán a ser manuales.|¿Desea Continuar?", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = DialogResult.Yes Then

                                    ' Same parameters as the manual branch, so MASINUE receives
                                    ' identical input whichever branch opened it.
                                    Dim hstParams As New Hashtable
                                    hstParams.Add("IDEjercicio", mstrEjercicioActual)
                                    hstParams.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Modificacion)
                                    hstParams.Add("NAsiento", CStr(NumAsiento))
                                    hstParams.Add("TipoApunte", CStr(TipoApunte))
                                    hstParams.Add("FechaApunteModificacion", CStr(FApunte))

                                    ' Si Masinue está abierto lo cerramos para poder pasarle los correctos parámetros
                                    If ExpertisApp.IsFormOpen("MASINUE") Then
                                        ExpertisApp.CloseForm("MASINUE")
                                    End If

                                    Dim frm As Windows.Forms.Form = ExpertisApp.OpenForm("MASINUE", , hstParams, Me)
                                    AddHandler frm.Disposed, AddressOf FrmActionClosed

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Quoted wraps the year code that replaces {0} in the message.
            ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
        End If
    End Sub
#End Region

#Region " Borrar apuntes "

    ''' <summary>
    ''' The dialog does its own work; this screen only reloads the grid with Execute when the dialog
    ''' closes with anything other than Cancel.
    ''' </summary>
    Protected Overridable Sub AccionBorrarApuntes()
        ' Si el ejercicio no está cerrado 
        If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
            Dim frm As New frmBorrarApuntes
            ' The modal result is read back afterwards through frm.DialogResult rather than from
            ' the ShowDialog return value.
            frm.ShowDialog()
            ' Ha pulsado buscar
            If frm.DialogResult <> DialogResult.Cancel Then
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
        End If
    End Sub
#End Region

#Region " Renumerar asientos "

    ''' <summary>
    ''' Renumbering is offered only when a year is set, the year is open, no entry is unbalanced and
    ''' no non-official entry exists; each failed check shows its own message.
    ''' </summary>
    Protected Overridable Sub AccionRenumerarAsientos()

        ' An empty year code leads straight to the "No se ha indicado un Ejercicio" message.
        If Length(mstrEjercicioActual) > 0 Then

            'Si el ejercicio no está cerrado 
            If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then

                'Controlamos el descuadre del ejercicio
                'Si el ejercicio está descuadrado no se pueden renumerar los asientos
                Dim objDatosAsientosDescuadrados As New Business.Financiero.DiarioContable.DataAsientosDescuadrados(mstrEjercicioActual)
                ' A Nothing result and an empty table are both treated as a balanced year.
                Dim dtDatosAsientosDescuadrados As DataTable = ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataAsientosDescuadrados, DataTable)(AddressOf Business.Financiero.DiarioContable.AsientosDescuadrados, objDatosAsientosDescuadrados)

                If dtDatosAsientosDescuadrados Is Nothing OrElse dtDatosAsientosDescuadrados.Rows.Count = 0 Then
                    Dim filtro As New Filter
                    Dim dt As DataTable
                    filtro.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
                    filtro.Add(New BooleanFilterItem("Oficial", False))

                    ' The query runs against the grid's own view, so the official check covers the
                    ' same data source the user sees, restricted to this year.
                    dt = (New BE.DataEngine).Filter(Grid.ViewName, filtro)

                    If dt.Rows.Count > 0 Then
                        ' A single non-official row is enough to cancel renumbering.
                        ExpertisApp.GenerateMessage("Hay asientos no Oficiales en el Diario. No se renumerarán los asientos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        ' The renumbering dialog is shown only after all the checks above pass;
                        ' anything but Cancel reloads the grid.
                        Dim frm As New frmRenumerarAsientos
                        frm.ShowDialog()
                        ' Ha pulsado buscar
                        If frm.DialogResult <> DialogResult.Cancel Then
                            Me.Execute()
                        End If
                    End If
                Else
                    ExpertisApp.GenerateMessage("Existen asientos descuadrados para este Ejercicio." + _
                           "Debe cuadrar el ejercicio para poder renumerar asientos.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha indicado un Ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region " Reemplazar cuenta "

    ''' <summary>
    ''' Same pattern as deleting postings: an open-year check, a modal dialog, then a grid reload
    ''' unless the dialog was cancelled.
    ''' </summary>
    Protected Overridable Sub AccionReemplazarCuenta()
        ' Si el ejercicio no está cerrado 
        If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
            Dim frm As New frmReemplazarCuenta
            frm.ShowDialog()
            ' Ha pulsado buscar
            If frm.DialogResult <> DialogResult.Cancel Then
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
        End If
    End Sub
#End Region

#Region " Cuadrar Asientos "
    ''' <summary>
    ''' Unlike AccionModificarAsiento, this opens MASINUE without looking the entry up, without
    ''' checking MesCierre and without asking about automatic postings.
    ''' </summary>
    Protected Overridable Sub AccionCuadrarAsientos()
        ' Si el ejercicio no está cerrado 
        If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
            Dim frmCuadAs As New frmCuadrarAsientos

            If frmCuadAs.ShowDialog = DialogResult.OK Then
                ' CType to Integer throws if the entry number does not fit in an Integer, where
                ' the modify action uses Long.
                Dim NumAsiento As Integer = CType(frmCuadAs.NAsiento, Integer)
                Dim FApunte As Date = CType(frmCuadAs.FechaApunteModificacion, Date)
                ' Tipo de Apunte para decidir si mantenemos el Asiento en Masinue
                Dim TipoApunte As Integer = CType(frmCuadAs.TipoApunte, Integer)
                ' Same parameter set as AccionModificarAsiento, so MASINUE opens the entry in
                ' Modificacion mode.
                Dim hstParams As New Hashtable
                hstParams.Add("IDEjercicio", mstrEjercicioActual)
                hstParams.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Modificacion)
                hstParams.Add("NAsiento", CStr(NumAsiento))
                hstParams.Add("TipoApunte", CStr(TipoApunte))
                hstParams.Add("FechaApunteModificacion", CStr(FApunte))
                ' Si Masinue está abierto lo cerramos para poder pasarle los correctos parámetros
                If ExpertisApp.IsFormOpen("MASINUE") Then
                    ExpertisApp.CloseForm("MASINUE")
                End If

                Dim frm As Windows.Forms.Form = ExpertisApp.OpenForm("MASINUE", , hstParams, Me)
                AddHandler frm.Disposed, AddressOf FrmActionClosed
            End If
        Else
            ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
        End If

    End Sub
#End Region

#Region " Exportar Asientos "
    ''' <summary>
    ''' Exports only the checked grid rows, warns when any of them is already flagged Exportado,
    ''' lets the user choose the target year and company, optionally deletes an earlier export, then
    ''' exports and reloads.
    ''' </summary>
    Protected Overridable Sub AccionExportarAsientos()
        ' With an empty grid the action ends without any message.
        If Grid.RecordCount > 0 Then
            Dim dt As DataTable = Grid.CheckedRecords
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                ' Comprobamos si hay marcado alguna exportación
                Dim filtro As New Filter
                filtro.Add(New BooleanFilterItem("Exportado", True))

                ' The filter is composed into an ADO expression so DataTable.Select can find the
                ' checked rows whose Exportado is True.
                Dim dr() As DataRow = dt.Select(filtro.Compose(New AdoFilterComposer))
                If Not dr Is Nothing AndAlso dr.Length > 0 Then
                    ' result is True when the user answers No, which unchecks all rows, reloads
                    ' the grid and reports the cancellation.
                    Dim result As Boolean = ExpertisApp.GenerateMessage("Algunos asientos marcados han sido exportados con anterioridad. " _
                                            + "¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No

                    If result Then
                        Me.Grid.UnCheckAllRecords()
                        Me.Execute()
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                Dim f As New FrmEmpresaExportacion
                ' The year comes from the first checked row and the company defaults to the
                ' current database name; the dialog may change both before they are used.
                f.Ejercicio = CType(dt.Rows(0)("IDEjercicio"), String)
                f.Empresa = ExpertisApp.Token.DataBase.DataBaseName

                Dim result2 As Boolean = (f.ShowDialog = DialogResult.OK)
                If result2 Then
                    Dim data As New Business.Financiero.DiarioContable.DataExportacion(f.Ejercicio, f.Empresa, dt)
                    ' The delete runs before the export, with the same DataExportacion, so the
                    ' earlier exported data is removed first.
                    If f.Borrar Then
                        ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataExportacion)(AddressOf Business.Financiero.DiarioContable.BorrarDiarioContableExportado, data)
                    End If

                    ' After exporting, the checks are cleared and Execute reloads the grid so the
                    ' updated rows show.
                    ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataExportacion)(AddressOf Business.Financiero.DiarioContable.ExportarDiarioContable, data)
                    Me.Grid.UnCheckAllRecords()
                    Me.Execute()
                    ExpertisApp.GenerateMessage("Proceso terminado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar algún registro para exportar", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
#End Region

#Region " Exportar Info Registro Mercantil "
    ''' <summary>
    ''' Passes the current year to the dialog and shows it modally; the grid is not reloaded
    ''' afterwards.
    ''' </summary>
    Protected Overridable Sub AccionExportarInfoRegistroMercantil()
        Dim frm As frmRegistroMercantil


        frm = New frmRegistroMercantil
        frm.EjercicioActual = mstrEjercicioActual
        frm.ShowDialog()

    End Sub
#End Region

#Region " Llamada al Formulario de Parametrización de Regularización de Divisas "
    ''' <summary>
    ''' The currency regularization form is closed first if open, so it reopens with this year; it
    ''' gets no owner and no Disposed handler.
    ''' </summary>
    Protected Overridable Sub AccionRegularizacionDivisas()
        Dim strModulo As String = "REGDIVISA"

        Dim par As New Hashtable
        par("IDEjercicio") = mstrEjercicioActual

        If ExpertisApp.IsFormOpen(strModulo) Then ExpertisApp.CloseForm(strModulo)

        ExpertisApp.OpenForm(strModulo, , par, Nothing)

    End Sub
#End Region

#End Region

#Region " Rutinas Generales "
    ''' <summary>
    ''' Returns True when any filter box has text, but the amount boxes count only when nonzero; for
    ''' example, Desde "0" with all else empty gives False. CDbl throws on amount text that is not
    ''' numeric. Currency and generation type are ignored.
    ''' </summary>
    Protected Overridable Function ComprobarFiltros() As Boolean
        If Length(fwiCuentaDesde.Text) > 0 OrElse Length(fwiCuentaHasta.Text) > 0 _
             OrElse Length(fwiAsientoDesde.Text) > 0 OrElse Length(fwiAsientoHasta.Text) > 0 _
             OrElse Length(fwiFechaDesde.Text) > 0 OrElse Length(fwiFechaHasta.Text) > 0 _
             OrElse (Length(fwiImpApunteDesde.Text) > 0 AndAlso CDbl(fwiImpApunteDesde.Text) <> 0.0) _
             OrElse (Length(fwiImpApunteHasta.Text) > 0 AndAlso CDbl(fwiImpApunteHasta.Text) <> 0.0) _
             OrElse Length(fwiIDTipoApunte.Text) > 0 OrElse Length(fwiDescApunte.Text) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Appends one condition per filter box to the query filter received by reference; the amount
    ''' conditions depend on the selected currency.
    ''' </summary>
    Protected Overridable Sub ConstruirFiltroConsulta(ByRef objFilter As CIMntoFilter)


        ' ¿Se ha establecido un filtro por todos los Ejercicios en la opción del menú?
        If Len(mstrEjercicioActual) = 0 Then
            ' Storing the tab key in mstrEjercicioActual also fixes the year that the actions use
            ' afterwards.
            mstrEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
        End If

        objFilter.Add("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual, FilterType.String)

        ' Accounts compare as strings: with Hasta "44", account "440000" sorts after "44" and is
        ' excluded, while "43" to "44" does include "430000".
        objFilter.Add("IDCContable", FilterOperator.GreaterThanOrEqual, fwiCuentaDesde.Text, FilterType.String)
        objFilter.Add("IDCContable", FilterOperator.LessThanOrEqual, fwiCuentaHasta.Text, FilterType.String)

        ' Los campos del importe están en función de la moneda seleccionada
        If Length(fwiMoneda.Value) > 0 Then
            ' Any non-empty value other than "A" switches the conditions to the ImpApunteB
            ' columns.
            If fwiMoneda.Value = "A" Then
                ' A bound of zero, or an empty box, is treated as no bound. ComprobarFiltros also
                ' ignores zero amounts.
                If Nz(fwiImpApunteDesde.Value, 0) <> 0 Then
                    ' Bounds apply to the absolute amount, so Desde 100 matches both a 150 debit
                    ' and a -150 credit.
                    objFilter.Add("abs(ImpApunteA)", FilterOperator.GreaterThanOrEqual, fwiImpApunteDesde.Value, FilterType.Numeric)
                End If
                If Nz(fwiImpApunteHasta.Value, 0) <> 0 Then
                    objFilter.Add("abs(ImpApunteA)", FilterOperator.LessThanOrEqual, fwiImpApunteHasta.Value, FilterType.Numeric)
                End If
                If ChkNoMostrarValorCero.Checked Then
                    ' Distinct 0 drops postings whose amount is zero.
                    objFilter.Add("abs(ImpApunteA)", FilterOperator.Distinct, 0, FilterType.Numeric)
                End If
            Else
                ' Same three conditions as the "A" branch, applied to ImpApunteB.
                If Nz(fwiImpApunteDesde.Value, 0) <> 0 Then
                    objFilter.Add("abs(ImpApunteB)", FilterOperator.GreaterThanOrEqual, fwiImpApunteDesde.Value, FilterType.Numeric)
                End If
                If Nz(fwiImpApunteHasta.Value, 0) <> 0 Then
                    objFilter.Add("abs(ImpApunteB)", FilterOperator.LessThanOrEqual, fwiImpApunteHasta.Value, FilterType.Numeric)
                End If
                If ChkNoMostrarValorCero.Checked Then
                    objFilter.Add("abs(ImpApunteB)", FilterOperator.Distinct, 0, FilterType.Numeric)
                End If
            End If
        Else
            ' With no currency selected, the amount bounds are ignored and only the zero exclusion
            ' applies, on ImpApunteA.
            If ChkNoMostrarValorCero.Checked Then
                objFilter.Add("abs(ImpApunteA)", FilterOperator.Distinct, 0, FilterType.Numeric)
            End If
        End If

        ' The date bounds are passed as the box text with a DateTime filter type.
        objFilter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Text, FilterType.DateTime)
        objFilter.Add("FechaApunte", FilterOperator.LessThanOrEqual, fwiFechaHasta.Text, FilterType.DateTime)

        ' Número de Asiento
        objFilter.Add("NAsiento", FilterOperator.GreaterThanOrEqual, fwiAsientoDesde.Text, FilterType.Numeric)
        ' NAsiento uses a numeric type, so the range "5" to "12" compares as numbers, not as text.
        objFilter.Add("NAsiento", FilterOperator.LessThanOrEqual, fwiAsientoHasta.Text, FilterType.Numeric)

        ' After a clear this value is DBNull.
        objFilter.Add("IDTipoApunte", FilterOperator.Equal, fwiIDTipoApunte.Value, FilterType.Numeric)
        If fwiTipoGeneracion.Value <> enumBoolean.Todos Then
            ' Tipo Generación
            objFilter.Add("TipoGeneracion", FilterOperator.Equal, fwiTipoGeneracion.Value, FilterType.Numeric)
        End If

        ' Length is used as a condition, so any non-zero length is True; "pago" becomes the
        ' contains-pattern "*pago*".
        If Length(fwiDescApunte.Text) Then
            objFilter.Add(New LikeFilterItem("DescApunte", "*" & fwiDescApunte.Text & "*"))
        End If

    End Sub

    'Se guarda en las variables que se le pasan los totales del grid
    Protected Overridable Sub CalcularTotales(ByRef dblTotalDebe As Double, ByRef dblTotalHaber As Double, ByRef dblTotalDescuadre As Double)

        ' Sums the ImpDebeA and ImpHaberA columns with the grid aggregate, rounds each sum to
        ' plngDecimales_A, and rounds their difference again; debit 1250.50 and credit 1200.25
        ' give a difference of 50.25. The totals always use the A columns, whatever currency is
        ' selected.
        Dim dblTotal As Double


        'Total Debe
        dblTotal = Grid.GetTotal(Grid.Columns("ImpDebeA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        dblTotalDebe = xRound(dblTotal, plngDecimales_A)

        'Total Haber
        dblTotal = Grid.GetTotal(Grid.Columns("ImpHaberA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        dblTotalHaber = xRound(dblTotal, plngDecimales_A)

        dblTotalDescuadre = xRound(dblTotalDebe - dblTotalHaber, plngDecimales_A)

        ' The difference goes both to the ByRef argument and to the TotalDescuadre property.
        Me.TotalDescuadre = dblTotalDescuadre

    End Sub

#End Region

End Class
End Namespace
