' Dialog for configuring a grid that shows chart data: the user picks an entity or an area, which
' filters the list of data sources, then picks a source, ticks the columns to show and marks which
' of them sort the grid and in which direction. Picking a source runs its stored statement to list
' its columns, and each ticked column adds a row to the orders grid. The caller sets OrigenDatos,
' Campos, CamposOrders, Entidad and Area before showing the form; Load fills the combos and then
' restores that selection. Accept validates, records whether anything changed in UpdateForm and
' writes the selection back to the same properties, while Borrar reports a delete request through
' BorrarControl. Option Compare Text makes every string comparison here case-insensitive,
' including the field-name matching.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Forms

''' <summary>
''' Formulario con las opciones de configuración 
''' de los GridEX utilizados para la visualización de datos de Gráficos.
''' </summary>
Public Class FrmConfigGrids
    Inherits FormBase

#Region " Declaraciones "

    ''' <summary>
    ''' True while LoadData restores a saved selection, so the ItemCheck handler leaves MStrCampos
    ''' untouched during that time.
    ''' </summary>
    Private MBlnLoad As Boolean = False
    ''' <summary>
    ''' Sources returned by the last LoadOrigenes call; LoadCampos looks up the selected IDGrafico
    ''' here to get its Sentencia.
    ''' </summary>
    Private MDtOrigenes As DataTable
    Private MBlnSentencias As Boolean = False
    ''' <summary>
    ''' Set by the buttons before they close the form so FormClosing skips its confirmation
    ''' question.
    ''' </summary>
    Private MBlnClosing As Boolean = False
    ''' <summary>
    ''' IDGrafico of the chosen source, exposed as OrigenDatos; -1 means the grid has not been
    ''' configured yet.
    ''' </summary>
    Private DefaultView As Integer = -1
    Private DescDefaultView As String
    ''' <summary>
    ''' Names of the ticked fields, exposed as Campos; LoadCamposOrders adds and removes names as
    ''' items are ticked and unticked.
    ''' </summary>
    Private MStrCampos() As String
    ''' <summary>
    ''' Sort fields with their direction, exposed as CamposOrders and rebuilt by SaveData from the
    ''' marked rows of GrdOrders.
    ''' </summary>
    Private MCamposOrders() As CtrlMgrGrid.DataOrdersSource
    Private MBlnBorrar As Boolean = False
    Private MEntidad As String
    ''' <summary>
    ''' -1 means no area chosen.
    ''' </summary>
    Private MArea As Integer = -1
    ''' <summary>
    ''' Set only by CheckCambios and cleared by Cancel; exposed as UpdateForm.
    ''' </summary>
    Private MUpdate As Boolean = False

#End Region

