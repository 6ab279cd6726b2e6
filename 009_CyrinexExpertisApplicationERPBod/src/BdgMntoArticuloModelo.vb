' Screen for maintaining wine articles and their links to models, with one tab for the article
' grid and one for the article–model grid. Load fills the filter combos and grid dropdowns,
' registers grid and toolbar actions, then forces a tab change so the visible actions and filter
' boxes match the starting tab. Each toolbar action reads the checked rows of one grid and asks a
' selector dialog for a value. It sends both through ExpertisApp.ExecuteTask to a
' BdgArticuloModelo business method, shows the returned LogProcess, and re-runs the query with
' Execute. QueryExecuting builds the filter for whichever tab is selected and clears all checks,
' so every refresh also drops the previous selection. Option Compare Text makes string comparisons
' in this file case-insensitive, including the tab-key Select Case blocks and the IDLista matching
' in LoadEnums.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' Every handler is Protected Overridable and is bound with AddressOf on Me, so a derived screen
''' can override one action or one load step and the registered toolbar or grid entry calls the
''' override without being registered again.
''' </summary>
Public Class BdgMntoArticuloModelo

#Region " LiteralesUI "
    ''' <summary>
    ''' Grid action captions, passed to Actions.Add in LoadGridActions; they are instance fields
    ''' rather than constants, so a derived class can change them before Load runs.
    ''' </summary>
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected cnABRIR_MODELO As String = "Abrir Modelo"
    Protected cnABRIR_PARTIDA As String = "Abrir Partida Estadística"

    ''' <summary>
    ''' Toolbar captions for the article-attribute actions. The same field is passed to
    ''' FormActions.Add and later used as the key into ExecuteActions.Commands in
    ''' TabMain_SelectedTabChanged, so each caption must stay distinct for show/hide to reach the
    ''' right command.
    ''' </summary>
    Protected cnACTION_ADD_CLAVE_ARTICULO As String = "Asignar Clave (553) / Epígrafe (SILICIE) al Artículo"
    Protected cnACTION_ADD_COLOR_VINO As String = "Asignar Color del Vino al Artículo"
    Protected cnACTION_ADD_FORMATO As String = "Asignar Formato al Artículo"
    Protected cnACTION_ADD_GRADO_ALCOHOLICO As String = "Asignar Grado Alcohólico al Artículo"
    Protected cnACTION_ADD_PARTIDA_ESTADISTICA As String = "Asignar Partida Estadística al Artículo"
    Protected cnACTION_ADD_CLAVE_PRODUCTO As String = "Asignar Clave (SILICIE) al Artículo"
    Protected cnACTION_ADD_TIPOENVASE_SILICIE As String = "Asignar Tipo Envase (SILICIE) al Artículo"

    ''' <summary>
    ''' Captions for the model-link actions. Only the first one works on GridArticulos; the other
    ''' three appear only on the ArticulosModelo tab.
    ''' </summary>
    Protected cnACTION_ADD_ARTICULO_MODELO As String = "Asignar Artículo a Modelo"
    Protected cnACTION_DEL_ARTICULO_MODELO As String = "Eliminar Artículo de Modelo"
    Protected cnACTION_SUST_ARTICULO_MODELO As String = "Sustituir Artículo en Modelo"
    Protected cnACTION_COPIAR_MODELO As String = "Copiar Modelo"

    ''' <summary>
    ''' The order matters: LoadToolBarActions must run before the forced tab change, because that
    ''' handler looks commands up by caption and skips any that are not yet registered, leaving
    ''' their visibility untouched.
    ''' </summary>
    Protected Overridable Sub BdgMntoArticuloModelo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' When the form is hosted by the designer, no business queries, ExecuteTask calls or
        ' action registration run.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
            LoadToolBarActions()
            CargarGridsDropDowns()
            ' Hacemos el ChangeRow de forma forzada para ajustar cabeceras y modos de pantalla
            TabMain_SelectedTabChanged(Me.TabMain, Nothing)
        End If
    End Sub

