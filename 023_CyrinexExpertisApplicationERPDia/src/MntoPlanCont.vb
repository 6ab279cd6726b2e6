' Maintains the chart of accounts of one fiscal exercise in a grid form. OnLoad takes the exercise
' id from the Hashtable params and sets the filter before the base load runs. The Load handler
' then reads the analytic parameter and the exercise's digit settings that later edits rely on.
' Grid events keep per-row rules: an account code already set on an existing row is locked, the
' four account-type flags exclude each other, NIFEmpresa follows Grupo, and Auxiliar needs a long
' enough code. The analytic button opens the Analitica dialog, and the two report handlers gather
' the range for the plan listing and supply its data.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class MntoPlanCont

        Public Sub New()
            'Llamada necesaria para el diseñador.
            InitializeComponent()

            'Agregue cualquier inicialización después de la llamada a InitializeComponent()

        End Sub

        ''' <summary>
        ''' Values 0, 1 and 2 are used directly as the ImageIndex of the BotonAnalitica cell, so
        ''' their order must match the images that column draws.
        ''' </summary>
        Public Enum IconIndex
            Cerrada
            AbiertaDesglosada
            AbiertaNoDesglosada
        End Enum

        Private Const cnDATABASEALIAS_LISTADO_PLAN_CONTABLE As String = "LPLAN"

        ''' <summary>
        ''' Cleared while one account-type flag resets the other three, so those writes don't start
        ''' another round of resets.
        ''' </summary>
        Private blnCheckTipoCuenta As Boolean = True
        ''' <summary>
        ''' Filled from Parametro.CAnaliticPredet; it controls the analytic columns' visibility, the
        ''' row icons and the button click.
        ''' </summary>
        Private mblnContAnalitica As Boolean
        Private mstrIDEjercicio As String
        ''' <summary>
        ''' Passed to CommonMembers.PuntoPorCero when an account code is typed.
        ''' </summary>
        Private mintDigitosAuxiliar As Integer
        ''' <summary>
        ''' Highest DigitosMayor flag set on the exercise, from 1 to 6. It stays 0 when none is set
        ''' or no exercise was passed, and then the Auxiliar length check never blocks.
        ''' </summary>
        Private mintDigitosMayor As Integer
        ''' <summary>
        ''' Filled only by an accepted pre-report dialog and returned as the listing's data source.
        ''' </summary>
        Private mdtReport As DataTable

#Region " Load "
        'Cargar la información adicional del formulario
        Private Sub LoadFormParams()
            ' Params that are not a Hashtable, or that lack the IdEjercicio key, leave
            ' mstrIDEjercicio as Nothing.
            If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is Hashtable Then
                Dim oNVC As Hashtable = CType(Me.Params, Hashtable)

                If oNVC.ContainsKey("IdEjercicio") Then
                    mstrIDEjercicio = CStr(oNVC("IdEjercicio"))
                End If
            End If
        End Sub

        'Cargar el criterio de filtrado sobre el origen de datos
        Private Sub LoadFilterCriteria()
            ' Starts with NoRowsFilterItem and replaces it only when an exercise id is present.
            Me.FilterCriteria = New NoRowsFilterItem
            If Length(mstrIDEjercicio) Then
                Me.FilterCriteria = New StringFilterItem("IDEjercicio", mstrIDEjercicio)
            End If
        End Sub

        'Cargar información desde la base de datos
        Private Sub LoadErpData()
            mblnContAnalitica = (New Parametro).CAnaliticPredet
        End Sub

        Private Sub LoadEjercicioInfo()
            If Length(mstrIDEjercicio) Then
                ' Reads the exercise header by primary key; an unknown id returns no rows and
                ' leaves both digit counts at 0.
                Dim dtCab As DataTable = (New Business.Financiero.EjercicioContable).SelOnPrimaryKey(mstrIDEjercicio)
                If dtCab.Rows.Count > 0 Then
                    mintDigitosAuxiliar = CInt(dtCab.Rows(0)("DigitosAuxiliar"))
                    ' Flags are checked from 6 down to 1 and the first true one wins, e.g.
                    ' DigitosMayor4 and DigitosMayor3 both set gives 4.
                    If CBool(dtCab.Rows(0)("DigitosMayor6")) Then
                        mintDigitosMayor = 6
                    ElseIf CBool(dtCab.Rows(0)("DigitosMayor5")) Then
                        mintDigitosMayor = 5
                    ElseIf CBool(dtCab.Rows(0)("DigitosMayor4")) Then
                        mintDigitosMayor = 4
                    ElseIf CBool(dtCab.Rows(0)("DigitosMayor3")) Then
                        mintDigitosMayor = 3
                    ElseIf CBool(dtCab.Rows(0)("DigitosMayor2")) Then
                        mintDigitosMayor = 2
                    ElseIf CBool(dtCab.Rows(0)("DigitosMayor1")) Then
                        mintDigitosMayor = 1
                    End If
                End If
            End If
        End Sub

        'Cargar las opciones del estado de las controles en el formulario
        Private Sub LoadFormSettings()
            Me.Grid.Columns("Analitica").Visible = mblnContAnalitica
            Me.Grid.Columns("BotonAnalitica").Visible = mblnContAnalitica

            ' New rows take the loaded exercise as their IDEjercicio default, matching the filter
            ' set in LoadFilterCriteria.
            If Length(mstrIDEjercicio) Then
                Me.Grid.Columns("IDEjercicio").DefaultValue = mstrIDEjercicio
            End If
        End Sub

        'Al cargar el formulario establece el criterio de filtrado del formulario
        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            ' Params and filter are set before MyBase.OnLoad raises Load, so MntoPlanCont_Load
            ' already sees mstrIDEjercicio.
            LoadFormParams()
            LoadFilterCriteria()
            MyBase.OnLoad(e)
        End Sub

        'Cargar información sobre la interfaz del formulario
        Private Sub MntoPlanCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            If Not DesignMode Then
                LoadErpData()
                LoadEjercicioInfo()
                LoadFormSettings()
            End If
        End Sub


