' Keeps the form's derived amounts in step with what the user types, then loads and saves its data
' through the form's own helpers. Each base box, once validated, sets its quota to base times rate
' divided by 100 and then calls CalcularTotalDevengada. Each deductible quota box instead calls
' CalcularTotalDeducible, which rebuilds the deductible total, the difference from ntxtTotal and
' three percentage shares. Loading runs CheckExistsData, LoadData and ApplyModelRules in that
' order. Accept saves before closing with OK, and cancel marks the records as CancelEdit.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.Util
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Compras
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.Compras

Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Métodos de calculo"

    ''' <summary>
    ''' Rebuilds the deductible total by scanning the controls rather than naming each box, so a box
    ''' only counts if it has the right tag and sits in the right place. The three percentage shares
    ''' are derived from the difference this method also writes.
    ''' </summary>
    Private Sub CalcularTotalDeducible()
        Dim nImporte As Double
        Dim c, sc As Windows.Forms.Control
        ' Only panels that are direct children of UiIVADed are searched, one level deep. A tagged
        ' box placed straight on UiIVADed, or nested inside a panel within a panel, is not added.
        For Each c In UiIVADed.Controls
            If TypeOf (c) Is Cyrinex.Expertis.Engine.UI.Panel Then
                For Each sc In c.Controls
                    If TypeOf (sc) Is Cyrinex.Expertis.Engine.UI.NumericTextBox Then
                        ' Under Option Compare Text this tag match ignores case, so
                        ' "cuotadeducible" also counts. Boxes without the tag are skipped even
                        ' inside the scanned panels.
                        If sc.Tag = "CuotaDeducible" Then
                            nImporte += CType(sc, Cyrinex.Expertis.Engine.UI.NumericTextBox).Value
                        End If
                    End If
                Next
            End If
        Next


        ' Worked example: tagged boxes holding 100 and 50 give a total of 150. With ntxtTotal at
        ' 400, the difference is 250.
        ntxtDTotal.Value = nImporte
        ntxtDDiferencia.Value = ntxtTotal.Value - ntxtDTotal.Value

        ' With the percentage text "20", the share is 250 × 20 / 100 = 50. When a percentage box
        ' is empty, its share keeps its previous value rather than being cleared.
        If Length(txtPorcentajeEst.Text) > 0 Then ntxtAtribuibleEst.Value = ntxtDDiferencia.Value * CDbl(txtPorcentajeEst.Text) / 100
        If Length(txtPorcentajeBiz.Text) > 0 Then ntxtAtribuibleBiz.Value = ntxtDDiferencia.Value * CDbl(txtPorcentajeBiz.Text) / 100
        If Length(txtPorcentajeGi.Text) > 0 Then ntxtAtribuibleGi.Value = ntxtDDiferencia.Value * CDbl(txtPorcentajeGi.Text) / 100

    End Sub
#End Region

#Region "Eventos de UI"

    ''' <summary>
    ''' Runs each time the form becomes active, not just once, so numbers are reformatted whenever
    ''' focus returns.
    ''' </summary>
    Private Sub FrmFicherosDeclaracionDatos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        FormatNumbers(True)

    End Sub

    ''' <summary>
    ''' Data is loaded before ApplyModelRules so the rules act on the loaded values.
    ''' </summary>
    Private Sub FrmFicherosDeclaracionDatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckExistsData()
        LoadData()
        ApplyModelRules()

    End Sub

    ''' <summary>
    ''' SaveData runs before the dialog result is set, so the form closes with OK only after
    ''' SaveData returns without an exception.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        SaveData()

        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub

    ''' <summary>
    ''' Flags the record state as CancelEdit before closing, so nothing is saved on this path.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.CancelEdit
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' The quota is recomputed from base and rate on validation, e.g. base 1000 at rate 21 gives
    ''' 1000 × 21 / 100 = 210. The grand total is then refreshed.
    ''' </summary>
    Private Sub ntxtIGBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBINOR.Validated
        ntxtIGCuotaNOR.Value = ntxtIGBINOR.Value * ntxtIGTipoNOR.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtIGBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBIRED.Validated
        ntxtIGCuotaRED.Value = ntxtIGBIRED.Value * ntxtIGTipoRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtIGBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBISRED.Validated
        ntxtIGCuotaSRED.Value = ntxtIGBISRED.Value * ntxtIGTipoSRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    ''' <summary>
    ''' A quota typed by hand is kept as entered. Only the total is recalculated, so a later edit to
    ''' the base overwrites it.
    ''' </summary>
    Private Sub ntxtIGCuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaNOR.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtIGCuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaRED.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtIGCuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaSRED.Validated
        CalcularTotalDevengada()
    End Sub

    ''' <summary>
    ''' Same base × rate / 100 rule as the first group, applied to the RG boxes.
    ''' </summary>
    Private Sub ntxtRGBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBINOR.Validated
        ntxtRGCuotaNOR.Value = ntxtRGBINOR.Value * ntxtRGTipoNOR.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRGBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBIRED.Validated
        ntxtRGCuotaRED.Value = ntxtRGBIRED.Value * ntxtRGTipoRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    ''' <summary>
    ''' Despite the handler name, this runs on the Validated event of the base box, like the other
    ''' base handlers.
    ''' </summary>
    Private Sub ntxtRGBISRED_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBISRED.Validated
        ntxtRGCuotaSRED.Value = ntxtRGBISRED.Value * ntxtRGTipoSRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRGCuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaNOR.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRGCuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaRED.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRGCuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaSRED.Validated
        CalcularTotalDevengada()
    End Sub

    ''' <summary>
    ''' The RE group follows the same rule. Its quotas also feed CalcularTotalDevengada.
    ''' </summary>
    Private Sub ntxtREBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBINOR.Validated
        ntxtRECuotaNOR.Value = ntxtREBINOR.Value * ntxtRETipoNOR.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtREBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBIRED.Validated
        ntxtRECuotaRED.Value = ntxtREBIRED.Value * ntxtRETipoRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtREBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBISRED.Validated
        ntxtRECuotaSRED.Value = ntxtREBISRED.Value * ntxtRETipoSRED.Value / 100
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRECuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaNOR.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRECuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaRED.Validated
        CalcularTotalDevengada()
    End Sub

    Private Sub ntxtRECuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaSRED.Validated
        CalcularTotalDevengada()
    End Sub

    ''' <summary>
    ''' Each deductible quota handler only triggers the full rescan. Whether its box contributes
    ''' depends on its tag and panel placement, not on this handler.
    ''' </summary>
    Private Sub ntxtOIGCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtOIGCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtOIGInvCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtOIGInvCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtRDIGCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRDIGCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtOICCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtOICCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtOIInvCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtOIInvCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtIMCCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIMCCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtIMInvCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIMInvCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtIMCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIMCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtAICCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtAICCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtAIInvCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtAIInvCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtDAICuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtDAICuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtRDCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRDCuota.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtAGP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtAGP.Validated
        CalcularTotalDeducible()
    End Sub

    Private Sub ntxtRI_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRI.Validated
        CalcularTotalDeducible()
    End Sub


    ''' <summary>
    ''' Like the named quota handlers, this box only triggers the rescan. It is summed only if it
    ''' carries the CuotaDeducible tag inside a direct child panel of UiIVADed.
    ''' </summary>
    Private Sub NumericTextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericTextBox3.Validated
        CalcularTotalDeducible()
    End Sub

#End Region

   
End Class
