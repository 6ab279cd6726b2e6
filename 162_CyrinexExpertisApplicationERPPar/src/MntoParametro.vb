' Maintains parameter records in an editable grid and changes which columns can be edited, and
' how, for each row based on its system flag and its parameter type. On load the form binds the
' type, group, entity and enumeration lookups, adds a check action to the toolbar and sets the
' base filter. When the current row changes, ActualizarSistema runs and then
' ActualizarTipoParametro, and together they set the edit types. When a cell is edited, the cells
' that depend on it are cleared and their drop-downs are reloaded. For entity-type rows the Valor
' cell uses a custom search control that is created in InitCustomEdit and read back in
' EndCustomEdit. Option Compare Text makes this file's string comparisons, such as column keys and
' HayCambio's text check, ignore case.
Option Compare Text

Public Class MntoParametro
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Propiedades, Construcción, Destrucción "

    Public Sub New()
        ' Visual Basic requires the base constructor call to be the first statement, so designer
        ' initialization follows it.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        Me.InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " Inicialización "

    Private Sub MntoParametro_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The DesignMode guard stops the business and data calls below from running when the form
        ' is opened in the designer. The lookups are bound before FiltrarParametros sets the
        ' filter.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridGrupos()
            LoadGridEntidades()
            LoadGridEnumerados()
            LoadToolbarActions()
            FiltrarParametros()
        End If

    End Sub

    Private Sub LoadEnums()
        ' Fills the TipoParametro column's value list from the parameter type enumeration.
        ' ActualizarTipoParametro later casts the stored integer back to this same enumeration.
        Engine.UI.EnumData.PopulateValueList(GetType(Business.BusinessEnum.enumprtTipoParametro), Me.Grid.Columns("TipoParametro"))

    End Sub

    Private Sub LoadGridGrupos()
        Dim Grupos As Business.General.ParametroGrupo = New Business.General.ParametroGrupo()

        ' Only the id and description fields are requested for the group lookup.
        Dim dtGrupos As DataTable = Grupos.Filter("IdGrupoParametro, DescGrupoParametro", Nothing, Nothing)

        ' The group column keeps the drop-down it already has; only that drop-down's data source
        ' is replaced here.
        Dim ddGrupos As Janus.Windows.GridEX.GridEXDropDown = Me.Grid.Columns("IdGrupoParametro").DropDown
        ddGrupos.SetDataBinding(dtGrupos, String.Empty)
    End Sub

    Private Sub LoadGridEntidades()
        ' Here a new drop-down is built and assigned to the Entidad column, unlike the group
        ' column, which reuses its existing one.
        Dim dtEntidades As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEntitys, Nothing)

        Dim ddEntidades As New Janus.Windows.GridEX.GridEXDropDown
        ddEntidades.SetDataBinding(dtEntidades, "")
        ddEntidades.DisplayMember = "Entidad"
        ddEntidades.ValueMember = "Entidad"
        ' RetrieveStructure builds the drop-down's columns from the bound table, and the loop
        ' below then trims them.
        ddEntidades.RetrieveStructure()

        Me.Grid.Columns("Entidad").DropDown = ddEntidades

        ' Only the Entidad column stays visible, at a width of 200, and every other column from
        ' the table is hidden. The shown text and the stored value are therefore the same entity
        ' name.
        Dim objColumn As Janus.Windows.GridEX.GridEXColumn
        For Each objColumn In Me.Grid.Columns("Entidad").DropDown.Columns
            If objColumn.Key = "Entidad" Then
                objColumn.Width = 200
            Else
                objColumn.Visible = False
            End If
        Next
    End Sub

    Private Sub LoadGridEnumerados()
        ' Enumeration names are loaded the same way as the entities, through ExecuteTask with no
        ' argument.
        Dim dtEnumerados As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEnumerados, Nothing)

        Dim ddEnumerados As New Janus.Windows.GridEX.GridEXDropDown
        ddEnumerados.SetDataBinding(dtEnumerados, "")
        ddEnumerados.DisplayMember = "NombEnum"
        ddEnumerados.ValueMember = "NombEnum"
        ddEnumerados.RetrieveStructure()

        Me.Grid.Columns("NombEnumerado").DropDown = ddEnumerados

        Dim objColumn As Janus.Windows.GridEX.GridEXColumn
        ' NombEnum is both shown and stored and is captioned Enumerado. All other columns from the
        ' table are hidden.
        For Each objColumn In Me.Grid.Columns("NombEnumerado").DropDown.Columns
            If objColumn.Key = "NombEnum" Then
                objColumn.Caption = "Enumerado"
                objColumn.Width = 200
            Else
                objColumn.Visible = False
            End If
        Next

    End Sub

    Private Sub LoadToolbarActions()
        ' Para los controles/tareas sobre el formulario que solo están necesitados de una operación
        ' puede utilizarse FormActions. Utilizaremos este miembro para añadir acciones sobre el grid.
        Me.FormActions.Add("Chequear Parámetros", AddressOf AccionChequear, Engine.UI.ExpertisApp.GetIcon("table_sql_check.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Base filter for the grid: Sistema = 0 leaves out system parameters. When ExpertisSAAS
    ''' returns true, a SAAS = 1 condition is added to the same filter.
    ''' </summary>
    Private Sub FiltrarParametros()
        Dim oFil As New Engine.Filter
        oFil.Add("Sistema", Engine.FilterOperator.Equal, 0)
        Dim oParam As New Business.General.Parametro
        If oParam.ExpertisSAAS() Then oFil.Add("SAAS", Engine.FilterOperator.Equal, 1)
        Me.FilterCriteria = oFil

    End Sub

#End Region

#Region " Tareas/Acciones "

    ''' <summary>
    ''' ChequearParametros returns either Nothing or a table of parameters that are set up wrongly.
    ''' Nothing shows the all-correct message. A table, even an empty one, shows the warning and
    ''' reloads the grid with those rows.
    ''' </summary>
    Private Sub AccionChequear()
        Dim oPM As New Business.General.Parametro

        Dim dtParam As DataTable = oPM.ChequearParametros()

        If Not dtParam Is Nothing Then
            ' The conditions are joined with Or, so ids 5 and 9 produce IDParametro = 5 Or
            ' IDParametro = 9.
            Dim oFilParam As New Engine.Filter(Engine.FilterUnionOperator.Or)
            Dim oDr As DataRow

            For Each oDr In dtParam.Rows
                oFilParam.Add("IDParametro", oDr("IDParametro"))
            Next

            Engine.UI.ExpertisApp.GenerateMessage("Los siguientes parámetros están mal configurados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' This Or filter is set only around the RetrieveData call and cleared afterwards, so
            ' it does not stay on the grid.
            Me.Grid.Filter = oFilParam
            Me.RetrieveData(Engine.DataProviderActions.FilterActual, Nothing, Nothing)
            Me.Grid.Filter = Nothing
        Else
            Engine.UI.ExpertisApp.GenerateMessage("Todos los parámetros están correctamente configurados", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Carga de las columnas"

    ''' <summary>
    ''' Loads the field list for the given entity into the CampoEntidad column's existing drop-down.
    ''' It is called when a Tablas row is selected and when the Entidad cell changes.
    ''' </summary>
    Private Sub CargarGridCamposEntidad(ByVal idEntidad As String)
        Dim DTcamposEntidad As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Business.General.Parametro.ObtenerCamposEntidad, idEntidad)

        Dim ddCamposEntidad As Janus.Windows.GridEX.GridEXDropDown = Me.Grid.Columns("CampoEntidad").DropDown
        ddCamposEntidad.SetDataBinding(DTcamposEntidad, String.Empty)
    End Sub

    ''' <summary>
    ''' Turns the named enumeration's members into a table and binds it to the grid-level Valores
    ''' drop-down, which is attached to Valor again on every call. Callers pass enumSiNo for boolean
    ''' rows and the chosen enumeration name for Enumerado rows.
    ''' </summary>
    Private Sub CargarGridMiembrosEnumerado(ByVal Enumerado As String)
        Dim DTValoresEnumerado As DataTable = (New Engine.UI.EnumData(Enumerado)).EnumView.ToTable()

        Me.Grid.Columns("Valor").DropDown = Me.Grid.DropDowns("Valores")
        CType(Me.Grid.Columns("Valor").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(DTValoresEnumerado, String.Empty)
        'Formato de las columnas del Grid de los valores del enumerado
        Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
        ' Formatting runs after binding. FormatoColumnasValores shows the Value and Text columns
        ' and hides the rest.
        Me.FormatoColumnasValores()
    End Sub

    ''' <summary>
    ''' True locks every listed column and blocks deletion. False only reopens description, type and
    ''' group and allows deletion. The subgroup, entity, field, enumeration and value columns are
    ''' left for the caller to set.
    ''' </summary>
    Private Sub ActualizarSistema(ByVal cerrar As Boolean)
        If cerrar Then
            Me.Grid.Columns("DescParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("TipoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("IDGrupoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("IDSubgrupoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
            ' The advanced search is removed from Valor before Valor is locked, so the locked cell
            ' has no search button.
            Me.QuitarBusqAvanzadaValor()
            Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit

            Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False

        Else
            Me.Grid.Columns("DescParametro").EditType = Janus.Windows.GridEX.EditType.TextBox
            Me.Grid.Columns("TipoParametro").EditType = Janus.Windows.GridEX.EditType.DropDownList
            Me.Grid.Columns("IDGrupoParametro").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
            Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        End If
    End Sub

    Private Sub ActualizarTipoParametro(ByVal tipoParametro As Integer)
        ' Valor's advanced search and button are removed first, so each case below starts from a
        ' plain text Valor.
        Me.QuitarBusqAvanzadaValor()

        ' A negative value means the row has no type yet. That branch locks the lookup columns and
        ' leaves Valor as a free text box.
        If tipoParametro >= 0 Then
            Select Case CType(tipoParametro, Business.BusinessEnum.enumprtTipoParametro)
                Case Business.BusinessEnum.enumprtTipoParametro.BooleanValue
                    Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    ' Boolean values are chosen from the enumSiNo members, which also turns Valor
                    ' into a multi-column drop-down.
                    Me.CargarGridMiembrosEnumerado("enumSiNo")
                Case Business.BusinessEnum.enumprtTipoParametro.DateTime, Business.BusinessEnum.enumprtTipoParametro.String, Business.BusinessEnum.enumprtTipoParametro.Double
                    Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                Case Business.BusinessEnum.enumprtTipoParametro.DateValue
                    Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                Case Business.BusinessEnum.enumprtTipoParametro.Enumerado
                    Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                    ' Until an enumeration is chosen, Valor stays locked. Choosing one in
                    ' NombEnumerado unlocks it through Grid_UpdatingCell.
                    If Not Me.Grid.GetValue("NombEnumerado") Is Nothing AndAlso Not Me.Grid.GetValue("NombEnumerado") Is DBNull.Value Then
                        Me.CargarGridMiembrosEnumerado(CStr(Me.Grid.GetValue("NombEnumerado")))
                    Else
                        Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If
                ' Tablas works as a chain. Entidad is always editable. CampoEntidad opens only
                ' once Entidad has a value, and its fields are loaded at that point. Valor opens
                ' only once CampoEntidad has a value, and then it uses the Custom editor provided
                ' by Grid_InitCustomEdit.
                Case Business.BusinessEnum.enumprtTipoParametro.Tablas
                    Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                    Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    If Not Me.Grid.GetValue("Entidad") Is Nothing AndAlso Not Me.Grid.GetValue("Entidad") Is DBNull.Value Then
                        Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                        Me.CargarGridCamposEntidad(CStr(Me.Grid.GetValue("Entidad")))
                    Else
                        Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If
                    If Not Me.Grid.GetValue("CampoEntidad") Is Nothing AndAlso Not Me.Grid.GetValue("CampoEntidad") Is DBNull.Value Then
                        Me.Grid.Columns("Valor").ColumnType = Janus.Windows.GridEX.ColumnType.Text
                        Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.Custom
                    Else
                        Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If
            End Select
        Else
            Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub

    ''' <summary>
    ''' Returns Valor to plain text with no button and removes its advanced-search entry if there is
    ''' one. The Nothing check means an absent entry is never removed.
    ''' </summary>
    Private Sub QuitarBusqAvanzadaValor()
        Me.Grid.Columns("Valor").ColumnType = Janus.Windows.GridEX.ColumnType.Text
        Me.Grid.Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        If Not Me.Grid.AdvSearchColumns("Valor") Is Nothing Then Me.Grid.AdvSearchColumns.Remove(Me.Grid.AdvSearchColumns("Valor"))
    End Sub

    ''' <summary>
    ''' Lays out the enumeration drop-down: Value is 50 wide with the caption Valor, Text is 150
    ''' wide with the caption Texto, and every other column is hidden.
    ''' </summary>
    Private Sub FormatoColumnasValores()
        Dim Col As Janus.Windows.GridEX.GridEXColumn
        For Each Col In Me.Grid.Columns("Valor").DropDown.Columns
            If Col.Key = "Value" Then
                Col.Width = 50
                Col.Caption = "Valor"
            ElseIf Col.Key = "Text" Then
                Col.Width = 150
                Col.Caption = "Texto"
            Else
                Col.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares two cell values by their text. Both Nothing means no change, and exactly one
    ''' Nothing means a change. Otherwise the ToString results are compared ignoring case, so "abc"
    ''' and "ABC", or 5 and "5", count as unchanged. DBNull is not Nothing, so DBNull against
    ''' Nothing counts as a change, while DBNull against "" does not.
    ''' </summary>
    Private Function HayCambio(ByVal obj1 As Object, ByVal obj2 As Object) As Boolean
        If obj1 Is Nothing And obj2 Is Nothing Then
            Return False
        ElseIf obj1 Is Nothing And Not obj2 Is Nothing Then
            Return True
        ElseIf Not obj1 Is Nothing And obj2 Is Nothing Then
            Return True
        ElseIf obj1.ToString() = obj2.ToString() Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' IDParametro can be edited only when Grid.Row is -1; on any other row the edit is
        ' cancelled.
        If e.Column.Key = "IDParametro" Then
            e.Cancel = Not (Me.Grid.Row = -1)
        End If
    End Sub

    ''' <summary>
    ''' Works out the edit types again each time the current row changes. System rows are fully
    ''' locked. For other rows, subgroup editing with an ellipsis button is enabled only when a
    ''' group is set, and the type, or -1 if the type is empty, drives the rest through
    ''' ActualizarTipoParametro.
    ''' </summary>
    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged

        If Not Me.Grid.GetValue("Sistema") Is DBNull.Value AndAlso Me.Grid.GetValue("Sistema") = True Then
            ActualizarSistema(True)
        Else
            ActualizarSistema(False)

            If Not Me.Grid.GetValue("IDGrupoParametro") Is Nothing AndAlso Not Me.Grid.GetValue("IDGrupoParametro") Is DBNull.Value Then
                Me.Grid.Columns("IDSubGrupoParametro").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.Grid.Columns("IDSubGrupoParametro").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Else
                Me.Grid.Columns("IDSubGrupoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.Grid.Columns("IDSubGrupoParametro").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If

            If Not Me.Grid.GetValue("TipoParametro") Is Nothing AndAlso Not Me.Grid.GetValue("TipoParametro") Is DBNull.Value Then
                ActualizarTipoParametro(CInt(Me.Grid.GetValue("TipoParametro")))
            Else
                ActualizarTipoParametro(-1)
            End If
        End If
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        ' Returns early when the new value's text matches the initial one, so confirming a cell
        ' without changing it does not clear its dependent cells.
        If HayCambio(e.Value, e.InitialValue) = False Then Return
        Dim oBAS As Engine.UI.AdvSearchColumn
        ' Each case clears the cells that depend on the edited one and resets their edit types. A
        ' type change clears entity, field, enumeration and value. A group change clears the
        ' subgroup. An entity change clears field and value. A field or enumeration change clears
        ' the value.
        Select Case e.Column.Key
            Case "Sistema"
                ' This runs only when Grid.Row is not -1. Unchecking locks subgroup, entity,
                ' field, enumeration and value until SelectionChanged runs again and reapplies the
                ' type rules.
                If Not Me.Grid.Row = -1 Then
                    If Not e.Value Is DBNull.Value AndAlso e.Value = True Then
                        ActualizarSistema(True)
                    Else
                        ActualizarSistema(False)
                        QuitarBusqAvanzadaValor()

                        Me.Grid.Columns("IDSubGrupoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit

                        Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit

                    End If
                End If
            Case "TipoParametro"
                ' The dependent cells are cleared before ActualizarTipoParametro runs, so it reads
                ' them as empty. For Enumerado it therefore keeps Valor locked, and for Tablas it
                ' keeps both CampoEntidad and Valor locked, until those cells are filled.
                Me.Grid.SetValue("Entidad", DBNull.Value)
                Me.Grid.SetValue("CampoEntidad", DBNull.Value)
                Me.Grid.SetValue("NombEnumerado", DBNull.Value)
                Me.Grid.SetValue("Valor", DBNull.Value)
                If Not e.Value Is Nothing AndAlso Not e.Value Is DBNull.Value Then
                    ActualizarTipoParametro(CInt(e.Value))
                Else
                    ActualizarTipoParametro(-1)
                End If
            Case "IDGrupoParametro"
                ' The subgroup is cleared because its search is filtered by group in
                ' Grid_AdvSearchSetPredefinedFilter, so an old subgroup may not belong to the new
                ' group.
                Me.Grid.SetValue("IDSubGrupoParametro", DBNull.Value)
                If Not e.Value Is Nothing AndAlso Not e.Value Is DBNull.Value Then
                    Me.Grid.Columns("IDSubGrupoParametro").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Me.Grid.Columns("IDSubGrupoParametro").EditType = Janus.Windows.GridEX.EditType.TextBox
                Else
                    Me.Grid.Columns("IDSubGrupoParametro").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Me.Grid.Columns("IDSubGrupoParametro").EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            Case "Entidad"
                ' Valor is locked until a field is chosen, because its search needs both the
                ' entity and the field.
                Me.Grid.SetValue("CampoEntidad", DBNull.Value)
                Me.Grid.SetValue("Valor", DBNull.Value)
                Me.QuitarBusqAvanzadaValor()
                Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                If Not e.Value Is Nothing AndAlso Not e.Value Is DBNull.Value Then
                    Me.CargarGridCamposEntidad(CStr(e.Value))
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                Else
                    Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            Case "CampoEntidad"
                Me.Grid.SetValue("Valor", DBNull.Value)
                If Not e.Value Is Nothing AndAlso Not e.Value Is DBNull.Value Then
                    ' Valor becomes a text box backed by an advanced search on the row's entity
                    ' and the new field. The old entry is removed just before the new one is
                    ' added, so only the new one remains.
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                    oBAS = New Engine.UI.AdvSearchColumn("Valor", Me.Grid.GetValue("Entidad").ToString(), e.Value.ToString())
                    Me.QuitarBusqAvanzadaValor()
                    Me.Grid.AdvSearchColumns.Add(oBAS)
                Else
                    Me.QuitarBusqAvanzadaValor()
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            Case "NombEnumerado"
                ' The enumeration's members are loaded into Valor's drop-down, so the selectable
                ' values always match the chosen enumeration.
                Me.Grid.SetValue("Valor", DBNull.Value)
                If Not e.Value Is Nothing AndAlso Not e.Value Is DBNull.Value Then
                    Me.CargarGridMiembrosEnumerado(CStr(e.Value))
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                Else
                    Me.Grid.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
        End Select
    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        ' Limits the subgroup search to subgroups of the row's current group. Subgroup editing is
        ' turned on elsewhere in this class only once a group is set.
        If e.Key = "IDSubGrupoParametro" Then
            e.Filter.Add("IDGrupoParametro", Engine.FilterOperator.Equal, Me.Grid.GetValue("IDGrupoParametro"))
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        ' HitTest makes sure only clicks on cells are handled, not clicks on headers or empty
        ' areas. Of the columns, only DescLarga opens a dialog.
        Dim objGridArea As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()
        If objGridArea = Janus.Windows.GridEX.GridArea.Cell Then
            Dim objGridColumn As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint
            If Not IsNothing(objGridColumn) Then
                Dim strcolumnKey As String = objGridColumn.Key
                Select Case strcolumnKey
                    Case "DescLarga"
                        FormularioObservaciones()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits DescLarga in a modal text form that starts with the cell's current text. The value is
    ''' written back only on OK, so cancelling leaves the cell unchanged.
    ''' </summary>
    Private Sub FormularioObservaciones()
        Dim objNota As New CommonClasses.FormularioTexto
        objNota.Texto = CStr(Engine.Global.Nz(Me.Grid.GetValue("DescLarga"), String.Empty))
        If objNota.ShowDialog() = DialogResult.OK Then
            Me.Grid.SetValue("DescLarga", objNota.Texto)
        End If
    End Sub
#End Region

#Region " Búsqueda avanzada "

    ''' <summary>
    ''' Holds the search control for the Valor cell. WithEvents lets AdvS_SetPredefinedFilter handle
    ''' its filter event, and each custom edit replaces it with a new instance.
    ''' </summary>
    Private WithEvents AdvS As Engine.UI.AdvSearch

    ''' <summary>
    ''' Provides the Custom edit type that ActualizarTipoParametro sets on Valor for Tablas rows.
    ''' The control receives the row's entity, its field and the current value. If either the entity
    ''' or the field is empty, a message is shown and no edit control is assigned.
    ''' </summary>
    Private Sub Grid_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles Grid.InitCustomEdit
        Select Case e.Column.Key
            Case "Valor"
                If Engine.Global.Length(Me.Grid.GetValue("Entidad").ToString) > 0 AndAlso Engine.Global.Length(Me.Grid.GetValue("CampoEntidad").ToString) > 0 Then
                    Me.AdvS = New Engine.UI.AdvSearch()
                    Me.AdvS.EntityName = Me.Grid.GetValue("Entidad").ToString()
                    Me.AdvS.SecondaryDataFields = Me.Grid.GetValue("CampoEntidad").ToString()
                    Me.AdvS.Value = e.Value
                    Me.AdvS.Text = Engine.Global.Nz(e.Value, String.Empty)
                    e.EditControl = Me.AdvS
                    e.EditControl.Dock = DockStyle.Fill
                Else
                    Engine.UI.ExpertisApp.GenerateMessage("Parámetro de Tipo Entidad sin Entidad o Campo de Entidad.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Reads the search control's text back into the cell. e.Value is replaced only when the text
    ''' differs from the existing value, with each side passed through Nz before the comparison.
    ''' </summary>
    Private Sub Grid_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles Grid.EndCustomEdit

        Select Case e.Column.Key
            Case "Valor"
                Dim objAdvS As Engine.UI.AdvSearch = DirectCast(e.EditControl, Engine.UI.AdvSearch)

                If Engine.Global.Nz(objAdvS.Text, String.Empty) <> Engine.Global.Nz((e.Value), String.Empty) Then
                    e.Value = objAdvS.Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When the search runs over the PlanContable entity, results are limited to rows whose
    ''' IDEjercicio equals the value returned by EjercicioContable.Predeterminado. Other entities
    ''' get no extra filter.
    ''' </summary>
    Private Sub AdvS_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvS.SetPredefinedFilter

        If Me.AdvS.EntityName = GetType(Business.Financiero.PlanContable).Name Then
            Dim EjercicioContable As String
            EjercicioContable = Engine.UI.ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, Nothing)
            e.Filter.Add(New Engine.StringFilterItem("IDEjercicio", Engine.FilterOperator.Equal, EjercicioContable))
        End If

    End Sub

#End Region

End Class
