' Sets up one declaration-maintenance form for one of several declaration models, picked by the
' program alias it is opened under. String comparisons in this file ignore case, so alias and
' tab-key checks are case-insensitive. On Load, four steps branch on the same alias to per-model
' methods: show the model's tab and bind its grid views, register form actions, fill enum value
' lists, and register grid actions. Moving to a record loads per-model defaults and then applies
' read-only locking from its SoloLectura field. Adding a record disables the model grid and
' proposes a model, and saving or cancelling re-enables it and locks again.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class BdgMntoDeclaracion
    Inherits SimpleMnto

#Region "Load & UnLoad"

    ''' <summary>
    ''' The DesignMode guard keeps the designer from running setup that needs ProgramInfo and data
    ''' lookups. LoadTipoModelo runs first, so the grid views and the form filter are set before
    ''' enum lists and grid actions are added for that model.
    ''' </summary>
    Protected Overridable Sub BdgMntoModelosBodega_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadTipoModelo()
            LoadFormActions()
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

#End Region
#Region "Evento Load"
    ''' <summary>
    ''' Hides every tab except Observaciones and unbinds every grid, then switches on only the tab
    ''' and views for the current alias. An alias that matches no case leaves all model tabs hidden,
    ''' every grid without a view and FilterCriteria unchanged.
    ''' </summary>
    Protected Overridable Sub LoadTipoModelo()
        Dim Tab As Janus.Windows.UI.Tab.UITabPage
        ' The Key comparison ignores case under Option Compare Text, so a tab keyed
        ' "OBSERVACIONES" also stays visible.
        For Each Tab In TbcModelos.TabPages
            If Tab.Key <> "Observaciones" Then
                Tab.TabVisible = False
            End If
        Next

        ' The previous-declaration lookup starts hidden. Only the 55X, INFOVI, entries/exits and
        ' bottling cases below show it again.
        lblDeclaracionAnterior.Visible = False
        AdvIDDeclaracionAnterior.Visible = False


        ' Clearing every ViewName first means only the active model's grids get a view, so grids
        ' on hidden tabs load no data.
        GridModelo55X.ViewName = String.Empty
        GridModelo55XTotales.ViewName = String.Empty
        GridModeloRegEntradasSalidasVino.ViewName = String.Empty
        GridModeloRegEntradasSalidasVinoTotales.ViewName = String.Empty
        GridModeloRegEmbotellado.ViewName = String.Empty
        GridModeloRegEmbotelladoTotales.ViewName = String.Empty
        GridModeloRegMvtoProducto.ViewName = String.Empty
        GridModeloRegProcesoPractica.ViewName = String.Empty
        GridModelo548.ViewName = String.Empty
        GridModelo548Totales.ViewName = String.Empty
        GridModeloINFOVI.ViewName = String.Empty
        GridModeloINFOVITotales.ViewName = String.Empty

        ' Each case binds the detail view, and the totals view where the model has one, then
        ' reveals its tab. It also limits the records the form browses to one
        ' IDClasificacionModelo. For example, opening with the 548 alias shows only the Modelo548
        ' tab and filters declarations to classification Modelo548.
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                GridModelo55X.ViewName = "vBdgDeclaracionLinea55X"
                GridModelo55XTotales.ViewName = "vBdgDeclaracionLinea55XTotales"
                PrepararTabClasificacion(TbcModelos.TabPages("Modelo55X"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.Modelos55X)
                lblDeclaracionAnterior.Visible = True
                AdvIDDeclaracionAnterior.Visible = True
            Case cnALIAS_MODELO_548
                GridModelo548.ViewName = "vBdgDeclaracionLinea548"
                GridModelo548Totales.ViewName = "vBdgDeclaracionLinea548Totales"
                PrepararTabClasificacion(TbcModelos.TabPages("Modelo548"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.Modelo548)
            Case cnALIAS_MODELO_INFOVI
                GridModeloINFOVI.ViewName = "vBdgDeclaracionLineaINFOVI"
                GridModeloINFOVITotales.ViewName = "vBdgDeclaracionLineaINFOVITotales"
                PrepararTabClasificacion(TbcModelos.TabPages("INFOVI"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.INFOVI)
                lblDeclaracionAnterior.Visible = True
                AdvIDDeclaracionAnterior.Visible = True
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                GridModeloRegEntradasSalidasVino.ViewName = "vBdgDeclaracionLineaRegEntradasSalidasVino"
                GridModeloRegEntradasSalidasVinoTotales.ViewName = "vBdgDeclaracionLineaRegEntradasSalidasVinoTotales"
                PrepararTabClasificacion(TbcModelos.TabPages("RegEntSalVinos"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEntradasSalidasVino)
                ' Only the entries/exits model reads the wine-growing zone parameter for books,
                ' and it keeps the value in the mZonaVitivinicola field.
                mZonaVitivinicola = New BdgParametro().BdgZonaVitivinicolaLibros()
                lblDeclaracionAnterior.Visible = True
                AdvIDDeclaracionAnterior.Visible = True
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                GridModeloRegEmbotellado.ViewName = "vBdgDeclaracionLineaRegEmbotellado"
                GridModeloRegEmbotelladoTotales.ViewName = "vBdgDeclaracionLineaRegEmbotelladoTotales"
                PrepararTabClasificacion(TbcModelos.TabPages("RegEmbotellado"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEmbotellado)
                lblDeclaracionAnterior.Visible = True
                AdvIDDeclaracionAnterior.Visible = True
            ' Processes and oenological practices share the RegProcesoPractica tab and grid. Here
            ' the two differ only in the SetProceso column set caption.
            Case cnALIAS_MODELO_PROC_ELABORACION
                GridModeloRegProcesoPractica.ViewName = "vBdgDeclaracionLineaRegProcesoPractica"
                PrepararTabClasificacion(TbcModelos.TabPages("RegProcesoPractica"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.ProcesoElaboracion)
                GridModeloRegProcesoPractica.RootTable.ColumnSets.Item("SetProceso").Caption = cnCAPTION_PROCESO
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                GridModeloRegMvtoProducto.ViewName = "vBdgDeclaracionLineaRegMvtoProducto"
                PrepararTabClasificacion(TbcModelos.TabPages("RegMovProductos"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroMovimientos)
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS
                GridModeloRegProcesoPractica.ViewName = "vBdgDeclaracionLineaRegProcesoPractica"
                PrepararTabClasificacion(TbcModelos.TabPages("RegProcesoPractica"))
                Me.FilterCriteria = New FilterItem("IDClasificacionModelo", enumBdgClasificacionModelo.PracticasEnologicas)
                GridModeloRegProcesoPractica.RootTable.ColumnSets.Item("SetProceso").Caption = cnCAPTION_PRACTICA
        End Select
    End Sub

    ''' <summary>
    ''' Every model's tab gets the same translated caption, "Datos Declaración", whatever its key.
    ''' It is made visible and selected so the form opens on it.
    ''' </summary>
    Protected Overridable Sub PrepararTabClasificacion(ByVal tab As Janus.Windows.UI.Tab.UITabPage)
        tab.TabVisible = True
        tab.Selected = True
        tab.Text = Engine.UI.ExpertisApp.Traslate("Datos Declaración")
    End Sub

    ''' <summary>
    ''' The load-movements action is added for every alias. The PDF and Outlook actions, each after
    ''' a separator, are added only for aliases other than 55X, 548 and INFOVI.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()
        Me.FormActions.Add(cnACCION_CARGAR_MOVIMIENTOS, AddressOf AccionCargarMovimientos, UI.ExpertisApp.GetIcon("index_down.ico"))

        If ProgramInfo.Alias <> cnALIAS_MODELO_55X AndAlso ProgramInfo.Alias <> cnALIAS_MODELO_548 AndAlso ProgramInfo.Alias <> cnALIAS_MODELO_INFOVI Then
            AddSeparator()
            Me.FormActions.Add(cnACCION_GENERAR_PDF, AddressOf AccionEnviarPDF, UI.ExpertisApp.GetIcon("xPDF.ico"))
            AddSeparator()
            Me.FormActions.Add(cnACCION_PDF_A_OUTLOOK, AddressOf AccionEnviarPDFOutlook, UI.ExpertisApp.GetIcon("xOutlook.ico"))
        End If
    End Sub

    ''' <summary>
    ''' Sends each alias to its own enum loader. Processes and oenological practices share one
    ''' loader because they share the RegProcesoPractica grid. An unknown alias loads nothing.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                LoadEnums55X()
            Case cnALIAS_MODELO_548
                LoadEnums548()
            Case cnALIAS_MODELO_INFOVI
                LoadEnumsINFOVI()
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                LoadEnumsRegEntradasSalidasVino()
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                LoadEnumsRegEmbotellado()
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                LoadEnumsRegMvtoProducto()
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS, cnALIAS_MODELO_PROC_ELABORACION
                LoadEnumsRegProcesoPractica()
        End Select
    End Sub

    ''' <summary>
    ''' The grid must have a TipoDocumento column, because it is filled without a check.
    ''' ClaseMovimiento is optional and is filled only when the grid contains it.
    ''' </summary>
    Protected Overridable Sub LoadEnumsComunes(ByVal g As Engine.UI.Grid)
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumBdgTipoDocumento", g.Columns("TipoDocumento"))
        If g.Columns.Contains("ClaseMovimiento") Then
            Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumBdgClaseMovimiento", g.Columns("ClaseMovimiento"))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same alias-to-model dispatch as LoadEnums, and the two process/practice aliases
    ''' share one method.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                LoadGridActions55X()
            Case cnALIAS_MODELO_548
                LoadGridActions548()
            Case cnALIAS_MODELO_INFOVI
                LoadGridActionsINFOVI()
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                LoadGridActionsRegEntradasSalidasVino()
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                LoadGridActionsRegEmbotellado()
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                LoadGridActionsRegMvtoProducto()
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS, cnALIAS_MODELO_PROC_ELABORACION
                LoadGridActionsRegProcesoPractica()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all seven detail grids. Only the IDModeloTipoMovimiento lookup is
    ''' narrowed, to movement types whose IDModelo matches the current declaration. For example, a
    ''' declaration with model M lists only M's movement types, and other lookup keys get no filter.
    ''' </summary>
    Protected Overridable Sub GridModelos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles _
                GridModelo55X.AdvSearchSetPredefinedFilter, _
                GridModeloRegEmbotellado.AdvSearchSetPredefinedFilter, _
                GridModeloRegMvtoProducto.AdvSearchSetPredefinedFilter, _
                GridModeloRegEntradasSalidasVino.AdvSearchSetPredefinedFilter, _
                GridModeloRegProcesoPractica.AdvSearchSetPredefinedFilter, _
                GridModelo548.AdvSearchSetPredefinedFilter, _
                GridModeloINFOVI.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDModeloTipoMovimiento"
                e.Filter.Add("IDModelo", FilterOperator.Equal, CurrentRow("IDModelo"))
        End Select
    End Sub

    ''' <summary>
    ''' Only a right-click on a detail grid runs this. It recomputes which grid actions are visible
    ''' from the current state each time.
    ''' </summary>
    Protected Overridable Sub GridModelos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       GridModelo55X.MouseUp, _
       GridModeloRegEmbotellado.MouseUp, _
       GridModeloRegMvtoProducto.MouseUp, _
       GridModeloRegEntradasSalidasVino.MouseUp, _
       GridModeloRegProcesoPractica.MouseUp, _
       GridModelo548.MouseUp, _
       GridModeloINFOVI.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            VisibilidadAccionesGrid()
        End If
    End Sub

    ''' <summary>
    ''' Sends each alias to its own visibility method, and both process/practice aliases use the
    ''' RegProcesoPractica one. An unknown alias changes nothing.
    ''' </summary>
    Protected Overridable Sub VisibilidadAccionesGrid()
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                VisibilidadAccionesGridModelo55X()
            Case cnALIAS_MODELO_548
                VisibilidadAccionesGridModelo548()
            Case cnALIAS_MODELO_INFOVI
                VisibilidadAccionesGridModeloINFOVI()
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                VisibilidadAccionesGridModeloRegEntradasSalidasVino()
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                VisibilidadAccionesGridModeloRegEmbotellado()
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                VisibilidadAccionesGridModeloRegMvtoProducto()
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS, cnALIAS_MODELO_PROC_ELABORACION
                VisibilidadAccionesGridModeloRegProcesoPractica()
        End Select
    End Sub

    ''' <summary>
    ''' After each move to a record, defaults are loaded first and locking is applied next, based on
    ''' the new current record.
    ''' </summary>
    Protected Overridable Sub BdgMntoDeclaracion_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        LoadDefaultValues()
        BloquearInformacion()
    End Sub

    ''' <summary>
    ''' Does nothing when there is no current record. The header frame, with cboEstado passed in as
    ''' well, and the tab control are locked from the record's SoloLectura value. The INFOVI, 548
    ''' and 55X totals grids are then always made non-editable, whatever that flag says.
    ''' </summary>
    Protected Overridable Sub BloquearInformacion()
        If Not CurrentRow Is Nothing Then
            CommonMembers.BloquearInformacion(Me.FraModelo, Nz(CurrentRow("SoloLectura"), False), Me.cboEstado)
            CommonMembers.BloquearInformacion(TbcModelos, Nz(CurrentRow("SoloLectura"), False))
            CommonMembers.BloquearInformacion(TbcModelos, Nz(CurrentRow("SoloLectura"), False))
            BloquearGRID(GridModeloINFOVITotales)
            BloquearGRID(GridModelo548Totales)
            BloquearGRID(GridModelo55XTotales)
        End If
    End Sub

    ''' <summary>
    ''' Turns off adding, editing and deleting on the given Janus grid, with no other effect on it.
    ''' </summary>
    Protected Overridable Sub BloquearGRID(ByVal g As Janus.Windows.GridEX.GridEX)
        g.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        g.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        g.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Per-model defaults load only when there is a current record, so an empty form skips them.
    ''' The two process/practice aliases share one method.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValues()
        If Not CurrentRow Is Nothing Then
            Select Case ProgramInfo.Alias
                Case cnALIAS_MODELO_55X
                    LoadDefaultValues55X()
                Case cnALIAS_MODELO_548
                    LoadDefaultValues548()
                Case cnALIAS_MODELO_INFOVI
                    LoadDefaultValuesINFOVI()
                Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                    LoadDefaultValuesRegEntradasSalidasVino()
                Case cnALIAS_MODELO_REG_EMBOTELLADO
                    LoadDefaultValuesRegEmbotellado()
                Case cnALIAS_MODELO_MOV_PRODUCTOS
                    LoadDefaultValuesRegMvtoProducto()
                Case cnALIAS_MODELO_PRACT_ENOLOGICAS, cnALIAS_MODELO_PROC_ELABORACION
                    LoadDefaultValuesRegProcesoPractica()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While a new record is unsaved, the active model's detail grid is disabled and a model is
    ''' proposed for the header.
    ''' </summary>
    Protected Overridable Sub BdgMntoDeclaracion_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        HabilitarDeshabilitarGridsModelo(False)
        ProponerModelo()
    End Sub

    ''' <summary>
    ''' Builds a filter on the classification that matches the alias and queries the models with it.
    ''' The mapping must stay in step with LoadTipoModelo and advIDModelo_SetPredefinedFilter.
    ''' </summary>
    Protected Overridable Function ProponerModelo() As DataTable
        Dim f As New Filter

        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.Modelos55X)
            Case cnALIAS_MODELO_548
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.Modelo548)
            Case cnALIAS_MODELO_INFOVI
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.INFOVI)
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEntradasSalidasVino)
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEmbotellado)
            Case cnALIAS_MODELO_PROC_ELABORACION
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ProcesoElaboracion)
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroMovimientos)
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS
                f.Add("IDClasificacionModelo", enumBdgClasificacionModelo.PracticasEnologicas)
        End Select

        ' A model is filled in automatically only when exactly one model has the classification.
        ' With zero or several matches, advIDModelo is left for the user to choose.
        Dim oModelos As DataTable = New BdgModelo().Filter(f)
        If oModelos.Rows.Count = 1 Then
            Me.advIDModelo.Value = oModelos.Rows(0).Item("IDModelo")
        End If
    End Function

    ''' <summary>
    ''' Handles both RecordUpdated and RecordCanceled. This re-enables the grid disabled in
    ''' RecordAdded and reapplies locking for the record that is now current.
    ''' </summary>
    Protected Overridable Sub BdgMntoDeclaracion_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated, Me.RecordCanceled
        HabilitarDeshabilitarGridsModelo(True)
        BloquearInformacion()
    End Sub

    ''' <summary>
    ''' Enables or disables only the active model's detail grid, and the process/practice aliases
    ''' share the RegProcesoPractica grid. Totals grids are not touched here, and an unknown alias
    ''' changes nothing.
    ''' </summary>
    Protected Overridable Sub HabilitarDeshabilitarGridsModelo(ByVal Enadbled As Boolean)
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                GridModelo55X.Enabled = Enadbled
            Case cnALIAS_MODELO_548
                GridModelo548.Enabled = Enadbled
            Case cnALIAS_MODELO_INFOVI
                GridModeloINFOVI.Enabled = Enadbled
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                GridModeloRegEntradasSalidasVino.Enabled = Enadbled
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                GridModeloRegEmbotellado.Enabled = Enadbled
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                GridModeloRegMvtoProducto.Enabled = Enadbled
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS, cnALIAS_MODELO_PROC_ELABORACION
                GridModeloRegProcesoPractica.Enabled = Enadbled
        End Select
    End Sub

    ''' <summary>
    ''' Limits the model lookup to the alias's classification, so a declaration can only pick a
    ''' model of its own kind. This uses the same mapping as ProponerModelo.
    ''' </summary>
    Protected Overridable Sub advIDModelo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDModelo.SetPredefinedFilter
        Select Case ProgramInfo.Alias
            Case cnALIAS_MODELO_55X
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.Modelos55X)
            Case cnALIAS_MODELO_548
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.Modelo548)
            Case cnALIAS_MODELO_INFOVI
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.INFOVI)
            Case cnALIAS_MODELO_ENTRADAS_SALIDAS
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEntradasSalidasVino)
            Case cnALIAS_MODELO_REG_EMBOTELLADO
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEmbotellado)
            Case cnALIAS_MODELO_PROC_ELABORACION
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ProcesoElaboracion)
            Case cnALIAS_MODELO_MOV_PRODUCTOS
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroMovimientos)
            Case cnALIAS_MODELO_PRACT_ENOLOGICAS
                e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.PracticasEnologicas)
        End Select
    End Sub

#End Region

End Class
