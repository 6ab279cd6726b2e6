' Maintains price lists: a header record holds the list's ID, currency, validity dates and
' priority flag, and two linked grids show the articles in the list and, for the selected article,
' its quantity-break lines. Navigating loads the article grid from the search fields, selecting an
' article loads its lines, and the header's currency sets the decimal formats and rounding for
' both grids. Toolbar actions open dialogs and pass the result to business tasks that create,
' copy, modify or extend lists. On save, an open-ended validity range is stored as the full date
' range, and overlapping top-priority lists are flagged. With Option Compare Text, string
' comparisons with = ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Helper
Imports Cyrinex.Expertis


''' <summary>
''' Price-list maintenance form built on the base single-entity form; the header fields, the two
''' article grids and the search controls all act on the record currently shown.
''' </summary>
Public Class MntoTarifa
    Inherits SimpleMnto

#Region " Variables de Instanciación de Campos "
    ''' <summary>
    ''' The earliest and latest dates as short-date strings in the current culture; they mark an
    ''' open-ended period, so a record with exactly these bounds shows as undefined when browsed.
    ''' </summary>
    Protected cndtmFechaInicial As String = Date.MinValue.ToShortDateString
    Protected cndtmFechaFinal As String = Date.MaxValue.ToShortDateString
#End Region

