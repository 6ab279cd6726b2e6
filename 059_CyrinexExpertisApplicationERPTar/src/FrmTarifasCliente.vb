' Assigns, removes or replaces a tariff for a group of customers picked from two tabbed grids:
' plain customers on one tab and customer-tariff rows on the other. On load, the form registers
' its toolbar and grid actions, clears the filters and replays a tab click so the commands and
' filter fields match the open tab. Each toolbar action checks its input with CheckData, builds a
' DatosClienteTarifa from the checked rows and the tariff in AdvTarifaM, and hands it to the
' matching Negocio.Tarifa routine through ExpertisApp.ExecuteTask. RefreshForm then unchecks both
' grids and reruns the query, and QueryExecuting chooses the grid and filters by tab key. Option
' Compare Text makes every string comparison here case-insensitive, including tab keys and the
' tariff match used when removing.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio.Tarifa

Public Class FrmTarifasCliente

#Region " Métodos Privados "

#Region " Métodos Toolbar "

    ''' <summary>
    ''' The caption strings also serve as command keys that Tab1_Click looks up to show or hide, so
    ''' renaming one here needs the same change there.
    ''' </summary>
    Protected Overridable Sub LoadToolBarActions()
        FormActions.Add("Asignar Tarifa a Clientes", AddressOf AsignarTarifaCliente, ExpertisApp.GetIcon("add2.ico"))
        FormActions.Add("Eliminar Tarifa a Clientes", AddressOf EliminarTarifaCliente, ExpertisApp.GetIcon("delete2.ico"))
        FormActions.Add("Sustituir Tarifa a Clientes", AddressOf SustituirTarifaCliente, ExpertisApp.GetIcon("replace2.ico"))
    End Sub

    Protected Overridable Sub AsignarTarifaCliente()
        Dim result As Boolean = CheckData()

        If result Then
            Dim idsCliente As List(Of String)
            ' Every checked customer is taken as is; CheckData has already ensured at least one
            ' row is checked on the current tab.
            idsCliente = (From lineaCliente In GridClientes.CheckedRecords Select CStr(lineaCliente("IDCliente"))).ToList

            If idsCliente.Count <> 0 Then
                Dim datosClienteTarifa As New DatosClienteTarifa(idsCliente, AdvTarifaM.Value)

                ExpertisApp.ExecuteTask(Of DatosClienteTarifa)(AddressOf Negocio.Tarifa.AsignarTarifaCliente, datosClienteTarifa)

                ExpertisApp.GenerateMessage("La tarifa ha sido Asignada a todos los Clientes seleccionados.")
            End If

            ' The grids are refreshed after any call that passed CheckData, even when no IDs were
            ' collected.
            RefreshForm()
        End If
    End Sub

    Protected Overridable Sub EliminarTarifaCliente()
        Dim result As Boolean = CheckData()

        If result Then
            Dim idsCliente As List(Of String)
            ' Only checked rows already holding the chosen tariff are kept. For example, checked
            ' rows with tariffs T1, T2 and T1, with T1 chosen, yield two customer IDs. The
            ' comparison ignores case because of Option Compare Text.
            idsCliente = (From lineaClienteTarifa In GridClienteTarifa.CheckedRecords Where lineaClienteTarifa("IDTarifa") = AdvTarifaM.Value Select CStr(lineaClienteTarifa("IDCliente"))).ToList

            If idsCliente.Count <> 0 Then
                Dim datosClienteTarifa As New DatosClienteTarifa(idsCliente, AdvTarifaM.Value)

                ExpertisApp.ExecuteTask(Of DatosClienteTarifa)(AddressOf Negocio.Tarifa.EliminarTarifaCliente, datosClienteTarifa)
                ExpertisApp.GenerateMessage("La tarifa ha sido eliminada a todos los Clientes seleccionados.")
            Else
                ExpertisApp.GenerateMessage("Los Clientes seleccionados no tienen la Tarifa seleccionada.")
            End If

            RefreshForm()
        End If

    End Sub

    Protected Overridable Sub SustituirTarifaCliente()
        Dim result As Boolean = CheckData()

        If result Then
            Dim idsClienteTarifa As List(Of String)
            ' Both lists come from the same checked rows in the same order, so their entries line
            ' up by position, each row's current tariff next to its customer. A customer checked
            ' on two rows appears twice. Unlike removal, no row is filtered out by tariff.
            idsClienteTarifa = (From lineaCliente In GridClienteTarifa.CheckedRecords Select CStr(lineaCliente("IDCliente"))).ToList

            Dim idsTarifa As List(Of String)
            idsTarifa = (From lineaCliente In GridClienteTarifa.CheckedRecords Select CStr(lineaCliente("IDTarifa"))).ToList

            If idsClienteTarifa.Count <> 0 Then
                ' The chosen tariff in AdvTarifaM travels alongside both lists, so the business
                ' routine sees the customers, the new tariff and each row's existing tariff.
                Dim datosClienteTarifa As New DatosClienteTarifa(idsClienteTarifa, AdvTarifaM.Value, idsTarifa)

                ExpertisApp.ExecuteTask(Of DatosClienteTarifa)(AddressOf Negocio.Tarifa.SustituirTarifaCliente, datosClienteTarifa)
                ExpertisApp.GenerateMessage("La tarifa ha sido sustituida a todos los Clientes seleccionados.")
            End If

            RefreshForm()
        End If


    End Sub

    ''' <summary>
    ''' Returns True only when a tariff is chosen and the grid on the open tab has at least one
    ''' checked row. Otherwise it shows a message and reaches End Function, returning the default
    ''' False.
    ''' </summary>
    Protected Overridable Function CheckData() As Boolean
        If Length(AdvTarifaM.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debes seleccionar una tarifa.")
        ElseIf (Tab1.SelectedTab.Key = UiTabClientes.Key AndAlso GridClientes.CheckedRecordsCount = 0) OrElse (Tab1.SelectedTab.Key = UiTabClientesTarifa.Key AndAlso GridClienteTarifa.CheckedRecordsCount = 0) Then
            ExpertisApp.GenerateMessage("Debes seleccionar algún Cliente.")
        Else
            Return True
        End If
    End Function

#End Region

#Region " Métodos Grid "

    Protected Overridable Sub LoadGridActions()
        GridClientes.Actions.Add("Ver Cliente", AddressOf AccionVerCliente, ExpertisApp.GetIcon("xClientes.ico"))
        GridClienteTarifa.Actions.Add("Ver Cliente", AddressOf VerClienteTarifa, ExpertisApp.GetIcon("xClientes.ico"))
        GridClienteTarifa.Actions.Add("Ver Tarifa", AddressOf AccionVerTarifa, ExpertisApp.GetIcon("xTarifas.ICO"))
    End Sub

    ''' <summary>
    ''' The view actions use the grid's current row, not its checked rows.
    ''' </summary>
    Protected Overridable Sub AccionVerCliente()
        TarifaGeneral.VerCliente(CStr(GridClientes.Value("IDCliente")))
    End Sub

    Protected Overridable Sub VerClienteTarifa()
        TarifaGeneral.VerCliente(CStr(GridClienteTarifa.Value("IDCliente")))
    End Sub

    Protected Overridable Sub AccionVerTarifa()
        TarifaGeneral.VerTarifa(CStr(GridClienteTarifa.Value("IDTarifa")))
    End Sub

