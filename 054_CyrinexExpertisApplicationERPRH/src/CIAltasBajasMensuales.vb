' Lists the current company's worker records whose FechaIngreso (Alta) or FechaBaja (Baja) falls
' in a chosen year and, optionally, a chosen month. On load it fills the disability, month and
' year combos, adds a grid action that opens the worker record, and sets the default filter
' values. Clearing the filter restores those defaults. Before each query, the filter is built from
' the company, the disability choice and the date field picked by the radio buttons. The same
' radio choice also sets each row's icon and the report's list type.
Option Compare Text

Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIAltasBajasMensuales

#Region "Funciones Auxiliares"

    Private Sub LoadEnums()

        Me.cbxDiscapacidad.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.cboMes.DataSource = General.GetMesesAño

    End Sub


    Private Sub RellenarCombos()
        ' Fills cboAño with a generated list of 5 years in ascending order.
        CommonMembers.RellenarComboAños(cboAño, 5, True, CommonMembers.enumTipoGeneracionAños.Ascendente)
    End Sub

    Private Sub LoadGridActions()
        'Menú de acciones en la tabla
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajador, ExpertisApp.GetIcon("businessman.ico"))
    End Sub

    Private Sub InitFilterCriteria()

        Me.cboAño.Value = Date.Today.Year
        Me.cboMes.Value = DatePart(DateInterval.Month, Date.Today)
        Me.cbxDiscapacidad.Value = 2     'Todos
        Me.rbtAlta.Checked = True

    End Sub


    Private Sub AbrirFichaTrabajador()

        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))

    End Sub
#End Region

#Region "Eventos del Formulario"

    Private Sub CIAltasBajasMensuales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skips the data loading and combo filling while the form is open in the designer.
        If Not Me.DesignMode Then

            'Carga de enumeraciones
            LoadEnums()

            'Relleno de Combos
            RellenarCombos()

            'Acciones adicionales
            LoadGridActions()

            'Valores iniciales del filtro
            InitFilterCriteria()

        End If

    End Sub

    Private Sub CIAltasBajasMensuales_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'Filtrado por Empresa corriente
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text, FilterType.String)

        'Filtrado por Discapacidad
        If IsNumeric(Me.cbxDiscapacidad.Value) AndAlso Me.cbxDiscapacidad.Value <> enumBoolean.Todos Then
            e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cbxDiscapacidad.Value)
        End If

        ' Replaces typed, non-numeric month text with the current month, so Month(...) is never
        ' compared with text. An empty month is left empty, and the month condition below is then
        ' skipped.
        If Length(cboMes.Value) > 0 AndAlso Not IsNumeric(cboMes.Value) Then
            Me.cboMes.Value = DatePart(DateInterval.Month, Date.Today)
        End If

        ' An empty year falls back to the current year, so YEAR(...) always gets a number.
        Dim año As Integer = CInt(Nz(Me.cboAño.Value, Date.Today.Year))

        ' If neither radio button is checked, only the company and disability conditions apply.
        If Me.rbtAlta.Checked Then      'Altas

            'Figura objeto
            e.Filter.Add(New IsNullFilterItem("FechaIngreso", False))

            'Filtrado por Rango de Fechas
            e.Filter.Add("YEAR(FechaIngreso)", FilterOperator.Equal, año)

            'Sólo si tiene valor el mes:
            If Length(cboMes.Value) > 0 Then
                ' For example, year Y with month 3 gives: FechaIngreso not null,
                ' YEAR(FechaIngreso) = Y, Month(FechaIngreso) = 3. With an empty month, the whole
                ' year Y is listed.
                e.Filter.Add("Month(FechaIngreso)", FilterOperator.Equal, cboMes.Value)
            End If

        ElseIf Me.rbtBaja.Checked Then  'Bajas
            'Figura objeto
            e.Filter.Add(New IsNullFilterItem("FechaBaja", False))

            'Filtrado por Rango de Fechas
            e.Filter.Add("YEAR(FechaBaja)", FilterOperator.Equal, año)

            'Sólo si tiene valor el mes:
            If Length(cboMes.Value) > 0 Then
                e.Filter.Add("Month(FechaBaja)", FilterOperator.Equal, cboMes.Value)
            End If
        End If

    End Sub

    Private Sub CIAltasBajasMensuales_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        'Valores iniciales del filtro
        InitFilterCriteria()

    End Sub

    Private Sub CIAltasBajasMensuales_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Select Case e.Alias
            Case "RHALTABAJAMENS"
                ' Printing is refused when the grid holds no rows, because the report would print
                ' the on-screen data.
                If Me.Grid.DataRowCount < 1 Then
                    ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.")
                    e.Cancel = True
                Else
                    ' The report gets the year, the month name in upper case (or empty for a
                    ' whole-year list), and "B" for Bajas. "A" is sent in every other case,
                    ' including when neither radio button is checked.
                    e.Formulas.Item("pAñoSeleccion").Text = CStr((Me.cboAño.Value))
                    If cboMes.Text IsNot Nothing AndAlso Len(cboMes.Text) > 0 Then
                        e.Formulas.Item("pMesSeleccion").Text = (Me.cboMes.Text).ToUpper
                    Else
                        e.Formulas.Item("pMesSeleccion").Text = ""
                    End If
                    If Me.rbtBaja.Checked Then
                        e.Formulas.Item("pTipoListado").Text = "B"
                    Else
                        e.Formulas.Item("pTipoListado").Text = "A"
                    End If
                End If

        End Select
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The icon is chosen from the current radio state, not from the row's own dates.
        If Me.rbtAlta.Checked = True Then
            e.Row.Cells("AltaBaja").ImageIndex = 0
        Else
            e.Row.Cells("AltaBaja").ImageIndex = 1
        End If
    End Sub

    '--------------------------------------------------------
    ' Propósito:     Evento Validating del Combo de Discapacidad
    ' Fecha:         18/09/08
    '--------------------------------------------------------
    Private Sub cbxDiscapacidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxDiscapacidad.Validating

        ' Cancelling keeps focus on the combo. Clearing it leaves a non-numeric value, so the
        ' query handler then adds no disability condition.
        If Length(Me.cbxDiscapacidad.Text) > 0 AndAlso Not IsNumeric(Me.cbxDiscapacidad.Value) Then
            e.Cancel = True
            Me.cbxDiscapacidad.Value = DBNull.Value
            Me.cbxDiscapacidad.Text = String.Empty
        End If

    End Sub

    '--------------------------------------------------------
    ' Propósito:     Evento Validating
    ' Fecha:         18/09/2008.
    '--------------------------------------------------------
    Private Sub cboMes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboMes.Validating
        ' Unlike the disability combo, invalid month text is replaced with the current month
        ' instead of being cleared.
        If Length(Me.cboMes.Text) > 0 AndAlso Not IsNumeric(Me.cboMes.Value) Then
            e.Cancel = True
            Me.cboMes.Value = DatePart(DateInterval.Month, Date.Today)
        End If
    End Sub

#End Region


End Class
