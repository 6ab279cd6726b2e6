' Shows, in a modal grid, the due payments or collections of one bank account (or of every
' account) within a date window, totals their amounts, and tells the caller whether the user
' accepted. The caller uses AbrirDetalle, which stores its arguments in the fields, points the
' grid at the Pago or Cobro entity and its view, and sets the filter that ConstruirFilter builds
' before calling ShowDialog. On load, CalcularTotal sums the grid. The Accept and Cancel buttons
' write mDialogResult, and AbrirDetalle returns that field after the dialog closes.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatabaseHelper
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class frmDetalle
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private menOrigenDetalle As enumOrigenDetalle
    Private menDetalle As enumTipoDetalle

    Private mstrIdBancoPropio As String
    Private mdtmFechaDesde As DateTime
    Private mdtmFechaHasta As DateTime
    Private mstrCaption As String
    ''' <summary>
    ''' Result reported by AbrirDetalle, in place of ShowDialog's own return value. It stays
    ''' DialogResult.None if the form closes without either button.
    ''' </summary>
    Private mDialogResult As System.Windows.Forms.DialogResult

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            ' After saving, only the detail rows are reloaded.
            Return Engine.RequeryMode.RequeryDetailsOnly
        End Get
    End Property

    Public Function AbrirDetalle(ByVal enOrigenDetalle As enumOrigenDetalle, _
                                 ByVal enDetalle As enumTipoDetalle, _
                                 ByVal strIdBancoPropio As String, _
                                 ByVal dtmFechaDesde As DateTime, _
                                 ByVal dtmFechaHasta As DateTime, _
                                 ByVal strCaption As String) As System.Windows.Forms.DialogResult

        Try

            Me.menOrigenDetalle = enOrigenDetalle
            Me.menDetalle = enDetalle

            ' A missing bank id becomes empty, so ConstruirFilter adds no bank condition and rows
            ' for every account are shown.
            If IsNothing(strIdBancoPropio) Then
                Me.mstrIdBancoPropio = String.Empty
            Else
                Me.mstrIdBancoPropio = strIdBancoPropio
            End If
            Me.mdtmFechaDesde = dtmFechaDesde
            Me.mdtmFechaHasta = dtmFechaHasta
            Me.mstrCaption = strCaption

            Dim rBanco As DataTable = New BancoPropio().Filter()
            With Me.jngDetalle
                Dim rFilter As Filter
                Dim ViewName As String

                ' The bank column's dropdown lists every row that BancoPropio.Filter returns.
                .Columns("IDBancoPropio").DropDown.SetDataBinding(rBanco, String.Empty)

                Select Case Me.menOrigenDetalle

                    Case enumOrigenDetalle.edPago

                        Me.EntityName = "Pago"
                        Me.ViewName = "tbPago"
                        .EntityName = "Pago"
                        .PrimaryDataFields = "IDPago"
                        .SecondaryDataFields = "IDPago"

                        ViewName = "vCtlCITesoreriaPorBancoDetallePagos"
                        ' The same grid column holds the supplier name for payments and, below,
                        ' the customer name for collections.
                        .Columns("DescProveedor").Caption = "Proveedor"
                        .Columns("DescProveedor").DataMember = "DescProveedor"

                    Case enumOrigenDetalle.edCobro

                        Me.EntityName = "Cobro"
                        Me.ViewName = "tbCobro"
                        .EntityName = "Cobro"
                        .PrimaryDataFields = "IDCobro"
                        .SecondaryDataFields = "IDCobro"

                        ' The collection view depends on the detail kind. The remittance listing
                        ' uses its own view, and the two cash-flow screen kinds use the
                        ' collections view.
                        If Me.menDetalle = enumTipoDetalle.edResultadoListadoRemesa Then
                            ViewName = "vCtlCITesoreriaPorBancoDetalleRemesa"
                        ElseIf Me.menDetalle = enumTipoDetalle.edNumvtosPendientesAyerPantallaCacheFinanciero OrElse _
                               Me.menDetalle = enumTipoDetalle.edNumvtosVencidosHoyPantallaCacheFinanciero Then
                            ViewName = "vCtlCITesoreriaPorBancoDetalleCobros"
                        End If

                        .Columns("DescProveedor").Caption = "Cliente"
                        .Columns("DescProveedor").DataMember = "DescCliente"

                End Select

                ' Relaciones de entidades en función del origen del detalle
                .ViewName = ViewName
                ' Filtro
                rFilter = ConstruirFilter(Me.menDetalle, Me.mstrIdBancoPropio, Me.mdtmFechaDesde, Me.mdtmFechaHasta)
                .RelationMode = Engine.RelationMode.ForceAbsolutly
                .Filter = rFilter
            End With

            Me.Text = Me.mstrCaption
            Me.ShowDialog()

            AbrirDetalle = Me.mDialogResult

        Catch ex As Exception
            ' Any failure while setting up or showing the dialog is shown to the user and reported
            ' to the caller as Cancel.
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error, New Object() {})
            AbrirDetalle = DialogResult.Cancel
        End Try

    End Function

    ''' <summary>
    ''' Builds the grid filter. It adds an optional equality on the bank id and then date conditions
    ''' on FechaVencimiento that depend on the detail kind. Kinds not listed get the bank condition
    ''' only.
    ''' </summary>
    Public Function ConstruirFilter(ByVal enTipoDetalle As enumTipoDetalle, _
                                    ByVal strIdBancoPropio As String, _
                                    ByVal dtmFechaDesde As DateTime, _
                                    ByVal dtmFechaHasta As DateTime) As Filter
        Dim mf0 As Filter = New Filter

        If strIdBancoPropio <> String.Empty Then
            mf0.Add(New StringFilterItem("IDBancoPropio", FilterOperator.Equal, strIdBancoPropio))
        End If

        Select Case enTipoDetalle

            Case enumTipoDetalle.edNumvtosPendientesAyerPantallaCacheFinanciero, _
                enumTipoDetalle.edNumvtosPendientesAyerPantallaCajas
                ' Pending kinds keep only items due strictly before dtmFechaDesde, so items due on
                ' that date itself are left out.
                mf0.Add(New DateFilterItem("FechaVencimiento", FilterOperator.LessThan, dtmFechaDesde))

            Case enumTipoDetalle.edNumvtosVencidosHoyPantallaCacheFinanciero, _
                enumTipoDetalle.edNumvtosVencidosHoyPantallaCajas
                mf0.Add(New DateFilterItem("FechaVencimiento", FilterOperator.GreaterThanOrEqual, dtmFechaDesde))
                ' A DateTime compared with Nothing is compared with DateTime.MinValue. A caller
                ' that passes no upper date therefore gets an open-ended window, for example every
                ' item due on or after dtmFechaDesde.
                If dtmFechaHasta <> Nothing Then mf0.Add(New DateFilterItem("FechaVencimiento", FilterOperator.LessThanOrEqual, dtmFechaHasta))

            Case enumTipoDetalle.edResultadoListadoRemesa
                ' The remittance listing adds an IsNullFilterItem condition on IdRemesa, with the
                ' flag False, to the same date window.
                mf0.Add(New IsNullFilterItem("IdRemesa", False))
                mf0.Add(New DateFilterItem("FechaVencimiento", FilterOperator.GreaterThanOrEqual, dtmFechaDesde))
                If dtmFechaHasta <> Nothing Then mf0.Add(New DateFilterItem("FechaVencimiento", FilterOperator.LessThanOrEqual, dtmFechaHasta))
        End Select
        ConstruirFilter = mf0
    End Function

    Private Sub frmDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer also raises Load, and no grid data or currency lookup is wanted there.
        If Not Me.DesignMode Then
            Call CalcularTotal()
        End If
    End Sub

    Public Sub CalcularTotal()
        Dim tMonedaA As MonedaInfo
        ' Fetches the currency record through the application task runner. Its decimal count and
        ' abbreviation drive the total display.
        tMonedaA = Engine.UI.ExpertisApp.ExecuteTask(Of DateTime, MonedaInfo)(AddressOf Moneda.MonedaA, System.DateTime.MinValue)

        ' Sums ImpVencimientoA over the grid rows and rounds the result to the currency's amount
        ' decimals. For example, a sum of 10.005 with 2 decimals is passed to xRound as (10.005,
        ' 2).
        Me.fwiTotal.Value = Cyrinex.Expertis.Engine.Global.xRound(CDbl(Me.jngDetalle.GetTotal(Me.jngDetalle.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum)), tMonedaA.NDecimalesImporte)
        Me.fwiAbrevMoneda.Text = tMonedaA.Abreviatura
    End Sub

#Region " EVENTOS CONTROLES "

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.mDialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The result is set to OK before saving. If UpdateData throws, the Catch block resets
            ' it to Cancel and the form stays open.
            Me.mDialogResult = Windows.Forms.DialogResult.OK
            ' Saves pending grid changes. Only a successful save reaches Close, so the caller
            ' receives OK only after the data has been written.
            Me.UpdateData(True)

            Cursor.Current = Cursors.Default
            Me.Close()

        Catch ex As Exception
            Me.mDialogResult = Windows.Forms.DialogResult.Cancel
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error, New Object() {})
        End Try
    End Sub

#End Region

End Class
