' Drives a purchase-planning screen that lists the current user's purchase needs either one row
' per need or grouped by article over a day span. The shared EstadoAgrup field decides which of
' the two grids is visible and is read by the filters, actions and report handlers to pick their
' grid. Header controls are turned into query filters when the base query runs, and grouping
' actions first ask PlanificacionCompras to build the grouped data. Generating purchases and
' adjusting origins open child forms with the checked rows; when those close, the records are
' unchecked and the query runs again. With Option Compare Text, string comparisons here, such as
' report aliases, ignore case.
Option Compare Text

#Region " Imports "

Imports System.Data
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio.tbNecesidadAdapter
Imports Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras
Imports Cyrinex.Expertis.Engine.UI.CIMntoBase
Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.GlobalEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars

#End Region

Public Class CIPlanifCompra

#Region " Declaraciones "

    ''' <summary>
    ''' Current view mode; nearly every handler branches on it to choose between GridSinAgrupar and
    ''' GridAgrupFecha, so it must be set before MostrarOculComp or AplicarFiltros run.
    ''' </summary>
    Private EstadoAgrup As EnumGridAgrup = Nothing
    ''' <summary>
    ''' Translated label of the grouping level, sent to the grouped report's TipoAgrupacion formula;
    ''' emptied when returning to the ungrouped view.
    ''' </summary>
    Private MStrNivelAgrup As String
    ''' <summary>
    ''' Identifier filter that is non-zero only while AccionMostrarPadres runs the query;
    ''' AplicarFiltros skips it when it is zero.
    ''' </summary>
    Private IntIdentificador As Integer

#End Region


