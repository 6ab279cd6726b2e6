' Maintains a model record whose detail grids hold cadence lines and generated due dates. On load
' it fills the enum value lists for the grid columns and registers two toolbar actions. The first
' action sends the cadence grid's data and the tax type to a background task that generates due
' dates. The second generates a sales record for the current row's local type and opens it.
' Whenever the business layer is called for the cadence entity, the computed cadence total and the
' ImpVentaA value are added to its context.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoFichaModelo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub MntoFichaModelo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Enum lists are filled before the toolbar actions are registered, so both are ready when
        ' the form is first shown.
        LoadEnums()
        LoadToolbarActions()

    End Sub

    Private Sub LoadEnums()

        EnumData.PopulateValueList("enumottfCadencia", GridCadencia.Columns("TipoCadencia"))
        EnumData.PopulateValueList("enumoptvTipoFactura", GridCadencia.Columns("TipoFactura"))
        ' GridVtos uses the same invoice-type enum as GridCadencia, so the shared row-formatting
        ' handler can test either grid against optvTipoFactura.
        EnumData.PopulateValueList("enumoptvTipoFactura", GridVtos.Columns("TipoFactura"))

    End Sub

    Private Sub LoadToolbarActions()

        ' The action labelled as sales conditions runs due-date generation, not a separate
        ' conditions screen.
        Me.FormActions.Add("Condiciones de Venta", AddressOf Me.AccionGeneraVencimientos, ExpertisApp.GetIcon("document_text.ico"))
        Me.FormActions.Add("Generar Ficha de Venta", AddressOf Me.AddFichaVenta, ExpertisApp.GetIcon("id_card_add.ico"))

    End Sub

#Region "Generar Vencimientos"

    Private Sub AccionGeneraVencimientos()

        If GridCadencia.RowCount > 0 Then
            If ExpertisApp.GenerateMessage("El proceso generará los nuevos Vencimientos. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The whole cadence DataSource is passed, including rows not yet saved, together
                ' with the raw text of the tax-type control.
                Dim oInput As New Cyrinex.Expertis.Business.Obra.GenerarVencimientos.datosGeneracionVtos(GridCadencia.DataSource, advIDTipoIVA.Text())
                ExpertisApp.ExecuteTask(Of GenerarVencimientos.datosGeneracionVtos)(AddressOf GenerarVencimientos.GenerarVencimientos, oInput)
                Me.Cursor = Cursors.Default
                ' The requery reloads the record so that the due dates produced by the task appear
                ' in GridVtos.
                Requery.InvokeOnClick()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay lineas de cadencia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

#End Region

#Region "Generar Ficha de venta (Tipo local)"

    Private Sub AddFichaVenta()

        ' Generation is allowed only while fewer records exist than built units. For example, with
        ' QConstruida 5 and QFichasGeneradas 4 it proceeds, and at 5 of 5 it shows the warning.
        If Me.CurrentRow.Item("QFichasGeneradas") < Me.CurrentRow.Item("QConstruida") Then
            Dim bContinuar As Boolean = (ExpertisApp.GenerateMessage("Se generará una nueva Ficha del Local seleccionado. " & _
                                                                                "¿Desea continuar?.", MessageBoxButtons.YesNo, _
                                                                                MessageBoxIcon.Question) = DialogResult.Yes)
            If bContinuar Then
                Dim lnIDFichaVenta As Integer = ExpertisApp.ExecuteTask(Of Integer, Integer)(AddressOf [ObraPromoLocal].GenerarFichaVenta, _
                                                                                                            Me.CurrentRow.Item("IDTipoLocal"))
                ' A returned ID of 0 means nothing was generated, so no record is opened, but the
                ' form is still requeried.
                bContinuar = (lnIDFichaVenta <> 0)
                If bContinuar Then
                    ObraPromoGeneral.AbrirFichaVenta(lnIDFichaVenta)
                End If
                Requery.InvokeOnClick()
            End If
        Else
            ' The built-unit count is passed as the message argument for the placeholder in the
            ' text.
            ExpertisApp.GenerateMessage("Tiene | unidades de este Tipo Local y ya ha generado sus Fichas de Venta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.CurrentRow.Item("QConstruida"))
        End If

    End Sub

#End Region

#Region " CONTROLES DE FECHAS "

    Private Sub GridCadencia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCadencia.GotFocus
        With Me.GridCadencia

            ' Defaults are refreshed on every focus, so new cadence lines always take the keys of
            ' the header row that is current at that moment.
            .Columns("IDObra").DefaultValue = Me.CurrentRow.Item("IDObra")
            .Columns("IDTipoLocal").DefaultValue = Me.CurrentRow.Item("IDTipoLocal")
            .Columns("TipoCadencia").DefaultValue = ottfCadencia.Fecha
            .Columns("TipoFactura").DefaultValue = optvTipoFactura.Venta

        End With

    End Sub

    Private Sub Grids_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCadencia.FormattingRow, GridVtos.FormattingRow

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("TipoFactura").Value = optvTipoFactura.Final Then
                ' Rows of both grids take their style from GridCadencia's FormatStyles, so that
                ' style must exist there.
                e.Row.RowStyle = GridCadencia.FormatStyles("FacturaFinalFormatStyle")
            End If
        End If
    End Sub

#End Region

#Region "Contrato Tipo"

    Private Sub cmdContratoTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContratoTipo.Click
        OpenDialog1.InitialDirectory = ExpertisApp.Path
        OpenDialog1.ShowDialog()

        ' Only a non-empty file name replaces the stored contract path.
        If OpenDialog1.FileName <> String.Empty Then
            txtURLContratoTipo.Text = OpenDialog1.FileName
        End If
    End Sub

    Private Sub cmdContratoTipoWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContratoTipoWord.Click
        ' Opens whatever path is currently typed in the text box, whether or not it was picked
        ' with the dialog.
        CommonMembers.AbrirFicheroDoc(txtURLContratoTipo.Text)
    End Sub
#End Region

#Region "Comportamiento Especial de Detalles"

    Private Sub MntoFichaModelo_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Option Compare Text makes this entity-name match case-insensitive.
        Select Case e.EntityName
            Case GridCadencia.EntityName
                e.Data.Context.Item("TotalImporteCadencia") = TotalCadencia()
                e.Data.Context.Item("ImpVentaA") = txtImpVentaA.Value
        End Select

    End Sub

    Private Function TotalCadencia() As Double
        Dim ImpTotalCadencia As Double = 0
        Dim oRow As DataRow

        If GridCadencia.RecordCount > 0 Then

            For Each oRow In GridCadencia.DataSource.Rows
                ' Null amounts or counts add 0. For example, rows of 1000 × 3 and 500 × 2 give
                ' 4000, and an empty grid returns 0.
                ImpTotalCadencia += Nz(oRow("ImporteA"), 0) * Nz(oRow("NumEfectos"), 0)
            Next
        End If

        Return ImpTotalCadencia

    End Function

#End Region

End Class
