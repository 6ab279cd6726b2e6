' Lists declarations in a grid, loads lookup data and actions when the form loads, and builds the
' query filter from its search controls. Outside design mode, Load binds the state dropdown and
' the classification lists. It then registers a grid action that opens the selected declaration in
' its model's form, and a form action that changes the state of checked rows. The state change
' writes the chosen state into the checked rows, saves them through BdgDeclaracionCabecera and
' re-runs the query. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaModelos

Partial Public Class BdgCIDeclaraciones

    ''' <summary>
    ''' These captions are passed as the names of the grid and form actions registered below.
    ''' </summary>
    Protected cnABRIR_DECLARACION As String = "Abrir Declaración"
    Protected cnMODIFICAR_ESTADO As String = "Modificar Estado"

    Protected Overridable Sub BdgCIDeclaraciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping this in design mode keeps the designer from loading ERP data.
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadEnums()
            Me.LoadGridActions()
            Me.LoadFormActions()
        End If
    End Sub

#Region " Carga de datos "

    Protected Overridable Sub LoadERPData()
        ' Binds the state column to the rows returned by BdgDeclaracionEstado.Filter(), so stored
        ' IDs display as states.
        Me.Grid.Columns("IDDeclaracionEstado").DropDown.SetDataBinding(New BdgDeclaracionEstado().Filter(), String.Empty)
    End Sub

    Protected Overridable Sub LoadEnums()
        ' The same enum feeds both the grid column value list and the classification search combo.
        EnumData.PopulateValueList("enumBdgClasificacionModelo", Me.Grid.Columns("IDClasificacionModelo"))
        Me.cboClasificacion.DataSource = EnumData.EnumView("enumBdgClasificacionModelo")
    End Sub

#End Region

#Region " Acciones "

    Protected Overridable Sub LoadGridActions()

        Me.Grid.Actions.Add(cnABRIR_DECLARACION, _
        New ActionProcedure(AddressOf AbrirDeclaracion), _
        ExpertisApp.GetIcon("book_blue_view.ico", Nothing))

    End Sub

    Protected Overridable Sub LoadFormActions()

        Me.FormActions.Add(cnMODIFICAR_ESTADO, _
        New ActionProcedure(AddressOf AccionModificarEstado), _
        ExpertisApp.GetIcon("element_replace.ico", Nothing))

    End Sub

    Protected Overridable Sub AccionModificarEstado()
        ' The dialog opens only when the grid has data and at least one row is checked.
        If Me.Grid.DataSource IsNot Nothing AndAlso Me.Grid.CheckedRecordsCount > 0 Then
            Dim f As New frmModificarEstado

            ' Any result other than OK leaves the checked rows unchanged.
            If f.ShowDialog = DialogResult.OK Then
                Dim dt As DataTable = Me.Grid.CheckedRecords()
                Dim row As DataRow
                For Each row In dt.Rows
                    row.Item("IDDeclaracionEstado") = f.IDEstado
                Next
                Dim be As New BdgDeclaracionCabecera
                ' All checked rows, each now carrying the new state, are saved in a single Update
                ' call.
                be.Update(dt)
                ' Checks are cleared before Execute reloads the grid.
                Me.UnCheckAllRecords()
                Execute()
            End If
        End If
    End Sub


    Protected Overridable Sub AbrirDeclaracion()

        Dim nombreModelo As String
        Dim TipoModelo As Object

        ' TipoModelo is an Object, so each comparison is resolved at run time. A value matching no
        ' branch leaves nombreModelo unset, and the Length check below then opens nothing. For
        ' example, Modelo_548 selects cnALIAS_MODELO_548.
        TipoModelo = Me.Grid.Value("IDClasificacionModelo")

        If TipoModelo = enumBdgClasificacionModelo.Modelo_55X Then
            nombreModelo = General.cnALIAS_MODELO_55X


        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_548 Then
            nombreModelo = General.cnALIAS_MODELO_548

        ElseIf TipoModelo = enumBdgClasificacionModelo.Log_Modelo_348_Infovino_Eload Then
            nombreModelo = General.cnALIAS_MODELO_INFOVI

        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_Entradas_Salidas Then
            nombreModelo = General.cnALIAS_MODELO_ENTRADAS_SALIDAS

        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_Registro_Embotellado Then
            nombreModelo = General.cnALIAS_MODELO_REG_EMBOTELLADO

        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_Proceso_Elaboracion Then
            nombreModelo = General.cnALIAS_MODELO_PROC_ELABORACION

        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_Movimientos_Productos Then
            nombreModelo = General.cnALIAS_MODELO_MOV_PRODUCTOS

        ElseIf TipoModelo = enumBdgClasificacionModelo.Modelo_Practicas_Enologicas Then
            nombreModelo = General.cnALIAS_MODELO_PRACT_ENOLOGICAS

        End If

        If Length(nombreModelo) > 0 Then
            ' An already open form is closed first, so it reopens filtered on the current row's
            ' IDDeclaracion instead of keeping its earlier record.
            If (ExpertisApp.IsFormOpen(nombreModelo)) Then
                ExpertisApp.CloseForm(nombreModelo)
            End If

            ExpertisApp.OpenForm(nombreModelo, New GuidFilterItem("IDDeclaracion", Me.Grid.Value("IDDeclaracion")), Nothing, Nothing)
        End If
    End Sub


#End Region

#Region " Filtrado "

    Protected Overridable Sub BdgCIDeclaraciones_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Each search control adds an equality filter under its field name. Classification is sent
        ' as numeric, the dates as dates, and year and period as text taken from the text boxes.
        e.Filter.Add("IDModelo", FilterOperator.Equal, Me.advIDModelo.Value, FilterType.String)
        e.Filter.Add("IDDeclaracionEstado", FilterOperator.Equal, Me.cboEstado.Value, FilterType.String)
        e.Filter.Add("IDClasificacionModelo", FilterOperator.Equal, Me.cboClasificacion.Value, FilterType.Numeric)
        e.Filter.Add("IDDestinatarioModelo", FilterOperator.Equal, Me.cboDestinatario.Value, FilterType.String)
        e.Filter.Add("FechaDesde", FilterOperator.Equal, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaHasta", FilterOperator.Equal, Me.cbxFechaHasta.Value, FilterType.Date)
        e.Filter.Add("Año", FilterOperator.Equal, Me.txtAño.Text, FilterType.String)
        e.Filter.Add("Periodo", FilterOperator.Equal, Me.txtPeriodo.Text, FilterType.String)

    End Sub

#End Region

End Class