#Region "Enumerados"

    ''' <summary>
    ''' Values stored in the TipoOrder column of the orders grid; LoadTipoOrders pairs each value
    ''' with its display text.
    ''' </summary>
    Private Enum TipoOrder
        Ascendente = 0
        Descendente = 1
    End Enum

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Set by the caller before showing the form to preselect a source, and read after OK to get
    ''' the chosen IDGrafico.
    ''' </summary>
    Public Property OrigenDatos() As Integer
        Get
            Return DefaultView
        End Get
        Set(ByVal Value As Integer)
            DefaultView = Value
        End Set
    End Property

    Public Property DescOrigenDatos() As String
        Get
            Return DescDefaultView
        End Get
        Set(ByVal Value As String)
            DescDefaultView = Value
        End Set
    End Property

    Public Property Campos() As String()
        Get
            Return MStrCampos
        End Get
        Set(ByVal value As String())
            MStrCampos = value
        End Set
    End Property

    Public Property CamposOrders() As CtrlMgrGrid.DataOrdersSource()
        Get
            Return MCamposOrders
        End Get
        Set(ByVal value As CtrlMgrGrid.DataOrdersSource())
            MCamposOrders = value
        End Set
    End Property

    ''' <summary>
    ''' True only after the user confirms Borrar; the dialog result is OK in that case too, so a
    ''' caller has to check this before using the other properties.
    ''' </summary>
    Public ReadOnly Property BorrarControl() As Boolean
        Get
            Return MBlnBorrar
        End Get
    End Property

    Public Property Entidad() As String
        Get
            Return MEntidad
        End Get
        Set(ByVal value As String)
            MEntidad = value
        End Set
    End Property

    Public Property Area() As Integer
        Get
            Return MArea
        End Get
        Set(ByVal Value As Integer)
            MArea = Value
        End Set
    End Property

    ''' <summary>
    ''' Tells the caller after OK whether the selection differs from the values it passed in.
    ''' </summary>
    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return MUpdate
        End Get
    End Property

#End Region

#Region "Funciones ListBox"

    ''' <summary>
    ''' The combos and the order dropdown are filled here, before LoadData assigns values to them.
    ''' </summary>
    Private Sub LoadForm()

        LoadEntidades()
        LoadAreas()
        LoadTipoOrders()

    End Sub

    Private Sub LoadEntidades()

        Me.CmbEntidad.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetEntitysGraphics, Nothing)

    End Sub

    Private Sub LoadAreas()

        Me.CmbArea.DataSource = EnumData.EnumView("enumTipoAreaGrafico")

    End Sub

    ''' <summary>
    ''' Función que carga el origen de Datos
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub LoadOrigenes(ByVal BlnEntidad As Boolean)

        Me.CmbOrigen.DataSource = Nothing
        Me.CmbOrigen.Text = String.Empty
        Me.CmbOrigen.Value = Nothing

        Dim ConfigFilter As Filter = New Filter

        ' Only sources with TipoRegistro 1 are offered; an empty entity or area adds no further
        ' condition, so every source of that type is listed.
        ConfigFilter.Add("TipoRegistro", FilterOperator.Equal, 1)
        If BlnEntidad Then
            If Length(Me.CmbEntidad.Value) > 0 Then
                ConfigFilter.Add("Entidad", FilterOperator.Equal, Me.CmbEntidad.Value)
            End If
        Else
            If Length(Me.CmbArea.Value) > 0 Then
                ConfigFilter.Add("TipoAreaGrafico", FilterOperator.Equal, Me.CmbArea.Value)
            End If
        End If

        Me.MDtOrigenes = New Graficos().Filter(ConfigFilter, Nothing, Nothing)

        ' Only the first returned row is checked: for example, picking an entity whose first
        ' source has an empty TipoAreaGrafico clears the area combo, and the same holds the other
        ' way round when filtering by area.
        If Me.MDtOrigenes IsNot Nothing AndAlso Me.MDtOrigenes.Rows.Count > 0 Then
            Me.CmbOrigen.DataSource = Me.MDtOrigenes
            If BlnEntidad Then
                If Length(Me.MDtOrigenes.Rows(0).Item("TipoAreaGrafico")) = 0 Then
                    Me.CmbArea.Value = Nothing
                    Me.CmbArea.Text = String.Empty
                End If
            Else
                If Length(Me.MDtOrigenes.Rows(0).Item("Entidad")) = 0 Then
                    Me.CmbEntidad.Value = Nothing
                    Me.CmbEntidad.Text = String.Empty
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cargar los tipos de order disponibles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadTipoOrders()

        ' Builds a two-row Text/Value table for the TipoOrder column dropdown, so cells store 0 or
        ' 1 and display Ascendente or Descendente.
        Dim row1, row2 As DataRow

        Dim Dt As DataTable = New DataTable

        Dt.Columns.Add("Text", GetType(Global.System.String))
        Dt.Columns.Add("Value", GetType(Global.System.Int32))

        row1 = Dt.NewRow
        row1.Item("Text") = "Ascendente"
        row1.Item("Value") = CInt(TipoOrder.Ascendente)

        Dt.Rows.Add(row1)

        row2 = Dt.NewRow
        row2.Item("Text") = "Descendente"
        row2.Item("Value") = CInt(TipoOrder.Descendente)

        Dt.Rows.Add(row2)

        Dt.AcceptChanges()
        Me.GrdOrders.RootTable.Columns("TipoOrder").DropDown.SetDataBinding(Dt, Nothing)

    End Sub

    ''' <summary>
    ''' Devuelve el Datatable de los campos de orden
    ''' </summary>
    ''' <remarks></remarks>
    Private Function LoadDtOrders() As DataTable

        ' Empty table with the orders grid schema: field name, sort direction and Check, which
        ' marks the field as a sort field.
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("Campo", GetType(String))
        dt.Columns.Add("TipoOrder", GetType(Integer))
        dt.Columns.Add("Check", GetType(Boolean))

        Return dt

    End Function

    ''' <summary>
    ''' funcion encargada de cargar los datos existentes
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub LoadData()

        ' Stays True until the end of this method, while the ticks below are restored.
        MBlnLoad = True

        ' The entity and area are set first so the source list is filtered before the stored
        ' source is selected.
        If Length(Me.MEntidad) > 0 Then
            Me.CmbEntidad.Value = Me.MEntidad
        End If
        If Length(Me.MArea) > 0 AndAlso Me.MArea <> -1 Then
            Me.CmbArea.Value = Me.MArea
        End If

        'Si se ha configurado el control previamente
        If Length(Me.DefaultView) > 0 AndAlso Me.DefaultView <> -1 Then

            Me.BtnBorrar.Enabled = True

            ' Selecting the source runs LoadCampos, which fills ChkCampos; the matching loop below
            ' depends on that list.
            Me.CmbOrigen.Value = Me.DefaultView

            'Si tuviera definidos campos los carga
            For i As Integer = 0 To Me.ChkCampos.Items.Count - 1
                ' When a source is set, Campos must be set as well, because a Nothing array cannot
                ' be iterated here; each tick fires ItemCheck and adds an order row.
                For Each Str As String In Me.MStrCampos
                    If Me.ChkCampos.Items(i) = Str Then
                        Me.ChkCampos.SetItemChecked(i, True)
                        Exit For
                    End If
                Next
            Next i

        End If

        If Me.MCamposOrders IsNot Nothing Then
            ' Rebuilds the orders table from the ticked fields, all unmarked and ascending,
            ' replacing the rows added by ItemCheck.
            Dim DtOrders As DataTable = LoadDtOrders()
            For Each Campo As String In Me.ChkCampos.CheckedItems()
                Dim row As DataRow = DtOrders.NewRow
                row.Item("Check") = False
                row.Item("Campo") = Campo
                row.Item("TipoOrder") = TipoOrder.Ascendente
                DtOrders.Rows.Add(row)
            Next
            DtOrders.AcceptChanges()
            Me.GrdOrders.DataSource = DtOrders
            'Si se han configurado campos de ordenación
            For Each RowGrid As Janus.Windows.GridEX.GridEXRow In Me.GrdOrders.GetRows
                For Each Campo As CtrlMgrGrid.DataOrdersSource In Me.MCamposOrders
                    If Campo.Campo = RowGrid.Cells("Campo").Value Then
                        RowGrid.BeginEdit()
                        RowGrid.Cells("Check").Value = True
                        RowGrid.Cells("TipoOrder").Value = Campo.TipoOrder
                        RowGrid.EndEdit()
                        Exit For
                    End If
                Next
            Next
        End If

        MBlnLoad = False

    End Sub

    Private Sub LoadCampos()

        ' Needs both a loaded source table and a selected source; otherwise the field list and the
        ' orders grid are emptied.
        If Me.MDtOrigenes IsNot Nothing AndAlso Me.MDtOrigenes.Rows.Count > 0 AndAlso Length(Me.CmbOrigen.Value) > 0 Then

            Dim rows As DataRow() = Me.MDtOrigenes.Select("IDGrafico = " & Me.CmbOrigen.Value)

            If rows.Length > 0 Then

                ' Runs the source's Sentencia through CuadroMando.GetGridData; only the column
                ' names of the result are used, one list item per column.
                Dim DtData As DataTable = _
                    ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf CuadroMando.GetGridData, rows(0).Item("Sentencia"))

                'La primera vez que se cargan los campos
                Me.ChkCampos.Items.Clear()
                For Each Colum As DataColumn In DtData.Columns
                    Me.ChkCampos.Items.Add(Colum.ColumnName)
                Next
            End If

            ' The description is refreshed on every source change, not only on Accept.
            Me.DescDefaultView = Me.CmbOrigen.Text

            ' Order rows belong to the previous field list, so the grid is reset.
            Me.GrdOrders.DataSource = Nothing

        Else
            Me.ChkCampos.Items.Clear()
            Me.GrdOrders.DataSource = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Called from ItemCheck, which fires before CheckedItems reflects the new state, so
    ''' CheckedItems.Count is the count before this tick.
    ''' </summary>
    Private Sub LoadCamposOrders(ByVal e As ItemCheckEventArgs)

        If e.NewValue = CheckState.Checked Then
            Dim DtOrders As DataTable = CType(Me.GrdOrders.DataSource, DataTable)
            If DtOrders Is Nothing Then
                DtOrders = LoadDtOrders()
            End If
            ' A newly ticked field starts as an unmarked ascending order row.
            Dim row As DataRow = DtOrders.NewRow
            row.Item("Check") = False
            row.Item("Campo") = Me.ChkCampos.Items(e.Index)
            row.Item("TipoOrder") = CInt(TipoOrder.Ascendente)
            DtOrders.Rows.Add(row)
            DtOrders.AcceptChanges()

            Me.GrdOrders.DataSource = DtOrders

            If Not Me.MBlnLoad Then
                If Me.ChkCampos.CheckedItems.Count = 0 Then
                    ' Worked sizes: the first tick gives Count 0, so ReDim (0) makes one slot;
                    ' with two already ticked, ReDim Preserve (2) makes three slots, and the new
                    ' name goes in the last one.
                    ReDim Me.MStrCampos(0)
                Else
                    ReDim Preserve Me.MStrCampos(Me.ChkCampos.CheckedItems.Count)
                End If
                Me.MStrCampos(Me.MStrCampos.Length - 1) = Me.ChkCampos.Items(e.Index)
            End If

        ElseIf e.NewValue = CheckState.Unchecked Then
            Dim DtOrders As DataTable = CType(Me.GrdOrders.DataSource, DataTable)
            Dim rows As DataRow() = DtOrders.Select("Campo = '" & Me.ChkCampos.SelectedItem & "'")
            If rows.Length > 0 Then
                rows(0).Delete()
                DtOrders.AcceptChanges()
                If Not Me.MBlnLoad Then
                    Me.GrdOrders.DataSource = DtOrders
                    ' Removes the name by shifting the later ones left and then shrinking; for
                    ' example, {A,B,C} with B unticked becomes {A,C,C} after the copy and {A,C}
                    ' after ReDim (3 - 2).
                    Dim Pos As Integer = Array.IndexOf(Me.MStrCampos, CStr(Me.ChkCampos.Items(e.Index)))
                    If Pos >= 0 Then
                        Array.Copy(Me.MStrCampos, Pos + 1, Me.MStrCampos, Pos, Me.MStrCampos.Length - Pos - 1)
                    End If
                    ReDim Preserve Me.MStrCampos(Me.ChkCampos.CheckedItems.Count - 2)
                End If
            End If

        End If

    End Sub

