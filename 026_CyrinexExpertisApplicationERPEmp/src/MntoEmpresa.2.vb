' Event handlers for the company maintenance screen. When a town is picked, its country, postal
' code and province are copied into the header and the contacts grid. Lookups for group companies,
' vendors and offers are narrowed with predefined filters, and new contact, activity and
' opportunity rows get defaults each time their grid gains focus. Icon and text cells open detail,
' notes and resource dialogs. Much of this reads CurrentRow, the company being edited, so the
' defaults and filters follow whichever company is shown. Option Compare Text makes the = and
' Select Case string comparisons in this file case-insensitive, so column keys match whatever
' their letter case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoEmpresa
    Inherits Engine.UI.SimpleMnto

    ' Nombres de constantes

    Public WithEvents txtProvincia As Engine.UI.TextBox
    ''' <summary>
    ''' advCodPostal and txtProvincia receive the postal code and province text when a town is
    ''' picked in advPoblacion.
    ''' </summary>
    Public WithEvents advCodPostal As Engine.UI.AdvSearch
    ''' <summary>
    ''' The GridActividades handlers below carry no Handles clause, so they run only once attached
    ''' with AddHandler at run time.
    ''' </summary>
    Public WithEvents GridActividades As Engine.UI.Grid
    ''' <summary>
    ''' Set through Value, not Text, when a town is picked, so the search control resolves the
    ''' country code itself.
    ''' </summary>
    Public WithEvents AdvPais As Engine.UI.AdvSearch

    ' Nombres de los Searchs
    Protected WithEvents oSearchObraPresup As UI.AdvancedSearch
    ''' <summary>
    ''' Both searches are opened from the IDOfertaComercial and IDPresup cells of the opportunities
    ''' grid.
    ''' </summary>
    Protected WithEvents oSearchOfertaComercial As UI.AdvancedSearch

    ''' <summary>
    ''' Copies the picked town's country, postal code and province into the header. Only the first
    ''' selected row is read.
    ''' </summary>
    Protected Overridable Sub advPoblacion_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advPoblacion.SelectionChanged
        If Not e.Selected Is Nothing Then

            ' Each field is copied only when the town row has a value, so an empty column never
            ' blanks out data the user already typed.
            If Length(e.Selected.Rows(0).Item("IDPais")) > 0 Then
                Me.AdvPais.Value = e.Selected.Rows(0).Item("IDPais")
            End If
            If Length(e.Selected.Rows(0).Item("CodPostal")) > 0 Then
                Me.advCodPostal.Text = e.Selected.Rows(0).Item("CodPostal")
            End If
            If Length(e.Selected.Rows(0).Item("DescProvincia")) > 0 Then
                Me.txtProvincia.Text = e.Selected.Rows(0).Item("DescProvincia")
            End If

        End If
    End Sub

    Protected Overridable Sub advPoblacion_NotInList(ByVal sender As Object, ByVal e As Engine.UI.NotInListEventArgs) Handles advPoblacion.NotInList
        ' Sets the event's flags for every value, unlike the contacts grid handler, which changes
        ' them only for foreign countries.
        e.Handled = True
        e.Cancel = False
    End Sub

    Protected Overridable Sub txtWeb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeb.DoubleClick
        If Length(txtWeb.Text) > 0 Then
            ' The field text is passed unchanged as the command-line argument to the IExplore.exe
            ' executable.
            System.Diagnostics.Process.Start("IExplore.exe", txtWeb.Text)
        End If
    End Sub

    Protected Overridable Sub txtEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.DoubleClick
        If Length(txtEmail.Text) > 0 Then
            ' Starting a mailto: URI hands the address to the shell, which opens it with the
            ' system's registered mail handler.
            System.Diagnostics.Process.Start("mailto:" & txtEmail.Text)
        End If
    End Sub

    Protected Overridable Sub advIDGrupoCuenta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDGrupoCuenta.SetPredefinedFilter
        ' Limits the candidates with a null test on IDGrupoEmpresa and leaves out the company
        ' being edited, so a company cannot choose itself.
        e.Filter.Add(New IsNullFilterItem("IDGrupoEmpresa", True))
        e.Filter.Add(New StringFilterItem("IDEmpresa", FilterOperator.NotEqual, CurrentRow.Item("IDEmpresa")))
    End Sub

    Protected Overridable Sub GridVendedores_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVendedores.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDOperario" 'Estos datos sólamente pueden estar referenciados a vendedores marcados como tales en Personal
                ' Only operators flagged Vendedor in Personal can be assigned to the company's
                ' vendor grid.
                e.Filter.Add(New BooleanFilterItem("Vendedor", True))

        End Select
    End Sub
    ''' <summary>
    ''' Only the address columns are handled here. For any other key, the grid's own not-in-list
    ''' flags are left as they are.
    ''' </summary>
    Protected Overridable Sub GridPersonaContacto_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridPersonaContacto.AdvSearchNotInList
        Select Case e.Key
            Case "CodPostal", "Poblacion", "Provincia"
                If Length(GridPersonaContacto.GetValue("IDPais")) > 0 Then
                    ' Looks up the contact's country by primary key and reads its Extranjero flag
                    ' from the first row.
                    Dim dtPais As DataTable = New Pais().SelOnPrimaryKey(GridPersonaContacto.GetValue("IDPais"))
                    If dtPais.Rows.Count > 0 Then
                        ' The flags change only for a foreign country, so free-text address values
                        ' are treated differently from those of a domestic country.
                        If CBool(dtPais.Rows(0)("Extranjero")) Then
                            e.Cancel = False
                            e.Handled = False
                        End If
                    End If
                End If
        End Select
    End Sub

    Protected Overridable Sub GridPersonaContacto_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridPersonaContacto.AdvSearchSetPredefinedFilter
        With GridPersonaContacto
            Select Case e.Key
                ' Postal codes are narrowed to the contact's country. With no country set, no
                ' filter is added and every code is offered.
                Case "CodPostal"
                    If Length(.Value("IDPais")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDPais", .Value("IDPais")))
                    End If
                ' Towns are narrowed by country and postal code, each only if filled in. With a
                ' country but no postal code, the list is filtered by country alone.
                Case "Poblacion"
                    If Length(.Value("IDPais")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDPais", .Value("IDPais")))
                    End If
                    If Length(.Value("CodPostal")) > 0 Then
                        e.Filter.Add(New StringFilterItem("CodPostal", .Value("CodPostal")))
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Grid counterpart of advPoblacion_SelectionChanged. Picking a town fills the contact's
    ''' country, postal code and province and skips empty source values.
    ''' </summary>
    Protected Overridable Sub GridPersonaContacto_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridPersonaContacto.AdvSearchSelectionChanged
        With GridPersonaContacto
            Select Case e.Key
                Case "Poblacion"
                    If Length(e.Selected.Rows(0).Item("IDPais")) > 0 Then
                        .Value("IDPais") = e.Selected.Rows(0).Item("IDPais")
                    End If
                    If Length(e.Selected.Rows(0).Item("CodPostal")) > 0 Then
                        .Value("CodPostal") = e.Selected.Rows(0).Item("CodPostal")
                    End If
                    If Length(e.Selected.Rows(0).Item("DescProvincia")) > 0 Then
                        ' The town lookup returns the province as DescProvincia, but the contact
                        ' grid stores it in its Provincia column.
                        .Value("Provincia") = e.Selected.Rows(0).Item("DescProvincia")
                    End If
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Seeds new contact rows with the company's address, phone and fax. This runs on every focus,
    ''' so the defaults follow the company currently shown.
    ''' </summary>
    Protected Overridable Sub GridPersonaContacto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPersonaContacto.GotFocus
        With GridPersonaContacto
            If Length(CurrentRow.Item("Direccion")) > 0 Then
                .Columns("Direccion").DefaultValue = CurrentRow.Item("Direccion")
            Else
                ' Resetting to Nothing stops a value from a previously shown company from leaking
                ' into new contacts of this one.
                .Columns("Direccion").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("Poblacion")) > 0 Then
                .Columns("Poblacion").DefaultValue = CurrentRow.Item("Poblacion")
            Else
                .Columns("Poblacion").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("CodPostal")) > 0 Then
                .Columns("CodPostal").DefaultValue = CurrentRow.Item("CodPostal")
            Else
                .Columns("CodPostal").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("Provincia")) > 0 Then
                .Columns("Provincia").DefaultValue = CurrentRow.Item("Provincia")
            Else
                .Columns("Provincia").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("IDPais")) > 0 Then
                .Columns("IDPais").DefaultValue = CurrentRow.Item("IDPais")
            Else
                .Columns("IDPais").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("Telefono1")) > 0 Then
                ' The company's first phone number becomes the contact's direct phone default.
                .Columns("TelefonoDirecto").DefaultValue = CurrentRow.Item("Telefono1")
            Else
                .Columns("TelefonoDirecto").DefaultValue = Nothing
            End If
            If Length(CurrentRow.Item("Fax")) > 0 Then
                .Columns("Fax").DefaultValue = CurrentRow.Item("Fax")
            Else
                .Columns("Fax").DefaultValue = Nothing
            End If
        End With
    End Sub

    Protected Overridable Sub GridPersonaContacto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPersonaContacto.Click
        With GridPersonaContacto
            Dim ght As GridArea = .HitTest
            ' Reacts only when the click lands on a cell, including a cell that is showing its
            ' dropdown button.
            If ght = GridArea.Cell Or ght = (GridArea.Cell Or GridArea.DropDown) Then
                Dim col As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "IconoContacto"
                            If Length(.Value("IDPersona")) > 0 Then
                                ' The detail form is modal. It is disposed explicitly because a
                                ' form shown with ShowDialog is not disposed when it closes.
                                Dim oFrmFichaEmpresa As New FrmFichaEmpresa
                                oFrmFichaEmpresa.IDPersona = .GetValue("IDPersona")
                                oFrmFichaEmpresa.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Contacto
                                oFrmFichaEmpresa.ShowDialog()
                                oFrmFichaEmpresa.Dispose()
                            End If
                        Case "Texto"
                            Dim sResul As String = AbrirFormObservaciones(.Value("Texto") & String.Empty, False)
                            ' String.Equals compares ordinally despite Option Compare Text,
                            ' so an edit that only changes letter case is also written back.
                            ' Appending String.Empty turns a null cell into "" so the
                            ' comparison never meets Nothing.
                            If Not String.Equals(.Value("Texto") & String.Empty, sResul & String.Empty) Then
                                .SetValue("Texto", sResul)
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes itself from the closed form's Closed event before requerying, so the handler runs
    ''' once per form and the closed form keeps no reference to this screen.
    ''' </summary>
    Protected Overridable Sub frmEmpresaActClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler DirectCast(sender, Form).Closed, AddressOf frmEmpresaActClosed
        ' Clicking Requery reloads the company data after the other form has closed.
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Activities may only name vendors. When the company has vendors in GridVendedores, the choice
    ''' is narrowed to those operators.
    ''' </summary>
    Protected Overridable Sub GridActividades_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs)
        Select Case e.Key
            Case "IDOperario" 'Estos datos sólamente pueden estar referenciados a vendedores marcados como tales en Personal
                e.Filter.Add(New BooleanFilterItem("Vendedor", True))
                ' The guard means the OR filter is never built from an empty vendor table.
                If GridVendedores.RowCount > 0 Then e.Filter.Add(GeneraFiltroOperariosVendedores)
        End Select
    End Sub

    ''' <summary>
    ''' Click dispatch for the activities grid, keyed by the clicked column: detail form, notes
    ''' editor or resources form.
    ''' </summary>
    Public Overridable Sub GridActividades_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With GridActividades
            Dim ght As GridArea = .HitTest
            If ght = GridArea.Cell Or ght = (GridArea.Cell Or GridArea.DropDown) Then
                Dim col As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "IconoActividad"
                            If Length(.GetValue("IDActividad")) > 0 Then
                                Dim oFrmFichaEmpresa As New FrmFichaEmpresa
                                oFrmFichaEmpresa.IDActividad = .GetValue("IDActividad")
                                oFrmFichaEmpresa.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Actividad
                                oFrmFichaEmpresa.ShowDialog()
                                oFrmFichaEmpresa.Dispose()
                            End If
                        Case "Texto"
                            Dim sResul As String = AbrirFormObservaciones(.Value("Texto") & String.Empty, False)
                            If Not String.Equals(.Value("Texto") & String.Empty, sResul & String.Empty) Then
                                .SetValue("Texto", sResul)
                            End If
                        Case "IconoRecursos"
                            If Length(.GetValue("IDActividad")) > 0 Then
                                Dim oFrmRecursosActividad As New frmRecursosActividad
                                ' The activity id is converted with CInt before it is handed to
                                ' the resources form.
                                oFrmRecursosActividad.AbrirFormulario(CInt(.GetValue("IDActividad")))
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the date and time defaults for new activity rows.
    ''' </summary>
    Protected Overridable Sub GridActividades_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        With GridActividades
            ' Defaults are refreshed on every focus so new activities get today's date and the
            ' current time rather than the time the screen opened. Hora is 24-hour text
            ' with seconds.
            .Columns("FechaAlta").DefaultValue = System.DateTime.Today
            .Columns("Fecha").DefaultValue = System.DateTime.Today
            .Columns("Hora").DefaultValue = Format(System.DateTime.Now, "HH:mm:ss")
        End With
    End Sub

    ''' <summary>
    ''' Builds an OR of IDOperario equalities, one per vendor row. With vendors A and B it yields
    ''' IDOperario = A OR IDOperario = B.
    ''' </summary>
    Private Function GeneraFiltroOperariosVendedores() As Filter
        Dim fil As New Filter(FilterUnionOperator.Or)
        ' The loop reads a copy of the vendor table rather than the grid's live data source.
        ' DirectCast fails if that source is not a DataTable.
        Dim dtVendedores As DataTable = DirectCast(GridVendedores.DataSource, DataTable).Copy
        For Each dr As DataRow In dtVendedores.Rows
            fil.Add(New StringFilterItem("IDOperario", dr.Item("IDoperario")))
        Next
        Return fil
    End Function

    '------- Manejo de GridOportunidades dentro de la Vista de Actividades -------
    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)
        ' The sender is the opportunities grid that raised the event, so the handler works on
        ' whichever grid instance it is attached to.
        Dim Grid As UI.Grid = CType(sender, UI.Grid)
        Select Case e.Column.Key
            Case "Importe"
                ' Importe is locked once the opportunity is linked to an offer or a budget. With
                ' IDOfertaComercial filled, Cancel is True; with neither id set, it is False and
                ' editing goes ahead.
                e.Cancel = (Length(Grid.Value("IDOfertaComercial")) > 0 OrElse Length(Grid.Value("IDPresup")) > 0)
        End Select
        Grid = Nothing
    End Sub

    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Grid As UI.Grid = CType(sender, UI.Grid)
        With Grid
            ' New opportunities get today's date as the sales-state date each time the grid gains
            ' focus.
            .Columns("FechaEstadoVenta").DefaultValue = System.DateTime.Today
        End With
        Grid = Nothing
    End Sub

    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        If e.Row.RowType = RowType.Record Then
            If Length(e.Row.Cells("IDEstadoVenta").Value) > 0 Then
                ' The style name is "FMT" plus the state id, so state 3 uses style FMT3. sender is
                ' an Object here, so FormatStyles is resolved at run time through late binding.
                e.Row.Cells("IDEstadoVenta").FormatStyle = sender.FormatStyles("FMT" & e.Row.Cells("IDEstadoVenta").Value)
                ' The description cell takes the same style, so the id and its text are coloured
                ' alike.
                e.Row.Cells("DescEstadoVenta").FormatStyle = sender.FormatStyles("FMT" & e.Row.Cells("IDEstadoVenta").Value)
            End If
        End If
    End Sub

    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs)
        Select Case e.Key
            Case "IDEmpresaColaboradora"
                ' Collaborating-company lookups offer only companies flagged EmpresaColaboradora.
                e.Filter.Add(New BooleanFilterItem("EmpresaColaboradora", True))
            Case "IDOperario"
                e.Filter.Add(New BooleanFilterItem("Vendedor", True))
                If GridVendedores.RowCount > 0 Then e.Filter.Add(GeneraFiltroOperariosVendedores)
        End Select
    End Sub

    ''' <summary>
    ''' On right-click, all five offer and budget commands are hidden first. Only those that fit the
    ''' current row's links are then shown again.
    ''' </summary>
    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            With CType(sender, UI.Grid)
                .UiCommandManager1.Commands(cnABRIROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.False
                .UiCommandManager1.Commands(cnGENERAROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.False
                .UiCommandManager1.Commands(cnQUITAROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.False

                .UiCommandManager1.Commands(cnABRIROBRAPRESUP).Visible = Janus.Windows.UI.InheritableBoolean.False
                .UiCommandManager1.Commands(cnQUITAROBRAPRESUP).Visible = Janus.Windows.UI.InheritableBoolean.False

                ' A linked offer can be opened or removed, while Generar is offered only when
                ' there is no offer. For a row with an offer but no budget, only the two offer
                ' commands stay visible.
                If Length(.Value("IDOfertaComercial")) > 0 Then
                    .UiCommandManager1.Commands(cnABRIROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.True
                    .UiCommandManager1.Commands(cnQUITAROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    .UiCommandManager1.Commands(cnGENERAROFERTACOMERCIAL).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                ' Budgets have open and remove commands only. No generate command is shown for a
                ' row without a budget.
                If Length(.Value("IDPresup")) > 0 Then
                    .UiCommandManager1.Commands(cnABRIROBRAPRESUP).Visible = Janus.Windows.UI.InheritableBoolean.True
                    .UiCommandManager1.Commands(cnQUITAROBRAPRESUP).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End With
        End If
    End Sub

    Protected Overridable Sub GridOportunidadesActividad_GridOportunidades_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, UI.Grid)
            Dim ght As GridArea = .HitTest
            If ght = GridArea.Cell Or ght = (GridArea.Cell Or GridArea.DropDown) Then
                Dim col As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "Texto", "DescMotivo"
                            ' Both text columns use the notes editor, with the column caption
                            ' passed as the third argument. The value is written back only when it
                            ' differs ordinally.
                            Dim sResul As String = AbrirFormObservaciones(.Value(col.Key) & String.Empty, False, col.Caption)
                            If Not String.Equals(.Value(col.Key) & String.Empty, sResul & String.Empty) Then
                                .SetValue(col.Key, sResul)
                            End If
                        Case "IDOfertaComercial"
                            ' The offer search is limited by
                            ' oSearchOfertaComercial_SetPredefinedFilter to offers of the company
                            ' being edited.
                            oSearchOfertaComercial.Open()
                        Case "IDPresup"
                            oSearchObraPresup.Open()
                    End Select
                End If
            End If
        End With
    End Sub

    Protected Overridable Sub oSearchOfertaComercial_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs)
        ' Only offers that belong to the company currently shown on the screen are listed.
        e.Filter.Add(New StringFilterItem("IDEmpresa", CurrentRow.Item("IDEmpresa")))
    End Sub

End Class
