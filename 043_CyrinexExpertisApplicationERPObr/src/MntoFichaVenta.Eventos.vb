Option Compare Text

Imports Cyrinex.Expertis.Business.Obra

' The sale card's handlers its designer and the program call for: the enums of its
' combo and grids, the payment schedule's total handed to the business rules, the customer's banks, the
' contract documents, the state of the record shown.
Partial Public Class MntoFichaVenta

    Private Sub MntoFichaVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbEstado.DataSource = New EnumData("enumoplEstado")
        EnumData.PopulateValueList("enumottfCadencia", GridCadencia.Columns("TipoCadencia"))
        EnumData.PopulateValueList("enumoptvTipoFactura", GridCadencia.Columns("TipoFactura"))
        EnumData.PopulateValueList("enumoptvTipoFactura", GridVtos.Columns("TipoFactura"))
        Me.FormActions.Add("Generar Vencimientos", AddressOf Me.AccionGeneraVencimientos, ExpertisApp.GetIcon("document_text.ico"))
    End Sub

    ''' <summary>
    ''' The unit's due dates made from its payment schedule (the cadence rows shown), for the card's
    ''' customer and bank, with its VAT type; the due dates shown again.
    ''' </summary>
    Private Sub AccionGeneraVencimientos()
        If GridCadencia.RowCount > 0 Then
            If ExpertisApp.GenerateMessage("El proceso generará los nuevos Vencimientos. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                Dim oInput As New GenerarVencimientos.datosGeneracionVtos(GridCadencia.DataSource, AdvIDTipoIVA.Text, AdvIdCliente.Text, CInt(Nz(CurrentRow("IDClienteBanco"), 0)))
                ExpertisApp.ExecuteTask(Of GenerarVencimientos.datosGeneracionVtos)(AddressOf GenerarVencimientos.GenerarVencimientos, oInput)
                Me.Cursor = Cursors.Default
                Requery.InvokeOnClick()
            End If
        End If
    End Sub

    ''' <summary>A record flagged as possibly locked is read again when the form comes back to the front.</summary>
    Private Sub MntoFichaVenta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.PosibleLocked Then
            Requery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>The cadence's rules get the schedule's total and the unit's sale amount (as the model's card does).</summary>
    Private Sub MntoFichaVenta_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case GridCadencia.EntityName
                e.Data.Context.Item("TotalImporteCadencia") = TotalCadencia()
                e.Data.Context.Item("ImpVentaA") = txtImpVentaA.Value
        End Select
    End Sub

    ''' <summary>The bank of the record shown, described.</summary>
    Private Sub MntoFichaVenta_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        DescribirBanco()
    End Sub

    ''' <summary>A new card starts as a unit still to sell.</summary>
    Private Sub MntoFichaVenta_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        CurrentRow("Estado") = enumoplEstado.oplNoVendido
    End Sub

    ''' <summary>Once saved, its due dates are shown as the rules left them.</summary>
    Private Sub MntoFichaVenta_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        GridVtos.ReQuery()
    End Sub

    ''' <summary>The banks offered are those of the card's customer.</summary>
    Private Sub AdvIDClienteBanco_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDClienteBanco.SetPredefinedFilter
        If Length(Me.AdvIdCliente.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIdCliente.Text))
        End If
    End Sub

    Private Sub AdvIDClienteBanco_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDClienteBanco.Leave
        DescribirBanco()
    End Sub

    Private Sub DescribirBanco()
        Dim desc As String = String.Empty
        If Length(AdvIDClienteBanco.Text) > 0 AndAlso IsNumeric(AdvIDClienteBanco.Text) Then
            Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbClienteBanco", New NumberFilterItem("IDClienteBanco", CInt(AdvIDClienteBanco.Text)))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Columns.Contains("DescBanco") Then desc = dt.Rows(0)("DescBanco") & String.Empty
        End If
        ulDescClienteBanco.Text = desc
    End Sub

    ''' <summary>The contract buttons work on a saved card only.</summary>
    Private Sub TabFichaVenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFichaVenta.Click
        Dim guardado As Boolean = RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.PendingNew
        cmdContratoVenta.Enabled = guardado
        cmdContratoVentaWord.Enabled = guardado
    End Sub

    ''' <summary>The contract template of the unit, chosen from a file.</summary>
    Private Sub cmdContratoTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContratoTipo.Click
        OpenDialog1.InitialDirectory = ExpertisApp.Path
        If OpenDialog1.ShowDialog() = DialogResult.OK AndAlso OpenDialog1.FileName <> String.Empty Then
            txtURLContratoTipo.Text = OpenDialog1.FileName
        End If
    End Sub

    ''' <summary>The unit's signed sale contract, chosen from a file.</summary>
    Private Sub cmdContratoVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContratoVenta.Click
        OpenDialog1.InitialDirectory = ExpertisApp.Path
        If OpenDialog1.ShowDialog() = DialogResult.OK AndAlso OpenDialog1.FileName <> String.Empty Then
            txtDocContratoLocal.Text = OpenDialog1.FileName
        End If
    End Sub

End Class