#End Region

#Region " Grid Methods "
        Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
            With Me.Grid
                ' Option Compare Text makes these key comparisons case-insensitive, so
                ' "IdCContable" also matches a column keyed "IDCContable".
                Select Case e.Column.Key
                    Case "IdCContable"
                        ' On any row index other than -1, an account code that already has a value
                        ' can't be edited.
                        e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0

                    Case "NIFEmpresa"
                        ' NIFEmpresa is editable only while Grupo is checked.
                        e.Cancel = Not Me.Grid.GetValue("Grupo")

                End Select
            End With
        End Sub

        Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            If mblnContAnalitica Then
                If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    ' Analitica off gives Cerrada, Analitica on with ExisteDesglose gives
                    ' AbiertaDesglosada, and Analitica on without it gives AbiertaNoDesglosada; Nz
                    ' maps null values to False.
                    If Nz(e.Row.Cells("Analitica").Value, False) Then
                        If Nz(e.Row.Cells("ExisteDesglose").Value, False) Then
                            e.Row.Cells("BotonAnalitica").ImageIndex = IconIndex.AbiertaDesglosada
                        Else
                            e.Row.Cells("BotonAnalitica").ImageIndex = IconIndex.AbiertaNoDesglosada
                        End If
                    Else
                        e.Row.Cells("BotonAnalitica").ImageIndex = IconIndex.Cerrada
                    End If
                End If
            End If
        End Sub

        Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
            If mblnContAnalitica Then
                With Me.Grid
                    If .Row <> -1 Then
                        ' HitTest and ColumnFromPoint locate the click, so only a click on a cell
                        ' or record preview in the BotonAnalitica column acts.
                        Dim oArea As Janus.Windows.GridEX.GridArea = .HitTest
                        If oArea = Janus.Windows.GridEX.GridArea.Cell Or oArea = Janus.Windows.GridEX.GridArea.RecordPreview Then
                            Dim oCol As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                            If Not oCol Is Nothing Then
                                Select Case oCol.Key
                                    Case "BotonAnalitica"
                                        ' With Analitica unchecked the user is asked first; Yes
                                        ' checks it and opens the dialog, while No does nothing.
                                        If CBool(.Value("Analitica")) Then
                                            AbrirAnalitica()
                                        Else
                                            If ExpertisApp.GenerateMessage("Para que se tenga en cuenta la analítica de la Cuenta Contable es necesario marcar el campo -Analitica-. ¿Desea seleccionarlo ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                                .SetValue("Analitica", True)
                                                AbrirAnalitica()
                                            End If
                                        End If
                                End Select
                            End If
                        End If
                    End If
                End With
            End If
        End Sub

        Private Sub AbrirAnalitica()
            ' A row without both an exercise and an account code is ignored.
            If Length(Me.Grid.Value("IdEjercicio")) > 0 And Length(Me.Grid.Value("IdCContable")) > 0 Then
                Dim Row As Integer = Me.Grid.Row

                Dim oAnalitica As New Analitica
                Dim Cancel As Boolean
                ' Appending String.Empty turns a null description into an empty string before
                ' CStr.
                oAnalitica.bn(CStr(Me.Grid.Value("IdEjercicio")), CStr(Me.Grid.Value("IdCContable")), CStr(Me.Grid.Value("DescCContable") & String.Empty), Cancel) 'BugID 20140718

                ' On cancel nothing changes. Otherwise ExisteDesglose takes the dialog's result,
                ' Ok is clicked in code, and the row index saved before is selected again.
                If Not Cancel Then
                    'BugID 20120619-0218
                    Me.Grid.SetValue("ExisteDesglose", oAnalitica.mblnTieneAnalitica)
                    Ok.InvokeOnClick()
                    'Restaurar fila
                    Me.Grid.Row = Row
                End If
            End If
        End Sub

        Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
            With Me.Grid
                ' A typed account code is rewritten by CommonMembers.PuntoPorCero using the
                ' auxiliary digit count and exercise; an empty value is left as it is.
                If e.Column.Key = "IDCContable" Then
                    If Length(e.Value) > 0 Then
                        e.Value = CommonMembers.PuntoPorCero(CStr(e.Value), mintDigitosAuxiliar, mstrIDEjercicio)
                    End If
                Else
                    ' Inversion, Venta, Compra and Gasto exclude each other. Updating any one of
                    ' them sets the other three to False whatever its new value, e.g. editing
                    ' Venta clears Inversion, Compra and Gasto.
                    If blnCheckTipoCuenta Then
                        Select Case e.Column.Key
                            Case "Inversion"
                                blnCheckTipoCuenta = False
                                .Value("Venta") = False
                                .Value("Compra") = False
                                .Value("Gasto") = False
                                blnCheckTipoCuenta = True
                            Case "Venta"
                                blnCheckTipoCuenta = False
                                .Value("Inversion") = False
                                .Value("Compra") = False
                                .Value("Gasto") = False
                                blnCheckTipoCuenta = True
                            Case "Compra"
                                blnCheckTipoCuenta = False
                                .Value("Venta") = False
                                .Value("Inversion") = False
                                .Value("Gasto") = False
                                blnCheckTipoCuenta = True
                            Case "Gasto"
                                blnCheckTipoCuenta = False
                                .Value("Venta") = False
                                .Value("Compra") = False
                                .Value("Inversion") = False
                                blnCheckTipoCuenta = True
                        End Select
                    End If

                    If e.Column.Key = "Auxiliar" Then
                        ' Marking Auxiliar is refused when the code is shorter than
                        ' mintDigitosMayor, e.g. code 430 with 4 major digits has length 3 < 4, so
                        ' the message shows and the edit is cancelled.
                        If e.Value = True Then
                            If CStr(Me.Grid.GetValue("IDCContable")).Length < mintDigitosMayor Then
                                ExpertisApp.GenerateMessage(
                                    "La longitud de la cuenta actual es menor que el digitos de mayor en el ejercicio contable.|Para poder marcar la cuenta como auxiliar debe tener mayor longitud.",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf
                                )
                                e.Cancel = True
                            End If
                        End If
                    End If

                    If e.Column.Key = "Grupo" Then
                        ' Unchecking Grupo empties NIFEmpresa, which Grid_EditingCell then keeps
                        ' read-only.
                        If Not e.Value Then
                            Me.Grid.SetValue("NIFEmpresa", String.Empty)
                        End If
                    End If
                End If
            End With

        End Sub

#End Region

#Region "Print"
        Private Sub MntoPlanCont_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
            Select Case e.Alias
                ' The pre-report dialog receives the exercise. On OK its account range fills the
                ' report formulas and its table is kept in mdtReport; any other result cancels the
                ' report.
                Case cnDATABASEALIAS_LISTADO_PLAN_CONTABLE 'Plan Contable
                    Dim oPlanContPreInforme As New frmPreInforme
                    oPlanContPreInforme.Ejercicio = mstrIDEjercicio
                    If oPlanContPreInforme.ShowDialog = DialogResult.OK Then
                        e.Formulas("Ejercicio").Text = mstrIDEjercicio
                        e.Formulas("CuentaDesde").Text = oPlanContPreInforme.CuentaDesde
                        e.Formulas("CuentaHasta").Text = oPlanContPreInforme.CuentaHasta
                        mdtReport = oPlanContPreInforme.DataSourceReport
                    Else
                        e.Cancel = True
                    End If
            End Select
        End Sub

        Private Sub MntoPlanCont_SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
            Select Case e.Alias
                Case cnDATABASEALIAS_LISTADO_PLAN_CONTABLE
                    ' Returns whatever the last accepted pre-report dialog stored, or Nothing if
                    ' none was accepted yet.
                    e.DataSource = mdtReport
            End Select
        End Sub

#End Region

    End Class
End Namespace
