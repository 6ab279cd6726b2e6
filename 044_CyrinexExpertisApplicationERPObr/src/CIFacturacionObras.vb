''' <summary>
''' The projects' invoicing (FACTOBRAS, opened by the projects screen's "Facturación" on its project):
''' the billing milestones not invoiced yet; "Facturar" invoices the ticked ones (078
''' PrcFacturacionHitosObra: one invoice per project, a line per milestone).
''' </summary>
Public Class CIFacturacionObras
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CIFacturacionObras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormActions.Add("Facturar", AddressOf Facturar, ExpertisApp.GetIcon("xFacturacionProyectos.ico"))
        LoadParams()
    End Sub

    ''' <summary>The project the screen is opened on (IDObra, NObra of the Hashtable): its milestones are queried at once.</summary>
    Private Sub LoadParams()
        If Not IsNothing(Me.Params) Then
            With CType(Me.Params, Hashtable)
                Me.advIDObra.Value = .Item("IDObra")
                Me.advIDObra.Text = .Item("NObra")
            End With
            Execute()
        End If
    End Sub

    Private Sub Facturar()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If ExpertisApp.GenerateMessage("Se procederá a la Facturación de los hitos seleccionados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then Exit Sub

        Dim ids As New List(Of Object)
        For Each dr As DataRow In Grid.CheckedRecords.Rows
            ids.Add(dr("IDVencimiento"))
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim result As Business.Negocio.ResultFacturacion = New DataEngine().RunProcess(GetType(Business.Obra.PrcFacturacionHitosObra), New Business.Obra.DataPrcFacturacionHitosObra(ids.ToArray))
        Me.Cursor = Cursors.Default
        TratarLog(result.Log, enumTipoDocumentoCreado.TipoFacturacion, True, True)
        Me.Grid.UnCheckAllRecords()
        Me.Execute()
    End Sub

    Private Sub CIFacturacionObras_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDObra", FilterOperator.Equal, advIDObra.Value, FilterType.Numeric)
    End Sub

End Class
