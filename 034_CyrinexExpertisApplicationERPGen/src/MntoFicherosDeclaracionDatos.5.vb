Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosGenericos

Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Engine.UI.SimpleMnto

#Region "Metodos"

    ''' <summary>
    ''' Calcula totales de Gastos (Deducible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalGastoBI()

        ' The total is reset before summing because the loop accumulates into this same Text.
        ' Without the reset, the previous total would be added again on every call.
        ntxtTotalDeducibleGastoBI.Text = 0

        ' The total is built from control names. Every control directly inside PnlBizGasto
        ' whose name contains "ntxtGastoBI" is added, so any control placed in the panel with
        ' that text in its name joins the sum. String.Contains is case-sensitive here, while
        ' the = comparisons in this file ignore case under Option Compare Text.
        For Each c As Control In (From cont As Control In CType(Me.PnlBizGasto, Control).Controls Where cont.Name.Contains("ntxtGastoBI")).ToList
            ' The running sum is kept in the total's Text and converted back with CDbl on each
            ' pass. CDbl throws InvalidCastException if the text it receives is not a number.
            ntxtTotalDeducibleGastoBI.Text = CDbl(Nz(ntxtTotalDeducibleGastoBI.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        ' Gastos and bienes de inversion both feed the Bizkaia base total, so that total is
        ' recomputed whenever either section changes.
        CalculoTotalBizkaiaBI()

    End Sub

    ''' <summary>
    ''' Calcula totales de Gastos (Cuota Soportada)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalGastoCuotaSopor()

        ntxtTotalDeducibleGastoCuotaSoportada.Text = 0

        ' This sums every control in PnlBizGasto whose name contains
        ' "ntxtGastoCuotaSoportada", which covers the Otros, NOR, RED and SRED fields.
        For Each c As Control In (From cont As Control In CType(Me.PnlBizGasto, Control).Controls Where cont.Name.Contains("ntxtGastoCuotaSoportada")).ToList
            ntxtTotalDeducibleGastoCuotaSoportada.Text = CDbl(Nz(ntxtTotalDeducibleGastoCuotaSoportada.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        ' This is shared with the inversion section, so the Bizkaia soportada total is redone
        ' after either section changes.
        CalculoTotalBizkaiaCuotaSopor()

    End Sub

    ''' <summary>
    ''' Calcula totales de Gastos (Cuota Deducible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalGastoCuotaDeduc()

        ntxtTotalDeducibleGastoCuotaDeducible.Text = 0

        ' Same name-matching sum, for names containing "ntxtGastoCuotaDeducible".
        For Each c As Control In (From cont As Control In CType(Me.PnlBizGasto, Control).Controls Where cont.Name.Contains("ntxtGastoCuotaDeducible")).ToList
            ntxtTotalDeducibleGastoCuotaDeducible.Text = CDbl(Nz(ntxtTotalDeducibleGastoCuotaDeducible.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        ' This is shared with the inversion section, so the Bizkaia deducible total is redone
        ' after either section changes.
        CalculoTotalBizkaiaCuotaDeduc()

    End Sub

    ''' <summary>
    ''' Calcula totales de Bienes de inversion (Deducible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBIBI()

        ntxtTotalDeducibleInversionBI.Text = 0

        ' Same name-matching sum, but over PnlBizBI instead of PnlBizGasto.
        For Each c As Control In (From cont As Control In CType(Me.PnlBizBI, Control).Controls Where cont.Name.Contains("ntxtInversionBI")).ToList
            ntxtTotalDeducibleInversionBI.Text = CDbl(Nz(ntxtTotalDeducibleInversionBI.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        CalculoTotalBizkaiaBI()

    End Sub

    ''' <summary>
    ''' Calcula totales de Bienes de inversion (Cuota Soportada)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBICuotaSopor()

        ntxtTotalDeducibleInversionCuotaSoportada.Text = 0

        For Each c As Control In (From cont As Control In CType(Me.PnlBizBI, Control).Controls Where cont.Name.Contains("ntxtInversionCuotaSoportada")).ToList
            ntxtTotalDeducibleInversionCuotaSoportada.Text = CDbl(Nz(ntxtTotalDeducibleInversionCuotaSoportada.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        CalculoTotalBizkaiaCuotaSopor()

    End Sub

    ''' <summary>
    ''' Calcula totales de Bienes de inversion (Cuota Deducible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBICuotaDeduc()

        ntxtTotalDeducibleInversionCuotaDeducible.Text = 0

        For Each c As Control In (From cont As Control In CType(Me.PnlBizBI, Control).Controls Where cont.Name.Contains("ntxtInversionCuotaDeducible")).ToList
            ntxtTotalDeducibleInversionCuotaDeducible.Text = CDbl(Nz(ntxtTotalDeducibleInversionCuotaDeducible.Text, 0)) + CDbl(Nz(c.Text, 0))
        Next

        CalculoTotalBizkaiaCuotaDeduc()

    End Sub

    ''' <summary>
    ''' Calcula totales de Bizkaia (Base Imponible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBizkaiaBI()

        ' Bizkaia base = compras + gastos + inversion, for example 1000 + 200 + 300 = 1500.
        ' This must run after the section totals it reads have been refreshed.
        ntxtTotalDeducibleBI.Value = NTxtTotalBIBC.Value + ntxtTotalDeducibleGastoBI.Value + ntxtTotalDeducibleInversionBI.Value

    End Sub

    ''' <summary>
    ''' Calcula totales de Bizkaia (Cuota Soportada)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBizkaiaCuotaSopor()

        ' Bizkaia cuota soportada = compras + gastos + inversion soportada, for example 210 +
        ' 42 + 63 = 315.
        ntxtTotalDeducibleCuota.Value = ntxtTotalDeducibleCompraCuotaSoportada.Value + ntxtTotalDeducibleGastoCuotaSoportada.Value + ntxtTotalDeducibleInversionCuotaSoportada.Value

    End Sub

    ''' <summary>
    ''' Calcula totales de Bizkaia (Cuota Deducible)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalculoTotalBizkaiaCuotaDeduc()

        ' This is the same three-way sum for the deducible cuotas. It changes only when one of
        ' the three section totals changes.
        ntxtTotalDeducible.Value = ntxtTotalDeducibleCompraCuotaDeducible.Value + ntxtTotalDeducibleGastoCuotaDeducible.Value + ntxtTotalDeducibleInversionCuotaDeducible.Value

    End Sub

#End Region

#Region "Eventos Sobreescritos"

    ''' <summary>
    ''' Evento sobreescrito load
    ''' Realiza la carga del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoFicherosDeclaracionDatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The rest of the load runs only when LoadParams returns True. Otherwise the form is
        ' shown without the data check, model rules, actions, file parameters or
        ' configuration.
        If LoadParams() Then

            CheckExistsData()

            ApplyModelRules()

            LoadFormActions()

            LoadFichParametros()

            ConfigForm()

        End If

    End Sub

    ''' <summary>
    ''' Evento sobreescrito Navigated
    ''' Actualizamos la visualizacion con formato
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoFicherosDeclaracionDatos_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        ' Numbers are reformatted on every navigation so the newly shown record is displayed
        ' with formatting.
        FormatNumbers(True)

    End Sub

    ''' <summary>
    ''' Evento sobreescrito de cancelacion de registro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoFicherosDeclaracionDatos_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled

        ' This marks the result as not accepted before closing. The update handler sets it to
        ' True on the other path.
        ResultOK = False
        RecordsState = Engine.UI.RecordsState.Canceled
        Me.Close()

    End Sub
    Private Sub MntoFicherosDeclaracionDatos_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling

    End Sub

    ''' <summary>
    ''' Evento sobreescrito de cambio de estado de registro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoFicherosDeclaracionDatos_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged

        ' In view mode every state change is turned into Canceled, so a record opened for
        ' viewing ends up Canceled.
        If MStDataForm.ModoVisualizar Then RecordsState = Engine.UI.RecordsState.Canceled

    End Sub

    ''' <summary>
    ''' Evento sobreescrito de actualizacion de registro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoFicherosDeclaracionDatos_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated

        ' ResultOK and view mode are set before Close so that both already hold when the form
        ' closes.
        ResultOK = True
        MStDataForm.ModoVisualizar = True

        'No aplicamos formato en 303B
        If Not (MStDataForm.DataFich.IDModelo = "303B") Then

            ' 303B is left unformatted after saving and every other model is formatted. The
            ' model comparison ignores case under Option Compare Text.
            BlnAplicarFormat = True
            FormatNumbers(True)

        End If

        Me.Close()

    End Sub

    Private Sub MntoFicherosDeclaracionDatos_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating

        'Si es el modelo 303B sobrescribimos la actualizacion para los IPREperCReal > 100000 y la validacion de 
        'IGC en Estatal y Alava
        If Not (MStDataForm.DataFich.IDModelo = "303B") OrElse Check303BRules() Then

            ' This branch runs for every model other than 303B, and for 303B only when
            ' Check303BRules passes. Because of OrElse, the 303B rules are evaluated only for
            ' that model. Under Option Compare Text the model comparison ignores case.
            BlnAplicarFormat = True
            FormatNumbers(False)

        Else

            ' Cancelling the event stops the save, so a 303B record that fails its rules is
            ' not written.
            e.Cancel = True

        End If

    End Sub
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' While the form is in view mode, dialog keys are not passed to the base form.
        ' Returning False reports the key as not handled.
        If MStDataForm.ModoVisualizar Then

            Return False

        Else

            Return MyBase.ProcessDialogKey(keyData)

        End If

    End Function

#End Region

#Region "Eventos"

#Region "Modelo 303"

#Region "Validaciones"

    ''' <summary>
    ''' Calcula los totales de IVA devengada en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBINOR.Validated

        ' Cuota = base * rate / 100, so 1000 at 21 gives 210. Every base field in this region
        ' uses the same formula with its own rate field.
        ntxtIGCuotaNOR.Value = (ntxtIGBINOR.Value * ntxtIGTipoNOR.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada en interiores con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBIRED.Validated

        ntxtIGCuotaRED.Value = (ntxtIGBIRED.Value * ntxtIGTipoRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGBISRED.Validated

        ntxtIGCuotaSRED.Value = (ntxtIGBISRED.Value * ntxtIGTipoSRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGCuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaNOR.Validated

        ' This is the inverse of the base handler: base = cuota * 100 / rate, so 210 at 21
        ' gives back 1000. The rate must be nonzero for a base to come out. Assigning Value
        ' does not raise Validated, so the base handler and the cuota handler do not trigger
        ' each other.
        ntxtIGBINOR.Value = (ntxtIGCuotaNOR.Value * 100) / ntxtIGTipoNOR.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada en interiores con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGCuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaRED.Validated

        ntxtIGBIRED.Value = (ntxtIGCuotaRED.Value * 100) / ntxtIGTipoRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtIGCuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtIGCuotaSRED.Validated

        ntxtIGBISRED.Value = (ntxtIGCuotaSRED.Value * 100) / ntxtIGTipoSRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBINOR.Validated

        ntxtRGCuotaNOR.Value = (ntxtRGBINOR.Value * ntxtRGTipoNOR.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en interiores con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBIRED.Validated

        ntxtRGCuotaRED.Value = (ntxtRGBIRED.Value * ntxtRGTipoRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGBISRED.Validated

        ntxtRGCuotaSRED.Value = (ntxtRGBISRED.Value * ntxtRGTipoSRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGCuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaNOR.Validated

        ntxtRGBINOR.Value = (ntxtRGCuotaNOR.Value * 100) / ntxtRGTipoNOR.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en interiores con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGCuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaRED.Validated

        ntxtRGBIRED.Value = (ntxtRGCuotaRED.Value * 100) / ntxtRGTipoRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRGCuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRGCuotaSRED.Validated

        ntxtRGBISRED.Value = (ntxtRGCuotaSRED.Value * 100) / ntxtRGTipoSRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtREBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBINOR.Validated

        ntxtRECuotaNOR.Value = (ntxtREBINOR.Value * ntxtRETipoNOR.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtREBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBIRED.Validated

        ntxtRECuotaRED.Value = (ntxtREBIRED.Value * ntxtRETipoRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtREBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtREBISRED.Validated

        ntxtRECuotaSRED.Value = (ntxtREBISRED.Value * ntxtRETipoSRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRECuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaNOR.Validated

        ntxtREBINOR.Value = (ntxtRECuotaNOR.Value * 100) / ntxtRETipoNOR.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) en interiores con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRECuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaRED.Validated

        ntxtREBIRED.Value = (ntxtRECuotaRED.Value * 100) / ntxtRETipoRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Rectificativas en adquisiciones intracomunitarias (bienes) en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtRECuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtRECuotaSRED.Validated

        ntxtREBISRED.Value = (ntxtRECuotaSRED.Value * 100) / ntxtRETipoSRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de IVA devengada por adquisiciones interiores de servicios y adquisiciones intracomunitarias de servicios (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtAICuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtAICuota.Validated

        ' This row has a cuota but no base or rate field, so only the accrued total is
        ' recomputed.
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Importaciones subjetas al pago del impuesto (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtISPCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtISPCuota.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Modificacion de Bases y cuotas (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtModifByCCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtModifByCCuota.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Modificacion de cuotas (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtModifRECuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtModifRECuota.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAIBINOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAIBINOR.Validated

        ' Same base-to-cuota rule as the other sections, for example 500 at 10 gives 50.
        NTxtAICuotaNOR.Value = (NTxtAIBINOR.Value * NTxtAITipoNOR.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen) con recargo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAIBIRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAIBIRED.Validated

        NTxtAICuotaRED.Value = (NTxtAIBIRED.Value * NTxtAITipoRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen) en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAIBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAIBISRED.Validated

        NTxtAICuotaSRED.Value = (NTxtAIBISRED.Value * NTxtAITipoSRED.Value) / 100
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen) en interiores (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAICuotaNOR_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAICuotaNOR.Validated

        NTxtAIBINOR.Value = (NTxtAICuotaNOR.Value * 100) / NTxtAITipoNOR.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen) con recargo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAICuotaRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAICuotaRED.Validated

        NTxtAIBIRED.Value = (NTxtAICuotaRED.Value * 100) / NTxtAITipoRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Operaciones adquisiciones intracomunitarias de bienes  (Rectificaciones) (Atraslacion de regimen) en inversiones del sujeto pasivo (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtAICuotaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtAICuotaSRED.Validated

        NTxtAIBISRED.Value = (NTxtAICuotaSRED.Value * 100) / NTxtAITipoSRED.Value
        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Modificacion de Bases y Cuotas Gral. (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtModifByCGralCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtModifByCGralCuota.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Modificacion de Bases y Cuotas Rect. (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtModifRGCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtModifRGCuota.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Modificacion de Bases por reducción en los porcentajes de prorrata (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NTxtModifBaseCuotaIBSAlava_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtModifBaseCuotaIBSAlava.Validated

        CalcularTotalDevengada()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Deducible (Generico)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtOIGCuota_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NTxtOINetoCuota.Validated,
                                                                                                    NTxtOIGNetoCuota.Validated,
                                                                                                    ntxtRI.Validated,
                                                                                                    ntxtAGP.Validated,
                                                                                                    ntxtRDCuota.Validated,
                                                                                                    ntxtDAICuota.Validated,
                                                                                                    ntxtAIInvCuota.Validated,
                                                                                                    ntxtAICCuota.Validated,
                                                                                                    ntxtIMCuota.Validated,
                                                                                                    ntxtIMInvCuota.Validated,
                                                                                                    ntxtIMCCuota.Validated,
                                                                                                    ntxtOIInvCuota.Validated,
                                                                                                    ntxtOICCuota.Validated,
                                                                                                    ntxtRDIGCuota.Validated,
                                                                                                    ntxtOIGInvCuota.Validated,
                                                                                                    ntxtOIGCuota.Validated,
                                                                                                    NTxtDeducOIGCuota.Validated,
                                                                                                    NTxtDeducOICuota.Validated,
                                                                                                    NTxtDeducAICuota.Validated

        'Realizamos los calculos referentes a Deducible
        CalcularTotalDeducible()

    End Sub

    ''' <summary>
    ''' Calcula la cuota total Resultado Liquidacion Alava
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtCuoCompPerAntAlava_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCuoCompPerAntAlava.Validated, NTxtAtribuibleAlava.Validated

        ' Alava result = atribuible minus the cuota carried from earlier periods, for example
        ' 5000 - 1200 = 3800. Both fields are handled, so editing either one recomputes the
        ' result.
        NTxtRstAlava.Value = Nz(NTxtAtribuibleAlava.Value, 0) - Nz(ntxtCuoCompPerAntAlava.Value, 0)
        CalculoTotalResultadoLiquidacionAlava()

    End Sub

    ''' <summary>
    ''' Calcula la cuota total Resultado Liquidacion Estatal
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtAtribuibleEst_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCuotCompPerAntEst.Validated, ntxtIVAImpDif.Validated, ntxtAtribuibleEst.Validated

        ' The Estatal result also adds the deferred import VAT: (5000 + 300) - 1200 = 4100.
        ' Any of the three fields triggers the recalculation.
        ntxtRstEst.Value = (Nz(ntxtAtribuibleEst.Value, 0) + Nz(ntxtIVAImpDif.Value, 0)) - Nz(ntxtCuotCompPerAntEst.Value, 0)
        CalculoTotalResultadoLiquidacionEstatal()

    End Sub

    ''' <summary>
    ''' Calcula la cuota total Resultado Liquidacion Bizkaia
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtAtribuibleBiz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCuotCompPerAntBiz.Validated, ntxtAtribuibleBiz.Validated

        ' The Bizkaia result follows the same rule as Alava, for example 4000 - 500 = 3500.
        ntxtRstBiz.Value = Nz(ntxtAtribuibleBiz.Value, 0) - Nz(ntxtCuotCompPerAntBiz.Value, 0)
        CalculoTotalResultadoLiquidacionBizkaia()

    End Sub

    ''' <summary>
    ''' Calcula la cuota total Resultado Liquidacion Gipuzkoa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtAtribuibleGi_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCuoCompPerAntGi.Validated, ntxtAtribuibleGi.Validated

        ' The Gipuzkoa result follows the same rule and can come out negative, for example
        ' 2000 - 2500 = -500.
        ntxtRstGi.Value = Nz(ntxtAtribuibleGi.Value, 0) - Nz(ntxtCuoCompPerAntGi.Value, 0)
        CalculoTotalResultadoLiquidacionGipuzkoa()

    End Sub

#End Region

#Region "Modelo 306 "

#Region "Compras"

    ''' <summary>
    ''' Calcula el valor en los TextBox pertenecientes al apartado de Base Imponible
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtCompBISRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCompBIOtros.Validated, ntxtCompBINOR.Validated, ntxtCompBIRED.Validated, ntxtCompBISRED.Validated

        ' Dispatch is by control name. Every control in the Handles list is a NumericTextBox,
        ' so the cast holds, and any control added to that list must be one too.
        ' ntxtCompBIOtros has no Case, so its cuotas stay as typed and only the totals are
        ' refreshed.
        Select Case CType(sender, Cyrinex.Expertis.Engine.UI.NumericTextBox).Name

            Case "ntxtCompBISRED"

                ' The rates are fixed in code rather than read from a rate field: SRED 4, RED
                ' 10, NOR 21. Deducible and soportada get the same amount, so a base of 1000
                ' at NOR sets both to 210 until one of them is edited by hand.
                ntxtCompraCuotaDeducibleSRED.Value = (ntxtCompBISRED.Value * 4) / 100
                ntxtCompraCuotaSoportadaSRED.Value = (ntxtCompBISRED.Value * 4) / 100

            Case "ntxtCompBIRED"

                ntxtCompraCuotaDeducibleRED.Value = (ntxtCompBIRED.Value * 10) / 100
                ntxtCompraCuotaSoportadaRED.Value = (ntxtCompBIRED.Value * 10) / 100

            Case "ntxtCompBINOR"

                ntxtCompraCuotaDeducibleNOR.Value = (ntxtCompBINOR.Value * 21) / 100
                ntxtCompraCuotaSoportadaNOR.Value = (ntxtCompBINOR.Value * 21) / 100

        End Select

        ' A base edit can change both cuotas, so all three purchase totals are refreshed.
        CalculoTotalBCBI()
        CalculoTotalBCCuotaSopor()
        CalculoTotalBCCuotaDeduc()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Compras (Cuota Soportada)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtCompraCuotaSoportadaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCompraCuotaSoportadaOtros.Validated, ntxtCompraCuotaSoportadaNOR.Validated, ntxtCompraCuotaSoportadaRED.Validated, ntxtCompraCuotaSoportadaSRED.Validated

        CalculoTotalBCCuotaSopor()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Compras (Cuota Deducible)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtCompraCuotaDeducibleSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtCompraCuotaDeducibleOtros.Validated, ntxtCompraCuotaDeducibleNOR.Validated, ntxtCompraCuotaDeducibleRED.Validated, ntxtCompraCuotaDeducibleSRED.Validated

        CalculoTotalBCCuotaDeduc()

    End Sub

#End Region

#Region "Gastos"

    ''' <summary>
    ''' Calcula el valor en los TextBox pertenecientes al apartado de Base Imponible
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtGastoBIOtros_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtGastoBIOtros.Validated, ntxtGastoBINOR.Validated, ntxtGastoBIRED2.Validated, ntxtGastoBIRED.Validated

        Select Case CType(sender, Cyrinex.Expertis.Engine.UI.NumericTextBox).Name

            ' ntxtGastoBIRED drives the SRED cuotas at 4 percent and ntxtGastoBIRED2 drives
            ' the RED cuotas at 10 percent, so in this section the suffix of a base field does
            ' not match the suffix of the cuotas it fills.
            Case "ntxtGastoBIRED"

                ntxtGastoCuotaDeducibleSRED.Value = (ntxtGastoBIRED.Value * 4) / 100
                ntxtGastoCuotaSoportadaSRED.Value = (ntxtGastoBIRED.Value * 4) / 100

            Case "ntxtGastoBIRED2"

                ntxtGastoCuotaDeducibleRED.Value = (ntxtGastoBIRED2.Value * 10) / 100
                ntxtGastoCuotaSoportadaRED.Value = (ntxtGastoBIRED2.Value * 10) / 100

            Case "ntxtGastoBINOR"

                ntxtGastoCuotaDeducibleNOR.Value = (ntxtGastoBINOR.Value * 21) / 100
                ntxtGastoCuotaSoportadaNOR.Value = (ntxtGastoBINOR.Value * 21) / 100

        End Select

        ' The base total is computed first, then soportada, then deducible. Each one updates
        ' its matching Bizkaia grand total as it finishes.
        CalculoTotalGastoBI()
        CalculoTotalGastoCuotaSopor()
        CalculoTotalGastoCuotaDeduc()

    End Sub

    ''' <summary>
    ''' Calcula los totales de Gastos (Cuota Soportada)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ntxtGastoCuotaSoportadaSRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtGastoCuotaSoportadaOtros.Validated,
                                                    ntxtGastoCuotaSoportadaNOR.Validated,
                                                    ntxtGastoCuotaSoportadaRED.Validated,
                                                    ntxtGastoCuotaSoportadaSRED.Validated

        ' Only the soportada total is refreshed, because the base and deducible totals are not
        ' built from these fields.
        CalculoTotalGastoCuotaSopor()

    End Sub

#End Region

#End Region

#End Region

#End Region

End Class
