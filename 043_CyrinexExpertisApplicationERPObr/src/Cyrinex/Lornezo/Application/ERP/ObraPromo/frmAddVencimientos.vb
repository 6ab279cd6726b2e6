' Lets the user enter billing cadence lines for one local of an obra and then generates billing
' milestones from them. A caller passes the obra, local, payment and client data to
' AbrirAddVencimientos, which stores what generation needs, sets grid defaults and a filter, and
' opens the dialog modally. Each grid edit is saved at once, and the business layer is given the
' grid rows and the work amount while it computes. The generate button reads the local's saved
' records, packs them with the stored client, bank and VAT data, runs GenerarVencimientos as a
' task and then closes the dialog.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.ObraPromo
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses
Imports Cyrinex.Lornezo.Engine.BE

Namespace Global.Cyrinex.Lornezo.Application.ERP.ObraPromo
Public Class frmAddVencimientos

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        GridCadencia.RelationMode = RelationMode.Parent
    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.No
        End Get
    End Property

    Private mIDFormaPago As String
    Private mIDCliente As String

    Private mIDTipoIVA As String
    Private mIDClienteBanco As Integer

    Private mIDLocal As Integer
    ''' <summary>
    ''' Caller's existing milestones table. It is only read to decide whether to warn about rows
    ''' already invoiced.
    ''' </summary>
    Private mdtGridVtos As DataTable

    ''' <summary>
    ''' The fields and grid setup are always applied. The dialog only opens when IDLocal is
    ''' positive; otherwise the call returns without showing anything.
    ''' </summary>
    Public Sub AbrirAddVencimientos(ByVal IDObra As Integer, ByVal NObra As String, ByVal IDLocal As Integer, ByVal IDTipoLocal As Integer, ByVal dblImporte As Double, ByVal DescTrabajo As String, ByVal IDFormaPago As String, ByVal IDCliente As String, ByVal IDClienteBanco As Integer, ByVal IDTipoIVA As String, ByVal dtGridVtos As DataTable)
        Me.mIDLocal = IDLocal
        Me.mIDFormaPago = IDFormaPago
        Me.mIDCliente = IDCliente
        Me.mIDClienteBanco = IDClienteBanco
        Me.mIDTipoIVA = IDTipoIVA
        Me.mdtGridVtos = dtGridVtos

        Me.txtNObra.Text = NObra
        Me.txtIDClaseLocal.Text = IDTipoLocal
        Me.txtImporteTrabajo.Value = dblImporte

        With Me.GridCadencia
            .EntityName = "ObraPromoVencimiento"
            .ViewName = "vObraPromoFrmGenerarVtos"

            .Columns("IDObra").DefaultValue = IDObra
            .Columns("IDLocal").DefaultValue = IDLocal
            .Columns("IDTipoLocal").DefaultValue = IDTipoLocal
            ' The payment method default is set only for a non-empty ID, so new rows otherwise
            ' keep the column's own default.
            If Engine.Length(IDFormaPago) > 0 Then .Columns("IDFormaPago").DefaultValue = IDFormaPago
            .Columns("TipoCadencia").DefaultValue = 2
            .Columns("TipoFactura").DefaultValue = 0
            .Columns("Cadencia").DefaultValue = 1
            ' The grid shows only this local's rows with TipoVencimiento 5, the same value the
            ' advanced search filter in GridCadencia_AdvSearchSetPredefinedFilter adds.
            Dim f As New Engine.Filter
            f.Add(New NumberFilterItem("IDLocal", IDLocal))
            f.Add(New NumberFilterItem("TipoVencimiento", 5))
            .Filter = f
        End With

        If IDLocal > 0 Then
            Me.ShowDialog()
        End If

    End Sub

#End Region


    Private Sub frmAddVencimientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the two combo columns whose numeric defaults are set in AbrirAddVencimientos, so
        ' those values show as list entries.
        Cyrinex.Lornezo.Engine.UI.EnumData.PopulateValueList("enumottfCadencia", Me.GridCadencia.Columns("TipoCadencia"))
        Cyrinex.Lornezo.Engine.UI.EnumData.PopulateValueList("enumoptvTipoFactura", Me.GridCadencia.Columns("TipoFactura"))

    End Sub

    Private Sub cmbGeneraHitos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGeneraHitos.Click
        ' Generation needs at least one cadence line; an empty grid only produces a warning.
        If Me.GridCadencia.RowCount > 0 Then
            Dim msg As String
            msg = Engine.UI.LornezoApp.Traslate("El proceso generará los nuevos Hitos de Facturación. ¿Desea continuar?.")

            If Not IsNothing(Me.mdtGridVtos) AndAlso Me.mdtGridVtos.Rows.Count > 0 Then
                Dim dv As DataView = Me.mdtGridVtos.DefaultView
                ' The filter is set on the caller table's DefaultView, so it remains on that view
                ' after this handler.
                dv.RowFilter = "Facturado=1"
                If dv.Count > 0 Then
                    msg = Engine.UI.LornezoApp.Traslate("Existen Hitos de Facturación facturados. Recuerde que se pueden generar Hitos de Facturación que ya han sido generados. Dichos Hitos deberá eliminarlos manualmente. ¿Desea continuar?.")
                End If
            End If

            If Engine.UI.LornezoApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                Dim be As New DataEngine
                Dim RSVencimientos As DataTable
                ' Records are read through the data layer by IDLocal rather than from the grid.
                ' This relies on every grid edit having been saved by UpdateData.
                RSVencimientos = be.Filter("vFrmObraPromoVencimiento", New NumberFilterItem("IDLocal", Me.mIDLocal), )

                Dim datosGeneracionVtos As New Cyrinex.Lornezo.Business.Obra.GenerarVencimientos.datosGeneracionVtos(RSVencimientos, Me.mIDTipoIVA, Me.mIDCliente, Me.mIDClienteBanco)

                Cyrinex.Lornezo.Engine.UI.LornezoApp.ExecuteTask(Of Cyrinex.Lornezo.Business.Obra.GenerarVencimientos.datosGeneracionVtos)(AddressOf Cyrinex.Lornezo.Business.Obra.GenerarVencimientos.GenerarVencimientos, datosGeneracionVtos)

                Me.Cursor = Cursors.Default

                Engine.UI.LornezoApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Else
            Engine.UI.LornezoApp.GenerateMessage("No hay lineas de cadencia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub frmAddVencimientos_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Lornezo.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling

        ' The context is cleared on every call, so the grid rows and work amount reach only calls
        ' for the grid's entity.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case GridCadencia.EntityName
                e.Data.Context("RSImporteCadencia") = Me.GridCadencia.DataSource
                e.Data.Context("ImpVentaA") = Me.txtImporteTrabajo.Value
        End Select

    End Sub

    Private Sub GridCadencia_RecordAdded_Updated_Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCadencia.RecordsDeleted, GridCadencia.RecordUpdated, GridCadencia.RecordAdded
        ' Saving after each add, update or delete keeps the stored records in step with the grid,
        ' which the generate button depends on.
        Me.UpdateData(True)

    End Sub

    Private Sub GridCadencia_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Lornezo.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCadencia.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDPromoClaseVencimiento"
                ' Keeps lookups on this column limited to the same TipoVencimiento as the grid
                ' filter.
                e.Filter.Add(New NumberFilterItem("TipoVencimiento", 5))
        End Select
    End Sub

End Class
End Namespace
