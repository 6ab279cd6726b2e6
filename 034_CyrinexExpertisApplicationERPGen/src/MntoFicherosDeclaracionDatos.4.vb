' Drives part of the declaration-data maintenance form: it opens linked programs from command
' clicks, shows only the tabs, panels and boxes whose comma-separated Tag lists the current model,
' and keeps the form's totals up to date. Model matching compares each Tag entry with three pieces
' of LbModCode.Text: its last three characters, the first of those three, and its last two. Totals
' are rebuilt from zero by summing the matching NumericTextBox values, and differences, percentage
' shares and the amounts to pay or refund are then written from those sums. Option Compare Text
' makes the = string comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Construcciones
Imports Cyrinex.Expertis.Engine.Primitivas
Imports Cyrinex.Expertis.Engine.DG
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Entidades
Imports Cyrinex.Expertis.Application.ERP.GeneracionFicheros.Formularios

Partial Public Class MntoFicherosDeclaracionDatos
    Inherits SimpleMnto


    ''' <summary>
    ''' The "OpenInfo" command opens the info file. Any other command opens the program described by
    ''' the sender's Tag, filtered by the declaration currently on the form. Because sender is an
    ''' Object and Option Strict is Off, tag is looked up at run time.
    ''' </summary>
    Protected Overridable Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        If e.Command.Key = "OpenInfo" Then
            AbrirFicheroInfo()
        Else
            ' Senders whose Tag is missing or is not a DataFicherosModeloInfo are ignored.
            If sender.tag IsNot Nothing AndAlso TypeOf sender.tag Is DataFicherosModeloInfo Then
                Dim infoApp As DataFicherosModeloInfo = sender.tag
                ' An open instance under the same alias is closed before OpenForm runs with the
                ' new parameters.
                If ExpertisApp.IsFormOpen(infoApp.AliasPrograma) Then
                    ExpertisApp.CloseForm(infoApp.AliasPrograma)
                End If

                ' IDModelo is always passed. Each other key is added only when the info object's
                ' matching Filtro flag is set. Declarado, CEE and Extranjero are always sent as
                ' enumBoolean.Si rather than read from the form.
                Dim params As New Hashtable
                params("IDModelo") = MStDataForm.DataFich.IDModelo
                If infoApp.FiltroFechaDesde Then params("FechaDesde") = MStDataForm.DataFich.FechaDesde
                If infoApp.FiltroFechaHasta Then params("FechaHasta") = MStDataForm.DataFich.FechaHasta
                If infoApp.FiltroNDeclaracionIVA Then params("NDeclaracionIVA") = MStDataForm.DataFich.NDeclaracion
                If infoApp.FiltroAñoDeclaracionIVA Then params("AñoDeclaracionIVA") = MStDataForm.DataFich.AnoDeclaracion
                If infoApp.FiltroDeclarado Then params("Declarado") = enumBoolean.Si
                If infoApp.FiltroCEE Then params("CEE") = enumBoolean.Si
                If infoApp.FiltroExtranjero Then params("Extranjero") = enumBoolean.Si
                ExpertisApp.OpenForm(infoApp.AliasPrograma, Nothing, params, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hides tab pages whose Tag names no matching model, and turns on the panels, frames, text
    ''' boxes and labels whose Tag does. This method only ever sets Visible to True on controls. A
    ''' control whose Tag does not match keeps its earlier visibility. LbModCode.Text must have at
    ''' least three characters, or Substring raises.
    ''' </summary>
    Private Sub ApplyModelRules()
        For Each tpage As Janus.Windows.UI.Tab.UITabPage In TbMain.TabPages
            ' With LbModCode.Text = "MOD303", the keys are "303", "3" and "03". A page tagged
            ' "303,390" matches on "303", and a page tagged "3" also matches.
            Dim modelCode As List(Of String) = Split(CStr(tpage.Tag), ",").ToList.Where(Function(p) p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 3) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 1) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 2, 2)).ToList
            If modelCode.Count > 0 Then
                tpage.Visible = True
                For Each ctrl As Control In tpage.Controls
                    If TypeOf ctrl Is FlowLayoutPanel Then
                        For Each ctrl1 As Control In ctrl.Controls
                            ' Only Panel and Frame children of a FlowLayoutPanel are examined.
                            ' Controls placed straight on the tab page are not touched.
                            If TypeOf ctrl1 Is Cyrinex.Expertis.Engine.UI.Panel OrElse TypeOf ctrl1 Is Cyrinex.Expertis.Engine.UI.Frame Then
                                If Not ctrl1.Tag Is Nothing Then
                                    Dim visibleCtrl As List(Of String) = Split(CStr(ctrl1.Tag), ",").ToList.Where(Function(p) p = Me.LbModCode.Text.Substring(LbModCode.Text.Length - 3, 3) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 1) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 2, 2)).ToList
                                    If visibleCtrl.Count > 0 Then
                                        ctrl1.Visible = True
                                    End If
                                End If
                                For Each ctrl2 As Control In ctrl1.Controls
                                    'Tratamiento de las etiquetas
                                    If TypeOf ctrl2 Is Cyrinex.Expertis.Engine.UI.NumericTextBox OrElse TypeOf ctrl2 Is Cyrinex.Expertis.Engine.UI.TextBox OrElse TypeOf ctrl2 Is Cyrinex.Expertis.Engine.UI.Label Then
                                        If Not ctrl2.Tag Is Nothing Then
                                            Dim visibleCtrl As List(Of String) = Split(CStr(ctrl2.Tag), ",").ToList.Where(Function(p) p = Me.LbModCode.Text.Substring(LbModCode.Text.Length - 3, 3) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 1) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 2, 2)).ToList
                                            If visibleCtrl.Count > 0 Then
                                                ctrl2.Visible = True
                                            End If

                                        End If
                                    End If

                                Next
                                'Deben estar agrupados por panel Panel
                                Dim ctrlList As List(Of Control) = ctrl1.Controls.Cast(Of Control).Where(Function(p) TypeOf p Is Cyrinex.Expertis.Engine.UI.NumericTextBox OrElse TypeOf p Is Cyrinex.Expertis.Engine.UI.CalendarBox OrElse TypeOf p Is Cyrinex.Expertis.Engine.UI.AdvSearch OrElse TypeOf p Is Janus.Windows.UI.StatusBar.UIStatusBar OrElse TypeOf p Is Cyrinex.Expertis.Engine.UI.CheckBox OrElse TypeOf p Is Cyrinex.Expertis.Engine.UI.ComboBox OrElse TypeOf p Is Cyrinex.Expertis.Engine.UI.Label).ToList
                                ' This runs after the Tag check, so it overrides that check. A
                                ' panel or frame with none of the listed input or label types is
                                ' hidden even if its Tag matched the model.
                                If ctrlList.Count <= 0 Then
                                    ctrl1.Visible = False
                                End If
                            End If
                        Next

                    End If
                Next
            Else
                ' Pages with no match get TabVisible = False, which hides the tab header. Their
                ' child controls are not visited.
                tpage.TabVisible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Compares the displayed texts, not the numeric values, so both boxes must be formatted alike
    ''' to be treated as equal. The caller gets False after the warning message has been shown.
    ''' </summary>
    Private Function Check303BRules() As Boolean
        If Me.ntxtDTotal.Text <> Me.ntxtTotalDeducible.Text Then
            ExpertisApp.GenerateMessage("La suma de las Cuotas Deducibles de la pestaña Información Adicional no coincide con el Total a Deducir de la pestaña IVA Deducible", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The local ntxtTotal shadows the form field of the same name. The Me. prefix at the end is
    ''' what reaches the control.
    ''' </summary>
    Private Sub CalcularTotalDevengada()
        'Volvemos a calcular el total de la cuota devengada
        Dim ntxtTotal As Double

        For Each ctrl0 As Control In FlowPanelDevengado.Controls
            If TypeOf ctrl0 Is Cyrinex.Expertis.Engine.UI.Panel Then
                For Each ctrl As Control In ctrl0.Controls
                    If TypeOf ctrl Is Cyrinex.Expertis.Engine.UI.NumericTextBox Then
                        ' This uses the same three-key model filter as ApplyModelRules. Boxes
                        ' tagged for other models are left out of the sum even when they hold a
                        ' value.
                        Dim mdlString As List(Of String) = Split(CStr(ctrl.Tag), ",").Where(Function(p) p = Me.LbModCode.Text.Substring(LbModCode.Text.Length - 3, 3) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 1) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 2, 2)).ToList
                        If mdlString.Count > 0 Then
                            ntxtTotal += CType(ctrl, Cyrinex.Expertis.Engine.UI.NumericTextBox).Value
                        End If
                    End If
                Next
            End If
        Next
        Me.ntxtTotal.Value = ntxtTotal
        ' With devengado boxes of 100 and 20 and a deducible total of 50, ntxtTotal becomes 120
        ' and the difference becomes 70. The difference depends on ntxtDTotal, so it is only
        ' current if the deducible total was calculated first.
        Me.ntxtDDiferencia.Value = Me.ntxtTotal.Value - Me.ntxtDTotal.Value
    End Sub
    ''' <summary>
    ''' Mirrors CalcularTotalDevengada over FlowPanelDeducible and writes ntxtDTotal. It then splits
    ''' the devengado-minus-deducible difference into the state, Bizkaia and Gipuzkoa shares.
    ''' </summary>
    Private Sub CalcularTotalDeducible()
        Dim ntxtTotal As Double

        For Each ctrl0 As Control In FlowPanelDeducible.Controls
            If TypeOf ctrl0 Is Cyrinex.Expertis.Engine.UI.Panel Then
                For Each ctrl As Control In ctrl0.Controls
                    If TypeOf ctrl Is Cyrinex.Expertis.Engine.UI.NumericTextBox Then
                        Dim mdlString As List(Of String) = Split(CStr(ctrl.Tag), ",").Where(Function(p) p = Me.LbModCode.Text.Substring(LbModCode.Text.Length - 3, 3) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 3, 1) OrElse p = LbModCode.Text.Substring(LbModCode.Text.Length - 2, 2)).ToList
                        If mdlString.Count > 0 Then
                            ntxtTotal += CType(ctrl, Cyrinex.Expertis.Engine.UI.NumericTextBox).Value
                        End If
                    End If
                Next
            End If
        Next
        Me.ntxtDTotal.Value = ntxtTotal
        ntxtDDiferencia.Value = Me.ntxtTotal.Value - ntxtDTotal.Value
        ' An empty percentage box leaves its share unchanged rather than zeroing it. Non-numeric
        ' text makes CDbl raise. With a difference of 70 and a percentage of "60", the share is 70
        ' * 60 / 100 = 42.
        If Length(Me.txtPorcentajeEst.Text) > 0 Then
            ntxtAtribuibleEst.Value = Me.ntxtDDiferencia.Value * CDbl(Me.txtPorcentajeEst.Text) / 100
        End If
        If Length(Me.txtPorcentajeBiz.Text) > 0 Then
            ntxtAtribuibleBiz.Value = Me.ntxtDDiferencia.Value * CDbl(Me.txtPorcentajeBiz.Text) / 100
        End If
        If Length(Me.txtPorcentajeGi.Text) > 0 Then
            ntxtAtribuibleGi.Value = Me.ntxtDDiferencia.Value * CDbl(Me.txtPorcentajeGi.Text) / 100
        End If

    End Sub
    ''' <summary>
    ''' Copies the state result into NTxtResultadoLiquid. A positive result goes to the state amount
    ''' to pay, and zero or less goes to the state refund box. Only one of the two boxes is written,
    ''' so the other keeps its previous value. DtFichParams must have at least one row when the
    ''' result is zero or less.
    ''' </summary>
    Private Sub CalculoTotalResultadoLiquidacionEstatal()
        Me.NTxtResultadoLiquid.Value = Nz(Me.ntxtRstEst.Value, 0)

        If Me.NTxtResultadoLiquid.Value > 0 Then
            Me.ntxtImpIngEst.Value = Me.NTxtResultadoLiquid.Value
        ElseIf Me.NTxtResultadoLiquid.Value <= 0 AndAlso (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevEst.Value = Me.NTxtResultadoLiquid.Value

        ElseIf Me.NTxtResultadoLiquid.Value <= 0 AndAlso Not (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevEst.Value = Me.NTxtResultadoLiquid.Value
        End If
    End Sub
    ''' <summary>
    ''' Works like the state version but writes through NTxtTotalDeudaTrib. The Alava and Gipuzkoa
    ''' routines write that same box, so whichever of the three runs last leaves its value there.
    ''' </summary>
    Private Sub CalculoTotalResultadoLiquidacionBizkaia()
        Me.NTxtTotalDeudaTrib.Value = Nz(Me.ntxtRstBiz.Value, 0)

        If Me.NTxtTotalDeudaTrib.Value > 0 Then
            Me.ntxtImpIngBiz.Value = Me.NTxtTotalDeudaTrib.Value
        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevBiz.Value = Me.NTxtTotalDeudaTrib.Value

        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso Not (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevBiz.Value = Me.NTxtTotalDeudaTrib.Value
        End If
    End Sub
    ''' <summary>
    ''' Alava counterpart: result from NTxtRstAlava goes to the pay box when positive, otherwise to
    ''' the refund box, sharing NTxtTotalDeudaTrib.
    ''' </summary>
    Private Sub CalculoTotalResultadoLiquidacionAlava()
        Me.NTxtTotalDeudaTrib.Value = Nz(Me.NTxtRstAlava.Value, 0)

        If Me.NTxtTotalDeudaTrib.Value > 0 Then
            Me.ntxtImpIngAlava.Value = Me.NTxtTotalDeudaTrib.Value
        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevAlava.Value = Me.NTxtTotalDeudaTrib.Value
        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso Not (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevAlava.Value = Me.NTxtTotalDeudaTrib.Value
        End If
    End Sub
    ''' <summary>
    ''' Gipuzkoa counterpart: ntxtRstGi is routed to ntxtImpIngGi when positive, otherwise to
    ''' ntxtImpDevGi.
    ''' </summary>
    Private Sub CalculoTotalResultadoLiquidacionGipuzkoa()
        Me.NTxtTotalDeudaTrib.Value = Nz(Me.ntxtRstGi.Value, 0)

        If Me.NTxtTotalDeudaTrib.Value > 0 Then
            Me.ntxtImpIngGi.Value = Me.NTxtTotalDeudaTrib.Value
        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevGi.Value = Me.NTxtTotalDeudaTrib.Value
        ElseIf Me.NTxtTotalDeudaTrib.Value <= 0 AndAlso Not (CStr(Me.DtFichParams.Rows(0).Item("DevolucionMensual")).ToUpper = "X" OrElse Me.DtFichParams.Rows(0).Item("DevolucionMensual") = "1") Then
            Me.ntxtImpDevGi.Value = Me.NTxtTotalDeudaTrib.Value
        End If

    End Sub
    Private Sub CalculoTotalBCBI()
        ' The total is reset to zero first because the loop adds to the box's current text.
        Me.NTxtTotalBIBC.Text = 0

        ' The base boxes of PnlBizBC (names containing "ntxtCompBI") are summed, with no
        ' model-tag filter. Blank boxes count as zero. Boxes of 100 and 50 give 150.
        For Each ctrl As Control In (CType(Me.PnlBizBC, Control).Controls.Cast(Of Control).Where(Function(p) TypeOf p Is Cyrinex.Expertis.Engine.UI.NumericTextBox AndAlso p.Name.Contains("ntxtCompBI")).ToList)
            Me.NTxtTotalBIBC.Text = CDbl(Nz(Me.NTxtTotalBIBC.Text, 0)) + CDbl(Nz(ctrl.Text, 0))
        Next
        ' The Bizkaia base total is recalculated only after the BC subtotal is complete, so it
        ' reads the new sum.
        CalculoTotalBizkaiaBI()
    End Sub
    Private Sub CalculoTotalBCCuotaSopor()
        ' The total box's own name has "Total…" between "ntxt" and "Compra", so it does not
        ' contain the filter text and is never added to itself, even if it sits in PnlBizBC.
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Text = 0

        ' This sums the PnlBizBC boxes whose names contain "ntxtCompraCuotaSoportada".
        For Each ctrl As Control In (CType(Me.PnlBizBC, Control).Controls.Cast(Of Control).Where(Function(p) TypeOf p Is Cyrinex.Expertis.Engine.UI.NumericTextBox AndAlso p.Name.Contains("ntxtCompraCuotaSoportada")).ToList)
            Me.ntxtTotalDeducibleCompraCuotaSoportada.Text = CDbl(Nz(Me.ntxtTotalDeducibleCompraCuotaSoportada.Text, 0)) + CDbl(Nz(ctrl.Text, 0))

        Next
        ' Passes the fresh supported-quota subtotal on to the Bizkaia supported-quota total.
        CalculoTotalBizkaiaCuotaSopor()
    End Sub
    ''' <summary>
    ''' Works like the supported-quota sum but for deductible quotas. For example, boxes holding 30
    ''' and 12.5 give a subtotal of 42.5.
    ''' </summary>
    Private Sub CalculoTotalBCCuotaDeduc()
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Text = 0

        ' This sums the PnlBizBC boxes whose names contain "ntxtCompraCuotaDeducible".
        For Each ctrl As Control In (CType(Me.PnlBizBC, Control).Controls.Cast(Of Control).Where(Function(p) TypeOf p Is Cyrinex.Expertis.Engine.UI.NumericTextBox AndAlso p.Name.Contains("ntxtCompraCuotaDeducible")).ToList)
            Me.ntxtTotalDeducibleCompraCuotaDeducible.Text = CDbl(Nz(Me.ntxtTotalDeducibleCompraCuotaDeducible.Text, 0)) + CDbl(Nz(ctrl.Text, 0))
        Next
        ' The Bizkaia deductible total is recalculated last so it uses the subtotal just written.
        CalculoTotalBizkaiaCuotaDeduc()
    End Sub

End Class