#Region " Métodos de Instancia "

    ''' <summary>
    ''' Registers the toolbar actions; the caption "Ajustar Origen Planificación" is later looked up
    ''' by that exact text in Toolbar.Commands to hide or show it, so both must stay identical.
    ''' </summary>
    Private Sub LoadFormActions()

      Me.FormActions.Add("Lanzar Planificacion", AddressOf AccionLanzarPlanificacionOL)
      AddSeparator()
      Me.FormActions.Add("Sin Agrupar", AddressOf AccionSinAgrupar)
      Me.FormActions.Add("Agrupar Artículo", AddressOf AccionAgruparArticulo)
      Me.FormActions.Add("Agrupar Artículo Días", AddressOf AccionAgruparArticuloDias)
      Me.FormActions.Add("Agrupar Artículo Semanal", AddressOf AccionAgruparArticuloSemana)
      Me.FormActions.Add("Agrupar Artículo Mensual", AddressOf AccionAgruparArticuloMes)
      AddSeparator()
      Me.FormActions.Add("Generar Compras", AddressOf Me.AccionGenerarCompra)
      AddSeparator()
      Me.FormActions.Add("Ajustar Origen Planificación", AddressOf AccionAjustarOrigenPlanificacion)
      Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True

    End Sub

    ''' <summary>
    ''' The ungrouped grid gets the full set of row actions, while the grouped grid only offers
    ''' article detail and article opening, matching which handlers read from GridAgrupFecha.
    ''' </summary>
    Private Sub LoadGridActions()

      Me.GridSinAgrupar.Actions.Add("Filtrar por este Artículo", AddressOf AccionFiltrarPorEsteArticulo)
      Me.GridSinAgrupar.Actions.Add("Ver Documento", AddressOf AccionCargarDocumentos)
      Me.GridSinAgrupar.Actions.Add("Ver Detalle Artículo", AddressOf AccionCargarDetalleArticulo)
      Me.GridSinAgrupar.Actions.Add("Ver Artículo", AddressOf AccionCargarArticulo)
      Me.GridSinAgrupar.Actions.Add("Ver Artículo Inicial", AddressOf AccionCargarArticuloInicial)
      Me.GridSinAgrupar.Actions.Add("Ver Artículo Anterior", AddressOf AccionCargarArticuloAnterior)
      Me.GridSinAgrupar.AddSeparator()
      Me.GridSinAgrupar.Actions.Add("Mostrar Padres Comprables", AddressOf AccionMostrarPadres)
      Me.GridSinAgrupar.Actions.Add("Volver al Origen", AddressOf AccionVolverOrigen)

      Me.GridAgrupFecha.Actions.Add("Ver Detalle Artículo", AddressOf AccionCargarDetalleArticulo)
      Me.GridAgrupFecha.Actions.Add("Ver Artículo", AddressOf AccionCargarArticulo)
    End Sub

    Private Sub LoadEnums()

      ' Both the origin combo and the IDOrigen grid column draw on the same enumTipoOrigenPlanif
      ' list, so origin codes show with the same text in the filter and in the grid.
      Me.CmbOrigen.DataSource = EnumData.EnumView("enumTipoOrigenPlanif")
      EnumData.PopulateValueList("enumTipoOrigenPlanif", Me.GridSinAgrupar.Columns("IDOrigen"))

      ' Resets the mode to the enum's zero value after any query that LoadParams may already have
      ' run.
      EstadoAgrup = 0

    End Sub

    Private Sub LoadDatos()
      EstadoAgrup = 0
    End Sub

    ''' <summary>
    ''' When another form opens this one with a Hashtable, the article and due-date filters are
    ''' prefilled from it and the query runs at once. Load calls this first, so that query runs
    ''' before the actions are registered and before LoadEnums resets the mode.
    ''' </summary>
    Private Sub LoadParams()
      If Not Me.Params Is Nothing Then
        If TypeOf Me.Params Is Hashtable Then
          Dim htbPadres As Hashtable = CType(Me.Params, Hashtable)

          If htbPadres.ContainsKey("IDArticuloAnterior") Then
            AdvArticuloAnterior.Text = Nz(htbPadres.Item("IDArticuloAnterior"), [String].Empty)
          End If
          If htbPadres.ContainsKey("IDArticuloInicial") Then
            AdvArticuloInicial.Text = Nz(htbPadres.Item("IDArticuloInicial"), [String].Empty)
          End If
          If htbPadres.ContainsKey("FechaNecesidadHasta") Then
            ClbFechaHasta.Text = Nz(htbPadres.Item("FechaNecesidadHasta"), [String].Empty)
          End If

          Execute()

        End If
      End If
    End Sub

    ''' <summary>
    ''' Precondition for generating purchases: returns False, after a message, when the grid of the
    ''' current mode has no checked rows or any checked row has Necesidad of zero or less. Example:
    ''' checked rows with needs 5, 0 and 2 give one match for the filter, so the message is shown
    ''' and False is returned.
    ''' </summary>
    Public Function ComprobarNecesidad() As Boolean
      Dim blnRetorno As Boolean = True
      Dim dtResult As DataRow()
      Dim monitorDetalleGrid As Expertis.Engine.UI.Grid

      ' 1. Obtenemos el primer grid que se mira en base al EstadoAgrup
      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          monitorDetalleGrid = Me.GridSinAgrupar
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          monitorDetalleGrid = Me.GridAgrupFecha
      End Select

      ' 2. Se mira que haya seleccionados
      If monitorDetalleGrid.CheckedRecordsCount > 0 Then

        ' 3. Se filtra todos los seleccionados por las que tienen necesidad menor o igual a 0
        Dim fil As New Filter
        fil.Add(New NumberFilterItem("Necesidad", FilterOperator.LessThanOrEqual, 0))
        ' The filter is composed into an ADO expression string so DataTable.Select can run it over
        ' the checked rows in memory.
        Dim strFilter As String = fil.Compose(New AdoFilterComposer)
        dtResult = monitorDetalleGrid.CheckedRecords.Select(strFilter)

        ' 4. Si hay alguna necesidad menor o igual a 0 sacamos mensaje
        If dtResult IsNot Nothing AndAlso dtResult.Length > 0 Then
          ExpertisApp.GenerateMessage("Revise que los registros marcados, tengan una necesidad.")
          blnRetorno = False
        End If
      Else
        ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        blnRetorno = False
      End If

      Return blnRetorno
    End Function

#Region "Acciones"

    ''' <summary>
    ''' Only an OK from the launch dialog recalculates; afterwards the view is forced back to
    ''' ungrouped, with line filters enabled, and the query is rerun so the new needs are shown.
    ''' </summary>
    Private Sub AccionLanzarPlanificacionOL()
      Dim frmFechas As New frmLanzarPlanifCompra

      If frmFechas.ShowDialog = Windows.Forms.DialogResult.OK Then
        Cursor = Cursors.WaitCursor

        LanzarPlanif()

        EstadoAgrup = EnumGridAgrup.SinAgrupar
        MostrarOculComp(EstadoAgrup, True)

        Execute()

        Cursor = Cursors.Default
      End If
    End Sub

    Private Sub LanzarPlanif()
      ExpertisApp.ExecuteTask(Of Object)(AddressOf PlanificacionCompras.LanzamientoPlanificacion, False)
    End Sub

    ''' <summary>
    ''' Builds a need filter from the article, initial and previous article, origin and document
    ''' controls and passes it with the day span to AgruparNecesidadesCompras. Callers set
    ''' EstadoAgrup beforehand because MostrarOculComp reads it to show the grouped grid. Spans
    ''' used: 0 by article, 7 weekly, 30 monthly, or the number typed in the days dialog.
    ''' </summary>
    Private Sub AccionAgrupar(ByVal Dias As Integer)
      Cursor = Cursors.WaitCursor

      ' Filtro de la necesidad
      Dim fltNec As Filter
      fltNec = New Filter

      ' These conditions read the controls' Value, whereas AplicarFiltros reads Text for the same
      ' article controls.
      If Length(Me.AdvArticulo.Value) > 0 Then fltNec.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value)
      If Length(Me.AdvArticuloInicial.Value) > 0 Then fltNec.Add("IDArticuloInicial", FilterOperator.Equal, Me.AdvArticuloInicial.Value)
      If Length(Me.AdvArticuloAnterior.Value) > 0 Then fltNec.Add("IDArticuloAnterior", FilterOperator.Equal, Me.AdvArticuloAnterior.Value)

      If Length(Me.CmbOrigen.Value) > 0 Then fltNec.Add("IDOrigen", FilterOperator.Equal, Me.CmbOrigen.Value)
      If Length(Me.TxtDocumento.Text) > 0 Then fltNec.Add("NDocumento", FilterOperator.Equal, Me.TxtDocumento.Text)

      Dim dataAgrup As New DataAgrupNecCompras
      dataAgrup.Dias = Dias
      dataAgrup.FilNec = fltNec

      ExpertisApp.ExecuteTask(Of DataAgrupNecCompras)(AddressOf PlanificacionCompras.AgruparNecesidadesCompras, dataAgrup)

      Cursor = Cursors.Default

      ' False disables the line-level filter controls, which AplicarFiltros ignores in grouped
      ' mode.
      MostrarOculComp(EstadoAgrup, False)

      ' The grouped grid becomes the primary object so later base-form operations act on it.
      Me.CIPrimaryObject = GridAgrupFecha
    End Sub

    Private Sub AccionAgruparArticuloSemana()
      EstadoAgrup = EnumGridAgrup.ArticuloSemana
      AccionAgrupar(7)
      MStrNivelAgrup = ExpertisApp.Traslate("Semanal")
      ' Origin adjustment is offered only in the ungrouped view, so every grouping action hides
      ' the command.
      Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticuloMes()
      ' Monthly grouping shares the ArticuloSemana mode with weekly and custom-day grouping; only
      ' the day span and label differ.
      EstadoAgrup = EnumGridAgrup.ArticuloSemana
      AccionAgrupar(30)
      MStrNivelAgrup = ExpertisApp.Traslate("Mensual")
      Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticuloDias()
      Dim frmDias As New frmArticuloDias

      If frmDias.ShowDialog = Windows.Forms.DialogResult.OK Then
        ' A day count of zero is ignored and leaves the mode, grid and label unchanged.
        If Not frmDias.NumDias = 0 Then
          Dim intDias As Integer = frmDias.NumDias
          EstadoAgrup = EnumGridAgrup.ArticuloSemana
          AccionAgrupar(intDias)
          ' Example: entering 15 days gives the label "15" followed by the translated word for
          ' days.
          MStrNivelAgrup = CStr(intDias) & " " & ExpertisApp.Traslate("Días")
          Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
      End If
    End Sub

    Private Sub AccionAgruparArticulo()
      ' Grouping by article is not rebuilt when that mode is already active, though the adjust
      ' command is still hidden.
      If EstadoAgrup <> EnumGridAgrup.ArticuloFecha Then
        EstadoAgrup = EnumGridAgrup.ArticuloFecha
        AccionAgrupar(0)
        MStrNivelAgrup = ExpertisApp.Traslate("Artículo")
      End If

      Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Choosing the ungrouped view while already in it only re-shows the adjust command; switching
    ''' from a grouped mode clears the label, shows the ungrouped grid and re-enables the line
    ''' filters without rerunning the query.
    ''' </summary>
    Private Sub AccionSinAgrupar()
      If EstadoAgrup = EnumGridAgrup.SinAgrupar Then
      Else
        MStrNivelAgrup = String.Empty
        EstadoAgrup = EnumGridAgrup.SinAgrupar

        MostrarOculComp(EnumGridAgrup.SinAgrupar, True)
        Me.CIPrimaryObject = GridSinAgrupar
      End If

      Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' After ComprobarNecesidad passes, the checked rows of the current grid are handed to the
    ''' MPLCOMPRA form, with Agrupado True when they come from the grouped grid. An open MPLCOMPRA
    ''' is closed first so the new parameters are used, and its closing refreshes this screen
    ''' through FrmActionClosed.
    ''' </summary>
    Private Sub AccionGenerarCompra()
      If Not ComprobarNecesidad() Then Exit Sub

      ' Declaramos el datatable que nos rellenaran los grids 
      Dim dtChecked As DataTable
      Dim blnAgruparPorNecesidad As Boolean

      ' Según el estado del agrupado cogemos las checked del grid correspondiente
      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          dtChecked = Me.GridSinAgrupar.CheckedRecords
          blnAgruparPorNecesidad = False
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          dtChecked = Me.GridAgrupFecha.CheckedRecords
          blnAgruparPorNecesidad = True
      End Select

      ' Miramos si existe el proceso con los datos
      If Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0 Then
        Dim htbParams As New Hashtable
        htbParams.Add("DtGrid", dtChecked)
        htbParams.Add("BlnPuntoPed", False)
        htbParams.Add("AliasParent", Me.ProgramInfo.Alias)
        htbParams.Add("Agrupado", blnAgruparPorNecesidad)

        If ExpertisApp.IsFormOpen("MPLCOMPRA") Then ExpertisApp.CloseForm("MPLCOMPRA")

        Dim frm As Form = ExpertisApp.OpenForm("MPLCOMPRA", , htbParams, Me)
        AddHandler frm.Closed, AddressOf FrmActionClosed
      Else
        ExpertisApp.GenerateMessage("No se han seleccionado Lineas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
    End Sub

    ''' <summary>
    ''' Requires checked rows in the current grid and sends the CIAJUMRPCOM form the distinct
    ''' IDLineaPlan values among them, closing any open instance first so the new list is applied.
    ''' </summary>
    Private Sub AccionAjustarOrigenPlanificacion()

      Dim gridActual As Grid
      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          gridActual = GridSinAgrupar
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          gridActual = GridAgrupFecha
      End Select

      If gridActual.CheckedRecordsCount = 0 Then
        ExpertisApp.GenerateMessage( _
          "Debe seleccionar los registros a Ajustar.", _
          MessageBoxButtons.OK, _
          MessageBoxIcon.Information, _
          ExpertisApp.Title)
        Exit Sub
      End If

      'Ajuste de Unicidad de Elementos.
      Dim lstIDsLineaPlan As List(Of Object)
      ' Distinct keeps one entry per plan line; example: checked rows with IDLineaPlan 4, 4 and 9
      ' give the list {4, 9}.
      lstIDsLineaPlan = gridActual.CheckedRecords.AsEnumerable().Select(Function(dr As DataRow) dr("IDLineaPlan")).Distinct().ToList()

      Dim htbParams As New Hashtable
      htbParams("IDsLineaPlan") = lstIDsLineaPlan

      Const frmName As String = "CIAJUMRPCOM"
      If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)

      Dim frm As Form = ExpertisApp.OpenForm(frmName, , htbParams, Me)
      AddHandler frm.Closed, AddressOf FrmActionClosed

    End Sub

    ''' <summary>
    ''' Detaches itself from the closed form, then unchecks all rows and reruns the query so the
    ''' grid reflects what the child form changed.
    ''' </summary>
    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
      RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
      UnCheckAllRecords()
      Execute()
    End Sub

    ''' <summary>
    ''' Reads IDArticulo from the current row of the grid for the mode; concatenating with an empty
    ''' string turns a Nothing value into an empty string, and then no detail dialog opens.
    ''' </summary>
    Private Sub AccionCargarDetalleArticulo()
      Dim strIDArticulo As [String] = [String].Empty

      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          strIDArticulo = CStr(GridSinAgrupar.GetValue("IDArticulo") & [String].Empty)
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          strIDArticulo = CStr(GridAgrupFecha.GetValue("IDArticulo") & [String].Empty)
      End Select

      If Length(strIDArticulo) > 0 Then
        Dim frmDetArticulo As New frmPlanifDetalle
        frmDetArticulo.strIDArticulo = strIDArticulo
        frmDetArticulo.ShowDialog()
      End If
    End Sub

    Private Sub AccionCargarArticulo()
      Dim strIDArticulo As [String] = [String].Empty
      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          strIDArticulo = CStr(GridSinAgrupar.GetValue("IDArticulo") & [String].Empty)
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          strIDArticulo = CStr(GridAgrupFecha.GetValue("IDArticulo") & [String].Empty)
      End Select

      ' The ID is passed on even when it is empty.
      GeneralPlanifCompra.AbrirArticulo(strIDArticulo)
    End Sub

    ''' <summary>
    ''' Only the ungrouped grid has this column, so in grouped modes an empty ID is passed.
    ''' </summary>
    Private Sub AccionCargarArticuloInicial()
      Dim strIDArticulo As [String] = [String].Empty

      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          strIDArticulo = CStr(Me.GridSinAgrupar.GetValue("IDArticuloInicial") & [String].Empty)
      End Select

      GeneralPlanifCompra.AbrirArticulo(strIDArticulo)
    End Sub

    ''' <summary>
    ''' As with the initial article, grouped modes pass an empty ID.
    ''' </summary>
    Private Sub AccionCargarArticuloAnterior()
      Dim strIDArticulo As [String] = [String].Empty

      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          strIDArticulo = CStr(Me.GridSinAgrupar.GetValue("IDArticuloAnterior") & [String].Empty)
      End Select

      GeneralPlanifCompra.AbrirArticulo(strIDArticulo)
    End Sub

    ''' <summary>
    ''' In grouped modes the ID stays empty, so this clears the article filter before rerunning the
    ''' query.
    ''' </summary>
    Private Sub AccionFiltrarPorEsteArticulo()
      Dim strIDArticulo As [String] = [String].Empty

      Select Case EstadoAgrup
        Case EnumGridAgrup.SinAgrupar
          strIDArticulo = CStr(Me.GridSinAgrupar.GetValue("IDArticulo") & [String].Empty)
      End Select

      Me.AdvArticulo.Text = strIDArticulo
      Execute()
    End Sub

    ''' <summary>
    ''' Maps the origin type of the current ungrouped row to the form to open, the grid column
    ''' holding the document key and the field that form filters on. Origin types not listed leave
    ''' the column name empty, and then nothing opens.
    ''' </summary>
    Private Sub AccionCargarDocumentos()
      Dim IDOrigen As enumTipoOrigenPlanif = GridSinAgrupar.GetValue("IDOrigen")
      Dim strIDFrmConsulta As String = String.Empty
      Dim strFieldIDDocumento As String = String.Empty
      Dim strFieldIDConsulta As String = String.Empty

      Select Case IDOrigen
        Case enumTipoOrigenPlanif.MNT, enumTipoOrigenPlanif.OBA
          strFieldIDDocumento = "IDDocumento"
          strFieldIDConsulta = "IDObra"

          ' For work and maintenance origins the work header is read first, because its TipoMnto
          ' decides between the rental form and the general one.
          Dim dtObra As DataTable = New BE.DataEngine().Filter("tbObraCabecera", New FilterItem(strFieldIDConsulta, FilterOperator.Equal, GridSinAgrupar.GetValue(strFieldIDDocumento)), Nothing, Nothing, False, False)

          If dtObra.Rows.Count > 0 Then
            If dtObra.Rows(0).Item("TipoMnto") = enumTipoObra.ObraAlquiler Then
              strIDFrmConsulta = "OBALQUILER"
            Else
              strIDFrmConsulta = "MGEO"
            End If
          Else
            ExpertisApp.GenerateMessage("No existe documento asociado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
          End If

        Case enumTipoOrigenPlanif.PedVentaLinea
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "MPEDC"
          strFieldIDConsulta = "IDPedido"
        Case enumTipoOrigenPlanif.Ordenes, enumTipoOrigenPlanif.NeceProd
          strFieldIDDocumento = "Identificador"
          strIDFrmConsulta = "MORDFABR"
          strFieldIDConsulta = "IDOrden"
        Case enumTipoOrigenPlanif.OT, enumTipoOrigenPlanif.NecesidadOT
          strFieldIDDocumento = "Identificador"
          strIDFrmConsulta = "MNTOOT"
          strFieldIDConsulta = "IDOT"
        Case enumTipoOrigenPlanif.PedidoLinea, enumTipoOrigenPlanif.NecesidadPed
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "MPED"
          strFieldIDConsulta = "IDPedido"
        Case enumTipoOrigenPlanif.SolCliente
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "MntoSolici"
          strFieldIDConsulta = "IDSolicitud"
        Case enumTipoOrigenPlanif.Prevision, enumTipoOrigenPlanif.PrevCliente
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "MNTOPREV"
          strFieldIDConsulta = "IDPrevision"
        Case enumTipoOrigenPlanif.CampaniaCab, enumTipoOrigenPlanif.CampaniaCliente
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "MNTPROGCOM"
          strFieldIDConsulta = "IDPrograma"
        Case enumTipoOrigenPlanif.SCTRANS, enumTipoOrigenPlanif.NecesidadTrans
          strFieldIDDocumento = "IDDocumento"
          strIDFrmConsulta = "SOLTRANS"
          strFieldIDConsulta = "IDSolicitud"
      End Select

      ' Creamos el formulario
      If Length(strFieldIDDocumento) > 0 Then
        ' A row whose document column is empty gets a message instead of an unfiltered form.
        If Length(GridSinAgrupar.GetValue(strFieldIDDocumento)) > 0 Then

          ' Any open instance is closed so the form reopens filtered to this document.
          If ExpertisApp.IsFormOpen(strIDFrmConsulta) Then ExpertisApp.CloseForm(strIDFrmConsulta)

          ExpertisApp.OpenForm(strIDFrmConsulta, New FilterItem(strFieldIDConsulta, FilterOperator.Equal, GridSinAgrupar.GetValue(strFieldIDDocumento)), Nothing, Nothing)
        Else
          ExpertisApp.GenerateMessage("No existe documento asociado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
      End If
    End Sub

    ''' <summary>
    ''' Sets the row's Identificador just for the length of one query triggered through the query
    ''' button, so AplicarFiltros restricts results by it; it is then reset to zero so later queries
    ''' are unaffected.
    ''' </summary>
    Private Sub AccionMostrarPadres()
      If Me.EstadoAgrup = EnumGridAgrup.SinAgrupar Then
        Me.IntIdentificador = GridSinAgrupar.GetValue("Identificador")
        Me.ExecuteQuery.InvokeOnClick()
        Me.IntIdentificador = Nothing
      End If
    End Sub

    ''' <summary>
    ''' Rerunning with the identifier already zero brings back the full filtered list after
    ''' AccionMostrarPadres.
    ''' </summary>
    Private Sub AccionVolverOrigen()
      If Me.EstadoAgrup = EnumGridAgrup.SinAgrupar Then
        Me.Execute()
      End If
    End Sub