#End Region

#Region " Funciones "

    ''' <summary>
    ''' Función que comprueba la infomación del formulario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckData() As Boolean

        ' Either an entity or an area is enough; when both are empty, the entity message is the
        ' one shown.
        If Length(Me.CmbEntidad.Value) = 0 AndAlso Length(Me.CmbArea.Value) = 0 Then
            If Length(Me.CmbEntidad.Value) = 0 Then
                ExpertisApp.GenerateMessage("La Entidad es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            ElseIf Length(Me.CmbArea.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Área es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        If Length(Me.CmbOrigen.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un origen de Datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.ChkCampos.CheckedItems Is Nothing OrElse Me.ChkCampos.CheckedItems.Count = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar algún campo para visualizar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Compares the current selection with the values the form was opened with, so it has to run
    ''' before SaveData overwrites them; it only ever sets MUpdate to True.
    ''' </summary>
    Private Sub CheckCambios()

        If Me.DefaultView <> Me.CmbOrigen.Value Then
            Me.MUpdate = True
        End If

        If Me.MEntidad <> Me.CmbEntidad.Value Then
            Me.MUpdate = True
        End If

        ' No change is reported for the area when there was none at the start and none is chosen
        ' now.
        If Not (Me.MArea = -1 AndAlso Length(Me.CmbArea.Value) = 0) AndAlso Me.MArea <> Me.CmbArea.Value Then
            Me.MUpdate = True
        End If

        Dim i As Integer = 0
        Dim BlnExiste As Boolean = True

        ' A checked field missing from MStrCampos counts as a change, and the first miss ends the
        ' loop.
        If MStrCampos IsNot Nothing AndAlso Me.MStrCampos.Length > 0 Then
            For Each Campo As String In Me.ChkCampos.CheckedItems
                BlnExiste = False
                For Each Str As String In MStrCampos
                    If Campo = Str Then
                        'Existe el campo
                        BlnExiste = True
                        Exit For
                    End If
                Next
                If Not BlnExiste Then
                    'Ha cambiado algo
                    MUpdate = True
                    Exit For
                End If
            Next
        End If

        BlnExiste = False
        ' Each marked order row must match a stored order on both field and direction; this
        ' comparison runs only when both sides have at least one entry.
        Dim rows As DataRow() = CType(Me.GrdOrders.DataSource, DataTable).Select("Check = True")
        If rows.Length > 0 AndAlso MCamposOrders IsNot Nothing AndAlso MCamposOrders.Length > 0 Then
            For Each Row As DataRow In rows
                BlnExiste = False
                For Each Order As CtrlMgrGrid.DataOrdersSource In Me.MCamposOrders
                    If Order.Campo = Row.Item("Campo") _
                    AndAlso Order.TipoOrder = Row.Item("TipoOrder") Then
                        BlnExiste = True
                        Exit For
                    End If
                Next
                If Not BlnExiste _
                Then
                    Me.MUpdate = True
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Salvar Cambios
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveData()

        Me.DefaultView = CInt(Me.CmbOrigen.Value)

        ' Starts from an empty array so that accepting with no marked rows leaves no earlier sort
        ' fields behind.
        Me.MCamposOrders = New CtrlMgrGrid.DataOrdersSource() {}
        Dim rows As DataRow() = CType(Me.GrdOrders.DataSource, DataTable).Select("Check = True")
        If rows.Length > 0 Then
            ' Clone copies only the schema; the marked rows are copied into it and then converted
            ' to DataOrdersSource entries in grid order.
            Dim OrdersSource As DataTable = CType(Me.GrdOrders.DataSource, DataTable).Clone

            For Each SelRow As DataRow In rows
                OrdersSource.Rows.Add(SelRow.ItemArray)
            Next
            OrdersSource.AcceptChanges()
            Dim i As Integer
            ReDim Me.MCamposOrders(OrdersSource.Rows.Count - 1)
            i = 0
            For Each Row As DataRow In OrdersSource.Select()
                Me.MCamposOrders(i).Campo = Row.Item("Campo")
                Me.MCamposOrders(i).TipoOrder = Row.Item("TipoOrder")
                i += 1
            Next
        End If

        ' A cleared entity or area combo leaves the value received at open unchanged.
        If Length(CmbEntidad.Value) > 0 Then
            Me.MEntidad = CmbEntidad.Value
        End If

        If Length(CmbArea.Value) > 0 AndAlso CmbArea.Value <> -1 Then
            Me.MArea = CmbArea.Value
        End If

    End Sub

#End Region

#Region "Eventos Formularios"

    ''' <summary>
    ''' Evento del formulario a la hora de cerrar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmConfigGrids_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close started by a button has already set MBlnClosing; any other close asks first, and
        ' answering No cancels the close.
        If Not MBlnClosing Then
            If ExpertisApp.GenerateMessage("¿Desea Cancelar la configuración actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evento ocurrido a la hora de cargar el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmConfigGrids_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' LoadForm has to run before LoadData.
        Me.LoadForm()
        Me.LoadData()

    End Sub

    ''' <summary>
    ''' Evento Aceptar el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' Steps in order: validate, detect changes against the old values, save, and set the flag
        ' before DialogResult so the closing question is skipped.
        If Me.CheckData Then

            Me.CheckCambios()

            Me.SaveData()

            Me.MBlnClosing = True

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End If

    End Sub

    ''' <summary>
    ''' Evento cancelar el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        MBlnClosing = True
        ' A cancelled dialog never reports an update.
        Me.MUpdate = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' A la hora de borrar el control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click

        If ExpertisApp.GenerateMessage("¿Desea Borrar el Control Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            ' The result is OK with BorrarControl True, and no validation or save takes place.
            Me.MBlnBorrar = True
            Me.MBlnClosing = True

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End If

    End Sub

#End Region

#Region "Eventos Combos"

    ''' <summary>
    ''' Evento de Cambio del combo de tipo de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmbOrigen_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOrigen.ValueChanged
        ' Every source change rebuilds the field list and clears the orders grid.
        Me.LoadCampos()
    End Sub

    Private Sub CmbEntidad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEntidad.ValueChanged
        If Not Me.MBlnSentencias Then
            ' An entity change filters the sources by entity, while an area change filters them by
            ' area.
            Me.LoadOrigenes(True)
        End If
    End Sub

    Private Sub CmbArea_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbArea.ValueChanged
        If Not Me.MBlnSentencias Then
            Me.LoadOrigenes(False)
        End If
    End Sub

#End Region

#Region "Evento lista Campos"

    Private Sub ChkCampos_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkCampos.ItemCheck
        ' Keeps the orders grid and MStrCampos in step with each tick and untick.
        Me.LoadCamposOrders(e)
    End Sub

#End Region

End Class
