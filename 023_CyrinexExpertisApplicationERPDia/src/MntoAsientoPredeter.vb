' Maintains predetermined journal entries: a header with an entry type and a grid of lines, each
' with an account, a debit or credit amount and an optional analytic breakdown. Load runs in a
' fixed order: the analytic data item first, then the analytic parameters, then the currency
' decimals, current fiscal year and auxiliary digits. Every later handler relies on these fields.
' Navigation and saves reload the shared Analitica table (mdtAnaliticaUpdate); grid edits rewrite
' its rows through RecomponerAnalitica, and totals are recomputed after each change.
' BusinessCalling passes the decimals, year and analytic settings to the business layer, and
' cancels calls while mblnCancelarBusinessRules is set. Option Compare Text makes string
' comparisons, such as the column keys in Select Case, case-insensitive.
Option Compare Text

Imports System.ComponentModel

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Janus.Windows.GridEX

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoAsientoPredeter
    Inherits SimpleMnto

#Region "Atributos"
    ''' <summary>
    ''' Passed to the analytic breakdown form as the amount type when a line's amount is taken from
    ''' its credit column.
    ''' </summary>
    Protected Const cnHaber As String = "H"
    ''' <summary>
    ''' Passed as the amount type when the debit column is used, which includes lines where both
    ''' amounts are zero.
    ''' </summary>
    Protected Const cnDebe As String = "D"
    ''' <summary>
    ''' Fiscal year returned for Today; it filters account searches and account lookups, selects
    ''' default analytics, and is sent as business context.
    ''' </summary>
    Protected mstrEjercicioActual As String
    ''' <summary>
    ''' Auxiliary-account digit count for the current year, used to expand typed account codes in
    ''' UpdatingCell.
    ''' </summary>
    Protected mintDigitosAuxiliar As Integer
    ''' <summary>
    ''' Decimal places for currency A amounts; every rounding in this form uses it, including the
    ''' totals and analytic amounts.
    ''' </summary>
    Protected mintDecimalesA As Integer
    Protected mndAnalitica As AnaliticaND
    ''' <summary>
    ''' Analitica table of the last retrieved data, shared with the breakdown form; its rows are
    ''' tied to grid lines by IDLinea.
    ''' </summary>
    Protected mdtAnaliticaUpdate As DataTable
    ''' <summary>
    ''' While True, BusinessCalling cancels every business call; it is set only for the duration of
    ''' AnnadirAnaliticaPredeterminada.
    ''' </summary>
    Protected mblnCancelarBusinessRules As Boolean

    ''' <summary>
    ''' The code treats 1 as allowing a breakdown only on analytic accounts, and 2 as allowing one
    ''' on any account.
    ''' </summary>
    Protected mintContAnaliticaTipo As Integer
    Protected mblnAnaliticaCC As Boolean
    Protected mblnAnaliticaCG As Boolean
    ''' <summary>
    ''' True when either cost-centre or management analytics is enabled; it gates the ExisteDesglose
    ''' column, its formatting, clicks and recalculation.
    ''' </summary>
    Protected mblnAnalitica As Boolean
#End Region

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'Llamada necesaria al Diseñador de Windows Forms.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub
#End Region

    ''' <summary>
    ''' Skipped at design time; SettingNeededData must register the data item before data loads, and
    ''' LoadApplicationParams needs the grid columns to exist.
    ''' </summary>
    Protected Overridable Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.SettingNeededData()
            Me.LoadApplicationParams()
            Me.LoadERPData()
        End If
    End Sub

