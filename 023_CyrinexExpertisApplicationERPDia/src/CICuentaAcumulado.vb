' Shows accumulated totals for one ledger account in one fiscal year, and lets the user step
' through the year's accounts with first, previous, next and last buttons. On load the form sets
' the default year and the two currencies' decimal counts. If it is opened with Params, it also
' takes the year and account from them and runs the query. Choosing a year sets the level
' checkboxes from that year's flags and reloads mCuentasPlanContable, the account list filtered by
' code length. Navigation takes an account from that list and triggers the query, which fills the
' grid. Report events print the grid data with header formulas.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
''' <summary>
''' Consultation form built on CIMnto: the query button raises QueryExecuting, which is where the
''' grid is filled.
''' </summary>
Public Class CICuentaAcumulado
    Inherits CIMnto

#Region "VARIABLES MIEMBRO"

    ''' <summary>
    ''' The four navigation buttons, matched from the clicked control's name in CmdAnterior_Click;
    ''' Primero = 0 is also the default when no name matches.
    ''' </summary>
    Private Enum enumBarraNavegacion
        Primero = 0
        Anterior
        Siguiente
        Ultimo
    End Enum

    ''' <summary>
    ''' Decimal counts for currency A and B amounts; they are only passed to the report as formulas.
    ''' </summary>
    Dim mDecimalesA As Integer
    Dim mDecimalesB As Integer
    ''' <summary>
    ''' The selected year's accounts that pass the level checkboxes, ordered by year and account
    ''' code; navigation positions are indexes into its rows.
    ''' </summary>
    Dim mCuentasPlanContable As DataTable
    ''' <summary>
    ''' True while InicializarMayores is changing the checkboxes, so the shared CheckedChanged
    ''' handler does not re-enable controls or reload the list on each individual change.
    ''' </summary>
    Dim MBlnInicializandoMayores As Boolean
#End Region


#Region "CARGAR DATOS"
    Private Sub LoadERPData()
        AdvIDEjercicio.Value = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        mDecimalesA = CType(ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing), MonedaInfo).NDecimalesImporte
        mDecimalesB = CType(ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing), MonedaInfo).NDecimalesImporte

        ' Params holds the year and account when another screen opens this one; those values
        ' replace the default year, and the query is then run at once through the ExecuteQuery
        ' button.
        Dim htParams As Hashtable = Me.Params
        If Not htParams Is Nothing Then
            AdvIDEjercicio.Value = htParams("IDEjercicio")
            AdvCuenta.Value = htParams("IDCContable")

            Me.ExecuteQuery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Método que realiza las inicializaciones necesarias para la pantalla
    ''' </summary>
    Private Sub CargarEjercicioContable()
        ' Order matters: CargarPlanContable builds its filter from the checkbox states that
        ' InicializarMayores has just set.
        Me.InicializarMayores()
        Me.CargarPlanContable()
    End Sub

    Private Sub InicializarMayores()
        Me.MBlnInicializandoMayores = True

        ' Every box is first enabled and cleared, so no state from the previous year is carried
        ' over.
        Me.ChkMayor1.Enabled = True
        Me.ChkMayor2.Enabled = True
        Me.ChkMayor3.Enabled = True
        Me.ChkMayor4.Enabled = True
        Me.ChkMayor5.Enabled = True
        Me.chkMayor6.Enabled = True
        Me.ChkCuentasAuxiliares.Enabled = True

        Me.ChkMayor1.Checked = False
        Me.ChkMayor2.Checked = False
        Me.ChkMayor3.Checked = False
        Me.ChkMayor4.Checked = False
        Me.ChkMayor5.Checked = False
        Me.chkMayor6.Checked = False
        Me.ChkCuentasAuxiliares.Checked = False

        ' With no year, all levels are disabled and left unchecked.
        If Length(Me.AdvIDEjercicio.Value) = 0 Then
            Me.ChkMayor1.Enabled = False
            Me.ChkMayor2.Enabled = False
            Me.ChkMayor3.Enabled = False
            Me.ChkMayor4.Enabled = False
            Me.ChkMayor5.Enabled = False
            Me.chkMayor6.Enabled = False
            Me.ChkCuentasAuxiliares.Enabled = False
        Else
            '-- MAYOR 1
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor1"), Boolean) = True Then
                Me.ChkMayor1.Checked = True
            Else
                Me.ChkMayor1.Enabled = False
                Me.ChkMayor1.Checked = False
            End If
            '-- MAYOR 2
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor2"), Boolean) = True Then
                Me.ChkMayor2.Checked = True
            Else
                Me.ChkMayor2.Enabled = False
                Me.ChkMayor2.Checked = False
            End If
            '-- MAYOR 3
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor3"), Boolean) = True Then
                Me.ChkMayor3.Checked = True
            Else
                Me.ChkMayor3.Enabled = False
                Me.ChkMayor3.Checked = False
            End If
            '-- MAYOR 4
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor4"), Boolean) = True Then
                Me.ChkMayor4.Checked = True
            Else
                Me.ChkMayor4.Enabled = False
                Me.ChkMayor4.Checked = False
            End If
            '-- MAYOR 5
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor5"), Boolean) = True Then
                Me.ChkMayor5.Checked = True
            Else
                Me.ChkMayor5.Enabled = False
                Me.ChkMayor5.Checked = False
            End If
            '-- MAYOR 6
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosMayor6"), Boolean) = True Then
                Me.chkMayor6.Checked = True
            Else
                Me.chkMayor6.Enabled = False
                Me.chkMayor6.Checked = False
            End If
            '-- CUENTAS AUXILIARES
            If CType(Me.AdvIDEjercicio.SelectedRow("DigitosAuxiliar"), Boolean) = True Then
                Me.ChkCuentasAuxiliares.Checked = True
            Else
                Me.ChkCuentasAuxiliares.Enabled = False
                Me.ChkCuentasAuxiliares.Checked = False
            End If
        End If

        Me.MBlnInicializandoMayores = False
    End Sub

    Private Sub CargarPlanContable()
        ' Under Option Strict Off the returned length is used as a Boolean, so any nonzero length
        ' counts as a selected year.
        If Length(Me.AdvIDEjercicio.Value) Then
            ' Level conditions plus the year; for example, with only Mayor3 and Cuentas Auxiliares
            ' checked, lengths 1, 2, 4, 5 and 6 are excluded, which leaves the 3-character
            ' accounts and those of 7 or more characters.
            Dim fConsultaPlan As Filter = Me.ActualizarCriterioMayores()
            fConsultaPlan.Add("IDEjercicio", FilterOperator.Equal, Me.AdvIDEjercicio.Value, FilterType.String)
            mCuentasPlanContable = New PlanContable().Filter(fConsultaPlan, "IDEjercicio, IDCContable", Nothing)
        Else
            ' Without a year the table is still created, with no rows, so later Rows.Count checks
            ' and navigation have a table to read.
            mCuentasPlanContable = New PlanContable().Filter(New NoRowsFilterItem, Nothing, Nothing)
        End If
    End Sub

    Private Sub ActualizarMayores()
        'Si se están inicializando los mayores, salimos de la función
        If Not Me.MBlnInicializandoMayores Then

            'Deshabilitamos las navegaciones
            If Not (Me.ChkCuentasAuxiliares.Checked OrElse Me.ChkMayor1.Checked OrElse Me.ChkMayor2.Checked OrElse _
                Me.ChkMayor3.Checked OrElse Me.ChkMayor4.Checked OrElse Me.ChkMayor5.Checked OrElse _
                Me.chkMayor6.Checked) Then

                Me.AdvIDEjercicio.Text = String.Empty
                Me.AdvCuenta.Value = Nothing
                Me.AdvCuenta.Text = String.Empty

                Me.AdvIDEjercicio.Enabled = False
                Me.AdvCuenta.Enabled = False
                Me.CmdPrimero.Enabled = False
                Me.CmdUltimo.Enabled = False
                Me.CmdAnterior.Enabled = False
                Me.CmdSiguiente.Enabled = False
            Else
                Me.AdvIDEjercicio.Enabled = True
                Me.AdvCuenta.Enabled = True
                Me.CmdPrimero.Enabled = True
                Me.CmdUltimo.Enabled = True
                Me.CmdAnterior.Enabled = True
                Me.CmdSiguiente.Enabled = True
                Me.MBlnInicializandoMayores = False
            End If

            ' Runs in both branches, so the account list always matches the current checkboxes.
            Me.CargarPlanContable()
        End If
    End Sub

    ''' <summary>
    ''' Each unchecked level adds a condition that rules out accounts with exactly that code length.
    ''' </summary>
    Private Function ActualizarCriterioMayores() As Filter
        Dim mFiltro As New Filter

        If Not Me.ChkMayor1.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 1)
        If Not Me.ChkMayor2.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 2)
        If Not Me.ChkMayor3.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 3)
        If Not Me.ChkMayor4.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 4)
        If Not Me.ChkMayor5.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 5)
        If Not Me.chkMayor6.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.Different, 6)
        ' Auxiliary accounts are those of 7 or more characters, so leaving that box unchecked
        ' keeps only codes shorter than 7.
        If Not Me.ChkCuentasAuxiliares.Checked Then mFiltro.Add("LEN(IDCContable)", FilterOperator.LessThan, 7)

        Return mFiltro
    End Function

    Private Sub NavegarRegistros(ByVal IntBotonNavegacion As enumBarraNavegacion)
        ' Navigation needs a year and at least one account; Rows.Count is read as a Boolean here,
        ' so zero rows does nothing.
        If Length(Me.AdvIDEjercicio.Value) AndAlso Me.mCuentasPlanContable.Rows.Count Then
            Dim NuevaPosicion As Integer
            Select Case IntBotonNavegacion
                Case enumBarraNavegacion.Primero
                    NuevaPosicion = 0
                Case enumBarraNavegacion.Anterior
                    ' Clamped at both ends; for example, with 5 rows, Siguiente at position 4
                    ' gives 5, which is cut back to 4. An account that is not in the list gives
                    ' position 5, so Anterior moves to the last row.
                    NuevaPosicion = Me.ObtenerPosicionActual() - 1
                    If NuevaPosicion = -1 Then NuevaPosicion = 0
                Case enumBarraNavegacion.Siguiente
                    NuevaPosicion = Me.ObtenerPosicionActual() + 1
                    If NuevaPosicion >= Me.mCuentasPlanContable.Rows.Count Then NuevaPosicion = Me.mCuentasPlanContable.Rows.Count - 1
                Case enumBarraNavegacion.Ultimo
                    NuevaPosicion = Me.mCuentasPlanContable.Rows.Count - 1
            End Select

            ' Navigation only sets the account; the totals come from the query run by the
            ' ExecuteQuery button.
            Me.AdvCuenta.Value = Me.mCuentasPlanContable.Rows(NuevaPosicion)("IDCContable")
            Me.ExecuteQuery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows before the current account; the implicit return variable starts at 0. An
    ''' empty account returns 0, and an account not in the list returns Rows.Count.
    ''' </summary>
    Private Function ObtenerPosicionActual() As Integer
        If Length(Me.AdvCuenta.Value) > 0 Then
            For Each drCuenta As DataRow In Me.mCuentasPlanContable.Rows
                ' A late-bound comparison which, under Option Compare Text, ignores letter case
                ' for string codes.
                If Me.AdvCuenta.Value = drCuenta("IDCContable") Then
                    Exit For
                Else
                    ObtenerPosicionActual += 1
                End If
            Next
        End If
    End Function

    Private Sub ConsultaInteractiva()
        ' Each missing field shows a message and moves the focus to it, and no query is run.
        If Length(Me.AdvIDEjercicio.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
            Me.AdvIDEjercicio.Focus()
            Exit Sub
        End If

        ' The account is checked by its text rather than its value, because the text is what is
        ' sent to the query.
        If Length(Me.AdvCuenta.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Cuenta Contable es obligatoria.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
            Me.AdvCuenta.Focus()
            Exit Sub
        End If

        ' Query parameters are the year, the account code, whether dates are by entry date
        ' (RadioFechaApunte; otherwise by closing date) and whether non-official entries are left
        ' out.
        Dim dBusinessBean As New DataCuentaAcumulado(CStr(Me.AdvIDEjercicio.Value), Me.AdvCuenta.Text, Me.RadioFechaApunte.Checked, Me.ChkOmitirNoOficial.Checked)
        Me.Grid.DataSource = ExpertisApp.ExecuteTask(Of DataCuentaAcumulado, DataTable)(AddressOf CuentaAcumulado, dBusinessBean)
    End Sub
#End Region


#Region "EVENTOS DE FORMULARIO"

    Private Sub CICuentaAcumulado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadERPData()
    End Sub

    Private Sub CICuentaAcumulado_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Me.ConsultaInteractiva()
    End Sub

    ''' <summary>
    ''' The report with alias CICUACUM prints the same table the grid shows, so the query must be
    ''' run before printing.
    ''' </summary>
    Private Sub CICuentaAcumulado_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        Select Case e.Alias

            Case "CICUACUM"
                e.DataSource = Me.Grid.DataSource

        End Select
    End Sub

    Private Sub CICuentaAcumulado_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        If e.Alias = "CICUACUM" Then
            ' Each header formula below is set only when its value is present; otherwise it keeps
            ' the text it was designed with.
            e.Formulas("DecimalesA").Text = Me.mDecimalesA
            e.Formulas("DecimalesB").Text = Me.mDecimalesB

            If Length(Me.AdvIDEjercicio.Value) > 0 Then
                e.Formulas("IDEjercicio").Text = Me.AdvIDEjercicio.Value
            End If

            If Len(Me.ULblEjercicio.Text) > 0 Then
                e.Formulas("DescEjercicio").Text = Me.ULblEjercicio.Text
            End If

            If Length(Me.AdvCuenta.Text) > 0 Then
                e.Formulas("IDCContable").Text = Me.AdvCuenta.Text
            End If

            If Length(Me.ULblCuenta.Text) > 0 Then
                e.Formulas("DescCContable").Text = Me.ULblCuenta.Text
            End If

            ' Tells the report which date the totals were grouped by, matching the radio button
            ' used in the query.
            If Me.RadioFechaApunte.Checked Then
                e.Formulas("Fecha").Text = "FechaApunte"
            Else
                e.Formulas("Fecha").Text = "FechaCierre"
            End If
        End If
    End Sub

    Private Sub AdvIDEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDEjercicio.SelectionChanged
        ' Changing the year resets the levels and the list; if no account is chosen yet, the first
        ' account in the new list is selected.
        Me.CargarEjercicioContable()
        If Me.mCuentasPlanContable.Rows.Count > 0 AndAlso _
           Length(Me.AdvCuenta.Value) = 0 Then
            Me.AdvCuenta.Value = mCuentasPlanContable.Rows(0)("IDCContable")
        End If
    End Sub

    Private Sub AdvCuenta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvCuenta.SetPredefinedFilter
        ' The account search only offers accounts of the selected year.
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.AdvIDEjercicio.Value))
    End Sub

    Private Sub AdvCuenta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvCuenta.Validating
        ' Only with typed text and a selected year row, because PuntoPorCero takes that year's
        ' DigitosAuxiliar value and its id; the typed text is replaced by its result.
        If Length(Me.AdvCuenta.Text) > 0 AndAlso Not Me.AdvIDEjercicio.SelectedRow() Is Nothing Then
            Me.AdvCuenta.Text = PuntoPorCero(Me.AdvCuenta.Text, CInt(Me.AdvIDEjercicio.SelectedRow()("DigitosAuxiliar")), CStr(Me.AdvIDEjercicio.Value))
        End If
    End Sub

#Region "EVENTOS CONTROLES"

    ''' <summary>
    ''' One handler for all seven checkboxes, which is why the initializing flag is needed.
    ''' </summary>
    Private Sub ChkMayor1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMayor1.CheckedChanged, _
   ChkMayor2.CheckedChanged, ChkMayor3.CheckedChanged, ChkMayor4.CheckedChanged, ChkMayor5.CheckedChanged, chkMayor6.CheckedChanged, _
   ChkCuentasAuxiliares.CheckedChanged
        Me.ActualizarMayores()
    End Sub

    Private Sub CmdAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAnterior.Click, _
       CmdPrimero.Click, CmdSiguiente.Click, CmdUltimo.Click
        Dim BotonPulsado As enumBarraNavegacion
        ' Identifies the button by its control name, matched case-insensitively under Option
        ' Compare Text and read late-bound under Option Strict Off.
        Select Case sender.Name
            Case "CmdSiguiente"
                BotonPulsado = enumBarraNavegacion.Siguiente
            Case "CmdAnterior"
                BotonPulsado = enumBarraNavegacion.Anterior
            Case "CmdUltimo"
                BotonPulsado = enumBarraNavegacion.Ultimo
            Case "CmdPrimero"
                BotonPulsado = enumBarraNavegacion.Primero
        End Select

        Me.NavegarRegistros(BotonPulsado)
    End Sub

#End Region

#End Region


End Class
End Namespace
