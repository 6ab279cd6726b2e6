Partial Public Class BdgOperacion

    ''' <summary>Saving an operation makes its wines (ProcesoBdgOperacion.ActualizarOperacion) before the header and its lines are written.</summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of UpdatePackage)(AddressOf ProcesoBdgOperacion.ActualizarOperacion)
    End Sub

#Region " Merma "

    ''' <summary>
    ''' The loss an operation leaves: whether its type allows a loss, the highest percentage it allows
    ''' (empty: no limit), what is pending (origin less destination and losses), and the origin's and
    ''' the destination's totals.
    ''' </summary>
    <Serializable()> Public Class dataAplicarRulesMermaOperacion
        Public PermitirMerma As Boolean
        Public PorcMermaMaxima As String
        Public TotalPendiente As Double
        Public TotalOrigen As Double
        Public TotalDestino As Double

        Public Sub New(ByVal PermitirMerma As Boolean, ByVal PorcMermaMaxima As String, ByVal TotalPendiente As Double, ByVal TotalOrigen As Double, ByVal TotalDestino As Double)
            Me.PermitirMerma = PermitirMerma
            Me.PorcMermaMaxima = PorcMermaMaxima
            Me.TotalPendiente = TotalPendiente
            Me.TotalOrigen = TotalOrigen
            Me.TotalDestino = TotalDestino
        End Sub
    End Class

    ''' <summary>
    ''' Whether the pending quantity may be taken as loss: nothing pending always may; a type that
    ''' allows no loss never; else the pending part of the origin total (as a percentage) may not pass
    ''' the type's highest percentage, when it has one.
    ''' </summary>
    <Task()> Public Shared Function ValidarMermaOperacion(ByVal data As dataAplicarRulesMermaOperacion, ByVal services As ServiceProvider) As Boolean
        If data.TotalPendiente = 0 Then Return True
        If Not data.PermitirMerma Then Return False
        If Length(data.PorcMermaMaxima) = 0 OrElse data.TotalOrigen = 0 Then Return True
        Return Math.Abs(data.TotalPendiente) / data.TotalOrigen * 100 <= CDbl(data.PorcMermaMaxima)
    End Function

#End Region

    ''' <summary>
    ''' The deposits of the new destination lines given that already hold wine, separated by commas
    ''' (empty when none): putting wine there mixes it with what they hold.
    ''' </summary>
    <Task()> Public Shared Function ValidaMezclaVino(ByVal data As DataTable, ByVal services As ServiceProvider) As String
        Dim depositos As New List(Of String)
        For Each dr As DataRow In data.Rows
            If dr.RowState <> DataRowState.Added OrElse Length(dr("IDDeposito")) = 0 Then Continue For
            Dim IDDeposito As String = CStr(dr("IDDeposito"))
            If depositos.Contains(IDDeposito) Then Continue For
            Dim total As Double = 0
            For Each dv As DataRow In AdminData.GetData("tbBdgDepositoVino", New StringFilterItem("IDDeposito", IDDeposito)).Rows
                total += Nz(dv("Cantidad"), 0)
            Next
            If total > 0 Then depositos.Add(IDDeposito)
        Next
        Return String.Join(", ", depositos.ToArray)
    End Function

End Class

Partial Public Class BdgOperacion

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDTipoOperacion", AddressOf CambioTipoOperacion)
        Return rules
    End Function

    ''' <summary>An operation's type brings what it imputes on the real operation (its ImputacionReal* flags and lines, as the operation's global lines), as BdgOperacionPlan.AplicarTipoOperacion tells.</summary>
    <Task()> Public Shared Sub CambioTipoOperacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Negocio.BdgOperacionPlan.AplicarTipoOperacion(data, True, New String() {OPERACION_REAL.OperacionMaterial, OPERACION_REAL.OperacionMOD, OPERACION_REAL.OperacionCentro, OPERACION_REAL.OperacionVarios})
    End Sub

End Class
