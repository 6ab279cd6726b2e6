' A selection dialog lists obras filtered by id, date range, type and state. The caller reads
' mIDObra once the form closes and checks blnCancel to know whether a row was accepted. The
' constructor fills the state lookups, the QueryExecuting handler builds the filter, and Aceptar
' stores the chosen id.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmObraPatron
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Holds the IDObra of the selected grid row and is set only when Aceptar finds a row.
    ''' </summary>
    Public mIDObra As Integer
    ''' <summary>
    ''' Starts True, so closing through Cancelar or the window box reports a cancellation.
    ''' </summary>
    Public blnCancel As Boolean = True

    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'Establecemos los valores para el campo estado
        EnumData.PopulateValueList("enumocEstado", Grid.Columns("Estado"))
        ' The same enum feeds both the grid's Estado column and the state filter box.
        fwiEstado.DataSource = New EnumData("enumocEstado")
    End Sub

    Private Sub frmObraPatron_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Hides these toolbar commands each time the form moves.
        Me.Toolbar.Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub frmObraPatron_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDObra", FilterOperator.Equal, fwiIdObra.Text, FilterType.String)
        ' Together with the next filter, this gives an inclusive FechaObra range from FwiFechaD to
        ' FwiFechaH.
        e.Filter.Add("FechaObra", FilterOperator.GreaterThanOrEqual, FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("FechaObra", FilterOperator.LessThanOrEqual, FwiFechaH.Text, FilterType.Date)
        e.Filter.Add("IDTipoObra", FilterOperator.Equal, fwiIDTipoObra.Text, FilterType.String)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.fwiEstado.Value, FilterType.Numeric)
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Grid.GetRow Is Nothing Then
            ExpertisApp.GenerateMessage("No ha seleccionado ninguna Obra.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
        Else
            blnCancel = False
            mIDObra = Grid.GetRow.Cells("IDObra").Value
        End If
        ' When no row is selected, blnCancel keeps its value and the form stays open so the user
        ' can pick one.
        If Not blnCancel Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