#Region " Load "
    ''' <summary>
    ''' Sets up the two tri-state filter combos and the two SILICIE dropdowns of GridArticulos.
    ''' NotDefined is the "no filter" value that QueryExecuting tests before adding a Boolean
    ''' condition, and FilterCleared restores it.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        ' Both combos take their items from enumBoolean, so their Value is one of its members
        ' rather than a raw Boolean.
        Me.cbxActivo.DataSource = New EnumData(GetType(BusinessEnum.enumBoolean))
        Me.cbxActivo.Value = BusinessEnum.enumBoolean.NotDefined
        Me.cbxExcluirSilicie.DataSource = New EnumData(GetType(BusinessEnum.enumBoolean))
        Me.cbxExcluirSilicie.Value = BusinessEnum.enumBoolean.NotDefined

        ' Obtenemos los códigos de lista
        Dim dtSilicie As DataTable = New BdgSilicieListaCodigosLinea().Filter(New Filter, Nothing, Nothing)
        ' All SILICIE code lines are read once with an empty Filter and split in memory by list.
        ' If the table has no rows, both dropdowns are left without a binding and the ExecuteTask
        ' lookups below are skipped.
        If dtSilicie.Rows.Count <> 0 Then
            ' Two ExecuteTask calls to the same GetIdLista method, one per SilicieListaCodigos
            ' member, give the IDLista of the product-key list and of the container-type list.
            Dim strCodigoListaClaveProducto As String = UI.ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String)(AddressOf BdgSilicieListaCodigos.GetIdLista, SilicieListaCodigos.SilicieListadoCodigosClavesDeclaracionProducto_SITUACION)
            Dim strCodigoListaTipoEnvase As String = UI.ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String)(AddressOf BdgSilicieListaCodigos.GetIdLista, SilicieListaCodigos.SilicieListadoCodigosTiposEnvaseTipoPresentacion)

            ' Obtenemos las líneas (filas) que deben estar en la lista
            Dim rowsProducto As IEnumerable(Of DataRow) = From dw2 As DataRow In dtSilicie Where dw2.IsNull("IDLista") = False AndAlso dw2("IDLista") = strCodigoListaClaveProducto Select dw2
            ' CopyToDataTable throws on an empty sequence, so Any() selects a Clone of dtSilicie
            ' instead: same columns, no rows. Rows with a null IDLista are excluded before the
            ' comparison, and under Option Compare Text the match ignores case, so "ab" matches
            ' "AB".
            Dim dtRowSilicieCodigosLineaProducto As DataTable = If(rowsProducto.Any(), rowsProducto.CopyToDataTable, dtSilicie.Clone())
            ' Same rule as the query above: an empty match for this list binds an empty table
            ' with the same columns.
            Dim rowsTipoEnvase As IEnumerable(Of DataRow) = From dw2 As DataRow In dtSilicie Where dw2.IsNull("IDLista") = False AndAlso dw2("IDLista") = strCodigoListaTipoEnvase Select dw2
            Dim dtRowSilicieCodigosLineaTipoEnvase As DataTable = If(rowsTipoEnvase.Any(), rowsTipoEnvase.CopyToDataTable, dtSilicie.Clone())

            ' Suministramos las líneas corrrespondientes al grid
            Me.GridArticulos.DropDowns("DropDownClaveProductoSilicie").SetDataBinding(dtRowSilicieCodigosLineaProducto, String.Empty)
            ' Each dropdown is bound to its own filtered table with an empty DataMember, so it
            ' lists only the codes of its list.
            Me.GridArticulos.DropDowns("DropDownTipoEnvaseSilicie").SetDataBinding(dtRowSilicieCodigosLineaTipoEnvase, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Row-level actions: the article grid opens the current article or the statistical-heading
    ''' form, and the model grid opens the current article or its model.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        ' A separate wrapper per grid lets AccionAbrirArticulo stay shared while each grid
        ' supplies its own current-row IDArticulo.
        Me.GridArticulos.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticuloGridArticulos, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridArticulos.Actions.Add(cnABRIR_PARTIDA, AddressOf AccionAbrirPartidaEstadistica, ExpertisApp.GetIcon("xPartidaEstadistica.ico"))
        Me.GridArticuloModelo.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticuloModelo, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridArticuloModelo.Actions.Add(cnABRIR_MODELO, AddressOf AccionAbrirModelo, ExpertisApp.GetIcon("book_open.ico"))
    End Sub

    ''' <summary>
    ''' Registers seven article-attribute actions, a separator, then four model actions.
    ''' TabMain_SelectedTabChanged later shows or hides them as two groups by their captions.
    ''' </summary>
    Protected Overridable Sub LoadToolBarActions()
        Me.FormActions.Add(cnACTION_ADD_CLAVE_ARTICULO, AddressOf AccionAsignarClaveArticulo, ExpertisApp.GetIcon("book_blue_new.ico"))
        Me.FormActions.Add(cnACTION_ADD_COLOR_VINO, AddressOf AccionAsignarColorVinoArticulo, ExpertisApp.GetIcon("colors.ico"))
        Me.FormActions.Add(cnACTION_ADD_FORMATO, AddressOf AccionAsignarFormatoArticulo, ExpertisApp.GetIcon("icecube.ico"))
        Me.FormActions.Add(cnACTION_ADD_GRADO_ALCOHOLICO, AddressOf AccionAsignarGradoAlcoholicoArticulo, ExpertisApp.GetIcon("drink_yellow.ico"))
        Me.FormActions.Add(cnACTION_ADD_PARTIDA_ESTADISTICA, AddressOf AccionAsignarPartidaEstadisticaArticulo, ExpertisApp.GetIcon("xPartidaEstadistica.ico"))
        Me.FormActions.Add(cnACTION_ADD_CLAVE_PRODUCTO, AddressOf AccionAsignarClaveProductoArticulo, ExpertisApp.GetIcon("text_italics.ico"))
        Me.FormActions.Add(cnACTION_ADD_TIPOENVASE_SILICIE, AddressOf AccionAsignarTipoEnvaseArticulo, ExpertisApp.GetIcon("box_white.ico"))
        ' The separator splits the attribute group from the model group.
        Me.AddSeparator()
        Me.FormActions.Add(cnACTION_ADD_ARTICULO_MODELO, AddressOf AccionAsignarArticuloModelo, ExpertisApp.GetIcon("add2.ico"))
        Me.FormActions.Add(cnACTION_DEL_ARTICULO_MODELO, AddressOf AccionEliminarArticuloModelo, ExpertisApp.GetIcon("delete2.ico"))
        Me.FormActions.Add(cnACTION_SUST_ARTICULO_MODELO, AddressOf AccionSustituirArticuloModelo, ExpertisApp.GetIcon("replace2.ico"))
        Me.FormActions.Add(cnACTION_COPIAR_MODELO, AddressOf AccionCopiarArticuloModelo, ExpertisApp.GetIcon("books.ico"))
    End Sub

    ''' <summary>
    ''' Lookup tables for the fertiliser-type columns of GridArticulos, each loaded with an
    ''' unconditioned Filter() and bound with an empty DataMember.
    ''' </summary>
    Protected Overridable Sub CargarGridsDropDowns()
        Dim dt As DataTable
        dt = New BdgTipoAbono().Filter()
        Me.GridArticulos.DropDowns("DropDownTipoAbono").SetDataBinding(dt, String.Empty)
        dt = New BdgTipoFertilizacion().Filter()
        Me.GridArticulos.DropDowns("DropDownTipoFertilizacion").SetDataBinding(dt, String.Empty)
    End Sub
#End Region

    ''' <summary>
    ''' Opens the article under the cursor in GridArticulos.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticuloGridArticulos()
        AccionAbrirArticulo(Me.GridArticulos.GetValue("IDArticulo"))
    End Sub

    ''' <summary>
    ''' Opens the article under the cursor in GridArticuloModelo.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticuloModelo()
        AccionAbrirArticulo(Me.GridArticuloModelo.GetValue("IDArticulo"))
    End Sub

    ''' <summary>
    ''' Shared by both grid wrappers; when the current row gives an empty IDArticulo, no form is
    ''' opened.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo(ByVal IDArticulo As String)
        If Length(IDArticulo) = 0 Then
            ' NOTHING
            Exit Sub
        End If
        Dim FORM_ARTICULO As String = "MARTICULO"
        ' An already open article form is closed first, so OpenForm always starts a new instance
        ' with the filter below.
        If ExpertisApp.IsFormOpen(FORM_ARTICULO) Then ExpertisApp.CloseForm(FORM_ARTICULO)
        ' The form opens filtered to this single IDArticulo, passed as a string filter.
        ExpertisApp.OpenForm(FORM_ARTICULO, New StringFilterItem("IDArticulo", IDArticulo), , )
    End Sub

    ''' <summary>
    ''' Opens the statistical-heading form without any filter, whatever row is current; as with the
    ''' article form, an open instance is closed first.
    ''' </summary>
    Protected Overridable Sub AccionAbrirPartidaEstadistica()
        Dim FORM_PARTIDA_ESTADISTICA As String = "PARTESTAD"
        If ExpertisApp.IsFormOpen(FORM_PARTIDA_ESTADISTICA) Then ExpertisApp.CloseForm(FORM_PARTIDA_ESTADISTICA)
        ExpertisApp.OpenForm(FORM_PARTIDA_ESTADISTICA, , , )
    End Sub

    ''' <summary>
    ''' Opens the model form filtered on the IDModelo of the current GridArticuloModelo row, closing
    ''' any open instance first.
    ''' </summary>
    Protected Overridable Sub AccionAbrirModelo()
        Dim FORM_MODELO As String = "BDGMODELO"
        If ExpertisApp.IsFormOpen(FORM_MODELO) Then ExpertisApp.CloseForm(FORM_MODELO)
        ExpertisApp.OpenForm(FORM_MODELO, New StringFilterItem("IDModelo", Me.GridArticuloModelo.Value("IDModelo")), , )
    End Sub

    ''' <summary>
    ''' Template for the assignment actions below: require checked articles, ask a dialog for a
    ''' value, reject an empty value, send the distinct IDs and the value to a business method, then
    ''' report through the LogProcess. Only the dialog, the data class, the business method and the
    ''' message texts differ between the copies.
    ''' </summary>
    Protected Overridable Sub AccionAsignarClaveArticulo()
        ' Nothing happens without at least one checked row in GridArticulos; the current,
        ' unchecked row is not used.
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frmSelectorClave As New frmSeleccionarClaveDeclaracion
            ' Cancelling the dialog leaves the grid and its checks as they are, because Execute is
            ' not reached.
            If frmSelectorClave.ShowDialog() = DialogResult.OK Then
                ' An empty key shows a warning instead, but Execute still runs afterwards because
                ' it sits inside the OK branch.
                If Length(frmSelectorClave.ClaveDeclaracion) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Distinct works on the boxed IDArticulo values, which compare by value, so
                    ' checked rows A, A, B give the list {A, B} and each article is sent once.
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarClaveArticulo = New BdgArticuloModelo.DataAsignarClaveArticulo(frmSelectorClave.ClaveDeclaracion, listIDArticulo)
                    ' Runs the business method through ExecuteTask and gets back a LogProcess with
                    ' Errors and CreatedElements.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarClaveArticulo, LogProcess)(AddressOf BdgArticuloModelo.AsignarClaveArticulo, dt)
                    ' A Nothing result shows no message at all, but the cursor is still reset and
                    ' the grid refreshed.
                    If Not result Is Nothing Then
                        ' Any error routes to the log dialog, and the "all assigned" message
                        ' appears only when Errors is Nothing or empty.
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            ' Only after the log is closed with OK are the successful articles
                            ' listed, taken from CreatedElements; for elements "A1" and "A2" the
                            ' message shows "A1,A2".
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    ' Join uses a bare comma, so the IDs appear without spaces.
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ' idElems fills the {0} slot of the message text.
                                    ExpertisApp.GenerateMessage("La Clave ha sido asignada a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ' With no errors the message covers all checked articles without
                            ' listing them.
                            ExpertisApp.GenerateMessage("La Clave ha sido asignada a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' The cursor only changed inside this branch, so it is reset here and not in
                    ' the empty-key branch.
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar una Clave.")
                End If
                ' Execute re-runs the query, and QueryExecuting unchecks both grids, so after any
                ' confirmed dialog the user starts from a fresh, unchecked result.
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AccionAsignarClaveArticulo, sending the chosen IDColorVino to
    ''' AsignarIDColorVino.
    ''' </summary>
    Protected Overridable Sub AccionAsignarColorVinoArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frmSelectorColor As New frmSeleccionarColorVino
            If frmSelectorColor.ShowDialog() = DialogResult.OK Then
                If Length(frmSelectorColor.IDColorVino) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Duplicates are dropped here too, so one article checked twice is coloured
                    ' once.
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarIDColorVino = New BdgArticuloModelo.DataAsignarIDColorVino(frmSelectorColor.IDColorVino, listIDArticulo)
                    ' The business method gets the colour and the article list together in one
                    ' DataAsignarIDColorVino.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarIDColorVino, LogProcess)(AddressOf BdgArticuloModelo.AsignarIDColorVino, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("El Color ha sido asignado a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Color ha sido asignado a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Color.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AccionAsignarClaveArticulo, sending the chosen IDFormato to AsignarIDFormato.
    ''' </summary>
    Protected Overridable Sub AccionAsignarFormatoArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frm As New frmSeleccionarFormato
            If frm.ShowDialog() = DialogResult.OK Then
                If Length(frm.IDFormato) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarIDFormato = New BdgArticuloModelo.DataAsignarIDFormato(frm.IDFormato, listIDArticulo)
                    ' The outcome is read only through the LogProcess below: errors open the log,
                    ' otherwise all articles are reported as updated.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarIDFormato, LogProcess)(AddressOf BdgArticuloModelo.AsignarIDFormato, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("El Formato ha sido asignado a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Formato ha sido asignado a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Formato.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AccionAsignarClaveArticulo, sending the dialog's GradoAlcoholico to
    ''' AsignarGradoAlcoholico.
    ''' </summary>
    Protected Overridable Sub AccionAsignarGradoAlcoholicoArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frm As New frmSeleccionarGradoAlcoholico
            If frm.ShowDialog() = DialogResult.OK Then
                ' The value is tested with Length like the ID-based actions, so an empty grade is
                ' rejected before any business call.
                If Length(frm.GradoAlcoholico) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarGradoAlcoholico = New BdgArticuloModelo.DataAsignarGradoAlcoholico(frm.GradoAlcoholico, listIDArticulo)
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarGradoAlcoholico, LogProcess)(AddressOf BdgArticuloModelo.AsignarGradoAlcoholico, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("El Grado Alcohólico ha sido asignado a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Grado Alcohólico ha sido asignado a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Grado Alcohólico.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AccionAsignarClaveArticulo, sending the chosen IDPartidaEstadistica to
    ''' AsignarIDPartidaEstadistica.
    ''' </summary>
    Protected Overridable Sub AccionAsignarPartidaEstadisticaArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frmSelectorPartidaEstadistica As New frmSeleccionarPartidaEstadistica
            If frmSelectorPartidaEstadistica.ShowDialog() = DialogResult.OK Then
                If Length(frmSelectorPartidaEstadistica.IDPartidaEstadistica) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarIDPartidaEstadistica = New BdgArticuloModelo.DataAsignarIDPartidaEstadistica(frmSelectorPartidaEstadistica.IDPartidaEstadistica, listIDArticulo)
                    ' Errors from individual articles do not stop the report; the log dialog then
                    ' lists which articles did get the heading.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarIDPartidaEstadistica, LogProcess)(AddressOf BdgArticuloModelo.AsignarIDPartidaEstadistica, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("La Partida ha sido asignada a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("La Partida ha sido asignada a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar una Partida.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AccionAsignarClaveArticulo, sending the SILICIE product key to
    ''' AsignarClaveProducto; the messages share their wording with the declaration-key action.
    ''' </summary>
    Protected Overridable Sub AccionAsignarClaveProductoArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frmSelectorClaveProducto As New frmSeleccionarClaveProducto
            If frmSelectorClaveProducto.ShowDialog() = DialogResult.OK Then
                If Length(frmSelectorClaveProducto.ClaveProducto) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct().ToList()
                    Dim dt As BdgArticuloModelo.DataAsignarClaveProducto = New BdgArticuloModelo.DataAsignarClaveProducto(frmSelectorClaveProducto.ClaveProducto, listIDArticulo)
                    ' DataAsignarClaveProducto bundles the key and the distinct IDs for the single
                    ' ExecuteTask call.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarClaveProducto, LogProcess)(AddressOf BdgArticuloModelo.AsignarClaveProducto, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("La Clave ha sido asignada a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("La Clave ha sido asignada a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar una Clave.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Same reporting flow as the other assignment actions, except that an OK from the dialog is
    ''' enough: TipoEnvase is passed as returned, with no Length test and no "select a value"
    ''' message.
    ''' </summary>
    Protected Overridable Sub AccionAsignarTipoEnvaseArticulo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frmSelectorTipoEnvase As New frmSeleccionarTipoEnvase()
            If frmSelectorTipoEnvase.ShowDialog() = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' Distinct without parentheses is the same call as Distinct() in the other
                ' actions.
                Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct.ToList()
                Dim dt As BdgArticuloModelo.DataAsignarTipoEnvase = New BdgArticuloModelo.DataAsignarTipoEnvase(frmSelectorTipoEnvase.TipoEnvase, listIDArticulo)
                Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarTipoEnvase, LogProcess)(AddressOf BdgArticuloModelo.AsignarTipoEnvase, dt)
                If Not result Is Nothing Then
                    If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                        Dim fmLog As New frmMostrarLog
                        fmLog.Errores = result.Errors
                        If fmLog.ShowDialog() = DialogResult.OK Then
                            Dim elementosCreados As New List(Of String)
                            For Each element As CreateElement In result.CreatedElements
                                elementosCreados.Add(element.NElement)
                            Next
                            If elementosCreados.Count > 0 Then
                                Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                ExpertisApp.GenerateMessage("El Tipo de Envase ha sido asignado a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("El Tipo de Envase ha sido asignado a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' The cursor is reset before Execute on every OK path, since there is no
                ' empty-value branch here.
                Me.Cursor = Cursors.Default
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Links the checked articles of the first tab to one model chosen in the model selector; this
    ''' is the only model action that reads GridArticulos.
    ''' </summary>
    Protected Overridable Sub AccionAsignarArticuloModelo()
        If Me.GridArticulos.CheckedRecordsCount > 0 Then
            Dim frm As New frmSeleccionarModelo()
            If frm.ShowDialog() = DialogResult.OK Then
                ' An empty IDModelo gets a warning instead of a business call, and the grid is
                ' still refreshed.
                If Length(frm.IDModelo) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim listIDArticulo As List(Of Object) = (From dw3 As DataRow In Me.GridArticulos.CheckedRecords Select dw3("IDArticulo")).Distinct.ToList()
                    ' One IDModelo and the distinct article list form the
                    ' DataAsignarArticuloModelo passed to AsignarArticuloModelo.
                    Dim dt As BdgArticuloModelo.DataAsignarArticuloModelo = New BdgArticuloModelo.DataAsignarArticuloModelo(frm.IDModelo, listIDArticulo)
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarArticuloModelo, LogProcess)(AddressOf BdgArticuloModelo.AsignarArticuloModelo, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("El Modelo ha sido asignado a los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Modelo ha sido asignado a todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Modelo.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Removes the checked article–model links without a selector or confirmation dialog; the
    ''' business method receives every checked link at once.
    ''' </summary>
    Protected Overridable Sub AccionEliminarArticuloModelo()
        If Me.GridArticuloModelo.CheckedRecordsCount > 0 Then
            ' Each checked row becomes an (IDArticulo, IDModelo) pair with no Distinct, because
            ' the pair, not the article, identifies a link. Wrapping the query in New List copies
            ' it, like ToList.
            Dim listIDArticuloModelo As List(Of DataArticuloModelo) = New List(Of DataArticuloModelo)((From dw3 As DataRow In Me.GridArticuloModelo.CheckedRecords() Select New DataArticuloModelo(dw3("IDArticulo"), dw3("IDModelo"))))
            Me.Cursor = Cursors.WaitCursor
            Dim dt As BdgArticuloModelo.DataEliminarArticuloModelo = New BdgArticuloModelo.DataEliminarArticuloModelo(listIDArticuloModelo)
            ' The result is reported like the assignment actions, and the listed elements come
            ' from CreatedElements.
            Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataEliminarArticuloModelo, LogProcess)(AddressOf BdgArticuloModelo.EliminarArticuloModelo, dt)
            If Not result Is Nothing Then
                If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                    Dim fmLog As New frmMostrarLog
                    fmLog.Errores = result.Errors
                    If fmLog.ShowDialog() = DialogResult.OK Then
                        Dim elementosCreados As New List(Of String)
                        For Each element As CreateElement In result.CreatedElements
                            elementosCreados.Add(element.NElement)
                        Next
                        If elementosCreados.Count > 0 Then
                            Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                            ExpertisApp.GenerateMessage("Los siguientes Artículos han sido eliminados del Modelo: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                        End If
                    End If
                Else
                    ExpertisApp.GenerateMessage("Todos los Artículos seleccionados han sido eliminados del Modelo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
            Me.Cursor = Cursors.Default
        Else
            ' When nothing is checked, only this warning is shown before the refresh below.
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
        ' Execute sits outside the If, so the grid is re-queried, and its checks cleared, even
        ' when no row was checked.
        Me.Execute()
    End Sub

    ''' <summary>
    ''' Replaces the model in the checked links with one model chosen in the selector, sending every
    ''' (IDArticulo, IDModelo) pair together with the new IDModelo.
    ''' </summary>
    Protected Overridable Sub AccionSustituirArticuloModelo()
        If Me.GridArticuloModelo.CheckedRecordsCount > 0 Then
            Dim frmSelectorModelo As New frmSeleccionarModelo
            If frmSelectorModelo.ShowDialog() = DialogResult.OK Then
                If Length(frmSelectorModelo.IDModelo) > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Pairs are collected the same way as in AccionEliminarArticuloModelo, with
                    ' ToList instead of the list constructor.
                    Dim listIDArticuloModelo As List(Of DataArticuloModelo) = (From dw3 As DataRow In Me.GridArticuloModelo.CheckedRecords Select New DataArticuloModelo(dw3("IDArticulo"), dw3("IDModelo"))).ToList()
                    Dim dt As BdgArticuloModelo.DataSustituirArticuloModelo = New BdgArticuloModelo.DataSustituirArticuloModelo(frmSelectorModelo.IDModelo, listIDArticuloModelo)
                    ' SustituirArticuloModelo gets the new model and the old pairs in one
                    ' DataSustituirArticuloModelo.
                    Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataSustituirArticuloModelo, LogProcess)(AddressOf BdgArticuloModelo.SustituirArticuloModelo, dt)
                    If Not result Is Nothing Then
                        If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                            Dim fmLog As New frmMostrarLog
                            fmLog.Errores = result.Errors
                            If fmLog.ShowDialog() = DialogResult.OK Then
                                Dim elementosCreados As New List(Of String)
                                For Each element As CreateElement In result.CreatedElements
                                    elementosCreados.Add(element.NElement)
                                Next
                                If elementosCreados.Count > 0 Then
                                    Dim idElems As String = Join(elementosCreados.ToArray(), ",")
                                    ExpertisApp.GenerateMessage("El Modelo ha sido sustituido en los siguientes Artículos: {0}.", MessageBoxButtons.OK, MessageBoxIcon.Information, idElems)
                                End If
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Modelo ha sido sustituido en todos los Artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Modelo.")
                End If
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un Artículo.")
        End If
    End Sub

    ''' <summary>
    ''' Copies model links between two models chosen in one dialog; it needs no checked rows in
    ''' either grid.
    ''' </summary>
    Protected Overridable Sub AccionCopiarArticuloModelo()
        Dim frmSelectorModelo As New frmSeleccionarModelo
        ' Copia is set before ShowDialog, and afterwards the selector is read for both IDModelo
        ' and IDModelo2, which are passed in that order.
        frmSelectorModelo.Copia = True
        If frmSelectorModelo.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim dt As BdgArticuloModelo.DataCopiarArticuloModelo = New BdgArticuloModelo.DataCopiarArticuloModelo(frmSelectorModelo.IDModelo, frmSelectorModelo.IDModelo2)
            Dim result As LogProcess = UI.ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataCopiarArticuloModelo, LogProcess)(AddressOf BdgArticuloModelo.CopiarArticuloModelo, dt)
            If Not result Is Nothing Then
                If Not (result.Errors Is Nothing) AndAlso result.Errors.Count > 0 Then
                    Dim fmLog As New frmMostrarLog
                    fmLog.Errores = result.Errors
                    ' Here the log dialog's result is ignored and no list of created elements is
                    ' built.
                    fmLog.ShowDialog()
                Else
                    ' Without errors a generic completion message is shown.
                    ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            Me.Cursor = Cursors.Default()
        End If
        ' Execute is outside the If, so the grid refreshes even when the copy dialog is cancelled.
        Me.Execute()
    End Sub

#End Region

#Region " Filtro "
    ''' <summary>
    ''' Clearing the filter sets the lookup boxes to DBNull and both Boolean combos back to
    ''' NotDefined, the value QueryExecuting reads as "no condition".
    ''' </summary>
    Protected Overridable Sub BdgMntoArticuloModelo_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        Me.AdvIDModeloFiltro.Value = DBNull.Value
        Me.AdvIDRegistroFitosanitario.Value = DBNull.Value
        Me.AdvIDArticulo.Value = DBNull.Value
        Me.AdvTipo.Value = DBNull.Value
        Me.AdvFamilia.Value = DBNull.Value
        Me.advSubFamilia.Value = DBNull.Value
        Me.AdvClaveDeclaracion.Value = DBNull.Value
        Me.cbxActivo.Value = BusinessEnum.enumBoolean.NotDefined
        Me.cbxExcluirSilicie.Value = BusinessEnum.enumBoolean.NotDefined
        Me.advAnada.Value = DBNull.Value
        Me.advColor.Value = DBNull.Value
        Me.advMarca.Value = DBNull.Value
        Me.advCategoria.Value = DBNull.Value
        Me.advFormato.Value = DBNull.Value
        Me.advEmpresa.Value = DBNull.Value
    End Sub


    ''' <summary>
    ''' Both grids are unchecked before every query, so checked records never outlive the rows they
    ''' were taken from. Then the tab-specific condition is added, and finally the conditions shared
    ''' by both tabs.
    ''' </summary>
    Protected Overridable Sub BdgMntoArticuloModelo_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Me.GridArticulos.UnCheckAllRecords()
        Me.GridArticuloModelo.UnCheckAllRecords()
        ' Tab keys are matched case-insensitively under Option Compare Text, as in
        ' TabMain_SelectedTabChanged, which uses the same two keys.
        Select Case Me.TabMain.SelectedTab.Key
            Case "Articulos"
                ' Same call as the tab-change handler makes for the Articulos tab, repeated on
                ' every query.
                SetCIPrimaryObject(Me.GridArticulos, False)
                ' Registro fitosanitario only filters the article grid; its box is shown only on
                ' this tab.
                e.Filter.Add("IDRegistroFitosanitario", FilterOperator.Equal, Me.AdvIDRegistroFitosanitario.Value, FilterType.String)
            Case "ArticulosModelo"
                SetCIPrimaryObject(Me.GridArticuloModelo, False)
                ' The model filter box is shown only on this tab, so it filters only the link
                ' grid.
                e.Filter.Add("IDModelo", FilterOperator.Equal, Me.AdvIDModeloFiltro.Value, FilterType.String)
        End Select
        ' The shared conditions below are added whichever tab is active, using the current values
        ' of the filter controls.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubfamilia", FilterOperator.Equal, Me.advSubFamilia.Value, FilterType.String)
        e.Filter.Add("ClaveDeclaracion", FilterOperator.Equal, Me.AdvClaveDeclaracion.Value, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        ' Nz maps a Nothing value to NotDefined, so the Activo condition is added only for an
        ' explicit True or False; with NotDefined both active and inactive articles are returned.
        If Nz(Me.cbxActivo.Value, BusinessEnum.enumBoolean.NotDefined) <> BusinessEnum.enumBoolean.NotDefined Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Value, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Value, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Value, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Value, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Value, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Value, FilterType.String)
        ' Same tri-state rule as Activo: NotDefined adds no ExcluirSilicie condition.
        If Nz(Me.cbxExcluirSilicie.Value, BusinessEnum.enumBoolean.NotDefined) <> BusinessEnum.enumBoolean.NotDefined Then
            e.Filter.Add("ExcluirSilicie", FilterOperator.Equal, Me.cbxExcluirSilicie.Value, FilterType.Boolean)
        End If
    End Sub

    ''' <summary>
    ''' Switches the screen between its two modes. The hidden grid is unchecked, the attribute
    ''' actions and "assign to model" are shown on Articulos, and delete, substitute and copy are
    ''' shown on ArticulosModelo. The registro fitosanitario and model filter boxes are swapped to
    ''' match QueryExecuting. Load also calls it with Nothing arguments to set the first mode.
    ''' </summary>
    Protected Overridable Sub TabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabMain.SelectedTabChanged
        Select Case Me.TabMain.SelectedTab.Key
            Case "Articulos"
                ' Unchecking the other grid means no action can pick up checks left in a grid the
                ' user cannot see.
                Me.GridArticuloModelo.UnCheckAllRecords()
                SetCIPrimaryObject(Me.GridArticulos, False)
                ' Every command lookup is guarded with Contains, so a caption that was not
                ' registered, for example by an overriding LoadToolBarActions, is skipped and does
                ' not throw.
                If ExecuteActions.Commands.Contains(cnACTION_ADD_CLAVE_ARTICULO) Then
                    ExecuteActions.Commands(cnACTION_ADD_CLAVE_ARTICULO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_COLOR_VINO) Then
                    ExecuteActions.Commands(cnACTION_ADD_COLOR_VINO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_FORMATO) Then
                    ExecuteActions.Commands(cnACTION_ADD_FORMATO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_GRADO_ALCOHOLICO) Then
                    ExecuteActions.Commands(cnACTION_ADD_GRADO_ALCOHOLICO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_PARTIDA_ESTADISTICA) Then
                    ExecuteActions.Commands(cnACTION_ADD_PARTIDA_ESTADISTICA).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_CLAVE_PRODUCTO) Then
                    ExecuteActions.Commands(cnACTION_ADD_CLAVE_PRODUCTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_TIPOENVASE_SILICIE) Then
                    ExecuteActions.Commands(cnACTION_ADD_TIPOENVASE_SILICIE).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                ' Assigning to a model stays on this tab because it reads checked rows of
                ' GridArticulos.
                If ExecuteActions.Commands.Contains(cnACTION_ADD_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_ADD_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                ' Delete, substitute and copy work from GridArticuloModelo or the model selector,
                ' so they are hidden while the article grid is shown.
                If ExecuteActions.Commands.Contains(cnACTION_DEL_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_DEL_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_SUST_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_SUST_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_COPIAR_MODELO) Then
                    ExecuteActions.Commands(cnACTION_COPIAR_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                ' The model filter is hidden here because QueryExecuting only applies IDModelo on
                ' the other tab.
                Me.lblModeloFiltro.Visible = False
                Me.AdvIDModeloFiltro.Visible = False
                Me.lblIDRegistroFitosanitario.Visible = True
                Me.AdvIDRegistroFitosanitario.Visible = True
            ' Mirror image of the Articulos case: the attribute and assign actions are hidden and
            ' the three link actions shown.
            Case "ArticulosModelo"
                ' The article grid is unchecked so its selection cannot reach an action run from
                ' this tab.
                Me.GridArticulos.UnCheckAllRecords()
                SetCIPrimaryObject(Me.GridArticuloModelo, False)
                If ExecuteActions.Commands.Contains(cnACTION_ADD_CLAVE_ARTICULO) Then
                    ExecuteActions.Commands(cnACTION_ADD_CLAVE_ARTICULO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_COLOR_VINO) Then
                    ExecuteActions.Commands(cnACTION_ADD_COLOR_VINO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_FORMATO) Then
                    ExecuteActions.Commands(cnACTION_ADD_FORMATO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_GRADO_ALCOHOLICO) Then
                    ExecuteActions.Commands(cnACTION_ADD_GRADO_ALCOHOLICO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_PARTIDA_ESTADISTICA) Then
                    ExecuteActions.Commands(cnACTION_ADD_PARTIDA_ESTADISTICA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_CLAVE_PRODUCTO) Then
                    ExecuteActions.Commands(cnACTION_ADD_CLAVE_PRODUCTO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_ADD_TIPOENVASE_SILICIE) Then
                    ExecuteActions.Commands(cnACTION_ADD_TIPOENVASE_SILICIE).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                ' Hidden here since it needs checked articles from the other grid.
                If ExecuteActions.Commands.Contains(cnACTION_ADD_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_ADD_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If ExecuteActions.Commands.Contains(cnACTION_DEL_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_DEL_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_SUST_ARTICULO_MODELO) Then
                    ExecuteActions.Commands(cnACTION_SUST_ARTICULO_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If ExecuteActions.Commands.Contains(cnACTION_COPIAR_MODELO) Then
                    ExecuteActions.Commands(cnACTION_COPIAR_MODELO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                ' The model filter appears and registro fitosanitario disappears, matching the
                ' tab-specific conditions in QueryExecuting.
                Me.lblModeloFiltro.Visible = True
                Me.AdvIDModeloFiltro.Visible = True
                Me.lblIDRegistroFitosanitario.Visible = False
                Me.AdvIDRegistroFitosanitario.Visible = False
        End Select
    End Sub
#End Region

#Region " Cambios de Padre-Hijo "

    ''' <summary>
    ''' Narrows the article lookup to the tipo, familia and subfamilia already chosen, adding only
    ''' non-empty ones; with only a tipo set, the list is filtered by IDTipo alone.
    ''' </summary>
    Protected Overridable Sub AdvIDArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDArticulo.SetPredefinedFilter
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", Me.AdvTipo.Value)
        End If
        If Length(Me.AdvFamilia.Value) > 0 Then
            e.Filter.Add("IDFamilia", Me.AdvFamilia.Value)
        End If
        If Length(Me.advSubFamilia.Value) > 0 Then
            e.Filter.Add("IDSubFamilia", Me.advSubFamilia.Value)
        End If
    End Sub

    ''' <summary>
    ''' Family lookup narrowed by the chosen tipo, when one is set.
    ''' </summary>
    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", Me.AdvTipo.Value)
        End If
    End Sub

    ''' <summary>
    ''' Subfamily lookup narrowed by tipo and familia, each added only when set.
    ''' </summary>
    Protected Overridable Sub advSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", Me.AdvTipo.Value)
        End If
        ' The Integer from Length is converted to Boolean, so any nonzero length counts as set,
        ' the same effect as the > 0 test above.
        If Length(Me.AdvFamilia.Value) Then
            e.Filter.Add("IDFamilia", Me.AdvFamilia.Value)
        End If
    End Sub

#End Region

End Class
