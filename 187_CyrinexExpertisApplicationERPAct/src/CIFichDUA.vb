' A maintenance form for one purchase invoice. Choosing an invoice in the search box runs the
' query, which fills three grids with that invoice's header, lines and tax-base view rows. An edit
' in any grid marks the form as modifying. Saving writes lines, tax bases and then the header
' back, and reloading follows both a save and a cancel.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.ActualizacionesDirectas

Public Class CIFichDUA
    Inherits CIMnto

#Region "Constructor y Definiciones"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.AddToDFilterCommandVisible = False
    End Sub

#End Region

#Region "Métodos del Contenedor de Inversiones"

    Private Sub CIFichDUA_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' With no invoice chosen, only a message is shown and the grids keep their previous data.
        If Length(AdvFactura.Value) > 0 Then
            Grid.DataSource = (New FacturaCompraCabecera()).SelOnPrimaryKey(AdvFactura.Value)
            GrdFactCompLinea.DataSource = (New FacturaCompraLinea()).Filter(New FilterItem("IDFactura", FilterOperator.Equal, AdvFactura.Value), Nothing, Nothing)
            Dim dt As DataTable = (New DataEngine()).Filter("vFrmMntoFacturaCompraBasesImponibles", New FilterItem("IDFactura", FilterOperator.Equal, AdvFactura.Value), Nothing, Nothing, False, False)
            ' The rows are read from a view, so the table takes the name of the entity that saves
            ' it in RecordUpdated.
            dt.TableName = "FacturaCompraBaseImponible"
            GrdFactCompBI.DataSource = dt
            BindEditEvents(Grid.DataSource)
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar una factura a filtrar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub AdvFactura_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvFactura.SelectionChanged
        ' Clearing the selection does not requery.
        If Not e.Selected Is Nothing Then
            Execute()
        End If
    End Sub

    ''' <summary>
    ''' One handler covers all three grids, so an edit in any of them flags the form as having
    ''' pending changes.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated, GrdFactCompLinea.CellUpdated, GrdFactCompBI.CellUpdated
        RecordsState = RecordsState.Modifying
    End Sub

    Private Sub CIFichDUA_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Dim dtFacCC As DataTable = Me.Grid.DataSource
        Dim dtFacCL As DataTable = Me.GrdFactCompLinea.DataSource
        Dim dtFacCBI As DataTable = Me.GrdFactCompBI.DataSource
        Dim fact As New FacturaCompraCabecera
        Dim facL As New FacturaCompraLinea
        Dim facBI As New FacturaCompraBaseImponible
        ' Lines and tax bases are written before the header.
        facL.Update(dtFacCL)
        facBI.Update(dtFacCBI)
        fact.Update(dtFacCC)
        Me.RecordsState = RecordsState.DataSaved
        ' Reloading from the database needs AdvFactura to still hold the invoice.
        Execute()
    End Sub

    Private Sub CIFichDUA_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' Pending edits are discarded by reloading the same invoice.
        Execute()
    End Sub

#End Region

End Class
