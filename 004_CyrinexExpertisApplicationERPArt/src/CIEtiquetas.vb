' Lists articles filtered by article, type and family, and prints labels for the rows the user
' checks, with one label per unit of each row's CantidadMarca1. On load, the form registers a
' print action and a grid action that opens the selected article. Printing asks for a starting
' position, pads the label table with blank rows up to that position, adds the labels, opens the
' "ETS" report on that table, then unchecks every row and reruns the query. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Etiquetas
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIEtiquetas
    Inherits CIMnto
#Region "Constructores"

    'Constructor
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Acciones"
    Private Sub LoadFormActions()
        Me.FormActions.Add("Imprimir Etiquetas", New ActionProcedure(AddressOf ImprimirEtiquetas), ExpertisApp.GetIcon("printer_information.ico", Nothing))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Abre el Articulo seleccionado
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Imprimir las etiquetas seleccionadas
    ''' </summary>
    Private Sub ImprimirEtiquetas()
        ' Vamos a imprimir unicamente las etiquetas seleccionadas 
        Dim drCheck As DataTable = Me.Grid.CheckedRecords
        ' The position dialog is shown only when at least one row is checked; otherwise the
        ' message below is shown and nothing is printed.
        If Not drCheck Is Nothing AndAlso drCheck.Rows.Count > 0 Then
            Dim frm As New frmPosicionEtiqueta8
            If frm.ShowDialog() = DialogResult.OK Then
                ' preparar las etiquetas
                ' Sabremos el número de etiquetas en la primera fila
                Dim intPosition As Integer = frm.Posicion
                ' The table is built empty each time and filled by hand, so its column names must
                ' match what the loops below assign.
                Dim dt As DataTable = NewDatatableEtiquetas8()

                ' Insertamos las que  no va a utilizar
                For i As Integer = 0 To intPosition - 1
                    Dim rw As DataRow = dt.NewRow
                    rw("Vacio") = 1
                    dt.Rows.Add(rw)
                Next
                'Por cada línea seleccionada
                For Each dtRowCheck As DataRow In drCheck.Select
                    'Por cada etiqieta que hay que imprimir
                    For intNumEtiquetas As Integer = dtRowCheck("CantidadMarca1") To 1 Step -1
                        Dim rw As DataRow = dt.NewRow
                        ' IDAlbaran receives the loop counter, not a delivery number, and is
                        ' stored as text.
                        rw("IDAlbaran") = intNumEtiquetas
                        rw("IDCliente") = String.Empty
                        rw("DescCliente") = String.Empty
                        rw("IDArticulo") = dtRowCheck("IDArticulo")
                        rw("DescArticulo") = dtRowCheck("DescArticulo")
                        rw("RefCliente") = String.Empty
                        rw("DescRefCliente") = String.Empty
                        rw("CantidadET") = 1
                        rw("Lote") = String.Empty
                        rw("FechaAlbaran") = Today.Date
                        rw("Vacio") = 0
                        dt.Rows.Add(rw)
                    Next
                Next

                ' The table always exists at this point. It is empty only when the position is 0
                ' and no checked row adds a label.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim rptEtiquetas As New Report("ETS")
                    rptEtiquetas.ExportOptions.PromptUser = True
                    rptEtiquetas.DataSource = dt
                    ExpertisApp.OpenReport(rptEtiquetas)
                End If
                'Desmarcamos todos los registros.
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    ''' <summary>
    ''' Para imprimir etiquetas de 8 posición
    ''' </summary>
    Private Function NewDatatableEtiquetas8() As DataTable
        ' Vacio is the only Integer column and marks padding rows (1) versus labels (0).
        ' CantidadET is a Double and is always 1 here.
        Dim dtEtiquetas8 As New DataTable
        With dtEtiquetas8
            .Columns.Add("IDAlbaran", GetType(String))
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("FechaAlbaran", GetType(Date))
            .Columns.Add("Vacio", GetType(Integer))
        End With
        Return dtEtiquetas8
    End Function

#End Region

#Region "Eventos de los controles"

    Private Sub CIEtiquetas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ULblDescArticulo.Text = String.Empty
        ULblDescTipo.Text = String.Empty
        ULblDescFamilia.Text = String.Empty
    End Sub

    Private Sub CIEtiquetas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormActions()
        Me.LoadGridActions()
    End Sub

    Private Sub CIEtiquetas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each filter takes its value straight from the matching search control on the form.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value)
    End Sub

    Private Sub CIEtiquetas_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        ' Whenever the records state changes, it is set back to Editing.
        If Me.RecordsState <> RecordsState.Editing Then
            Me.RecordsState = RecordsState.Editing
        End If
    End Sub

    Private Sub Grid_CheckingRecord(ByVal sender As System.Object, ByVal e As CheckingEventArgs) Handles Grid.CheckingRecord
        ' OrElse makes the comparison with 0 run only when the cell has content. An empty or zero
        ' quantity is raised to 1 on checking, so every checked row prints at least one label.
        If Length(e.Row.DataRow("CantidadMarca1")) = 0 OrElse e.Row.DataRow("CantidadMarca1") = 0 Then
            e.Row.DataRow("CantidadMarca1") = 1
            ' The value is written to both the bound DataRow and the grid cell.
            Grid.SetValue("CantidadMarca1", 1)
        End If
    End Sub
#End Region

End Class
