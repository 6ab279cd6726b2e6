' Extends the inherited journal query form with an analytic layer. It adds a project filter,
' cost-centre and management-centre ranges and two three-way combos to the query, and shows a
' per-row breakdown indicator that opens analytic treatment of an entry when clicked. On load it
' fetches analytic data through the base class, applies any filter values passed in Params, and
' registers a form action for reassigning analytics. Option Compare Text makes every string
' comparison here use case-insensitive text order, including the range checks and the "D" test on
' DH.
Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class CIDiarioAnalitico
        Inherits CIDiarioContBase

        Public Sub New()
            MyBase.New()
            ' Llamada necesaria al Diseñador.
            InitializeComponent()

            ' Añadir cualquier inicialización después de la llamada a InitializeComponent().

        End Sub

        '' Control Inits y Funciones de Inicializacion

        Protected Overrides Sub EstablecerTipoDiario()
            ' Marks this form as the analytic journal for the base class, which uses TipoDiario to
            ' decide what kind of journal it serves.
            MyBase.TipoDiario = enumdTipoDiario.daTipoDiarioAnalitica
        End Sub

        Protected Overrides Sub LoadEnums()
            ' Base enums are loaded first; both combos below then start at daTodos, which
            ' QueryExecuting treats as "no filter" and FilterClearing restores.
            MyBase.LoadEnums()

            'Cuenta Analitica
            Me.fwiCuentaAnalitica.DataSource = New EnumData("enumboolean")
            Me.fwiCuentaAnalitica.Value = enumBoolean.daTodos
            'Apunte Analítico
            Me.fwiApunteAnalitico.DataSource = New EnumData("enumboolean")
            Me.fwiApunteAnalitico.Value = enumBoolean.daTodos
        End Sub

        Protected Overrides Sub InicializarGrid()
            ' Runs after the base grid setup so the column already exists. The breakdown column is
            ' shown only when Analitica is true, matching Grid_Click, which ignores the column
            ' otherwise.
            MyBase.InicializarGrid()

            With Me.Grid
                If Not Analitica Then
                    .Columns("ExisteDesglose").Visible = False
                Else
                    .Columns("ExisteDesglose").Visible = True
                End If
            End With
        End Sub

        ''Metodos con noticia a la capa de negocio
        Protected Overrides Sub SettingNeededData()
            'Datos Necesarios para el control
            Me.mndAnalitica = New AnaliticaND(enumtaTipoAnalitica.daTodos)
            ' Registers the analytic data item with the base class so it is loaded with the other
            ' needed data; daTodos asks for every analytic type.
            MyBase.AddDataItem(Me.mndAnalitica)
        End Sub


        Public Sub LoadFormActions()
            ' Called from the Load handler outside design mode, so the action is added once per
            ' form load.
            FormActions.Add("Reasignar Analítica", AddressOf Me.AccionReasignarAnalitica, ExpertisApp.GetIcon("folder_refresh.ico"))
        End Sub

        Private Sub AccionReasignarAnalitica()

            ' Opens the reassignment dialog modally for the financial year currently selected in
            ' the form.
            With New CommonClasses.frmReasignarAnalitica
                .IDEjercicio = mstrEjercicioActual
                .ShowDialog()
            End With

        End Sub

        Private Sub fwiCentroGHasta_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCentroGHasta.Validating
            ' Setting Cancel keeps focus in the Hasta box until the range is valid.
            e.Cancel = Not ValidarCentrosG(fwiCentroGDesde.Text, fwiCentroGHasta.Text)
        End Sub

        ''' <summary>
        ''' The check applies only when both ends are filled; an empty end is an open range.
        ''' Comparison is textual, so Desde "9" with Hasta "10" is rejected because "9" sorts after
        ''' "10".
        ''' </summary>
        Private Function ValidarCentrosG(ByVal strCentroGDesde As String, ByVal strCentroGHasta As String) As Boolean
            Dim blnRet As Boolean = True

            If Len(strCentroGDesde) > 0 AndAlso Len(strCentroGHasta) > 0 Then
                If strCentroGDesde > strCentroGHasta Then
                    blnRet = False

                    ExpertisApp.GenerateMessage("El Centro Gestión Desde no puede ser mayor que el Centro Gestión Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            Return blnRet
        End Function

        ''' <summary>
        ''' Any non-empty Desde overwrites Hasta, so Desde "A1" with Hasta "B2" leaves Hasta as
        ''' "A1".
        ''' </summary>
        Private Sub fwiCentroGDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCentroGDesde.Validated
            If Len(fwiCentroGDesde.Text) > 0 Then
                fwiCentroGHasta.Text = fwiCentroGDesde.Text
            End If
        End Sub

        ''' <summary>
        ''' Same rule as the management-centre range, applied to the cost-centre boxes.
        ''' </summary>
        Private Sub fwiCentroHasta_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCentroHasta.Validating
            e.Cancel = Not ValidarCentros(fwiCentroDesde.Text, fwiCentroHasta.Text)
        End Sub

        ''' <summary>
        ''' Mirrors ValidarCentrosG for cost centres: it returns False and warns only when both
        ''' values are non-empty and Desde sorts after Hasta.
        ''' </summary>
        Private Function ValidarCentros(ByVal strCentroDesde As String, ByVal strCentroHasta As String) As Boolean
            Dim blnRet As Boolean = True

            If Len(strCentroDesde) > 0 AndAlso Len(strCentroHasta) > 0 Then
                If strCentroDesde > strCentroHasta Then
                    blnRet = False

                    ExpertisApp.GenerateMessage("El Centro Desde no puede ser mayor que el Centro Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            Return blnRet
        End Function

        Private Sub fwiCentroDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCentroDesde.Validated
            ' Copying Desde into Hasta gives a single-centre range by default. The later Hasta
            ' validation then compares equal strings and passes.
            If Len(fwiCentroDesde.Text) > 0 Then
                fwiCentroHasta.Text = fwiCentroDesde.Text
            End If
        End Sub

        Private Sub CIDiarioAnalitico_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
            ' With result limiting on, the query runs only if the base filters (ComprobarFiltros)
            ' or at least one of the project or centre boxes holds a value. Otherwise the user is
            ' told and the query is cancelled.
            If Me.ChkLimitarResul.Checked Then
                If ComprobarFiltros() OrElse Length(Me.FwiIDObra.Value) > 0 OrElse _
                Length(Me.fwiCentroDesde.Text) > 0 OrElse Length(Me.fwiCentroHasta.Text) > 0 OrElse _
                Length(Me.fwiCentroGDesde.Text) > 0 OrElse Length(Me.fwiCentroGHasta.Text) > 0 Then

                    ' The analytic filters below are added identically in both branches; only the
                    ' gate differs.
                    e.Filter.Add("IDObra", FilterOperator.Equal, Me.FwiIDObra.Value, FilterType.Automatic)

                    ' A NumberFilterItem is added only for a definite yes or no, so daTodos leaves
                    ' accounts unfiltered.
                    If Me.fwiCuentaAnalitica.Value <> Business.BusinessEnum.enumBoolean.daTodos Then
                        e.Filter.Add(New NumberFilterItem("Analitica", FilterOperator.Equal, Me.fwiCuentaAnalitica.Value))
                    End If

                    ' Both range ends are always added as string filters on the centre fields,
                    ' whether or not the boxes are filled.
                    e.Filter.Add("IDCentroCoste", FilterOperator.GreaterThanOrEqual, Me.fwiCentroDesde.Text, FilterType.String)
                    e.Filter.Add("IDCentroCoste", FilterOperator.LessThanOrEqual, Me.fwiCentroHasta.Text, FilterType.String)
                    e.Filter.Add("IDCentroGestion", FilterOperator.GreaterThanOrEqual, Me.fwiCentroGDesde.Text, FilterType.String)
                    e.Filter.Add("IDCentroGestion", FilterOperator.LessThanOrEqual, Me.fwiCentroGHasta.Text, FilterType.String)

                    ' daSI adds an IsNullFilterItem on IDCentroCoste and daNO adds one with True
                    ' as the second argument. daTodos, or any other value, adds nothing.
                    Select Case Me.fwiApunteAnalitico.Value
                        Case Is = enumBoolean.daSI
                            e.Filter.Add(New IsNullFilterItem("IDCentroCoste"))
                        Case Is = enumBoolean.daNO
                            e.Filter.Add(New IsNullFilterItem("IDCentroCoste", True))
                    End Select
                Else
                    ' Cancel stops the query, so the grid keeps its previous contents.
                    ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    e.Cancel = True
                End If
            Else
                e.Filter.Add("IDObra", FilterOperator.Equal, Me.FwiIDObra.Value, FilterType.Automatic)

                If Me.fwiCuentaAnalitica.Value <> Business.BusinessEnum.enumBoolean.daTodos Then
                    e.Filter.Add(New NumberFilterItem("Analitica", FilterOperator.Equal, Me.fwiCuentaAnalitica.Value))
                End If

                e.Filter.Add("IDCentroCoste", FilterOperator.GreaterThanOrEqual, Me.fwiCentroDesde.Text, FilterType.String)
                e.Filter.Add("IDCentroCoste", FilterOperator.LessThanOrEqual, Me.fwiCentroHasta.Text, FilterType.String)
                e.Filter.Add("IDCentroGestion", FilterOperator.GreaterThanOrEqual, Me.fwiCentroGDesde.Text, FilterType.String)
                e.Filter.Add("IDCentroGestion", FilterOperator.LessThanOrEqual, Me.fwiCentroGHasta.Text, FilterType.String)

                Select Case Me.fwiApunteAnalitico.Value
                    Case Is = enumBoolean.daSI
                        e.Filter.Add(New IsNullFilterItem("IDCentroCoste"))
                    Case Is = enumBoolean.daNO
                        e.Filter.Add(New IsNullFilterItem("IDCentroCoste", True))
                End Select
            End If
        End Sub

        Private Sub CIDiarioAnalitico_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
            ' Resets only the fields this form adds, to the same defaults set in LoadEnums; the
            ' inherited filters are cleared by the base form.
            Me.FwiIDObra.Text = String.Empty
            Me.fwiCuentaAnalitica.Value = enumBoolean.daTodos
            Me.fwiApunteAnalitico.Value = enumBoolean.daTodos
            Me.fwiCentroDesde.Text = String.Empty
            Me.fwiCentroHasta.Text = String.Empty
            Me.fwiCentroGDesde.Text = String.Empty
            Me.fwiCentroGHasta.Text = String.Empty
        End Sub

        Private Sub CIDiarioAnalitico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Guarding on DesignMode keeps the designer from loading data or casting Params.
            If Not Me.DesignMode Then
                ' Analytic data is loaded before filters are applied, so controls bound to it
                ' exist when CargarFiltros sets values.
                MyBase.LoadNeededDataAnalitica()
                If Not Params Is Nothing Then
                    ' Params must hold a Hashtable here, since CType throws for any other type.
                    CargarFiltros(CType(Params, Hashtable))
                End If

                LoadFormActions()
            End If
        End Sub

        ''' <summary>
        ''' Each key is optional, and only keys present change a control; absent ones keep their
        ''' current values. Only inherited filters are covered: the project and centre boxes are
        ''' never set from Params. Text boxes get values cast to String, while value controls take
        ''' the stored object as is.
        ''' </summary>
        Private Sub CargarFiltros(ByVal has As Hashtable)
            If has.Contains("Checked") Then Me.ChkLimitarResul.Checked = CType(has("Checked"), Boolean)
            If has.Contains("CuentaDesde") Then Me.fwiCuentaDesde.Value = has("CuentaDesde")
            If has.Contains("CuentaHasta") Then Me.fwiCuentaHasta.Value = has("CuentaHasta")
            If has.Contains("FechaDesde") Then Me.fwiFechaDesde.Value = has("FechaDesde")
            If has.Contains("FechaHasta") Then Me.fwiFechaHasta.Value = has("FechaHasta")
            If has.Contains("AsientoDesde") Then Me.fwiAsientoDesde.Text = CType(has("AsientoDesde"), String)
            If has.Contains("AsientoHasta") Then Me.fwiAsientoHasta.Text = CType(has("AsientoHasta"), String)
            If has.Contains("ImpDesde") Then Me.fwiImpApunteDesde.Value = has("ImpDesde")
            If has.Contains("ImpHasta") Then Me.fwiImpApunteHasta.Value = has("ImpHasta")
            If has.Contains("Desc") Then Me.fwiDescApunte.Text = CType(has("Desc"), String)
            If has.Contains("Tipo") Then Me.fwiIDTipoApunte.Value = has("Tipo")
            If has.Contains("Moneda") Then Me.fwiMoneda.Value = has("Moneda")
            If has.Contains("TipoGeneracion") Then Me.fwiTipoGeneracion.Value = has("TipoGeneracion")
        End Sub

        Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            ' Column settings are reapplied on every formatted row so the breakdown column always
            ' renders as a fixed-width image from the image list.
            e.Row.Cells("ExisteDesglose").Column.AllowSize = False
            e.Row.Cells("ExisteDesglose").Column.ColumnType = Janus.Windows.GridEX.ColumnType.Image
            e.Row.Cells("ExisteDesglose").Column.EditType = Janus.Windows.GridEX.EditType.ImageList

            ' Only record rows get an image; other row types, such as group headers, are left
            ' alone.
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                ' A true value shows image 1 and false shows image 0, so the icon follows the
                ' row's breakdown flag.
                If CBool(e.Row.Cells("ExisteDesglose").Value) Then
                    e.Row.Cells("ExisteDesglose").ImageIndex = 1
                Else
                    e.Row.Cells("ExisteDesglose").ImageIndex = 0
                End If
            End If
        End Sub

        Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
            Dim hi As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()
            Dim camp As Janus.Windows.GridEX.GridEXColumn
            Dim Cerrado As Boolean
            Dim Dt As DataTable
            Dim Imp As Double
            Dim ExisteDesglose As Integer

            ' Only a click on a cell counts, and the column under the pointer decides the action;
            ' clicks on headers or empty space are ignored.
            If hi = Janus.Windows.GridEX.GridArea.Cell Then
                camp = Me.Grid.ColumnFromPoint
                If Not camp Is Nothing Then
                    Select Case camp.Key
                        Case "ExisteDesglose"
                            If Me.Analitica Then
                                ' Asks the business layer whether the current financial year is
                                ' closed; the result decides the path below and is also passed to
                                ' TratarAnaliticaApunte.
                                Cerrado = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

                                ' The entry is reloaded by IDApunte to read MesCierre. If no row
                                ' comes back, nothing happens.
                                Dt = New Cyrinex.Expertis.Business.Financiero.DiarioContable().SelOnPrimaryKey(Me.Grid.Value("IDApunte"))
                                If Dt.Rows.Count > 0 Then
                                    ' Debit entries use ImpDebeA and all others use ImpHaberA, so
                                    ' DH "H" sends the credit amount.
                                    If Me.Grid.Value("DH") = "D" Then
                                        Imp = Me.Grid.Value("ImpDebeA")
                                    Else
                                        Imp = Me.Grid.Value("ImpHaberA")
                                    End If

                                    ' The grid's boolean flag becomes 1 or 0 for the call and for
                                    ' the later comparison.
                                    ExisteDesglose = IIf(Me.Grid.GetValue("ExisteDesglose"), 1, 0)

                                    ' With no closing month, or with a closed year, treatment
                                    ' starts without asking. Only an entry in a closed month of an
                                    ' open year needs confirmation. Or evaluates both operands.
                                    If IsDBNull(Dt.Rows(0).Item("MesCierre")) Or Cerrado Then
                                        Call TratarAnaliticaApunte(mstrEjercicioActual, _
                                        Me.Grid.Value("IDApunte"), Me.Grid.Value("DescApunte") & String.Empty, Me.Grid.Value("IDCContable"), Imp, Me.Grid.Value("DH"), Me.Grid.Value("FechaApunte"), ExisteDesglose, Cerrado)
                                    Else
                                        If ExpertisApp.GenerateMessage("El apunte pertenece a un mes cerrado.¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.OK Then
                                            ' After confirmation, an entry whose ImpApunteA is
                                            ' zero is skipped.
                                            If Math.Abs(Me.Grid.Value("ImpApunteA")) > 0 Then
                                                Call TratarAnaliticaApunte(mstrEjercicioActual, _
                                                Me.Grid.Value("IDApunte"), Me.Grid.Value("DescApunte") & String.Empty, Me.Grid.Value("IDCContable"), Imp, Me.Grid.Value("DH"), Me.Grid.Value("FechaApunte"), ExisteDesglose, Cerrado)
                                            End If
                                        End If
                                    End If
                                    ' The cell is written only when ExisteDesglose no longer
                                    ' matches its boolean value, which updates the row's icon
                                    ' without needless edits.
                                    If Me.Grid.Value("ExisteDesglose") <> (ExisteDesglose <> 0) Then
                                        Me.Grid.Value("ExisteDesglose") = ExisteDesglose
                                    End If
                                End If
                            End If
                    End Select
                End If
            End If
        End Sub
    End Class
End Namespace
