' Shows, per customer and article, how much was invoiced against how much was claimed in internal
' incidents, together with the claimed share in parts per million. Loading the form fills the
' month combos and registers a grid action. Each query event builds two filter strings in step
' from the same controls, fetches an invoice table and a claim table with them, and merges the
' claim figures into the invoice rows. The merged table is then bound to the grid. Clearing
' filters resets every filter control and both description labels.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Engine.Grid.Utils


Public Class CIPPMClienteArticulo
    Inherits CIMnto


#Region "Propiedades"
#End Region

#Region "Contructores"
#End Region

#Region "Carga de datos"
    ''' <summary>
    ''' Adds the three result columns to the invoice table and fills them row by row in place, then
    ''' returns that same table instance. Each invoice row is matched to claim rows with the same
    ''' IDCliente and IDArticulo. Rows with no match keep zeros in all three columns.
    ''' </summary>
    Private Function UnirDataTables(ByVal dtFacturas As DataTable, ByVal dtReclamacion As DataTable) As DataTable
        dtFacturas.Columns.Add("CantidadReclamada", GetType(Double))
        dtFacturas.Columns.Add("Diferencia", GetType(Double))
        dtFacturas.Columns.Add("PPM", GetType(Long))

        If Not dtFacturas Is Nothing AndAlso _
            dtFacturas.Rows.Count > 0 Then
            For Each dr As DataRow In dtFacturas.Rows
                dr("CantidadReclamada") = 0
                dr("Diferencia") = 0
                dr("PPM") = 0
                ' The claim table's DefaultView is reused on each pass, and the new RowFilter
                ' replaces the previous one. Only the first matching claim row is read.
                Dim dv As New DataView()
                dv = dtReclamacion.DefaultView
                ' Single quotes are doubled so that identifiers containing quotes stay valid
                ' literals in the filter expression.
                dv.RowFilter = "IDcliente= '" & (dr("IDCliente") & String.Empty).Replace("'", "''") & "' and IDarticulo= '" & (dr("IDArticulo") & String.Empty).Replace("'", "''") & "'"
                If dv.Count > 0 Then
                    dr("CantidadReclamada") = dv.Item(0).Item("CantidadReclamada")
                    If IsDBNull(dr("CantidadFacturada")) Then
                        dr("Diferencia") = 0
                    Else
                        ' Example: 500 invoiced and 2 claimed gives a difference of 498.
                        dr("Diferencia") = dr("CantidadFacturada") - dv.Item(0).Item("CantidadReclamada")
                    End If
                    ' A null or zero invoiced quantity gives PPM 0, which avoids dividing by zero.
                    If IsDBNull(dr("CantidadFacturada")) OrElse dr("CantidadFacturada") = 0 Then
                        dr("PPM") = 0
                    Else
                        ' Example: 2 claimed out of 500 invoiced gives 2 × 1,000,000 / 500 = 4000,
                        ' which is stored in the Long column.
                        dr("PPM") = (dv.Item(0).Item("CantidadReclamada") * 1000000) / dr("CantidadFacturada")
                    End If
                End If
            Next
        End If
        UnirDataTables = dtFacturas
    End Function
    ''' <summary>
    ''' Rellena los combos del formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDatos()
        Me.CmbMesDesde.DataSource = EnumData.GetEnum("enumcaMesAño")
        Me.CmbMesHasta.DataSource = EnumData.GetEnum("enumcaMesAño")

    End Sub

    ''' <summary>
    ''' Funcion que construye los filtros por cada tipo incidencia, facturas y reclamaciones
    ''' y que al final los une y pinta los datos obtenidos en el grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AplicarFiltros()
        Dim dtFacturas As DataTable
        Dim dtReclamacion As DataTable
        Dim dtUnido As DataTable
        Dim strFiltroFacturas As String = String.Empty
        Dim strFiltroReclamos As String = String.Empty

        ' Both filter strings grow in parallel, one using invoice table columns and one using
        ' incidence table columns. " AND " is added only when a string already holds a condition,
        ' so no condition starts with a connector. If no control is filled, both filters stay
        ' empty.
        If Length(Me.AdvArticulo.Value) > 0 Then
            strFiltroFacturas = "tbFacturaVentaLinea.IDArticulo = '" & CStr(AdvArticulo.Value).Replace("'", "''") & "'"
            strFiltroReclamos = "tbIncidenciaInterna.IDArticulo = '" & CStr(AdvArticulo.Value).Replace("'", "''") & "'"
        End If

        If Length(Me.AdvCliente.Value) > 0 Then

            If Length(strFiltroFacturas & String.Empty) > 0 Then strFiltroFacturas &= " AND "
            If Length(strFiltroReclamos & String.Empty) > 0 Then strFiltroReclamos &= " AND "

            strFiltroFacturas &= " tbFacturaVentaCabecera.IDCliente = '" & CStr(AdvCliente.Value).Replace("'", "''") & "'"
            strFiltroReclamos &= " tbIncidenciaInterna.IDCliente = '" & CStr(AdvCliente.Value).Replace("'", "''") & "'"
        End If

        If Length(Me.CmbMesDesde.Value) > 0 Then

            If Length(strFiltroFacturas & String.Empty) > 0 Then strFiltroFacturas &= " AND "
            If Length(strFiltroReclamos & String.Empty) > 0 Then strFiltroReclamos &= " AND "

            ' The month value comes from the month enum combo and is appended as a bare number,
            ' without quotes.
            strFiltroFacturas &= "MONTH(tbFacturaVentaCabecera.FechaFactura)>= " & CmbMesDesde.Value
            strFiltroReclamos &= "MONTH(tbIncidenciaInterna.FechaIncidencia)>= " & CmbMesDesde.Value
        End If
        If Length(Me.CmbMesHasta.Value) > 0 Then
            If Length(strFiltroFacturas & String.Empty) > 0 Then strFiltroFacturas &= " AND "
            If Length(strFiltroReclamos & String.Empty) > 0 Then strFiltroReclamos &= " AND "

            strFiltroFacturas &= "MONTH(tbFacturaVentaCabecera.FechaFactura)<= " & CmbMesHasta.Value
            strFiltroReclamos &= "MONTH(tbIncidenciaInterna.FechaIncidencia)<= " & CmbMesHasta.Value
        End If
        If Length(Me.TxtAño.Text) > 0 Then

            If Length(strFiltroFacturas & String.Empty) > 0 Then strFiltroFacturas &= " AND "
            If Length(strFiltroReclamos & String.Empty) > 0 Then strFiltroReclamos &= " AND "

            ' Val turns non-numeric text into 0, which then becomes the year condition.
            strFiltroFacturas &= "year(tbFacturaVentaCabecera.FechaFactura)= " & Val(TxtAño.Text)
            strFiltroReclamos &= "year(tbIncidenciaInterna.FechaIncidencia)= " & Val(TxtAño.Text)
        End If
        ' The two tables come back independently. Claims for a customer and article pair that has
        ' no invoice row in the result never appear in the grid.
        dtFacturas = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf IncidenciaInterna.ObtenerdtFactura, strFiltroFacturas)
        dtReclamacion = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf IncidenciaInterna.ObtenerdtReclam, strFiltroReclamos)
        dtUnido = UnirDataTables(dtFacturas, dtReclamacion)
        Me.Grid.DataSource = dtUnido
        ' Hooks edit events to the newly bound table, because each query replaces the grid's
        ' DataSource.
        BindEditEvents(dtUnido)


    End Sub
    ''' <summary>
    ''' Limpiado de filtros para las búsquedas.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LimpiarFiltros()

        ' Both Text and Value are cleared so that no stale value survives into the next
        ' AplicarFiltros run.
        Me.AdvArticulo.Text = String.Empty
        Me.AdvArticulo.Value = Nothing
        Me.AdvCliente.Text = String.Empty
        Me.AdvCliente.Value = Nothing
        Me.CmbMesDesde.Value = Nothing
        Me.CmbMesDesde.Text = String.Empty
        Me.CmbMesHasta.Value = Nothing
        Me.CmbMesHasta.Text = String.Empty
        Me.TxtAño.Text = String.Empty
        Me.ULblDescArticulo.Text = String.Empty
        Me.ULblDescCliente.Text = String.Empty


    End Sub


    ''' <summary>
    ''' Procedimiento de carga de acciones asociadas al grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGridActions()
        ' Registers the grid action that opens the customer form for the selected row.
        Me.Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)

    End Sub

#End Region

#Region "Procedimientos de acciones grid"
    ''' <summary>
    ''' Abre el formulario de Clientes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionAbrirCliente()
        ' An already open customer form is closed first, so it reopens filtered on the current
        ' row's IDCliente.
        If ExpertisApp.IsFormOpen("MCLIENTE") Then ExpertisApp.CloseForm("MCLIENTE")
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

#End Region

#Region "Eventos"

#Region "Eventos de formualario"

    Private Sub CIPPMClienteArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
        LoadGridActions()

    End Sub
    Private Sub CIPPMClienteArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each query event rebuilds the filters from the current control values and reloads the
        ' grid.
        AplicarFiltros()
    End Sub


    Private Sub CIPPMClienteArticulo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing

        LimpiarFiltros()
    End Sub
#End Region

#End Region


End Class
