' Shows rows from the vFichClientes view in a grid where they can be filtered, edited and saved.
' On load, the document-type and electronic-invoice columns and the document-type combo are bound
' to enum lists, and a grid action is added that opens MCLIENTE for the selected row. Each query
' turns the client, country, document-type and legal-representative inputs into equality filters
' and binds the grid to a fresh table. Saving passes that grid table to
' FicherosModelo.ActualizarDatosEntidad and then re-runs the query, while cancelling only re-runs
' it.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Ficheros

Public Class CIFichClientes

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Métodos"


    Private Sub LoadEnums()
        CType(CType(Me.Grid.Columns("TipoDocIdentidad"), Janus.Windows.GridEX.GridEXColumn).DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(EnumData.EnumView("enumTipoDocIdent"), Nothing)
        Me.CmbDocIdent.DataSource = EnumData.EnumView("enumTipoDocIdent")
        CType(CType(Me.Grid.Columns("FacturaElectronica"), Janus.Windows.GridEX.GridEXColumn).DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(EnumData.EnumView("enumPermisoFactElec"), Nothing)
    End Sub
    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()

        Me.Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))
    End Sub
    Private Sub AccionAbrirCliente()
        ' Does nothing when the current row has no IDCliente, so MCLIENTE is never opened with an
        ' empty filter.
        If Length(Me.Grid.GetValue("IDCliente")) > 0 Then
            ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")))
        End If
    End Sub
#End Region

#Region "Eventos del formulario"

    Private Sub CIFichClientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadEnums()

        LoadGridActions()

    End Sub
    Private Sub CIFichClientes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value)
        e.Filter.Add("IDPais", FilterOperator.Equal, Me.AdvPais.Value)
        e.Filter.Add("TipoDocIdentidad", FilterOperator.Equal, Me.CmbDocIdent.Value)
        e.Filter.Add("NIFRepresentanteLegal", FilterOperator.Equal, Me.TxtNIFRepresen.Text)

        Dim objdte As New DataEngine
        ' A new table replaces the grid's source on every query, so unsaved edits are dropped
        ' whenever the query runs again.
        Dim dt As DataTable = objdte.Filter("vFichClientes", e.Filter.InnerFilter)
        Me.BindEditEvents(dt)
        Me.Grid.DataSource = dt
    End Sub
    Private Sub CIFichClientes_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim dtClientes As DataTable = CType(Me.Grid.DataSource, DataTable)
        Dim objFC As New FicherosModelo
        ' The whole grid table, not just the current record, goes to the task under the name
        ' Cliente.
        dtClientes.TableName = "Cliente"
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FicherosModelo.ActualizarDatosEntidad, dtClientes)
        ' Reloading afterwards makes the grid show what the view now returns.
        Me.Execute()
    End Sub
    Private Sub CIFichClientes_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        Me.Execute()
    End Sub
#End Region

End Class
