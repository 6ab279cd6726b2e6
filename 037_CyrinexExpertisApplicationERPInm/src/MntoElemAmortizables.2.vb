' Maintenance form logic for depreciable elements: LoadForm prepares the screen, reads the group A
' and B currencies, registers the disposal and revaluation actions and hooks the "more actions"
' popup. BloquearControles switches controls between manual and automatic depreciation, and locks
' or unlocks the grids and toolbar by the row's Baja flag. CambioCondiciones opens the
' change-of-conditions dialog, copies its row back and compares the form against the cached fields
' valorTotalActual, valorResidualActual and the three idTipoAmort...Actual codes.
' CalcularDotaciones then refreshes only the depreciation types that changed. Option Compare Text
' makes every string comparison here case-insensitive, including the type-code checks.
Option Compare Text

Imports Cyrinex.expertis.engine.classes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.expertis.engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports ClbDateTimeImpl = Cyrinex.Expertis.Engine.UI.CalendarComboEx
Imports ClbDate2Impl = Cyrinex.Expertis.Engine.UI.Calendar2Ex
Imports ClbDate = Cyrinex.Expertis.Engine.UI.CalendarCombo
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoElemAmortizables
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones Internas"
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can bind to the events of these
    ''' five analytic search controls.
    ''' </summary>
    Protected WithEvents sctIDAnalitica1 As AdvancedSearch
    Protected WithEvents sctIDAnalitica2 As AdvancedSearch
    Protected WithEvents sctIDAnalitica3 As AdvancedSearch
    Protected WithEvents sctIDAnalitica4 As AdvancedSearch
    Protected WithEvents sctIDAnalitica5 As AdvancedSearch
#End Region

#Region " Campos Internos "

#End Region

#Region " Métodos del Mantenimiento "

#Region "Métodos heredados"
    ''' <summary>
    ''' One-time form setup; the currency fields and MBlnTieneAnalitica filled here are read later
    ''' by other methods, so this must run before them.
    ''' </summary>
    Protected Overridable Sub LoadForm()
        Dim dtMonedaBase As DataTable
        Dim oFont As New Font("Verdana", 16)

        LblBaja.Font = oFont
        LblBaja.ForeColor = Color.Red
        LblBaja.Text = "BAJA"
        ' Adding the identifier control to NoEditableControls lets the base maintenance keep it
        ' out of editing.
        NoEditableControls.Add(Me.CntIDElemento)

        ' New location rows start with today's date and a quantity of zero.
        GridUbicacion.Columns("Fecha").DefaultValue = Date.Today
        GridUbicacion.Columns("Cantidad").DefaultValue = 0

        BtnTablaAmortiz.Visible = False

        'Valor ejercicio actual
        Me.MStrEjercicioActual = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)

        'Cogemos la moneda del grupo A
        dtMonedaBase = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)
        ' If no currency A row comes back, mdblCambioBdeA and mlngDecimalesA keep whatever values
        ' they already held.
        If Not dtMonedaBase Is Nothing AndAlso dtMonedaBase.Rows.Count > 0 Then
            Me.mdblCambioBdeA = CType(dtMonedaBase.Rows(0)("CambioB"), Double)
            Me.mlngDecimalesA = CType(dtMonedaBase.Rows(0)("NdecimalesImp"), Long)
        End If

        'Cogemos la moneda del grupo B
        dtMonedaBase = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaB, New Object)
        If Not dtMonedaBase Is Nothing AndAlso dtMonedaBase.Rows.Count > 0 Then
            Me.mlngDecimalesB = CType(dtMonedaBase.Rows(0)("NdecimalesImp"), Long)
        End If

        ' These captions are also the keys that ControlAccionesBaja looks up in
        ' ExecuteActions.Commands, so renaming one here without renaming it there breaks that
        ' lookup.
        Me.FormActions.Add("Dar de Baja", AddressOf AccionBaja)
        Me.FormActions.Add("Dar Baja parcial", AddressOf AccionBajaParcial)
        Me.FormActions.Add("Deshacer Baja", AddressOf AccionDeshacerBaja)

        GridFacturas.Actions.Add("Abrir Factura", AddressOf AccionAbrirFactura)

        'Creamos el manipulador de eventos de los botones del menú "Más Acciones" para controlar
        'cuando debe estar habilitado cada uno de los botones
        AddHandler ExecuteActions.Popup, AddressOf ControlAccionesBaja

        GridRevalorizaciones.Actions.Add("Modificar Revalorizacion", AddressOf AccionModificarRevalorizacion)

        'Comprobamos si se trabaja con analítica predeterminada
        Me.MBlnTieneAnalitica = (New Parametro).CAnaliticPredet
    End Sub

