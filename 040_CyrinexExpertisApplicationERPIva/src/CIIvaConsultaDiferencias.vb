' Sets up a query screen over purchase or sales invoices that show differences against the invoice
' date or the last due date, and turns the user's criteria into a query filter. On load, the
' form's Name is read as a Guid and passed to
' FacturaCompraCabecera.EsOrigenCompraConsultaDiferencias. The result, kept in esCompra, picks the
' entity and views for the grid and the invoice-number pickers. Before each query, the dates are
' checked and filters are added. Clearing the filter returns both difference selectors to NONE.
Option Compare Text
Option Explicit On 
Option Strict Off

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIIvaConsultaDiferencias : Inherits CIMnto

#Region " Member | Atributes "

    ''' <summary>
    ''' True for purchase invoices and False for sales; it is set only in Load and used there to
    ''' choose entity and view names.
    ''' </summary>
    Private esCompra As Boolean

#End Region

#Region " Constructors and Destructors "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region

#Region " Form and Control events "

    Private Sub CIIvaConsultaDiferencias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The form's Name must be a Guid string; otherwise the constructor throws and the
            ' catch only shows the message, leaving the grid unconfigured.
            Dim oId As New System.Guid(Me.Name)
            Dim oFactura As New FacturaCompraCabecera

            esCompra = oFactura.EsOrigenCompraConsultaDiferencias(oId)

            Dim strEntity As String
            Dim strView As String
            If esCompra Then
                strEntity = "FacturaCompraCabecera"

                strView = "vCtlCIIvaCompraConsultaDiferencias"
            Else
                strEntity = "FacturaVentaCabecera"

                strView = "vCtlCIIvaVentaConsultaDiferencias"
            End If

            With Me.Grid
                .EntityName = strEntity
                .ViewName = strView
            End With

            With Me.fwiNFacturaDesde
                .EntityName = strEntity
                .PrimaryDataFields = "NFactura"
                .SecondaryDataFields = "NFactura"
                ' This view is overwritten just below, so the picker lists rows from the invoice
                ' header table.
                .ViewName = strView
                If esCompra Then
                    .ViewName = "tbFacturaCompraCabecera"
                Else
                    .ViewName = "tbFacturaVentaCabecera"
                End If
            End With

            With Me.fwiNFacturaHasta
                .EntityName = strEntity
                .PrimaryDataFields = "NFactura"
                .SecondaryDataFields = "NFactura"
                If esCompra Then
                    .ViewName = "tbFacturaCompraCabecera"
                Else
                    .ViewName = "tbFacturaVentaCabecera"
                End If
            End With

            fwiDifFechaFact.DataSource = EnumData.EnumView("enumboolean")
            fwiDifFechaUltimoVto.DataSource = EnumData.EnumView("enumboolean")

            ' NONE means no difference filter is applied until the user chooses YES or NO.
            fwiDifFechaFact.Value = BusinessEnum.enumBoolean.NONE
            fwiDifFechaUltimoVto.Value = BusinessEnum.enumBoolean.NONE
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CIIvaConsultaDiferencias_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' Order is checked only when both dates are filled in; one date or none goes straight
            ' on to the filters.
            If Not fwiFechaFacturaDesde.IsNullDate And Not fwiFechaFacturaHasta.IsNullDate Then
                If fwiFechaFacturaDesde.Value > fwiFechaFacturaHasta.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True

                    Return
                End If
            End If

            ' Invoice numbers use FilterType.String, so the range follows text order rather than
            ' numeric order.
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiNFacturaDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiNFacturaHasta.Text, FilterType.String)

            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaFacturaDesde.Value, FilterType.Date)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaFacturaHasta.Value, FilterType.Date)

            ' YES keeps rows with a non-zero difference. NO keeps rows where it is zero or null,
            ' joined with Or, so a missing difference counts as none. NONE adds nothing.
            If fwiDifFechaFact.Value = BusinessEnum.enumBoolean.YES Then
                e.Filter.Add("DifConFechaFactura", FilterOperator.NotEqual, 0, FilterType.Numeric)
            ElseIf fwiDifFechaFact.Value = BusinessEnum.enumBoolean.NO Then
                Dim oFilterUnion As New Filter(FilterUnionOperator.Or)
                oFilterUnion.Add("DifConFechaFactura", FilterOperator.Equal, 0, FilterType.Numeric)
                oFilterUnion.Add(New IsNullFilterItem("DifConFechaFactura", True))
                e.Filter.Add(oFilterUnion)
            End If

            ' Same three-way rule as above, applied to the last due date difference.
            If fwiDifFechaUltimoVto.Value = BusinessEnum.enumBoolean.YES Then
                e.Filter.Add("DifConFechaUltimoVto", FilterOperator.NotEqual, 0, FilterType.Numeric)
            ElseIf fwiDifFechaUltimoVto.Value = BusinessEnum.enumBoolean.NO Then
                Dim oFilterUnion As New Filter(FilterUnionOperator.Or)
                oFilterUnion.Add("DifConFechaUltimoVto", FilterOperator.Equal, 0, FilterType.Numeric)
                oFilterUnion.Add(New IsNullFilterItem("DifConFechaUltimoVto", True))
                e.Filter.Add(oFilterUnion)
            End If
        Catch ex As Exception
            ' Any error while building the filter cancels the query instead of running it with a
            ' partial filter.
            e.Cancel = True

            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub CIIvaConsultaDiferencias_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Restores the NONE state set in Load.
        fwiDifFechaFact.Value = BusinessEnum.enumBoolean.NONE
        fwiDifFechaUltimoVto.Value = BusinessEnum.enumBoolean.NONE
    End Sub

#End Region

End Class
