' Lets the user pick invoices from a filtered list and hands them back through DtListaFact. A
' caller may set DtListaFact before showing the form. On load the query runs, shaped by the
' QueryExecuting filters, and then any listed invoice whose IDFactura is in that table is checked.
' Accept replaces the table with the checked rows and closes with OK, while Cancel leaves it as it
' was.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class FrmListaFact

#Region " Declaraciones "


    Private DtFact As DataTable

    ''' <summary>
    ''' A table set before loading marks those invoices as preselected; after an OK close it holds
    ''' the checked records instead.
    ''' </summary>
    Public Property DtListaFact() As DataTable
        Get
            Return DtFact
        End Get
        Set(ByVal Value As DataTable)
            DtFact = Value
        End Set
    End Property

#End Region

#Region " Métodos privados "

    Private Sub ComprobarSeleccionados()
        ' With no table or an empty one, nothing gets preselected.
        If Not DtFact Is Nothing AndAlso DtFact.Rows.Count > 0 Then
            Dim intName As Integer = 0
            Dim dr As DataRow
            ' intName is the row's position in date-descending order, and that position is what
            ' CheckRecord receives; the third-newest invoice gets index 2.
            For Each dr In CType(Me.Grid.DataSource, DataTable).Select("", "FechaFactura DESC")
                Dim rows() As DataRow = DtFact.Select("IDFactura = " & dr("IDFactura"))
                If rows.Length > 0 Then
                    Grid.CheckRecord(intName)
                End If
                intName += 1
            Next
        End If
    End Sub

#End Region

#Region " Eventos "


    Private Sub FrmListaFact_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub FrmListaFact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Execute has to run first, because ComprobarSeleccionados reads Grid.DataSource.
        Me.Execute()
        ComprobarSeleccionados()
    End Sub

    Private Sub FrmListaFact_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        cbxFechaDesde.TextBox.Text = String.Empty
        cbxFechaHasta.TextBox.Text = String.Empty
        cbxFechaDesde.Value = Nothing
        cbxFechaHasta.Value = Nothing
    End Sub

    Private Sub FrmListaFact_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The invoice id and date bounds are inclusive on both ends, while the customer must match
        ' exactly.
        e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Value)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Value)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value)
        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' With nothing checked the dialog stays open and DtFact keeps its earlier value.
        If Me.Grid.CheckedRecordsCount > 0 Then
            Me.DtFact = Me.Grid.CheckedRecords
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe Seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
