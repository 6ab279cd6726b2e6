' Builds a custom balance report and splits postings across cost centres. The report function
' loads the template lines for the requested balance and, when special lines (Tipo 4) exist, lets
' the user enter their amounts in a dialog. It then runs the preparation task and returns its
' template table unless printing was cancelled. The module holds session-wide values such as the
' current fiscal year and currency descriptions. plngDecimales_A and plngDecimales_B must be set
' before analytic rows are generated, since amounts are rounded with them. Option Compare Text
' makes string comparisons in the file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.Filter

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class clsReports

    Public Function GenerarInformeBalancePersonalizado(ByVal intTipoInforme As Integer, ByVal objBalanceInfoRequest As BalancePersonalizadoInfoRequest, ByRef dtDebe As DataTable, Optional ByRef dtHaber As DataTable = Nothing) As BalancePersonalizadoInfoResult
        Dim drEspeciales() As DataRow
        Dim dtEspeciales, dtPlantilla As DataTable
        Dim objResult As BalancePersonalizadoInfoResult

        Dim oFilter As New Filter
        oFilter.Add(New StringFilterItem("IDInforme", objBalanceInfoRequest.IDBalance))
        dtPlantilla = New PlantillaBalanceInforme().Filter(oFilter)
        objBalanceInfoRequest.PlantillaBalance = dtPlantilla
        ' Clone copies only the schema, so dtEspeciales starts empty and stays empty if there are
        ' no special lines or the dialog is not confirmed with OK.
        dtEspeciales = dtPlantilla.Clone

        ' The Tipo condition is added to the same filter, so the selection must match both the
        ' report ID and Tipo 4.
        oFilter.Add(New NumberFilterItem("Tipo", 4))
        drEspeciales = dtPlantilla.Select(oFilter.Compose(New AdoFilterComposer))
        If Not drEspeciales Is Nothing AndAlso drEspeciales.Length > 0 Then
            Using frm As New frmLineasEspeciales(dtPlantilla)
                If frm.ShowDialog = DialogResult.OK Then
                    For Each drv As DataRowView In frm.ImportesLineasEspeciales
                        dtEspeciales.ImportRow(drv.Row)
                    Next
                End If
            End Using
        End If
        objBalanceInfoRequest.ImportesEspeciales = dtEspeciales

        objResult = ExpertisApp.ExecuteTask(Of BalancePersonalizadoInfoRequest, BalancePersonalizadoInfoResult)(AddressOf PlantillaBalanceInforme.PrepararBalancePersonalizado, objBalanceInfoRequest)
        ' dtDebe is replaced only when printing was not cancelled, and dtHaber is never assigned
        ' here.
        If Not objResult.CancelarImpresion Then dtDebe = objResult.PlantillaBalance
        Return objResult
    End Function

End Class

Public Module DiarioContableGeneral

    'Al añadir los nuevos iconos para los estados de las cuentas hay que añadirles los índices a éstas
    Public Enum IconIndex
        Cerrada
        AbiertaDesglosada
        AbiertaNoDesglosada
    End Enum

    Public Const cnHaber As String = "H"
    Public Const cnDebe As String = "D"

    Public cnColorNegativo As Color = Color.Red
    Public cnColorPositivo As Color = Color.Black

    Public mstrEjercicioActual As String

    Public mintDigitosAuxiliar As Integer

    Public pstrDescMonedaIntA As String
    Public pstrDescMonedaIntB As String
    Public pstrAbv_A As String
    Public pstrAbv_B As String

    Public plngDecimales_A As Long
    Public plngDecimales_B As Long

    Public mblnCancelar As Boolean
    Public mIDAsientoPredefinido As String

    Public mblnBotonImprimir As Boolean

    Public mdatFechaIniEjercicio As Date, mdatFechaFinEjercicio As Date

    ''' <summary>
    ''' Adds to dtAnalitica one row per cost centre linked to the posting's account and fiscal year,
    ''' with amounts in both currencies; if no link exists, nothing is added.
    ''' </summary>
    Public Sub NuevaAnaliticaPorPlanContable(ByVal drApunte As DataRow, ByVal dtAnalitica As DataTable, ByVal IDCentroGestion As String)
        Dim sumA, sumB As Double
        Dim drAnalitica As DataRow

        Dim oFilter As New Filter
        Dim dtCuenta As DataTable
        oFilter.Add(New StringFilterItem("IDEjercicio", drApunte("IDEjercicio")))
        oFilter.Add(New StringFilterItem("IDCContable", drApunte("IDCContable")))

        dtCuenta = New DataEngine().Filter("vNegEnlaceContableCuentaAnalitica", oFilter, Nothing, Nothing, False, False)
        If dtCuenta.Rows.Count > 0 Then
            For Each rowSource As DataRow In dtCuenta.Rows
                Dim rowDest As DataRow = dtAnalitica.NewRow
                drAnalitica = rowDest

                rowDest("IDApunte") = drApunte("IDApunte")
                rowDest("IDCentroCoste") = rowSource("IDCentroCoste")
                rowDest("IDCentroGestion") = IDCentroGestion
                rowDest("Porcentaje") = rowSource("Porcentaje")
                ' A null percentage counts as 0. For example, 100.00 split 33.33% over three
                ' centres at 2 decimals gives 33.33 each, which sums to 99.99.
                rowDest("ImporteA") = xRound(drApunte("ImpApunteA") * Nz(rowDest("Porcentaje"), 0) / 100, plngDecimales_A)
                rowDest("ImporteB") = xRound(drApunte("ImpApunteB") * Nz(rowDest("Porcentaje"), 0) / 100, plngDecimales_B)
                sumA += rowDest("ImporteA")
                sumB += rowDest("ImporteB")

                dtAnalitica.Rows.Add(rowDest)
            Next
            ' Corrección en caso de diferencia de Redondeo
            If drApunte("ImpApunteA") - sumA <> 0 Then drAnalitica("ImporteA") += drApunte("ImpApunteA") - sumA
            If drApunte("ImpApunteB") - sumB <> 0 Then drAnalitica("ImporteB") += drApunte("ImpApunteB") - sumB
        End If

    End Sub
End Module
End Namespace