#End Region

#Region "Métodos internos"

    'Esta función comprueba la suma de porcentajes asignados en la grid de distribución
    'analítica
    Protected Overridable Function SumaPorcentajes() As Double
        Dim dtbAnalitica As DataTable = CType(Me.GridAnalitica.DataSource, DataTable)
        Dim dr As DataRow
        Dim dblTotalDistribuido As Double

        If Not dtbAnalitica Is Nothing AndAlso dtbAnalitica.Rows.Count > 0 Then
            For Each dr In dtbAnalitica.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    If Not dr.IsNull("Porcentaje") Then _
                        dblTotalDistribuido = dblTotalDistribuido + dr("Porcentaje")
                End If
            Next
        End If

        Return dblTotalDistribuido
    End Function

    'Procedimiento para el bloqueo de controles segun datos del elemento
    Protected Overridable Sub BloquearControles()
        If Not Me.CurrentRow Is Nothing Then
            Dim blnAmortizaManual As Boolean

            ' A null AmortizacionAutomatica counts as manual depreciation.
            If Me.CurrentRow.IsNull("AmortizacionAutomatica") OrElse _
               Me.CurrentRow("AmortizacionAutomatica") = False Then
                blnAmortizaManual = True
            Else
                blnAmortizaManual = False
            End If

            ' In manual mode the amount, date and type fields are edited directly. In automatic
            ' mode they are locked, and the only way to change them is BtnCambios, which leads to
            ' CambioCondiciones.
            NtbValorTotal.Enabled = blnAmortizaManual
            NtbValorTotalRevalElemA.Enabled = blnAmortizaManual
            NtbValorAmortizado.Enabled = blnAmortizaManual
            NtbValorResidualA.Enabled = blnAmortizaManual
            NtbPlusvaliaTotal.Enabled = blnAmortizaManual
            NtbPlusvaliaAmortizado.Enabled = blnAmortizaManual
            ClbFechaInicio.Enabled = blnAmortizaManual
            ClbFechaFin.Enabled = blnAmortizaManual
            Me.BtnCambios.Enabled = Not blnAmortizaManual
            AdvIDTipoAmort.Enabled = blnAmortizaManual

            'Estado del elemento (de baja)
            If Not Me.CurrentRow.IsNull("Baja") AndAlso Me.CurrentRow("Baja") = True Then
                Me.LblBaja.Visible = True
                Me.FrmBaja.Visible = True


                With Me.GridUbicacion
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                    ' NoButton removes the lookup buttons, so no new values can be picked while
                    ' the element is disposed.
                    .Columns("IdCentroGestion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    .Columns("IdOperario").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End With
                With Me.GridAnalitica
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                    .Columns("IdCentroGestion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    .Columns("IdCentroCoste").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End With
                With Me.GridElementosElementos
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                    .Columns("IdElemento").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End With
                With Me.GridElementosSubvenciones
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                    .Columns("IdSubvencion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End With

                Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
                ' This replaces the value set from the depreciation mode: a disposed element never
                ' opens the change dialog, even in automatic mode.
                Me.BtnCambios.Enabled = False

            Else
                Me.LblBaja.Visible = False
                Me.FrmBaja.Visible = False

                With Me.GridUbicacion
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                    .Columns("IdCentroGestion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    .Columns("IdOperario").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                End With
                With Me.GridAnalitica
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    .Columns("IdCentroGestion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    .Columns("IdCentroCoste").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                End With
                With Me.GridElementosElementos
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    .Columns("IdElemento").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                End With
                With Me.GridElementosSubvenciones
                    .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    .Columns("IdSubvencion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                End With

                Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.True
                ' On an active element BtnCambios goes back to following the depreciation mode.
                Me.BtnCambios.Enabled = Not blnAmortizaManual
            End If
        End If
    End Sub

    'Funcion para chequear si el contenido de un campo (de la fila actual) coincide con su valor original
    Protected Overridable Function ComparaVersionCampo(ByVal campo As String) As Boolean
        If Me.CurrentRow.IsNull(Me.CurrentRow.Table.Columns(campo), DataRowVersion.Original) Then
            If Me.CurrentRow.IsNull(campo) Then
                Return True
            Else
                Return False
            End If
        Else
            If Me.CurrentRow.IsNull(campo) Then
                Return False
            Else
                Return Me.CurrentRow(campo) = Me.CurrentRow(campo, DataRowVersion.Original)
            End If
        End If
    End Function

    'Calcula las dotaciones de la primera cuota para los tipos de amortización indicados
    Protected Overridable Sub CalcularDotaciones(ByVal contable As Boolean, ByVal tecnica As Boolean, ByVal fiscal As Boolean)
        Dim datosCuota As ElementoAmortizable.DatosCuotaAmortizacion
        Dim elemAmort As New ElementoAmortizable
        datosCuota = New ElementoAmortizable.DatosCuotaAmortizacion

        If contable Then
            Dim datosContable As New ElementoAmortizable.DataCalcPrimeraCuota(idTipoAmortContableActual, valorTotalActual, valorResidualActual)
            datosCuota = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)(AddressOf ElementoAmortizable.CalcularPrimeraCuota, datosContable)
            NtbDotacionAmContable.Value = datosCuota.DotacionElementoA
            NtbVidaAmContable.Value = datosCuota.VidaUtil
            NtbPorcAmContable.Value = datosCuota.PorcentajeAnual
        End If

        If tecnica Then
            Dim datosTecnica As New ElementoAmortizable.DataCalcPrimeraCuota(idTipoAmortTecnicaActual, valorTotalActual, valorResidualActual)
            datosCuota = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)(AddressOf ElementoAmortizable.CalcularPrimeraCuota, datosTecnica)
            NtbDotacionAmTecnica.Value = datosCuota.DotacionElementoA
            NtbVidaAmTecnica.Value = datosCuota.VidaUtil
            NtbPorcAmTecnica.Value = datosCuota.PorcentajeAnual
        End If

        If fiscal Then
            Dim datosFiscal As New ElementoAmortizable.DataCalcPrimeraCuota(idTipoAmortFiscalActual, valorTotalActual, valorResidualActual)
            datosCuota = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)(AddressOf ElementoAmortizable.CalcularPrimeraCuota, datosFiscal)
            NtbDotacionAmFiscal.Value = datosCuota.DotacionElementoA
            NtbVidaAmFiscal.Value = datosCuota.VidaUtil
            NtbPorcAmFiscal.Value = datosCuota.PorcentajeAnual
        End If
    End Sub

    'Pone a cero las dotaciones de los tres tipos de amortización
    Protected Overridable Sub LimpiarDotaciones()
        NtbDotacionAmContable.Value = 0
        NtbVidaAmContable.Value = 0
        NtbPorcAmContable.Value = 0
        NtbDotacionAmTecnica.Value = 0
        NtbVidaAmTecnica.Text = 0
        NtbPorcAmTecnica.Value = 0
        NtbDotacionAmFiscal.Value = 0
        NtbVidaAmFiscal.Text = 0
        NtbPorcAmFiscal.Value = 0
    End Sub

    'Muestra la grid de elementos o la de subvenciones según el tipo de elemento
    Protected Overridable Sub RefrescarSubvenciones()
        If Engine.Global.Nz(Me.CurrentRow("Subvencion"), False) Then
            TabElemAmort.TabPages("Subs").Text = "Elementos"
            GridElementosElementos.BringToFront()
        Else
            TabElemAmort.TabPages("Subs").Text = "Subvenciones"
            GridElementosSubvenciones.BringToFront()
        End If
    End Sub

    'Abre el formulario de cambio de condiciones y recalcula las dotaciones afectadas
    Protected Overridable Sub CambioCondiciones()
        Dim blnContable, blnFiscal, blnTecnica As Boolean
        Using frm As New frmCambios
        frm.Datos = Me.CurrentRow
        ' The last depreciation date is the end date when one is set, otherwise the start date.
        frm.FechaUltAmort = IIf(Engine.Global.Length(ClbFechaFin.Value) > 0, ClbFechaFin.Value, ClbFechaInicio.Value)

        If frm.ShowDialog() = DialogResult.OK Then
            Dim drDatos As DataRow = frm.Datos
            ' Copies every column by name, so the dialog's row must have the same column names as
            ' the current table, or the indexer throws.
            For Each dc As DataColumn In Me.CurrentRow.Table.Columns
                Me.CurrentRow(dc.ColumnName) = drDatos(dc.ColumnName)
            Next

            ' A change in total or residual value affects all three types, since they share both
            ' amounts. A change of type code affects only that type. Example: if only the fiscal
            ' code changes from "L10" to "L12", only the fiscal boxes are recalculated; "l10" to
            ' "L10" counts as no change under Option Compare Text.
            If valorTotalActual <> NtbValorTotalRevalElemA.Value Then
                valorTotalActual = NtbValorTotalRevalElemA.Value
                blnContable = True
                blnTecnica = True
                blnFiscal = True
            End If
            If valorResidualActual <> NtbValorResidualA.Value Then
                valorResidualActual = NtbValorResidualA.Value
                blnContable = True
                blnTecnica = True
                blnFiscal = True
            End If
            If idTipoAmortContableActual <> AdvIDTipoAmort.Text Then
                idTipoAmortContableActual = AdvIDTipoAmort.Text
                blnContable = True
            End If
            If idTipoAmortTecnicaActual <> AdvCodAmTecnica.Text Then
                idTipoAmortTecnicaActual = AdvCodAmTecnica.Text
                blnTecnica = True
            End If
            If idTipoAmortFiscalActual <> AdvCodAmFiscal.Text Then
                idTipoAmortFiscalActual = AdvCodAmFiscal.Text
                blnFiscal = True
            End If

            ' When nothing changed, no server call is made and the displayed allowances stay as
            ' they were.
            If blnContable Or blnTecnica Or blnFiscal Then CalcularDotaciones(blnContable, blnTecnica, blnFiscal)
        End If
        End Using
    End Sub

    'Propone como porcentaje por defecto lo que falta hasta el 100% en la distribución analítica
    Protected Overridable Sub PorcentajeRestanteAnalitica()
        If Me.MBlnTieneAnalitica Then
            Dim dblTotal As Double = GridAnalitica.GetTotal(GridAnalitica.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum)
            GridAnalitica.Columns("Porcentaje").DefaultValue = Engine.Global.xRound(100 - dblTotal, 2)
        End If
    End Sub

    'Habilita las acciones de baja según el estado del elemento
    Protected Overridable Sub ControlAccionesBaja(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        If Not Me.CurrentRow Is Nothing Then
            If Me.CurrentRow("Baja") Is DBNull.Value OrElse Me.CurrentRow("Baja") = False Then
                ExecuteActions.Commands("Dar de Baja").Enabled = Janus.Windows.UI.InheritableBoolean.True
                ExecuteActions.Commands("Dar Baja parcial").Enabled = Janus.Windows.UI.InheritableBoolean.True
                ExecuteActions.Commands("Deshacer Baja").Enabled = Janus.Windows.UI.InheritableBoolean.False
            Else
                ExecuteActions.Commands("Dar de Baja").Enabled = Janus.Windows.UI.InheritableBoolean.False
                ExecuteActions.Commands("Dar Baja parcial").Enabled = Janus.Windows.UI.InheritableBoolean.False
                ExecuteActions.Commands("Deshacer Baja").Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
    End Sub

#End Region

#End Region

End Class