#Region " Variables Privadas "
    ''' <summary>
    ''' Set while the browse handler updates the undefined-dates box, so that box's change handler
    ''' only toggles the date fields' Enabled state and leaves their values alone.
    ''' </summary>
    Protected MBlnNavigating As Boolean
    ''' <summary>
    ''' Decimal places for prices and discounts, read from the currency's NDecimalesPrec column;
    ''' stays 0 until a currency has been loaded.
    ''' </summary>
    Protected IntDecPrec As Integer
    ''' <summary>
    ''' Decimal places for amounts, read from NDecimalesImp; it only drives the PVP column format.
    ''' </summary>
    Protected IntDecImp As Integer
#End Region

    Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        ExecuteQuery.Icon = Cyrinex.Expertis.Engine.UI.Resources.FilterIcon
        ' The icons are set after InitializeComponent because the toolbar commands only exist once
        ' it has run.
        ClearFilter2.Icon = Cyrinex.Expertis.Engine.UI.Resources.EraseIcon
    End Sub

#Region "Acciones específicas"
    ''' <summary>
    ''' Changes the list shown, using values from a dialog; does nothing unless the header has a
    ''' list ID.
    ''' </summary>
    Protected Overridable Sub AccionModificaTarifa()

        If Len("" & fwiIdTarifa.Text) > 0 Then
            Dim f As New FrmModificaTarifa()
            Dim ti As Negocio.DatosActualizacionTarifa
            f.Tarifa = fwiIdTarifa.Text
            f.DescTarifaNew = fwiDescTarifa.Text
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ti = f.TarifaInfo

                'EN ESTE CAMPO SE GUARDARA EL NUEVO VALOR DE LA TARIFA
                Me.Cursor = Cursors.WaitCursor

                ' The task receives the form's current data table under the entity name, so it
                ' works on the header record as it is on screen, including unsaved edits.
                ti.DtNewTarifa = Me.CurrentData
                ti.DtNewTarifa.TableName = EntityName

                ExpertisApp.ExecuteTask(Of Negocio.DatosActualizacionTarifa)(AddressOf Negocio.Tarifa.ModificaTarifa, ti)

                Me.Cursor = Cursors.Default

                ExpertisApp.GenerateMessage("Tarifa modificada correctamente.")
                ' Reloads the current record from the table just processed so the header shows
                ' what the task stored.
                GotoRecord(DataProviderActions.Refresh, , Me.CurrentData.Rows(0).Table)
            End If
            ' Runs whether the dialog was accepted or cancelled, so the article grid is always
            ' reloaded afterwards.
            Requery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Adds rows to the current list from another one chosen in the dialog; AñadirRegATarifa is set
    ''' to True so the shared article-update task adds records instead of creating a new list.
    ''' </summary>
    Protected Overridable Sub AccionAddTarifa()

        If Len("" & fwiIdTarifa.Text) > 0 Then
            Dim f As New FrmAddTarifa()
            f.Tarifa = fwiIdTarifa.Text
            f.DescTarifa = "" & fwiDescTarifa.Text

            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Dim tar As New Negocio.Tarifa
                Dim ti As Negocio.DatosActualizacionTarifa
                ti = f.TarifaInfo
                ti.AñadirRegATarifa = True
                ' Sends the stored header row of the current list, filtered by the ID in the
                ' header field, rather than the on-screen data.
                ti.DtNewTarifa = tar.Filter(New FilterItem("IDTarifa", FilterOperator.Equal, fwiIdTarifa.Text))
                ExpertisApp.ExecuteTask(Of Negocio.DatosActualizacionTarifa)(AddressOf Negocio.Tarifa.ModificaTarifaArticulo, ti)
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Se han añadido los nuevos registros a la tarifa: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, "Modificación de una tarifa a partir de otra existente", ti.IDTarifaNew)
                GotoRecord(DataProviderActions.Refresh, , Me.CurrentData.Rows(0).Table)
            End If
            Requery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Adds to the current list the articles matching type, family, subfamily and active flag
    ''' picked in the dialog; the current record must have an IDTarifa, because CStr cannot convert
    ''' a null database value.
    ''' </summary>
    Protected Overridable Sub AccionInsertarArticulosEnTarifa()
        Dim Frm As New FrmAddArtTarifa()
        Frm.IDTarifa = CStr(CurrentRow("IDTarifa"))
        Frm.DescTarifa = CStr(CurrentRow("DescTarifa"))
        If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim Info As New Negocio.Tarifa.DataInsertArtTar(CStr(CurrentRow("IDTarifa")), Frm.IDTipo, Frm.IDFamilia, Frm.IDSubFamilia, Frm.Activo)
            ExpertisApp.ExecuteTask(Of Negocio.Tarifa.DataInsertArtTar)(AddressOf Negocio.Tarifa.InsertarArticulosenTarifa, Info)
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Se han añadidos los artículos en la tarifa actual: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, CurrentRow("IDTarifa"))
            ' Runs the query command so the article grid shows the newly inserted articles.
            ExecuteQuery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Creates a new list from an article chosen in a dialog; the header's list ID is required, and
    ''' the default "Tarifa" counter proposes the new ID.
    ''' </summary>
    Protected Overridable Sub AccionNuevaTarifaArticulo()
        If Len("" & fwiIdTarifa.Text) > 0 Then
            Dim defaultCounter As Contador.DefaultCounter
            defaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, "Tarifa")
            ' With no default counter the action stops quietly, with no dialog or message.
            If Not defaultCounter Is Nothing Then
                Dim IDTarifac As String = defaultCounter.CounterValue
                Dim f As New FrmNuevaTarifaArt()
                f.TarifaNew = IDTarifac
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim IDContador As String = defaultCounter.CounterID
                    Dim ti As Negocio.DatosActualizacionTarifa
                    ti = f.TarifaInfo
                    Dim tar As New Negocio.Tarifa

                    'EN ESTE CAMPO SE GUARDARA EL NUEVO REGISTRO Y LOS NUEVOS ARTICULOS 
                    'DE LA TARIFA SELECCIONADA
                    Dim Dt As DataTable = tar.AddNewForm

                    Dt.Rows(0)("IdTarifa") = ti.IDTarifaNew
                    Dt.Rows(0)("DescTarifa") = ti.DescTarifaNew
                    ' Unlike the copy-from-list action, this one also copies the current list's
                    ' currency onto the new header.
                    Dt.Rows(0)("IDMoneda") = fwiIdMoneda.Text
                    Dt.Rows(0)("IDTarifaOrigen") = fwiIdTarifa.Text
                    Dt.Rows(0)("IDContador") = IDContador
                    ti.DtNewTarifa = Dt
                    Me.Cursor = Cursors.WaitCursor

                    ' The ID returned by the task replaces the counter proposal, so the message
                    ' shows the ID actually created.
                    IDTarifac = ExpertisApp.ExecuteTask(Of Negocio.DatosActualizacionTarifa, String)(AddressOf Negocio.Tarifa.SobreescribirTarifasArticulo, ti)

                    Me.Cursor = Cursors.Default

                    ExpertisApp.GenerateMessage("Se ha creado la Tarifa: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, "Nueva Tarifa a partir de un artículo", IDTarifac)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a new list by copying the one shown, with the default "Tarifa" counter value offered
    ''' as the new ID; the dialog receives both the old and the proposed ID.
    ''' </summary>
    Protected Overridable Sub AccionNuevaTarifa()
        If Len("" & fwiIdTarifa.Text) > 0 Then
            Dim defaultCounter As Contador.DefaultCounter
            defaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, "Tarifa")
            If Not defaultCounter Is Nothing Then
                Dim IDTarifa As String = defaultCounter.CounterValue
                Dim f As New FrmNuevaTarifa()
                f.IDTarifaOld = fwiIdTarifa.Text
                f.IDTarifaNew = IDTarifa
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim IDContador As String = defaultCounter.CounterID
                    Dim ti As Negocio.DatosActualizacionTarifa
                    ti = f.TarifaInfo
                    Dim tar As New Negocio.Tarifa

                    'EN ESTE CAMPO SE GUARDARA EL NUEVO REGISTRO Y LOS NUEVOS ARTICULOS 
                    'DE LA TARIFA SELECCIONADA
                    Dim Dt As DataTable = tar.AddNewForm

                    Dt.Rows(0)("IdTarifa") = ti.IDTarifaNew
                    Dt.Rows(0)("DescTarifa") = ti.DescTarifaNew
                    Dt.Rows(0)("IDTarifaOrigen") = fwiIdTarifa.Text
                    Dt.Rows(0)("IDContador") = IDContador
                    ti.DtNewTarifa = Dt
                    ' False marks this as a new list, not records added to an existing one.
                    ti.AñadirRegATarifa = False
                    Me.Cursor = Cursors.WaitCursor

                    IDTarifa = ExpertisApp.ExecuteTask(Of Negocio.DatosActualizacionTarifa, String)(AddressOf Negocio.Tarifa.NuevaTarifa, ti)

                    Me.Cursor = Cursors.Default

                    ExpertisApp.GenerateMessage("Se ha creado la Tarifa: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, "Nueva Tarifa a partir de una existente", IDTarifa)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the article grid has rows, the selected article's lines are loaded. When it is empty,
    ''' the line grid is queried with a filter that matches nothing, which empties it, and the
    ''' filter is then cleared so later queries are not left empty.
    ''' </summary>
    Protected Overridable Sub jngTArticulo_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jngTArticulo.SelectionChanged
        If jngTArticulo.RowCount > 0 Then
            CargarArticuloLinea()
        Else
            Dim fltArtl As New Filter
            fltArtl.Add(New NoRowsFilterItem)
            jngTArticuloLinea.Filter = fltArtl
            jngTArticuloLinea.ReQuery()
            jngTArticuloLinea.Filter.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Controls which article cells can be edited: the article code only on the new-row line (Row =
    ''' -1), where the ellipsis lookup button appears; the description never; and only one of Precio
    ''' and PVP, depending on the PVP box.
    ''' </summary>
    Protected Overridable Sub jngTArticulo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngTArticulo.EditingCell
        With jngTArticulo
            Select Case e.Column.Key
                Case "IDArticulo"
                    If .Row = -1 Then
                        .Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Else
                        .Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        ' On existing rows the button is removed and the edit cancelled, so an
                        ' article already in the list cannot be swapped for another.
                        e.Cancel = True
                    End If
                Case "DescArticulo"
                    e.Cancel = True
                Case "Precio"
                    ' With the PVP box ticked, PVP is the editable price and Precio is locked;
                    ' unticked, it is the other way round.
                    e.Cancel = fwiPVP.Checked
                Case "PVP"
                    e.Cancel = Not fwiPVP.Checked
            End Select
        End With

    End Sub