#End Region


    ''' <summary>
    ''' Shows the grid for the mode and relabels the quantity filter, since NtbNecesidad filters
    ''' Necesidad when ungrouped and Comprar when grouped. BlnEstado enables or disables the
    ''' line-level filter controls.
    ''' </summary>
    Private Sub MostrarOculComp(ByVal TipoGrid As EnumGridAgrup, ByVal BlnEstado As Boolean)

      Select Case TipoGrid
        Case EnumGridAgrup.SinAgrupar
          GridSinAgrupar.Visible = True
          GridAgrupFecha.Visible = False
          LblNecesidadMayor.Text = "Necesidad >"
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          GridSinAgrupar.Visible = False
          GridAgrupFecha.Visible = True
          LblNecesidadMayor.Text = "Comprar >"
      End Select

      LblArticuloInicial.Enabled = BlnEstado
      AdvArticuloInicial.Enabled = BlnEstado
      lblArticuloAnterior.Enabled = BlnEstado
      AdvArticuloAnterior.Enabled = BlnEstado
      LblOrigen.Enabled = BlnEstado
      CmbOrigen.Enabled = BlnEstado
      LblDocumento.Enabled = BlnEstado
      TxtDocumento.Enabled = BlnEstado

    End Sub

    ''' <summary>
    ''' Header filters and the current user's ID are always applied; the rest depends on the mode.
    ''' Each branch also sets the view and primary object, so the base query loads the matching view
    ''' into the matching grid. Example: NtbNecesidad 10 while grouped adds Comprar &gt; 10 and
    ''' reads vFrmMntoPlanifComprasAgrup.
    ''' </summary>
    Private Sub AplicarFiltros(ByVal e As QueryExecutingEventArgs)

      Dim ciFilter As CIMntoFilter = e.Filter

      ' Inicialmente aplicamos filtros de la cabecera
      If Length(Me.AdvArticulo.Text) > 0 Then ciFilter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
      If Length(Me.AdvTipo.Text) > 0 Then ciFilter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
      If Length(Me.AdvFamilia.Text) > 0 Then ciFilter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
      If Length(Me.AdvSubFamilia.Text) > 0 Then ciFilter.Add("IDSubFamilia", FilterOperator.Equal, Me.AdvSubFamilia.Text, FilterType.String)
      If Length(Me.AdvProveedor.Text) > 0 Then ciFilter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Text, FilterType.String)
      ' Both date bounds are inclusive, so equal from and to dates select a single day.
      If Length(Me.ClbFechaDesde.Text) > 0 Then ciFilter.Add("FechaNecesidad", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
      If Length(Me.ClbFechaHasta.Text) > 0 Then ciFilter.Add("FechaNecesidad", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)

      ' Results are always limited to rows of the logged-in user.
      ciFilter.Add(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))

      ' Se consultan las necesidades desde este mntp y no de dos agrup (ver consulta) el usuario no pueda modificar los registros
      Select Case Me.EstadoAgrup

        Case EnumGridAgrup.SinAgrupar

          ' Aplicamos filtros de las líneas
          If Length(Me.NtbNecesidad.Text) > 0 Then ciFilter.Add("Necesidad", FilterOperator.GreaterThan, Me.NtbNecesidad.Text, FilterType.Numeric)
          If Length(Me.AdvArticuloInicial.Text) > 0 Then ciFilter.Add("IDArticuloInicial", FilterOperator.Equal, Me.AdvArticuloInicial.Text, FilterType.String)
          If Length(Me.AdvArticuloAnterior.Text) > 0 Then ciFilter.Add("IDArticuloAnterior", FilterOperator.Equal, Me.AdvArticuloAnterior.Text, FilterType.String)
          If Length(CmbOrigen.Text) > 0 Then ciFilter.Add("IDOrigen", FilterOperator.Equal, Me.CmbOrigen.Value, FilterType.Numeric)

          If Length(Me.TxtDocumento.Text) > 0 Then ciFilter.Add("NDocumento", FilterOperator.Equal, Me.TxtDocumento.Text, FilterType.String)

          ' An Integer compared with Nothing tests against zero, so zero means no identifier
          ' filter.
          If IntIdentificador <> Nothing Then ciFilter.Add("Identificador", FilterOperator.Equal, Me.IntIdentificador, FilterType.Numeric)


          GridSinAgrupar.ViewName = "vFrmMntoPlanifCompras"
          SetCIPrimaryObject(GridSinAgrupar, False)
        Case EnumGridAgrup.ArticuloFecha, EnumGridAgrup.ArticuloSemana
          If Length(Me.NtbNecesidad.Text) > 0 Then ciFilter.Add("Comprar", FilterOperator.GreaterThan, Me.NtbNecesidad.Text, FilterType.Numeric)
          GridAgrupFecha.ViewName = "vFrmMntoPlanifComprasAgrup"
          SetCIPrimaryObject(GridAgrupFecha, False)
      End Select

    End Sub

    ''' <summary>
    ''' Clears both Value and Text because filters elsewhere read one or the other property of these
    ''' controls.
    ''' </summary>
    Private Sub LimpiarFiltros()

      AdvArticulo.Value = Nothing
      AdvArticulo.Text = String.Empty
      AdvTipo.Value = Nothing
      AdvTipo.Text = String.Empty
      AdvFamilia.Value = Nothing
      AdvFamilia.Text = String.Empty
      AdvSubFamilia.Value = Nothing
      AdvSubFamilia.Text = String.Empty
      AdvProveedor.Value = Nothing
      AdvProveedor.Text = String.Empty

      NtbNecesidad.Value = Nothing
      NtbNecesidad.Text = String.Empty

      ClbFechaDesde.Value = Nothing
      ClbFechaDesde.Text = String.Empty
      ClbFechaHasta.Value = Nothing
      ClbFechaHasta.TextBox.Clear()

      AdvArticuloInicial.Value = Nothing
      AdvArticuloInicial.Text = String.Empty
      AdvArticuloAnterior.Value = Nothing
      AdvArticuloAnterior.Text = String.Empty
      CmbOrigen.Value = Nothing
      CmbOrigen.Text = String.Empty
      TxtDocumento.Text = String.Empty

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Parameters are loaded first, so a query requested by the caller runs before the actions,
    ''' enum lists and mode reset below.
    ''' </summary>
    Private Sub CIPlanifCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

      LoadParams()
      LoadFormActions()
      LoadGridActions()
      LoadEnums()
      LoadDatos()
    End Sub

    Private Sub CIPlanifCompra_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
      AplicarFiltros(e)
    End Sub

    Private Sub CIPlanifCompra_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
      ' After every query the origin column loses its cell button; the column still shows the enum
      ' text set up in LoadEnums.
      Me.GridSinAgrupar.Columns("IDOrigen").ButtonStyle = ButtonStyle.NoButton
    End Sub

    Private Sub CIPlanifCompra_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FilterCleared
      LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' RPTPC is allowed only when ungrouped and RPTPCAGRUP only when grouped; otherwise the report
    ''' is cancelled with a warning. An empty grid, or any other alias, shows a no-data message
    ''' without cancelling.
    ''' </summary>
    Private Sub CIPlanifCompra_SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
      Dim dtRpt As DataTable = Nothing

      Select Case e.Alias
        Case "RPTPC"
          If EstadoAgrup <> EnumGridAgrup.SinAgrupar Then
            ExpertisApp.GenerateMessage("El informe no se puede cargar. Verifique si los resultados no están Agrupados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
          Else
            dtRpt = Me.GridSinAgrupar.DataSource
          End If

        Case "RPTPCAGRUP"
          If EstadoAgrup = EnumGridAgrup.SinAgrupar Then
            ExpertisApp.GenerateMessage("El informe no se puede cargar. Verifique si los resultados están Agrupados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
          Else
            dtRpt = Me.GridAgrupFecha.DataSource
          End If

      End Select

      If Not e.Cancel Then
        If Not dtRpt Is Nothing AndAlso dtRpt.Rows.Count > 0 Then
          e.DataSource = dtRpt
        Else
          ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
      End If

    End Sub

    ''' <summary>
    ''' The grouped report shows the label set by the last grouping action.
    ''' </summary>
    Private Sub CIPlanifCompra_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
      If e.Alias = "RPTPCAGRUP" Then
        e.Formulas("TipoAgrupacion").Text = MStrNivelAgrup
      End If
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSinAgrupar.DoubleClick, GridAgrupFecha.DoubleClick
      AccionCargarDetalleArticulo()
    End Sub

    ''' <summary>
    ''' Production rows get the production style, replaced by the overdue production style when
    ''' FechaFabrica is before today; other rows get the overdue style only when FechaCompra is
    ''' before today. Example: a purchase row due yesterday is marked overdue, one due today keeps
    ''' the grid's default style.
    ''' </summary>
    Private Sub GridsinAgrupar_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridSinAgrupar.FormattingRow
      If e.Row.RowType = RowType.Record Then

        If e.Row.Cells("Produccion").Value Then
          e.Row.RowStyle = GridSinAgrupar.FormatStyles("ProduccionFormatStyle")

          If e.Row.Cells("FechaFabrica").Value < Date.Today Then
            e.Row.RowStyle = GridSinAgrupar.FormatStyles("ProduccionFechaInferiorFormatStyle")
          End If
        Else
          If e.Row.Cells("FechaCompra").Value < Date.Today Then
            e.Row.RowStyle = GridSinAgrupar.FormatStyles("FechaInferiorFormatStyle")
          End If
        End If

      End If
    End Sub

    ''' <summary>
    ''' Same row styling rules as the ungrouped grid, applied with the grouped grid's format styles.
    ''' </summary>
    Private Sub GridAgrupFecha_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridAgrupFecha.FormattingRow
      If e.Row.RowType = RowType.Record Then
        If e.Row.Cells("Produccion").Value Then
          e.Row.RowStyle = GridAgrupFecha.FormatStyles("ProduccionFormatStyle")

          If e.Row.Cells("FechaFabrica").Value < Date.Today Then
            e.Row.RowStyle = GridAgrupFecha.FormatStyles("ProduccionFechaInferiorFormatStyle")
          End If
        Else
          If e.Row.Cells("FechaCompra").Value < Date.Today Then
            e.Row.RowStyle = GridAgrupFecha.FormatStyles("FechaInferiorFormatStyle")
          End If
        End If
      End If
    End Sub

#Region "Búsquedas Avanzadas"

    ''' <summary>
    ''' The type search is narrowed to the type of the selected article, read from the article
    ''' search's selected row.
    ''' </summary>
    Private Sub AdvTipo_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvTipo.SetPredefinedFilter
      If Length(Me.AdvArticulo.Value) > 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvArticulo.SelectedRow().Item("IDTipo"), FilterType.String)
    End Sub

    ''' <summary>
    ''' The family search is narrowed to the chosen type, and the subfamily search below to type and
    ''' family.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
      If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
    End Sub

    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
      If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
      If Length(Me.AdvFamilia.Text) > 0 Then e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Leaving a non-empty from-date copies it into the to-date, overwriting any earlier to-date,
    ''' so the range starts as that single day.
    ''' </summary>
    Private Sub ClbFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaDesde.Validated
      If Me.ClbFechaDesde.Value & String.Empty <> String.Empty Then
        Me.ClbFechaHasta.Value = Me.ClbFechaDesde.Value
      End If
    End Sub
End Class
