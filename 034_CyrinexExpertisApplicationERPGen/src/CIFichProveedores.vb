' Query form for supplier records. On load, it fills the identity-document type lists and adds a
' grid action that opens the selected supplier. Each query reads the view vFichProveedores into
' the grid, filtered by the supplier, country, document-type and legal-representative NIF
' controls. Saving renames the grid's table to Proveedor and passes it to ActualizarDatosEntidad
' as a task. After a save or a cancel the query runs again.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIFichProveedores

#Region "Inicializaciones"

	Private Sub LoadEnums()
		' The grid column dropdown and the CmbDocIdent filter combo use the same enumTipoDocIdent
		' list, so a value picked in the filter matches the codes shown in the grid.
		Grid.Columns("TipoDocIdentidad").DropDown.SetDataBinding(EnumData.EnumView("enumTipoDocIdent"), Nothing)
		CmbDocIdent.DataSource = EnumData.EnumView("enumTipoDocIdent")
	End Sub

	Private Sub LoadGridActions()
		Grid.AddSeparator()
		Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
	End Sub


#End Region


#Region "Acciones"
	Private Sub AccionAbrirProveedor()
		' Opens the MPROV form only when the current row has a non-empty IDProveedor, filtered to
		' that one supplier.
		If (Length(Grid.GetValue("IDProveedor")) > 0) Then _
			ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
	End Sub

#End Region


#Region "Eventos del Formulario"

	Private Sub CIFichProveedores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		LoadEnums()
		LoadGridActions()

	End Sub

	Private Sub CIFichProveedores_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

		Dim objDataEng As New Engine.BE.DataEngine

		e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Value)
		e.Filter.Add("IDPais", FilterOperator.Equal, AdvPais.Value)
		e.Filter.Add("TipoDocIdentidad", FilterOperator.Equal, CmbDocIdent.Value)
		e.Filter.Add("NIFRepresentanteLegal", FilterOperator.Equal, TxtNIFRepresen.Text)

		Dim DtProv As DataTable = objDataEng.Filter("vFichProveedores", e.Filter.InnerFilter, Nothing, Nothing, False, False)
		' Edit events are bound on the same table that RecordUpdating later reads back from
		' Grid.DataSource and saves.
		BindEditEvents(DtProv)
		Grid.DataSource = DtProv

	End Sub

	Private Sub CIFichProveedores_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
		Dim DtProv As DataTable = Grid.DataSource
		Dim ObjFichero As New Business.Ficheros.FicherosModelo
		' The table read from the view is renamed to Proveedor before ActualizarDatosEntidad
		' receives it.
		DtProv.TableName = "Proveedor"
		ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Ficheros.FicherosModelo.ActualizarDatosEntidad, DtProv)
		' Running the query again replaces the grid's table with fresh rows from the view.
		Execute()
	End Sub

	Private Sub CIFichProveedores_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
		Execute()
	End Sub

#End Region

End Class
