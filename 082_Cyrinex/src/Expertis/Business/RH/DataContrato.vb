Namespace Expertis.Business.RH
    ''' <summary>
    ''' A contract on its way through the contract tasks (ProcesoGeneracionContrato): the contract
    ''' row (HeaderRow, a row of tbRHOperarioContrato) and what the tasks work out on the way: the
    ''' kind of its state (EstadoDelEstado, enumRHEstadoContrato), whether the substitution has to
    ''' be validated (blnSustitucion), the substituted operator whose leaves lose their substitute
    ''' (OperarioSustituto) and whether the contract comes back from a leave (Reincorporacion).
    ''' </summary>
    Public Class dataContrato
        Public HeaderRow As DataRow
        Public EstadoDelEstado As Integer
        Public blnSustitucion As Boolean
        Public OperarioSustituto As String
        Public Reincorporacion As Boolean

        ''' <summary>
        ''' The contract row being saved: the tasks read it and change it in place.
        ''' </summary>
        Public Sub New(ByVal HeaderRow As DataRow)
            Me.HeaderRow = HeaderRow
        End Sub

        ''' <summary>
        ''' A stored contract, read by its key (IDOpContrato).
        ''' </summary>
        Public Sub New(ByVal IDOpContrato As Integer)
            Me.HeaderRow = New RHOperarioContrato().GetItemRow(New Object() {IDOpContrato})
        End Sub
    End Class
End Namespace