#End Region

#Region " Métodos Form "

    ''' <summary>
    ''' AdvTarifaM is not reset here, so the chosen tariff survives a filter clear.
    ''' </summary>
    Protected Overridable Sub LoadInitFilterCriteria()
        advCliente.Value = String.Empty
        advTarifa.Value = String.Empty
        advZona.Value = String.Empty
        advMercado.Value = String.Empty
        advPais.Value = String.Empty
    End Sub

    ''' <summary>
    ''' Clearing the checks first stops a later action from reusing rows selected before the change.
    ''' The simulated click on the query button then reloads the data.
    ''' </summary>
    Protected Overridable Sub RefreshForm()
        GridClientes.UnCheckAllRecords()
        GridClienteTarifa.UnCheckAllRecords()

        ExecuteQuery.InvokeOnClick()
    End Sub

#End Region

#End Region

#Region " Métodos  "

    Protected Overridable Sub FrmTarifasCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The guard keeps the designer from running the toolbar command lookups and queries.
        If Not DesignMode Then
            LoadToolBarActions()
            LoadGridActions()
            LoadInitFilterCriteria()

            ' Called directly because no real click has happened yet, so the toolbar and filter
            ' fields start out matching the initially selected tab.
            Tab1_Click(Tab1, New EventArgs)
        End If
    End Sub

    Protected Overridable Sub FrmTarifasCliente_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Protected Overridable Sub FrmTarifasCliente_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Unchecking here also covers queries started by the user, so checked rows never outlive a
        ' reload.
        GridClientes.UnCheckAllRecords()
        GridClienteTarifa.UnCheckAllRecords()

        ' The tab key picks which grid receives the results and which filters apply: customer,
        ' country, zone and market on Principal, customer and tariff on Secundario.
        Select Case Tab1.SelectedTab.Key
            Case "Principal"
                SetCIPrimaryObject(GridClientes, False)
                e.Filter.Add("IDCliente", FilterOperator.Equal, advCliente.Value, FilterType.String)
                e.Filter.Add("IDPais", FilterOperator.Equal, advPais.Value, FilterType.String)
                e.Filter.Add("IDZona", FilterOperator.Equal, advZona.Value, FilterType.String)
                e.Filter.Add("IDMercado", FilterOperator.Equal, advMercado.Value, FilterType.String)
            Case "Secundario"
                SetCIPrimaryObject(GridClienteTarifa, False)
                e.Filter.Add("IDCliente", FilterOperator.Equal, advCliente.Value, FilterType.String)
                e.Filter.Add("IDTarifa", FilterOperator.Equal, advTarifa.Value, FilterType.String)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Shows only the actions that suit each tab's grid: assign on Principal, remove and replace on
    ''' Secundario. The filter fields are switched the same way, and then that tab's grid is
    ''' requeried.
    ''' </summary>
    Protected Overridable Sub Tab1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab1.Click
        Select Case Tab1.SelectedTab.Key
            Case "Principal"
                Toolbar.Commands("ExecuteActions").Commands("Asignar Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[True]
                Toolbar.Commands("ExecuteActions").Commands("Eliminar Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[False]
                Toolbar.Commands("ExecuteActions").Commands("Sustituir Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[False]

                lblTarifa2.Visible = False
                advTarifa.Visible = False

                lblZona.Visible = True
                advZona.Visible = True

                lblMercado.Visible = True
                advMercado.Visible = True

                lblPais.Visible = True
                advPais.Visible = True

                GridClientes.ReQuery()

            Case "Secundario"
                Toolbar.Commands("ExecuteActions").Commands("Asignar Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[False]
                Toolbar.Commands("ExecuteActions").Commands("Eliminar Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[True]
                Toolbar.Commands("ExecuteActions").Commands("Sustituir Tarifa a Clientes").Visible = Janus.Windows.UI.InheritableBoolean.[True]

                lblTarifa2.Visible = True
                advTarifa.Visible = True

                lblZona.Visible = False
                advZona.Visible = False

                lblMercado.Visible = False
                advMercado.Visible = False

                lblPais.Visible = False
                advPais.Visible = False

                GridClienteTarifa.ReQuery()
        End Select
    End Sub

    ''' <summary>
    ''' Toggles the filter panel each time the command is clicked.
    ''' </summary>
    Protected Overridable Sub ShowFilters1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilters1.Click
        If Panel1.Visible Then
            Panel1.Visible = False
        Else
            Panel1.Visible = True
        End If
    End Sub


End Class