#Region "Métodos de Carga"
    Protected Overridable Sub SettingNeededData()
        mndAnalitica = New AnaliticaND(enumtaTipoAnalitica.Contabilidad)
        AddDataItem(mndAnalitica)
    End Sub

    Protected Overridable Sub LoadERPData()
        '/OBTENER datos contables y de Pesetas.
        mintDecimalesA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).NDecimalesImporte
        'Obtener el ejercicio actual (el primero en estado abierto)
        mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        ' Must run after the year is read, since the digit count is asked for that year.
        mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
    End Sub

    Protected Overridable Sub LoadApplicationParams()
        '/OBTENER los datos de Analitica
        Dim objParametro As New Parametro
        mintContAnaliticaTipo = objParametro.CAnaliticTipo
        mblnAnaliticaCC = objParametro.CAnaliticPredet
        mblnAnaliticaCG = objParametro.CAnaliticGestion
        mblnAnalitica = mblnAnaliticaCC OrElse mblnAnaliticaCG
        ' Shows the breakdown column exactly when analytics is enabled.
        If Not mblnAnalitica Then
            jngAsientoPredeterLinea.Columns("ExisteDesglose").Visible = False
        Else
            jngAsientoPredeterLinea.Columns("ExisteDesglose").Visible = True
        End If
    End Sub
#End Region

