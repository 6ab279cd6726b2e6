' Shows incapacity (IT) records for one chosen year and month in two grids, one per tab ("ConBaja"
' and "SinBaja"). Instead of the engine's own query, the QueryExecuting handler builds a Filter
' from the screen controls, runs RHOperarioIT.GetPartesITs as a task and binds the DataTable it
' returns to the grid of the active tab. mGridSelec is the shared state: Load sets it, tab changes
' switch it, and the query and the row actions all read it. Option Compare Text makes string
' comparisons, such as the tab key cases, ignore letter case.
Option Compare Text

Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIMntoPartes
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Grid that receives query results and whose current row the row actions read; it must match
    ''' the selected tab.
    ''' </summary>
    Private mGridSelec As Cyrinex.Expertis.Engine.UI.Grid

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Events"

    ''' <summary>
    ''' Combos and value lists are filled before InitFilterCriteria assigns their defaults. The
    ''' DesignMode guard keeps this code from running in the designer.
    ''' </summary>
    Private Sub CIMntoPartes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CommonMembers.RellenarComboAños(cboAño)
            LoadGridActions()
            LoadEnums()
            InitFilterCriteria()
            ' Grid activo (Con Baja por defecto)
            mGridSelec = GridConBaja
            SetCIPrimaryObject(mGridSelec, False)
        End If
    End Sub

    ''' <summary>
    ''' Year and month are both required; without them the query is cancelled and nothing is loaded.
    ''' </summary>
    Private Sub CIMntoPartes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim SelectedDB As Boolean

        ' Si se han seleccionado Año y Mes
        If Length(cboAño.Value) > 0 AndAlso Length(cboMes.Value) > 0 Then
            SelectedDB = True
        End If

        'Bloque de DB seleccionado
        If SelectedDB Then

            Dim iFilter As Filter
            Dim dtmDesde As New Date(CInt(cboAño.Value), CInt(cboMes.Value), 1)
            ' Last day comes from DaysInMonth, so for month 2 of a leap year the range is day 1 to
            ' day 29.
            Dim dtmHasta As New Date(CInt(cboAño.Value), CInt(cboMes.Value), Date.DaysInMonth(CInt(cboAño.Value), CInt(cboMes.Value)))

            iFilter = New Filter

            Select Case TabConSinBaja.SelectedTab.Key

                ' - Con baja
                Case "ConBaja"
                    ' f2 keeps rows with no FechaAlta or a FechaAlta on or after the first day,
                    ' and f3 pairs it with a FechaBaja on or before the last day. This keeps
                    ' leaves that began by month end and were still open at the month start.
                    iFilter.Add("Incidente", FilterOperator.Equal, False, FilterType.String)

                    Dim f2 As New Filter(FilterUnionOperator.Or)
                    f2.Add(New IsNullFilterItem("FechaAlta", True))
                    f2.Add(New DateFilterItem("FechaAlta", FilterOperator.GreaterThanOrEqual, dtmDesde))

                    Dim f3 As New Filter
                    f3.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, dtmHasta))
                    f3.Add(f2)

                    iFilter.Add(f3)

                    ' - Sin baja
                Case "SinBaja"
                    ' These are rows where Incidente is True and whose FechaBaja falls inside the
                    ' month.
                    iFilter.Add("Incidente", FilterOperator.Equal, True, FilterType.String)
                    iFilter.Add(New DateFilterItem("FechaBaja", FilterOperator.GreaterThanOrEqual, dtmDesde))
                    iFilter.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, dtmHasta))

            End Select

            If Length(advIdEmpresa.Value) > 0 Then iFilter.Add("IdEmpresa", FilterOperator.Equal, advIdEmpresa.Value)

            ' A non-numeric value typed into the combo adds no Tipo condition.
            If IsNumeric(cboTipoIT.Value) AndAlso Length(cboTipoIT.Value) > 0 Then
                iFilter.Add("Tipo", FilterOperator.Equal, cboTipoIT.Value)
            End If

            ' NONE adds no condition. TRUE requires Estadistica to equal it, and any other value
            ' also matches rows where Estadistica is null.
            If IsNumeric(cboDiscapacitado.Value) AndAlso cboDiscapacitado.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.NONE Then
                If cboDiscapacitado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.TRUE Then
                    iFilter.Add("Estadistica", FilterOperator.Equal, cboDiscapacitado.Value, FilterType.Number)
                Else
                    Dim iFilterDis As New Filter(FilterUnionOperator.Or)
                    iFilterDis.Add(New IsNullFilterItem("Estadistica", True))
                    iFilterDis.Add("Estadistica", FilterOperator.Equal, cboDiscapacitado.Value)
                    iFilter.Add(iFilterDis)
                End If
            End If

            ' The engine's own query is cancelled because the rows are loaded here.
            e.Cancel = True

            Dim data As RHOperarioIT.datainfoITs = New RHOperarioIT.datainfoITs(CType(Nz(cboMes.Value, 0), Integer), CType(Nz(cboAño.Value, 0), Integer), iFilter)

            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of RHOperarioIT.datainfoITs, DataTable)(AddressOf RHOperarioIT.GetPartesITs, data)

            ' Edit events are bound to the table before it becomes the grid's source.
            Me.BindEditEvents(dt)

            Me.mGridSelec.DataSource = dt

            ' Marks the query as successful even though the event was cancelled.
            RecordsState = UI.RecordsState.QueryOK

            'Bloque de DB NO seleccionado
        Else
            ' Cancelo el evento
            e.Cancel = True
            ExpertisApp.GenerateMessage("Es necesario filtrar por un Año y un Mes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Clears company, year and month, then restores the type and disability defaults. With year
    ''' and month empty, the next query only shows the warning.
    ''' </summary>
    Private Sub CIMntoPartes_FilterClearing(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FilterClearing
        advIdEmpresa.Value = DBNull.Value
        advIdEmpresa.Text = String.Empty
        cboAño.Value = DBNull.Value
        cboAño.Text = String.Empty
        cboMes.Value = DBNull.Value
        cboMes.Text = String.Empty
        InitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Handles both Click and SelectedTabChanged. It only changes which grid is the target and runs
    ''' no new query; an unknown key leaves mGridSelec unchanged.
    ''' </summary>
    Private Sub TabConSinBaja_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabConSinBaja.Click, TabConSinBaja.SelectedTabChanged
        Select Case TabConSinBaja.SelectedTab.Key
            Case "ConBaja"
                Me.mGridSelec = Me.GridConBaja
            Case "SinBaja"
                Me.mGridSelec = Me.GridSinBaja
        End Select
    End Sub

    ''' <summary>
    ''' Text that does not resolve to a numeric value is wiped, and Cancel keeps focus on the combo.
    ''' </summary>
    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        If Length(cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(cboDiscapacitado.Value) Then
            e.Cancel = True
            cboDiscapacitado.Value = DBNull.Value
            cboDiscapacitado.Text = String.Empty
        End If
    End Sub
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Both grids get the same three actions, and each action reads mGridSelec when it runs.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.GridConBaja.Actions.Add("Ver Detalle de IT", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerDetalleIT), ExpertisApp.GetIcon("address_book.ico", Nothing))
        Me.GridSinBaja.Actions.Add("Ver Detalle de IT", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerDetalleIT), ExpertisApp.GetIcon("address_book.ico", Nothing))
        Me.GridConBaja.Actions.Add("Ver Ficha Médica", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerFicheMedica), ExpertisApp.GetIcon("first_aid.ico", Nothing))
        Me.GridSinBaja.Actions.Add("Ver Ficha Médica", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerFicheMedica), ExpertisApp.GetIcon("first_aid.ico", Nothing))
        Me.GridConBaja.Actions.Add("Abrir Ficha Trabajador", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirFichaTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
        Me.GridSinBaja.Actions.Add("Abrir Ficha Trabajador", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirFichaTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumSexo", Me.GridConBaja.Columns("Sexo"))
        EnumData.PopulateValueList("enumSexo", Me.GridSinBaja.Columns("Sexo"))
        cboTipoIT.DataSource = New EnumData("enumRHTipoIT")
        cboDiscapacitado.DataSource = New EnumData("enumBoolean")
        cboMes.DataSource = General.GetMesesAño
    End Sub

    ''' <summary>
    ''' Defaults: NONE means no disability filter, and type 0 is also the accident type checked in
    ''' AccionVerDetalleIT.
    ''' </summary>
    Private Sub InitFilterCriteria()
        cboDiscapacitado.Value = CInt(enumBoolean.NONE)
        cboTipoIT.Value = 0
    End Sub

    ''' <summary>
    ''' Tipo 0 opens the accident form and any other value opens the non-accident form; both are
    ''' modal and filtered by the row's IdOperarioIT.
    ''' </summary>
    Private Sub AccionVerDetalleIT()
        Dim iFilter As Filter
        ' Si es Incidente de trabajo-Accidente de Trabajo
        If Me.mGridSelec.Value("Tipo") = 0 Then
            Dim AccidenteFrm As New frmITAccidente
            iFilter = New Filter()
            iFilter.Add(New NumberFilterItem("IdOperarioIT", Me.mGridSelec.Value("IdOperarioIT")))
            AccidenteFrm.FilterCriteria = iFilter
            AccidenteFrm.ShowDialog()

            'Si es Incidente de trabajo-no Accidente de Trabajo
        Else
            Dim NoAccidenteFrm As New frmITNoAccidente
            iFilter = New Filter()
            iFilter.Add(New NumberFilterItem("IdOperarioIT", Me.mGridSelec.Value("IdOperarioIT")))
            NoAccidenteFrm.FilterCriteria = iFilter
            NoAccidenteFrm.ShowDialog()
        End If

    End Sub

    Private Sub AccionVerFicheMedica()
        Dim iFilter As Filter

        iFilter = New Filter
        iFilter.Add("IdOperario", Me.mGridSelec.Value("IdOperario"))

        ' An already open medical record is closed first so that it reopens with the new row's
        ' filter.
        If ExpertisApp.IsFormOpen("RHFICHAMEDICA") Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm("RHFICHAMEDICA")
        End If

        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("RHFICHAMEDICA", iFilter, Nothing, Nothing)
    End Sub

    Private Sub AbrirFichaTrabajador()
        ' Opens the worker form filtered by the current row's IDOperario as a string item.
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.mGridSelec.Value("IDOperario")), Nothing, Nothing)
    End Sub

#End Region

End Class
