' Keeps the declaration form's totals in step with edits. Validated handlers on groups of numeric
' boxes call the total routines, and the base-amount boxes first derive their supported and
' deductible quotas at fixed percentages. Option Compare Text makes the Select Case on control
' names case-insensitive. A shared SizeChanged handler stretches child panels, frames and labels
' of the listed flow panels to one width.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private Sub ntxtGastoCuotaDeducibleSRED_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxtGastoCuotaDeducibleNOR.Validated, _
                                                                                                                           ntxtGastoCuotaDeducibleRED.Validated, _
                                                                                                                           ntxtGastoCuotaDeducibleSRED.Validated, _
                                                                                                                           ntxtGastoCuotaDeducibleOtros.Validated
        ' Any of the four deductible-quota boxes, "Otros" included, triggers the same
        ' recalculation of the deductible-quota total.
        CalculoTotalGastoCuotaDeduc()
    End Sub

    Private Sub ntxtInversionBIRED_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxtInversionBINOR.Validated, _
                                                                                                                 ntxtInversionBIRED.Validated, _
                                                                                                                 ntxtInversionBIRED2.Validated, _
                                                                                                                 ntxtInversionBIOtros.Validated
        ' Each base box writes the same percentage into both its supported and deductible quota
        ' boxes. For example, ntxtInversionBIRED = 1000 puts 40 into both SRED quota boxes at 4%.
        ' ntxtInversionBIRED2 fills the RED quota boxes at 10%, so 1000 gives 100.
        ' ntxtInversionBINOR uses 21%, so 1000 gives 210. ntxtInversionBIOtros has no case, so its
        ' quotas stay manual.
        Select Case CType(sender, NumericTextBox).Name
            Case "ntxtInversionBIRED"
                ntxtInversionCuotaSoportadaSRED.Value = ntxtInversionBIRED.Value * 4 / 100
                ntxtInversionCuotaDeducibleSRED.Value = ntxtInversionBIRED.Value * 4 / 100
            Case "ntxtInversionBIRED2"
                ntxtInversionCuotaSoportadaRED.Value = ntxtInversionBIRED2.Value * 10 / 100
                ntxtInversionCuotaDeducibleRED.Value = ntxtInversionBIRED2.Value * 10 / 100
            Case "ntxtInversionBINOR"
                ntxtInversionCuotaSoportadaNOR.Value = ntxtInversionBINOR.Value * 21 / 100
                ntxtInversionCuotaDeducibleNOR.Value = ntxtInversionBINOR.Value * 21 / 100
        End Select

        ' The totals run after the quotas are set, so they include the values just derived.
        ' Calling them before the Select Case would total stale quotas.
        CalculoTotalBIBI()
        CalculoTotalBICuotaSopor()
        CalculoTotalBICuotaDeduc()
    End Sub

    Private Sub ntxtInversionCuotaSoportadaSRED_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxtInversionCuotaSoportadaNOR.Validated, _
                                                                                                                              ntxtInversionCuotaSoportadaRED.Validated, _
                                                                                                                              ntxtInversionCuotaSoportadaSRED.Validated, _
                                                                                                                              ntxtInversionCuotaSoportadaOtros.Validated

        ' Editing a supported quota directly only refreshes its own total. The typed value stays
        ' until the matching base box is validated again and overwrites it.
        CalculoTotalBICuotaSopor()
    End Sub

    Private Sub ntxtInversionCuotaDeducibleSRED_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxtInversionCuotaDeducibleNOR.Validated, _
                                                                                                                              ntxtInversionCuotaDeducibleRED.Validated, _
                                                                                                                              ntxtInversionCuotaDeducibleSRED.Validated, _
                                                                                                                              ntxtInversionCuotaDeducibleOtros.Validated

        ' A deductible quota typed by hand is kept until its base box is revalidated.
        CalculoTotalBICuotaDeduc()
    End Sub

    Private Sub FlowPanelDevengado_SizeChanged(sender As Object, e As EventArgs) Handles FlowPanelDevengado.SizeChanged, _
                                                                                         FlowPanelDeducible.SizeChanged, _
                                                                                         FlowPanelInfoAdic.SizeChanged, _
                                                                                         FlowPanelResultado.SizeChanged, _
                                                                                         FlowPanelResumen.SizeChanged, _
                                                                                         FlowPanelInfoAnual.SizeChanged, _
                                                                                         FlowPanelInfoAdicBiz.SizeChanged
        ' The width comes from FlowPanelDevengado whichever panel raised the event. For example,
        ' 600 pixels gives children 597. Other control types keep their own width.
        For Each Ctrl As Control In CType(sender, FlowLayoutPanel).Controls
            If TypeOf Ctrl Is Panel OrElse TypeOf Ctrl Is Frame OrElse TypeOf Ctrl Is Label Then
                Ctrl.Width = FlowPanelDevengado.Width - 3
            End If
        Next
    End Sub

End Class