#Region "Funciones de Carga"
    ''' <summary>
    ''' A new record starts with the lines grid locked; fwiTipoAsiento_Validated unlocks it once an
    ''' entry type is entered.
    ''' </summary>
    Protected Overridable Sub MntoAsientoPredeter_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordAdding
        fwiTipoAsiento.Enabled = True
        fwiTipoAsiento.Focus()
        jngAsientoPredeterLinea.Enabled = False
    End Sub

    ''' <summary>
    ''' The analytic table is reloaded only when analytics is on, but totals are recalculated on
    ''' every navigation.
    ''' </summary>
    Protected Overridable Sub MntoAsientoPredeter_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        If mblnAnalitica Then Me.LoadNeededDataAnalitica()
        Me.CalcularTotales()
    End Sub

    Protected Overridable Sub LoadNeededDataAnalitica()
        mdtAnaliticaUpdate = Me.LastRetriveData.Tables("Analitica")
    End Sub

    ''' <summary>
    ''' After a save the entry type is locked, and the analytic table is taken again from the
    ''' freshly retrieved data so later edits modify the current rows.
    ''' </summary>
    Protected Overridable Sub MntoAsientoPredeter_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        fwiTipoAsiento.Enabled = False
        Me.LoadNeededDataAnalitica()
    End Sub

    Protected Overridable Sub fwiTipoAsiento_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiTipoAsiento.Validated
        ' Appending String.Empty turns Nothing into "", so an empty or null type keeps the grid
        ' disabled.
        If Len(fwiTipoAsiento.Text & String.Empty) > 0 Then
            jngAsientoPredeterLinea.Enabled = True
        Else
            jngAsientoPredeterLinea.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Limits the account search on the lines grid to accounts of the current fiscal year.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jngAsientoPredeterLinea.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCContable"
                '   Las Cuentas Contables, que se van a mostras en la ventana de 
                '   possibles solo deben pertenecer al ejercicio actual.
                e.Filter.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
        End Select
    End Sub


    ''' <summary>
    ''' Sets the breakdown icon for each record row. The icon is 1 when a breakdown exists, 2 for an
    ''' analytic account without a breakdown, and 0 otherwise. Editing is allowed only for analytic
    ''' accounts or when the analytic type is 2.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngAsientoPredeterLinea.FormattingRow
        If Me.mblnAnalitica Then
            e.Row.Cells("ExisteDesglose").Column.AllowSize = False
            e.Row.Cells("ExisteDesglose").Column.ColumnType = ColumnType.Button
            e.Row.Cells("ExisteDesglose").Column.EditType = EditType.NoEdit
            If e.Row.RowType = RowType.Record Then
                Dim objPlanContable As New PlanContable()
                Dim dtCuenta As DataTable = objPlanContable.SelOnPrimaryKey(Me.mstrEjercicioActual, e.Row.Cells("IDCContable").Value)
                Dim blnAnaliticaCuenta As Boolean
                ' An account not found in the current year's chart counts as non-analytic.
                If dtCuenta.Rows.Count > 0 Then
                    blnAnaliticaCuenta = CBool(dtCuenta.Rows(0).Item("Analitica"))
                End If
                ' Equivalent to "analytic account or analytic type 2". For example, a non-analytic
                ' account with type 1 falls to the NoEdit branch.
                If (blnAnaliticaCuenta) OrElse (Not blnAnaliticaCuenta And Me.mintContAnaliticaTipo = 2) Then
                    e.Row.Cells("ExisteDesglose").Column.EditType = EditType.Combo
                    If Length(e.Row.Cells("ExisteDesglose").Value) > 0 AndAlso CBool(e.Row.Cells("ExisteDesglose").Value) Then
                        e.Row.Cells("ExisteDesglose").ImageIndex = 1
                    Else
                        If Not blnAnaliticaCuenta Then
                            e.Row.Cells("ExisteDesglose").ImageIndex = 0
                        Else
                            e.Row.Cells("ExisteDesglose").ImageIndex = 2
                        End If
                    End If
                Else
                    e.Row.Cells("ExisteDesglose").Column.EditType = EditType.NoEdit
                    e.Row.Cells("ExisteDesglose").ImageIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing the keypad plus key in ImpDebe moves the rounded debit into ImpHaber, zeroes the
    ''' debit and advances one column.
    ''' </summary>
    Private Sub jngAsientoPredeterLinea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jngAsientoPredeterLinea.KeyDown
        With jngAsientoPredeterLinea
            ' Col is -1 when no column is current, so there is no column to look up.
            If .Col <> -1 Then
                If (e.KeyData = Keys.Add AndAlso .Columns.GetColumnInPosition(.Col).Key = "ImpDebe") Then
                    Dim dblImpDebe As Double = xRound(Nz(.GetValue("ImpDebe"), 0), mintDecimalesA)
                    .SetValue("ImpHaber", dblImpDebe)
                    .SetValue("ImpDebe", 0)
                    .Col += 1
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' A typed account code is rewritten by PuntoPorCero with the auxiliary digit count and current
    ''' year before it is stored; empty values are left as they are.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngAsientoPredeterLinea.UpdatingCell
        Select Case e.Column.Key
            Case "IDCContable"
                If Len(Nz(e.Value, String.Empty)) > 0 Then
                    e.Value = CommonMembers.PuntoPorCero(e.Value, Me.mintDigitosAuxiliar, Me.mstrEjercicioActual)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A click on the ExisteDesglose cell of a row opens the analytic breakdown form for that line,
    ''' then syncs the row's breakdown flag with the rows left in the shared table.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngAsientoPredeterLinea.Click
        With jngAsientoPredeterLinea
            Dim objGridArea As GridArea = .HitTest()
            If (objGridArea = GridArea.Cell) Or (objGridArea = GridArea.Row) Then
                Dim objColumn As GridEXColumn = .ColumnFromPoint()
                If Not objColumn Is Nothing Then
                    Select Case objColumn.Key
                        Case "ExisteDesglose"
                            If Me.mblnAnalitica Then
                                Dim blnAnaliticaCuenta As Boolean
                                Dim objPlanContable As New PlanContable()
                                Dim dtCuenta As DataTable = objPlanContable.SelOnPrimaryKey(Me.mstrEjercicioActual, .Value("IDCContable"))
                                If dtCuenta.Rows.Count > 0 Then
                                    blnAnaliticaCuenta = CBool(dtCuenta.Rows(0).Item("Analitica"))
                                End If
                                ' Type 1 requires an analytic account and type 2 accepts any
                                ' account. Otherwise the message appears only for a non-analytic
                                ' account.
                                If (blnAnaliticaCuenta AndAlso Me.mintContAnaliticaTipo = 1) OrElse (Me.mintContAnaliticaTipo = 2) Then
                                    Dim dblImporte As Double
                                    Dim strTipoImporte As String
                                    ' The credit is used only when the debit is zero and the
                                    ' credit is not. Debe 0 and Haber 50 gives 50 "H", while Debe
                                    ' 30 and Haber 50 gives 30 "D".
                                    If Nz(.Value("ImpDebe"), 0) = 0 AndAlso Nz(.Value("ImpHaber"), 0) <> 0 Then
                                        dblImporte = .Value("ImpHaber")
                                        strTipoImporte = cnHaber
                                    Else
                                        dblImporte = Nz(.Value("ImpDebe"), 0)
                                        strTipoImporte = cnDebe
                                    End If
                                    ' The form receives mdtAnaliticaUpdate, so breakdowns entered
                                    ' there are found in that table afterwards by IDLinea.
                                    CommonMembers.AbrirFormularioDiarioAnalitica(enumtaTipoAnalitica.Contabilidad, blnAnaliticaCuenta, .Value("IDCContable"), .Value("DescApunte") & String.Empty, dblImporte, strTipoImporte, Me.mdtAnaliticaUpdate, Date.MinValue, .Value("IDLinea") & String.Empty, False, False)
                                    If Not Me.mdtAnaliticaUpdate Is Nothing Then
                                        Dim objFilter As New Filter
                                        objFilter.Add(New NumberFilterItem("IDLinea", .Value("IDLinea")))
                                        ' The IDLinea filter is set on the table's DefaultView and
                                        ' stays there after this handler.
                                        Me.mdtAnaliticaUpdate.DefaultView.RowFilter = objFilter.Compose(New AdoFilterComposer)
                                        Dim dvAnalitica As DataView = Me.mdtAnaliticaUpdate.DefaultView
                                        ' If rows exist for the line, the flag is set to -1
                                        ' (True); if none exist, it is set to 0. The flag is
                                        ' written only when its value differs.
                                        If Not dvAnalitica Is Nothing AndAlso dvAnalitica.Count > 0 Then
                                            '/Aqui encontraremos todos los apuntes analiticos que cuelgan de esta linea, luego no deja existir el Desglose.
                                            If Not CBool(Nz(.Value("ExisteDesglose"), False)) Then
                                                .Value("ExisteDesglose") = -1
                                            End If
                                        Else
                                            ' A null flag defaults to True here, so a null flag is
                                            ' also set to 0 when no rows exist.
                                            If CBool(Nz(.Value("ExisteDesglose"), True)) Then
                                                .Value("ExisteDesglose") = 0
                                            End If
                                        End If
                                    End If
                                Else
                                    If Not blnAnaliticaCuenta Then ExpertisApp.GenerateMessage("La Cuenta Contable, no es analítica.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' After an account or amount edit, the line's analytic rows are rebuilt or rescaled against a
    ''' signed amount.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngAsientoPredeterLinea.CellUpdated
        If Me.mblnAnalitica Then
            '/Cambio en la cuenta contable y en el Importe Moneda A -> Delete de todos los Desglose (Apuntes Analiticos)
            Dim dblImporte As Double
            ' A debit is positive and a credit negative. Debe 0 and Haber 40 gives -40, so
            ' analytic amounts carry the credit sign.
            If Nz(jngAsientoPredeterLinea.Value("ImpDebe"), 0) <> 0 Then dblImporte = jngAsientoPredeterLinea.Value("ImpDebe") Else dblImporte = -1 * Nz(jngAsientoPredeterLinea.Value("ImpHaber"), 0)
            ' Lines without an IDLinea, whether null or 0, are skipped.
            If Nz(jngAsientoPredeterLinea.Value("IDLinea"), Nothing) <> 0 Then
                Select Case e.Column.Key
                    Case "IDCContable"
                        ' An account change replaces the line's analytic rows with the new
                        ' account's defaults.
                        Me.RecomponerAnalitica(jngAsientoPredeterLinea.Value("IDLinea"), dblImporte, jngAsientoPredeterLinea.Value("IDCContable"), Me.mintDecimalesA)
                    Case "ImpDebe", "ImpHaber"
                        ' No account is passed, so RecomponerAnalitica keeps the existing rows and
                        ' only recomputes their amounts from their percentages.
                        Me.RecomponerAnalitica(jngAsientoPredeterLinea.Value("IDLinea"), dblImporte, Nothing, Me.mintDecimalesA)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Totals are recalculated after every grid add, delete or update so the header always matches
    ''' the lines.
    ''' </summary>
    Protected Overridable Sub jngAsientoPredeterLinea_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngAsientoPredeterLinea.RecordAdded
        Me.CalcularTotales()
    End Sub

    Protected Overridable Sub jngAsientoPredeterLinea_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngAsientoPredeterLinea.RecordsDeleted
        Me.CalcularTotales()
    End Sub

    Protected Overridable Sub jngAsientoPredeterLinea_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jngAsientoPredeterLinea.RecordUpdated
        Me.CalcularTotales()
    End Sub
#End Region

#Region "Métodos de Analítica"
    ''' <summary>
    ''' A value of -1 for the decimals means they are fetched from currency A here.
    ''' </summary>
    Protected Overridable Sub RecomponerAnalitica(ByVal intIDLinea As Integer, ByVal dblImpApunte As Double, Optional ByVal strIDCContableNew As String = "", Optional ByVal intDecimalesA As Integer = -1)
        If intDecimalesA = -1 Then intDecimalesA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).NDecimalesImporte

        Dim objFilter As Filter
        objFilter = New Filter
        objFilter.Add(New NumberFilterItem("IDLinea", intIDLinea))
        If Length(strIDCContableNew) > 0 Then
            Dim dr As DataRow
            ' Delete leaves stored rows in a Deleted state, so saving removes them from the
            ' database.
            For Each dr In Me.mdtAnaliticaUpdate.Select(objFilter.Compose(New AdoFilterComposer))
                dr.Delete()
            Next
            '/Si la cuenta ha cambiado perderemos todos los datos analiticos corrrespondientes a la antigua cuenta y su Analitica predeterminada se propondra.
            Me.AnnadirAnaliticaPredeterminada(intIDLinea, dblImpApunte, strIDCContableNew, intDecimalesA)
            With Me.jngAsientoPredeterLinea
                ' DataTable.Select returns current rows only, so the rows just deleted are
                ' excluded and only the new defaults are counted.
                Dim drAnalitica() As DataRow = Me.mdtAnaliticaUpdate.Select(objFilter.Compose(New AdoFilterComposer))
                If Not drAnalitica Is Nothing AndAlso drAnalitica.Length > 0 Then
                    If Not CBool(.Value("ExisteDesglose")) Then .SetValue("ExisteDesglose", True)
                    ' Clears only the local array; the rows remain in mdtAnaliticaUpdate.
                    Array.Clear(drAnalitica, 0, drAnalitica.Length)
                Else
                    If CBool(.Value("ExisteDesglose")) Then .SetValue("ExisteDesglose", False)
                End If
            End With
        Else
            '/Llegados hasta aquí, seguro que solo se quiere cambiar el importe
            Dim dr As DataRow
            Dim dblImporteAnalitica As Double
            For Each dr In Me.mdtAnaliticaUpdate.Select(objFilter.Compose(New AdoFilterComposer))
                ' Each share is its percentage of the line amount. 200 at 25% gives 50, and a
                ' credit of -200 gives -50, rounded to intDecimalesA.
                dblImporteAnalitica = (dblImpApunte * CDbl(dr.Item("Porcentaje"))) / 100
                dr.Item("Importe") = xRound(dblImporteAnalitica, intDecimalesA)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one analytic row per default cost centre of the account in the current year, all under
    ''' the parameter's default management centre. The amount is its percentage of the line amount.
    ''' With no defaults, the line's stored analytic rows are deleted.
    ''' </summary>
    Protected Overridable Sub AnnadirAnaliticaPredeterminada(ByVal intIDLinea As Integer, ByVal dblImpApunte As Double, ByVal strIDCContable As String, Optional ByVal intDecimalesA As Integer = -1)
        '/Antes de actualizar el DataTable vamos a comprobar si hay analitica predeterminada.

        If intDecimalesA = -1 Then intDecimalesA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).NDecimalesImporte

        '/Obtencion del Centro de Costes y Centro de Gestion Predeterminados.
        Dim objParametro As New Parametro
        Dim strIDCGestionPredet As String = objParametro.CGestionPredet()

        Dim dr As DataRow
        Dim dtAnaliticaPredeterminada As DataTable
        Dim objFilter As New Filter
        objFilter.Add(New StringFilterItem("IDEjercicio", Me.mstrEjercicioActual))
        objFilter.Add(New StringFilterItem("IDCContable", strIDCContable))
        dtAnaliticaPredeterminada = New PlanContableAnalitico().Filter(objFilter)
        ' Business calls raised while rows are added or deleted are cancelled by BusinessCalling
        ' until the flag is reset below.
        Me.mblnCancelarBusinessRules = True
        If dtAnaliticaPredeterminada.Rows.Count > 0 Then
            Dim drPredet As DataRow
            For Each drPredet In dtAnaliticaPredeterminada.Rows
                dr = Me.mdtAnaliticaUpdate.NewRow
                dr.Item("IdLinea") = intIDLinea
                ' Solo ponemos aquellas asociadas a la cuenta
                dr.Item("IDCentroCoste") = drPredet.Item("IDCentroCoste")
                dr.Item("IDCentroGestion") = strIDCGestionPredet
                ' For example, 150 at 40% gives 60, rounded to intDecimalesA.
                dr.Item("Importe") = xRound(((dblImpApunte * drPredet.Item("Porcentaje")) / 100), intDecimalesA)
                dr.Item("Porcentaje") = drPredet.Item("Porcentaje")
                Me.mdtAnaliticaUpdate.Rows.Add(dr)
            Next
        Else
            '/No Existe Analitica Predeterminada -> Borrar posibles apuntes analiticos antiguos.
            Dim objAnalitica As New AsientoPredeterAnalitica
            Dim dtAnalitica As DataTable
            ' The filter is reused for the stored analytic rows, matched on IdLinea instead of
            ' year and account.
            objFilter.Clear()
            objFilter.Add(New StringFilterItem("IdLinea", intIDLinea))
            dtAnalitica = objAnalitica.Filter(objFilter)
            ' This deletes through the business object, not through mdtAnaliticaUpdate, so rows
            ' already loaded in the shared table stay there.
            objAnalitica.Delete(dtAnalitica)
        End If
        Me.mblnCancelarBusinessRules = False
    End Sub
#End Region

#Region "Método para Calcular Descuadres"
    ''' <summary>
    ''' Totals come from the grid's column sums, each rounded. The imbalance is debit minus credit,
    ''' so debit 100.00 and credit 80.50 show 19.50.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()
        Dim dblTotalDebeM As Double
        Dim dblTotalHaberM As Double
        Dim dblTotalDescuadreM As Double
        With Me.jngAsientoPredeterLinea
            dblTotalDebeM = xRound(.GetTotal(.Columns("ImpDebe"), AggregateFunction.Sum), mintDecimalesA)
            dblTotalHaberM = xRound(.GetTotal(.Columns("ImpHaber"), AggregateFunction.Sum), mintDecimalesA)
            dblTotalDescuadreM = xRound(dblTotalDebeM - dblTotalHaberM, mintDecimalesA)
        End With
        fwiDebe.Text = dblTotalDebeM
        fwiHaber.Text = dblTotalHaberM
        fwiDescuadre.Text = dblTotalDescuadreM
    End Sub
#End Region

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Rebuilds the business context on each call: decimals, current year, accounting analytic type
    ''' and whether analytics is on. Calls for AsientoPredeterAnalitica are always cancelled after
    ''' the context is filled.
    ''' </summary>
    Protected Overridable Sub MntoAsientoPredeter_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        If Me.mblnCancelarBusinessRules Then
            e.Cancel = True
        Else
            e.Data.Context.Clear()
            e.Data.Context.Add("NumDecimalesA", mintDecimalesA)
            ' /Resto de datos de contexto necesarios para la lógica de negocios
            e.Data.Context.Add("EjercicioActual", mstrEjercicioActual)
            '/Tipo Analitica
            e.Data.Context.Add("TipoAnalitica", enumtaTipoAnalitica.Contabilidad)
            e.Data.Context.Add("GestionAnalitica", Me.mblnAnalitica)
            Select Case e.EntityName
                Case "AsientoPredeterAnalitica"
                    e.Cancel = True
            End Select
        End If
    End Sub
#End Region
End Class
End Namespace
