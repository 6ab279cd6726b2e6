' Maintenance form for seller records, where the program alias decides whether rows are flagged as
' "Vendedor" or "VendedorTPV". On load it applies the alias filter, fills the user combo and adds
' two toolbar actions that open related forms for the current row's IDOperario. New rows get the
' alias flag set, and the form's own search uses the same alias rule. The postal code, city,
' province and country fields fill each other from lookup selections. With Option Compare Text,
' the alias comparisons ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoVendedor
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' The steps run in this order: alias filter, user list, then toolbar actions.
    ''' </summary>
    Private Sub MntoOperario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadVendedores()
        LoadUsuarios()
        LoadToolbarActions()
    End Sub
#Region " Preparado del formulario "
    Private Sub LoadVendedores()

        Dim tf As Filter = New Filter

        ' Any alias other than these two adds nothing, so FilterCriteria is an empty Filter.
        Select Case ProgramInfo.Alias
            Case "VENDEDOR"
                tf.Add("Vendedor", FilterOperator.Equal, 1)
            Case "VENDEDORTPV"
                tf.Add("VendedorTPV", FilterOperator.Equal, 1)
        End Select
        FilterCriteria = tf
    End Sub

    Private Sub LoadUsuarios()
        Dim fltUsuarios As Filter

        fltUsuarios = New Filter()

        ' The Filter passed is empty, so no criteria are added here to the user query.
        cmbIDUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)( _
            AddressOf Business.General.DatosSistema.DevuelveUsuariosBD, fltUsuarios)
    End Sub
#End Region

#Region " Preparado del indice "
    Private Sub LoadToolbarActions()
        ' Both actions read CurrentRow when clicked, so they act on the selected seller.
        FormActions.Add("Abrir Objetivos Vendedor", AddressOf AccionAbrirObjetivosVendedor, ExpertisApp.GetIcon("moneybag_euro.ico"))
        AddSeparator()
        FormActions.Add("Abrir Calendario Vendedor", AddressOf AccionAbrirCalendarioVendedor, ExpertisApp.GetIcon("calendar.ico"))
    End Sub

    ''' <summary>
    ''' The seller's IDOperario is passed to the CALVEND form in the parameter table.
    ''' </summary>
    Private Sub AccionAbrirCalendarioVendedor()
        Dim pDatos As Hashtable

        pDatos = New Hashtable

        '' INICIO CASTELLANO    
        pDatos.Add("IDOperario", CurrentRow.Item("IDOperario"))
        '' FIN    

        ExpertisApp.OpenForm("CALVEND", Nothing, pDatos)
    End Sub

    Private Sub AccionAbrirObjetivosVendedor()
        Dim pDatos As Hashtable

        pDatos = New Hashtable

        '' INICIO CASTELLANO
        pDatos("IDOperario") = CurrentRow.Item("IDOperario")
        '' FIN
        If ExpertisApp.IsFormOpen("CICRMOBJETIVOS") Then ExpertisApp.CloseForm("CICRMOBJETIVOS")
        ' Because any open instance is closed first, the objectives form always opens fresh with
        ' this IDOperario.
        ExpertisApp.OpenForm("CICRMOBJETIVOS", Nothing, pDatos)
    End Sub
#End Region

#Region " ValidateRow "
    ''' <summary>
    ''' The flag matches the alias filter, so a new seller still meets the list's criteria once
    ''' saved.
    ''' </summary>
    Private Sub MntoVendedor_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        '' INICIO CASTELLANO
        Select Case ProgramInfo.Alias
            Case "VENDEDOR"
                CurrentRow.Item("Vendedor") = True
            Case "VENDEDORTPV"
                CurrentRow.Item("VendedorTPV") = True
        End Select
        '' FIN
    End Sub
#End Region

#Region " Métodos de Validación Postal-Country-Country.State-City "

    ''' <summary>
    ''' Only non-empty values from the first selected row overwrite fields. For example, a row with
    ''' IDPais filled and DescPoblacion blank updates the country and keeps the typed city.
    ''' </summary>
    Private Sub advCodPostal_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advCodPostal.SelectionChanged
        If Not e.Selected Is Nothing Then
            If Length(e.Selected.Rows(0).Item("IDPais")) > 0 Then
                advIDPais.Text = e.Selected.Rows(0).Item("IDPais")
            End If
            If Length(e.Selected.Rows(0).Item("DescProvincia")) > 0 Then
                txtProvincia.Text = e.Selected.Rows(0).Item("DescProvincia")
            End If
            If Length(e.Selected.Rows(0).Item("DescPoblacion")) > 0 Then
                advPoblacion.Text = e.Selected.Rows(0).Item("DescPoblacion")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A postal code search is limited to the entered country, if one is entered.
    ''' </summary>
    Private Sub advCodPostal_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCodPostal.SetPredefinedFilter
        If Length(advIDPais.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDPais", advIDPais.Text))
        End If
    End Sub

    ''' <summary>
    ''' Handled and not cancelled lets a postal code that is not in the list stay in the field.
    ''' </summary>
    Private Sub advCodPostal_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advCodPostal.NotInList
        e.Handled = True
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' A city search is narrowed by country and postal code, each only when filled.
    ''' </summary>
    Private Sub advPoblacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advPoblacion.SetPredefinedFilter
        If Length(advIDPais.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDPais", advIDPais.Text))
        If Length(advCodPostal.Text) > 0 Then e.Filter.Add(New StringFilterItem("CodPostal", advCodPostal.Text))
    End Sub

    ''' <summary>
    ''' Mirrors the postal code handler, filling postal code instead of city.
    ''' </summary>
    Private Sub advPoblacion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advPoblacion.SelectionChanged
        If Not e.Selected Is Nothing Then
            If Length(e.Selected.Rows(0).Item("IDPais")) > 0 Then
                advIDPais.Text = e.Selected.Rows(0).Item("IDPais")
            End If
            If Length(e.Selected.Rows(0).Item("CodPostal")) > 0 Then
                advCodPostal.Text = e.Selected.Rows(0).Item("CodPostal")
            End If
            If Length(e.Selected.Rows(0).Item("DescProvincia")) > 0 Then
                txtProvincia.Text = e.Selected.Rows(0).Item("DescProvincia")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets a city that is not in the list be kept.
    ''' </summary>
    Private Sub advPoblacion_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advPoblacion.NotInList
        e.Handled = True
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Ticket counters are limited to AlbaranVentaCabecera and invoice counters below to
    ''' FacturaVentaCabecera.
    ''' </summary>
    Private Sub AdvContadorTickets_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles AdvContadorTickets.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, "AlbaranVentaCabecera")
    End Sub

    Private Sub AdvContadorFacturas_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles AdvContadorFacturas.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, "FacturaVentaCabecera")
    End Sub

    ''' <summary>
    ''' The same alias rule as LoadVendedores, applied to this form's search filter.
    ''' </summary>
    Private Sub MntoVendedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        Select Case ProgramInfo.Alias
            Case "VENDEDOR"
                e.Filter.Add("Vendedor", FilterOperator.Equal, 1)
            Case "VENDEDORTPV"
                e.Filter.Add("VendedorTPV", FilterOperator.Equal, 1)
        End Select
    End Sub
#End Region
End Class
