' Lists records filtered by the form's search boxes and lets the user check rows and create a
' campaign work order for them. The form action opens a dialog that returns the work and a date
' range, and hands the checked rows to a business task. If the task reports no errors, the form
' offers to open the first generated order; in either case it then clears the checks and reruns
' the query. Grid actions open the related forms filtered by the current row, closing any open
' instance first.
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIGeneracionObraFinca

    ''' <summary>
    ''' Form keys passed to ExpertisApp to test, close and open the related forms.
    ''' </summary>
    Private Const CN_Fincas As String = "MntoFinca"
    Private Const CN_Obras As String = "GESTFINCAS"
    Private Const CN_ObraFincas As String = "OBRAFINCA"

    Private Sub BdgCIGeneracionObraFinca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormActions()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Adds one equality condition per search box. CFinca and CExplotacion take the advIDFinca and
    ''' advIDFincaPadre boxes, and IDTipoObra takes AdvIDObra.
    ''' </summary>
    Private Sub BdgCIGeneracionObraFinca_QueryExecuting(ByVal sender As System.Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("CFinca", FilterOperator.Equal, advIDFinca.Text)
        e.Filter.Add("CExplotacion", FilterOperator.Equal, advIDFincaPadre.Text)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, advIDMunicipio.Text)
        e.Filter.Add("IDpropietario", FilterOperator.Equal, advIDpropietario.Text)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, advIDVariedad.Text)
        e.Filter.Add("IDTipoViñedo", FilterOperator.Equal, advIDTipoViñedo.Text)
        e.Filter.Add("IDTipoObra", FilterOperator.Equal, AdvIDObra.Text)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZona.Text)
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir finca", New ActionProcedure(AddressOf AbrirFinca))
        Grid.Actions.Add("Abrir Obra", New ActionProcedure(AddressOf AbrirObra))
        Grid.Actions.Add("Abrir Obra Finca", New ActionProcedure(AddressOf AbrirObraFinca))
    End Sub

    Private Sub LoadFormActions()
        Me.FormActions.Add("Crear y asignar nueva Obra de Campaña", New ActionProcedure(AddressOf AsignarNuevaObra))
    End Sub

    Private Sub AsignarNuevaObra()
        ' With no checked rows it returns before the dialog is shown.
        If CheckedRecords Is Nothing OrElse CheckedRecords.Rows.Count = 0 Then Exit Sub
        Dim generacionObraFinca As New frmGeneracionObraFinca
        Dim result As GeneracionObraFincaInfo = generacionObraFinca.AbrirAltaObraCampaña
        ' A Nothing result means the dialog was closed without confirming.
        If result Is Nothing Then
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            GenerarObras(result)
        End If
    End Sub

    Private Sub GenerarObras(ByVal result As GeneracionObraFincaInfo)

        Dim t As DataTable = CheckedRecords

        ' The task takes the checked rows, the chosen work ID converted with CInt, and the
        ' FechaDesde–FechaHasta range.
        Dim sec As New Business.Bodega.BdgFinca.StGeneracionObrasCampaña(CheckedRecords, CInt(result.IDObra), result.FechaDesde, result.FechaHasta)
        Dim res As Business.Bodega.BdgFinca.StGeneracionObrasCampañaResult = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgFinca.StGeneracionObrasCampaña, Business.Bodega.BdgFinca.StGeneracionObrasCampañaResult)(AddressOf Business.Bodega.BdgFinca.GeneracionObrasCampaña, sec)

        ' Success needs an empty Errores array, and the first entry of NObra is the order offered
        ' for opening.
        If Not res Is Nothing AndAlso res.Errores.Length = 0 Then
            If ExpertisApp.GenerateMessage("El proceso ha terminado correctamente. ¿Desea abrir la primera obra generada?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                AbrirObraFinca(res.NObra(0))
            End If
        Else
            ExpertisApp.GenerateMessage("Se han producido errores en la generación: " & String.Join(", ", res.Errores))
        End If

        ' Runs after both outcomes, so the checks are cleared and the grid is reloaded from the
        ' query.
        UnCheckAllRecords()
        Me.ExecuteQuery.InvokeOnClick()
    End Sub

#Region "Apertura de menús"
    Private Sub AbrirFinca()
        With Grid
            If Length(.GetValue("IDFinca")) > 0 Then
                ' An already open instance is closed so the form reopens with this row's filter.
                If ExpertisApp.IsFormOpen(CN_Fincas) Then ExpertisApp.CloseForm(CN_Fincas)
                ExpertisApp.OpenForm(CN_Fincas, New GuidFilterItem("IDFinca", .GetValue("IDFinca")), Nothing, Nothing)
            End If
        End With
    End Sub

    Private Sub AbrirObra()
        If Length(Grid.GetValue("IDObra")) = 0 Then Exit Sub
        If ExpertisApp.IsFormOpen(CN_Obras) Then ExpertisApp.CloseForm(CN_Obras)
        ' Presence is tested on IDObra, but the form is filtered by the row's NObra text.
        ExpertisApp.OpenForm(CN_Obras, New StringFilterItem("NObra", FilterOperator.Equal, Grid.GetValue("NObra")), Nothing, Nothing)
    End Sub

    Private Sub AbrirObraFinca()
        ' Concatenating String.Empty turns a Nothing or DBNull cell into an empty string, which
        ' the overload below then rejects.
        AbrirObraFinca(Grid.GetValue("NObraCampaña") & String.Empty)
    End Sub

    ''' <summary>
    ''' Shared by the grid action and the prompt shown after generation. An empty number opens
    ''' nothing.
    ''' </summary>
    Private Sub AbrirObraFinca(ByVal strNObra As String)
        If Length(strNObra) = 0 Then Exit Sub
        If ExpertisApp.IsFormOpen(CN_ObraFincas) Then ExpertisApp.CloseForm(CN_ObraFincas)
        ExpertisApp.OpenForm(CN_ObraFincas, New StringFilterItem("NObra", FilterOperator.Equal, strNObra), Nothing, Nothing)
    End Sub
#End Region

End Class