#End Region

#Region "Propiedades sobre el formulario"
    ''' <summary>
    ''' Before each business call the context is cleared. For calls from either article grid, it
    ''' gets the header row plus the selected article's VAT type and factor, which those calls use
    ''' to work out dependent values.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case jngTArticulo.EntityName, jngTArticuloLinea.EntityName
                e.Data.SetContext(Me.CurrentRow)
                e.Data.Context("IdTipoIva") = jngTArticulo.GetValue("IdTipoIva")
                e.Data.Context("Factor") = jngTArticulo.GetValue("Factor")
        End Select
    End Sub

    ''' <summary>
    ''' After each navigation, sets the undefined-dates box to match the record and reloads the
    ''' article lines and the currency decimal formats.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' - Added ticket: T17456
        ' - Added description: Con el objetivo de esclarecer la situación de los campos y Cyrinex.Expertis.Engine.UI.CheckBox de la cabecera, se ha realizado un
        '   estudio haciendo uso de la herramienta Rational PurifyPlus. Se ha encontrado que en el Cyrinex.Expertis.Engine.UI.CheckBox Indefinido se realiza un
        '   tratamiento en Chequed_Changed, el cual se dispara desde el método Bind del expertisInterface. Debido a este motivo se ha añadido una variable
        '   de control para evitar que el método de cambio de estado (Indefinido_Checked_Changed) no haga efecto a la hora de navegar entre registros y
        '   desplazados a la hora de entrar en edición de un registro.
        Dim bolCambiarEstado As Boolean
        ' The box is only synced from the data while browsing; while adding or editing the user's
        ' choice stays.
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataBrowsing Then
            MBlnNavigating = True
            ' Open-ended means both dates are empty, or both equal the min/max date strings
            ' written on save; a record with only one bound, or other dates, shows the box
            ' unchecked with the date fields enabled.
            If Length(Me.fwiFechaDesde.Value) = 0 And Length(Me.fwiFechaHasta.Value) = 0 Then
                bolCambiarEstado = True
            Else
                If Me.fwiFechaDesde.Value = Me.cndtmFechaInicial And Me.fwiFechaHasta.Value = Me.cndtmFechaFinal Then
                    bolCambiarEstado = True
                End If
            End If
            ' Changing Checked raises the box's change handler; MBlnNavigating makes that handler
            ' leave the date values alone.
            Me.FwiIndefinido.Checked = bolCambiarEstado
            Me.fwiFechaDesde.Enabled = Not bolCambiarEstado
            Me.fwiFechaHasta.Enabled = Not bolCambiarEstado

            ' Puts the form back in browse state in case the control changes above moved it out of
            ' it, then releases the navigation guard.
            RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataBrowsing
            MBlnNavigating = False
        End If

        CargarArticuloLinea()
        CargarDecimalesEnTarifa()
    End Sub

    ''' <summary>
    ''' True when at least one article search criterion is set: code, description, type, family,
    ''' subfamily or the active-only box. Navigation uses it when results must be limited.
    ''' </summary>
    Protected Overridable Function ComprobarFiltros() As Boolean
        If Length(FwiDescArticulo.Text) > 0 OrElse Length(FwiIdArticulo.Text) > 0 OrElse _
        Length(FwiIdTipo.Value) > 0 OrElse Length(FwiIDFamilia.Value) > 0 OrElse _
        Length(FwiIdSubFamilia.Value) > 0 OrElse ChkActivo.Checked Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds display formats from the currency's decimal counts and applies them to both grids.
    ''' For example NDecimalesPrec = 2 gives "#,0.00", so Precio and Dto1-3 show two decimals with
    ''' group separators. NDecimalesImp does the same for PVP. With no currency, nothing changes and
    ''' earlier formats and counts stay.
    ''' </summary>
    Protected Overridable Sub CargarDecimalesEnTarifa()
        If Length(fwiIdMoneda.Value) > 0 Then
            IntDecPrec = CInt(fwiIdMoneda.SelectedRow.Item("NDecimalesPrec"))
            IntDecImp = CInt(fwiIdMoneda.SelectedRow.Item("NDecimalesImp"))
            Dim strFormatString As String
            ' A string of IntDecPrec zeros, one for each required decimal place.
            Dim Formatededecimalesprec As String = New String("0"c, IntDecPrec)
            strFormatString = "#,0." & Formatededecimalesprec
            jngTArticulo.Columns("Precio").FormatString = strFormatString
            jngTArticulo.Columns("Precio").DefaultGroupFormatString = strFormatString
            jngTArticulo.Columns("Dto1").FormatString = strFormatString
            jngTArticulo.Columns("Dto1").DefaultGroupFormatString = strFormatString
            jngTArticulo.Columns("Dto2").FormatString = strFormatString
            jngTArticulo.Columns("Dto2").DefaultGroupFormatString = strFormatString
            jngTArticulo.Columns("Dto3").FormatString = strFormatString
            jngTArticulo.Columns("Dto3").DefaultGroupFormatString = strFormatString

            jngTArticuloLinea.Columns("Precio").FormatString = strFormatString
            jngTArticuloLinea.Columns("Precio").DefaultGroupFormatString = strFormatString
            jngTArticuloLinea.Columns("Dto1").FormatString = strFormatString
            jngTArticuloLinea.Columns("Dto1").DefaultGroupFormatString = strFormatString
            jngTArticuloLinea.Columns("Dto2").FormatString = strFormatString
            jngTArticuloLinea.Columns("Dto2").DefaultGroupFormatString = strFormatString
            jngTArticuloLinea.Columns("Dto3").FormatString = strFormatString
            jngTArticuloLinea.Columns("Dto3").DefaultGroupFormatString = strFormatString
            ' Amount decimals build a separate format applied only to the PVP columns.
            Dim Formatededecimalesimp As String = New String("0"c, IntDecImp)
            strFormatString = "#,0." & Formatededecimalesimp
            jngTArticulo.Columns("PVP").FormatString = strFormatString
            jngTArticulo.Columns("PVP").DefaultGroupFormatString = strFormatString
            jngTArticuloLinea.Columns("PVP").FormatString = strFormatString
            jngTArticuloLinea.Columns("PVP").DefaultGroupFormatString = strFormatString
        End If
    End Sub

    Protected Overridable Sub ExecuteQuery_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteQuery.Click
        Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Empties every article search field except the active-only box, then removes the article
    ''' grid's filter and re-runs the query.
    ''' </summary>
    Protected Overridable Sub ClearFilter_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ClearFilter2.Click
        FwiIdArticulo.Text = String.Empty
        FwiIdArticulo.Value = Nothing

        FwiDescArticulo.Text = String.Empty

        FwiIdTipo.Text = String.Empty
        FwiIdTipo.Value = Nothing

        FwiIDFamilia.Text = String.Empty
        FwiIDFamilia.Value = Nothing

        FwiIdSubFamilia.Text = String.Empty
        FwiIdSubFamilia.Value = Nothing

        jngTArticulo.Filter = Nothing
        jngTArticulo.ReQuery()
        Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Toolbar actions and parameters are only loaded at run time, not in the designer.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.LoadToolbarActions()
            Me.LoadParams()
        End If
    End Sub

    ''' <summary>
    ''' Registers the toolbar actions in display order, grouped by separators into create, modify
    ''' and insert actions.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        FormActions.Add("Nueva Tarifa a partir de una existente.", AddressOf AccionNuevaTarifa)
        FormActions.Add("Nueva Tarifa a partir de un artículo.", AddressOf AccionNuevaTarifaArticulo)
        AddSeparator()
        FormActions.Add("Modificación de Tarifa existente.", AddressOf AccionModificaTarifa)
        FormActions.Add("Modificación de una tarifa a partir de otra existente.", AddressOf AccionAddTarifa)
        AddSeparator()
        FormActions.Add("Añadir Artículos a Tarifa Existente", AddressOf AccionInsertarArticulosEnTarifa)
    End Sub

    ''' <summary>
    ''' The limit-results box starts from a system parameter; when it is ticked, navigation will not
    ''' load articles without at least one criterion.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        Dim p As New General.Parametro
        Me.ChkLimitarResul.Checked = p.TarifaLimitarResultado
    End Sub

    ''' <summary>
    ''' Checked clears both dates and disables the fields; unchecked enables them and restores the
    ''' record's dates, or the min/max strings if either is empty. During navigation the values are
    ''' left alone and only Enabled changes.
    ''' </summary>
    Protected Overridable Sub FwiIndefinido_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FwiIndefinido.CheckedChanged
        If FwiIndefinido.Checked Then
            If Not MBlnNavigating Then
                Me.fwiFechaDesde.Value = Nothing
                Me.fwiFechaHasta.Value = Nothing
            End If
            Me.fwiFechaDesde.Enabled = False
            Me.fwiFechaHasta.Enabled = False
        Else
            If Not MBlnNavigating Then
                ' Both stored dates must be present to be restored; if one is missing, both fields
                ' get the full-range strings.
                If Length(Me.CurrentRow("FechaDesde")) > 0 AndAlso Length(Me.CurrentRow("FechaHasta")) > 0 Then
                    Me.fwiFechaDesde.Value = Me.CurrentRow("FechaDesde")
                    Me.fwiFechaHasta.Value = Me.CurrentRow("FechaHasta")
                Else

                    Me.fwiFechaDesde.Value = cndtmFechaInicial
                    Me.fwiFechaHasta.Value = cndtmFechaFinal
                End If
            End If
            Me.fwiFechaDesde.Enabled = True
            Me.fwiFechaHasta.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The family lookup only offers families of the chosen type, if a type is set.
    ''' </summary>
    Protected Overridable Sub FwiIDFamilia_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDFamilia.SetPredefinedFilter
        If Length(FwiIdTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, FwiIdTipo.Value)
        End If
    End Sub

    ''' <summary>
    ''' The subfamily lookup is narrowed by type and family, each only when set, so with both set it
    ''' lists the chosen family's subfamilies of that type.
    ''' </summary>
    Protected Overridable Sub FwiIDsubFamilia_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdSubFamilia.SetPredefinedFilter
        If Length(FwiIdTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, FwiIdTipo.Value)
        End If
        If Length(FwiIDFamilia.Value) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, FwiIDFamilia.Value)
        End If
    End Sub

#End Region

#Region "Report"
    ''' <summary>
    ''' For the "LTA" report, filters on the current list plus the same article criteria used to
    ''' load the grid. Here the article code is matched with an equality item and the description
    ''' with a like item.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            Case "LTA"
                e.Filter.Add("IDTarifa", FilterOperator.Equal, fwiIdTarifa.Text)
                If Length(FwiIdArticulo.Text) > 0 Then
                    e.Filter.Add("IDArticulo", FilterOperator.Equal, FwiIdArticulo.Text)
                End If
                If Length(FwiDescArticulo.Text) > 0 Then
                    e.Filter.Add(New LikeFilterItem("DescArticulo", FwiDescArticulo.Text))
                End If
                If Length(FwiIdTipo.Value) > 0 Then
                    e.Filter.Add("IDTipo", FilterOperator.Equal, FwiIdTipo.Value)
                End If
                If Length(FwiIDFamilia.Value) > 0 Then
                    e.Filter.Add("IDFamilia", FilterOperator.Equal, FwiIDFamilia.Value)
                End If
                If Length(FwiIdSubFamilia.Value) > 0 Then
                    e.Filter.Add("IDSubFamilia", FilterOperator.Equal, FwiIdSubFamilia.Value)
                End If
                If ChkActivo.Checked Then
                    e.Filter.Add("Activo", FilterOperator.Equal, True)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Report export is cancelled when no list is shown; otherwise the user is asked for export
    ''' options.
    ''' </summary>
    Protected Overridable Sub Me_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        If Length(fwiIdTarifa.Text) = 0 Then
            e.Cancel = True
        Else
            e.Options.PromptUser = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Loads the line grid for the selected article of the current list, or empties it when no
    ''' saved article is selected or there is no list ID. Pending line edits are discarded first.
    ''' New lines then default to the article's three discounts.
    ''' </summary>
    Protected Overridable Sub CargarArticuloLinea()
        With jngTArticulo
            If .RowCount > 0 Then
                Dim ftIdArt As New Filter
                ' Row -1 is the new-row line, whose article has not been saved yet, so it gets the
                ' no-rows filter.
                If .Row <> -1 AndAlso Length(.Value("IDArticulo")) > 0 AndAlso Length(fwiIdTarifa.Text) > 0 Then
                    ftIdArt.Add(New StringFilterItem("IDTarifa", fwiIdTarifa.Text))
                    ftIdArt.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo")))
                    jngTArticuloLinea.CancelData()
                    jngTArticuloLinea.ReQuery(ftIdArt)
                Else
                    ftIdArt.Add(New NoRowsFilterItem)
                    jngTArticuloLinea.CancelData()
                    jngTArticuloLinea.ReQuery(ftIdArt)
                End If
                ' Set on both branches, so even an empty line grid starts new lines with the
                ' selected article's discounts.
                jngTArticuloLinea.Columns("Dto1").DefaultValue = .Value("Dto1")
                jngTArticuloLinea.Columns("Dto2").DefaultValue = .Value("Dto2")
                jngTArticuloLinea.Columns("Dto3").DefaultValue = .Value("Dto3")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stamps a new line with the list and article keys, then rejects it when the quantity is empty
    ''' or no saved article is selected; the keys are written even if the line is then rejected.
    ''' </summary>
    Protected Overridable Sub jngTArticuloLinea_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngTArticuloLinea.AddingRecord
        With jngTArticuloLinea
            .Value("IDTarifa") = fwiIdTarifa.Text
            .Value("IDArticulo") = jngTArticulo.Value("IDArticulo")
            If Length(.Value("QDesde")) = 0 Then
                ExpertisApp.GenerateMessage("El campo Cantidad es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            ElseIf jngTArticulo.Row = -1 Then
                ExpertisApp.GenerateMessage("Primero hay que seleccionar un Artículo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' A new article row takes the list ID from the header field, even if its column default was
    ''' not set.
    ''' </summary>
    Protected Overridable Sub jngTArticulo_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngTArticulo.AddingRecord
        jngTArticulo.Value("IDTarifa") = fwiIdTarifa.Text
    End Sub

    ''' <summary>
    ''' Each time the article grid gains focus, its defaults are reset: the header's list ID, zero
    ''' prices and discounts, unit valuation 1 and today's update date. New rows then follow
    ''' whichever record is shown.
    ''' </summary>
    Protected Overridable Sub jngTArticulo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTArticulo.GotFocus
        With jngTArticulo
            .Columns("IDTarifa").DefaultValue = CurrentRow("IDTarifa")
            .Columns("Precio").DefaultValue = 0
            .Columns("PVP").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("Udvaloracion").DefaultValue = 1
            .Columns("FechaUltimaActualizacion").DefaultValue = Date.Today.Date
        End With
    End Sub

    ''' <summary>
    ''' A new record starts with the box unchecked. Outside navigation this runs the box's change
    ''' handler, which enables the date fields and fills them from the row or with the full-range
    ''' strings.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        FwiIndefinido.Checked = False
    End Sub

    Protected Overridable Sub jngTArticuloLinea_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTArticuloLinea.GotFocus
        jngTArticuloLinea.Columns("IDTarifa").DefaultValue = CurrentRow("IDTarifa")
    End Sub

    ''' <summary>
    ''' A changed currency reformats the grids at once and resets the decimal counts used to round
    ''' new values.
    ''' </summary>
    Protected Overridable Sub fwiIdMoneda_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdMoneda.Validated
        CargarDecimalesEnTarifa()
    End Sub

    ''' <summary>
    ''' After a price or discount cell changes, the value is passed through xRound with the
    ''' price-decimal count and stored back; empty cells are skipped so CDbl never gets an empty
    ''' value.
    ''' </summary>
    Protected Overridable Sub jngTArticulo_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngTArticulo.CellUpdated
        Select Case e.Column.Key
            Case "Precio", "Dto1", "Dto2", "Dto3"
                If Length(jngTArticulo.GetValue(e.Column.Key)) > 0 Then
                    jngTArticulo.SetValue(e.Column.Key, xRound(CDbl(jngTArticulo.GetValue(e.Column.Key)), IntDecPrec))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The same rounding for the line grid, also with the price-decimal count.
    ''' </summary>
    Protected Overridable Sub jngTArticuloLinea_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngTArticuloLinea.CellUpdated
        Select Case e.Column.Key
            Case "Precio", "Dto1", "Dto2", "Dto3"
                If Length(jngTArticuloLinea.GetValue(e.Column.Key)) > 0 Then
                    jngTArticuloLinea.SetValue(e.Column.Key, xRound(CDbl(jngTArticuloLinea.GetValue(e.Column.Key)), IntDecPrec))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The line grid follows the same rule as the article grid: the PVP box decides whether Precio
    ''' or PVP can be edited.
    ''' </summary>
    Protected Overridable Sub jngTArticuloLinea_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngTArticuloLinea.EditingCell
        Select Case e.Column.Key
            Case "Precio"
                e.Cancel = fwiPVP.Checked
            Case "PVP"
                e.Cancel = Not fwiPVP.Checked
        End Select
    End Sub


    ' - Added ticket: T17453
    ' - Added description: Añadimos un control de sólo existencia de una tarifa con Cyrinex.Expertis.Engine.UI.CheckBox de Máxima Prioridad
    Protected Overridable Sub MntoTarifa_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' Only adds and edits are checked.
        If Me.RecordsState = RecordsState.DataAdding OrElse Me.RecordsState = RecordsState.DataEditing Then
            If Me.FwiIndefinido.Checked Then
                ' An undefined period is stored as the full date range before the priority check
                ' runs, so the check sees the widest range.
                Me.fwiFechaDesde.Value = Date.MinValue
                Me.fwiFechaHasta.Value = Date.MaxValue
            End If
            If ExistenTarifasMaximaPrioridad() Then
                ' If overlapping top-priority lists exist, the user may still save; answering No
                ' cancels the update.
                If ExpertisApp.GenerateMessage("Existen tarifas de Máxima Prioridad para el mismo período de vigencia.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, System.Environment.NewLine) = DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only runs when the current row is flagged top priority. When editing it sends the list's own
    ''' ID with the row's dates; when adding the ID stays empty. It returns True if the task returns
    ''' any rows. If the flag is off, nothing is assigned, so the function returns False, the
    ''' Boolean default.
    ''' </summary>
    Protected Overridable Function ExistenTarifasMaximaPrioridad() As Boolean
        Dim drTmp As DataTable
        Dim strIDTarifa As String

        ' NOTA: Si está activo el Cyrinex.Expertis.Engine.UI.CheckBox de propiedad de cabecera, MaxPrioridad, es que en el registro actual - DataAdding/Editing -
        '       debe existir una comprobación de la existencia de Máxima Prioridad, ya que, si queremos controlar que todas
        '       las tarifas con Cyrinex.Expertis.Engine.UI.CheckBox de Máxima Prioridad no se solapen entre ellas, exige la validación de un sólo
        '       registro en el sistema con las caracterísitcas indicadas.
        '       El filtro de comprobación debe ser:
        '               @MaxPrioridad = 1
        '           AND @FechaDesde BETWEEN FechaDesde AND FechaHasta
        '           AND @FechaHasta BETWEEN FechaDesde AND FechaHasta
        ' 
        If CBool(Nz(CurrentRow("MaxPrioridad"), False)) Then
            strIDTarifa = String.Empty
            If Me.RecordsState = RecordsState.DataEditing Then
                strIDTarifa = CStr(Me.CurrentRow("IDTarifa"))
            End If
            ' CDate needs both dates in the row; a null date would throw here.
            drTmp = ExpertisApp.ExecuteTask(Of Negocio.Tarifa.DataGetTarifasMaximaPrioridad, DataTable)(AddressOf Negocio.Tarifa.GetTarifasMaximaPrioridad, New Negocio.Tarifa.DataGetTarifasMaximaPrioridad(strIDTarifa, CDate(Me.CurrentRow("FechaDesde")), CDate(Me.CurrentRow("FechaHasta"))))
            Return (drTmp.Rows.Count > 0)
        End If
    End Function

    ''' <summary>
    ''' Builds the article grid filter from the search fields before navigating. With limited
    ''' results and no criterion, the grid is given a no-rows filter and the user is told to pick a
    ''' criterion or turn off the limit. Otherwise every criterion that is set is added and the grid
    ''' is queried.
    ''' </summary>
    Protected Overridable Sub MntoTarifa_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        Dim ftGene As New Filter
        If Me.ChkLimitarResul.Checked Then
            If ComprobarFiltros() Then
                If Length(FwiIdArticulo.Text) > 0 Then
                    ftGene.Add(New StringFilterItem("IDArticulo", FwiIdArticulo.Text))
                End If
                If Length(FwiDescArticulo.Text) > 0 Then
                    ' The description is matched with a like item; the other criteria need an
                    ' exact value.
                    ftGene.Add(New LikeFilterItem("DescArticulo", FwiDescArticulo.Text))
                End If
                If Length(FwiIdTipo.Value) > 0 Then
                    ftGene.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, FwiIdTipo.Value))
                End If
                If Length(FwiIDFamilia.Value) > 0 Then
                    ftGene.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, FwiIDFamilia.Value))
                End If
                If Length(FwiIdSubFamilia.Value) > 0 Then
                    ftGene.Add(New StringFilterItem("IdSubFamilia", FilterOperator.Equal, FwiIdSubFamilia.Value))
                End If

                If Me.ChkActivo.Checked Then
                    ftGene.Add("Activo", FilterOperator.Equal, True)
                End If

                jngTArticulo.Filter = ftGene
                jngTArticulo.ReQuery()

            Else
                ' The no-rows filter empties the grid, so an unlimited load of every article is
                ' not run.
                ftGene.Add(New NoRowsFilterItem)
                jngTArticulo.Filter = ftGene
                jngTArticulo.ReQuery()
                ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Without the limit the same criteria are applied, and with none set the filter is
            ' empty and all of the list's articles load.
            If Length(FwiIdArticulo.Text) > 0 Then
                ftGene.Add(New StringFilterItem("IDArticulo", FwiIdArticulo.Text))
            End If
            If Length(FwiDescArticulo.Text) > 0 Then
                ftGene.Add(New LikeFilterItem("DescArticulo", FwiDescArticulo.Text))
            End If
            If Length(FwiIdTipo.Value) > 0 Then
                ftGene.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, FwiIdTipo.Value))
            End If
            If Length(FwiIDFamilia.Value) > 0 Then
                ftGene.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, FwiIDFamilia.Value))
            End If
            If Length(FwiIdSubFamilia.Value) > 0 Then
                ftGene.Add(New StringFilterItem("IdSubFamilia", FilterOperator.Equal, FwiIdSubFamilia.Value))
            End If

            If Me.ChkActivo.Checked Then
                ftGene.Add("Activo", FilterOperator.Equal, True)
            End If
            jngTArticulo.Filter = ftGene
            jngTArticulo.ReQuery()
        End If

    End Sub


End Class
