' Loads the eco-glass report for this maintenance form whenever a query runs, but only once both
' delivery-note date bounds are filled in. Date, zone, market and customer-type criteria go into
' one filter that is sent to the business task TratarEcoPuntoVerde. Article, family, subfamily and
' type criteria go into a second filter that is applied afterwards as a row filter on the returned
' table. The load runs through a progress form, and the result is bound to the grid.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CIEcoVidrio
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    ''' <summary>
    ''' Has the same signature as GetData, so the progress form can call it with the two filters in
    ''' that order.
    ''' </summary>
    Private Delegate Function LaunchGetData(ByVal FilFormBefore As Engine.Filter, ByVal FilFormAfter As Engine.Filter) As DataTable

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub QueryExecute()
        Dim FechaInformada As Integer
        ' The check uses the Text of both date boxes, while the filters below use their Value.
        If Length(cblFechaAlbaranDesde.Text) > 0 AndAlso Length(cblFechaAlbaranHasta.Text) > 0 Then
            FechaInformada = 1
        Else
            FechaInformada = 0
        End If

        ' An Integer is used as a condition here: 1 enters the load and 0 shows the warning.
        If FechaInformada Then
            Dim F1 As New Filter
            If Length(cblFechaAlbaranDesde.Value) > 0 Then
                F1.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, cblFechaAlbaranDesde.Value)
            End If
            If Length(cblFechaAlbaranHasta.Value) > 0 Then
                F1.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, cblFechaAlbaranHasta.Value)
            End If
            If Length(AdvZonaCliente.Value) > 0 Then
                F1.Add("IDZona", FilterOperator.Equal, AdvZonaCliente.Value)
            End If
            If Length(AdvMercadoCliente.Value) > 0 Then
                F1.Add("IDMercado", FilterOperator.Equal, AdvMercadoCliente.Value)
            End If
            If Length(AdvTipoCliente.Value) > 0 Then
                F1.Add("IDTipoCliente", FilterOperator.Equal, AdvTipoCliente.Value)
            End If
            Dim F2 As New Filter
            If Length(AdvArticulo.Value) > 0 Then
                F2.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
            End If
            If Length(AdvFamilia.Value) > 0 Then
                F2.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value)
            End If
            If Length(AdvSubFamilia.Value) > 0 Then
                F2.Add("IDSubfamilia", FilterOperator.Equal, AdvSubFamilia.Value)
            End If
            If Length(AdvTipo.Value) > 0 Then
                F2.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim Title As String = "Cargando datos, el proceso tardará unos minutos."
            Dim SubTitle As String = "Cargando Datos..."
            Dim GetData As New LaunchGetData(AddressOf Me.GetData)
            Dim frmProgreso As New CommonClasses.FrmProgresoProceso
            ' The object array is passed positionally, so F1 becomes FilFormBefore and F2 becomes
            ' FilFormAfter.
            Dim DT As DataTable = frmProgreso.Start(GetData, New Object() {F1, F2}, Title, SubTitle)
            Me.Grid.DataSource = DT
            ' Runs after DataSource is set so that the edit events attach to the table now shown.
            Me.BindEditEvents(DT)
            Me.Cursor = Cursors.Default
        Else
            ' The grid keeps its previous data.
            ExpertisApp.GenerateMessage("Los campos Fecha Desde y Fecha Hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Function GetData(ByVal FilFormBefore As Engine.Filter, ByVal FilFormAfter As Engine.Filter) As DataTable
        Dim Dt As DataTable = ExpertisApp.ExecuteTask(Of Engine.Filter, DataTable)(AddressOf Business.Negocio.Articulo.TratarEcoPuntoVerde, FilFormBefore)
        If FilFormAfter.Count > 0 Then
            ' This filters the DefaultView that the grid displays, not the table rows, using
            ' ADO.NET expression syntax.
            Dt.DefaultView.RowFilter = FilFormAfter.Compose(New Engine.AdoFilterComposer)
        End If
        Return Dt
    End Function

    Private Sub CIEcoVidrio_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        QueryExecute()
    End Sub
End Class
