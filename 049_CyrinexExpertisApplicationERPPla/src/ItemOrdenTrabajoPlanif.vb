''' <summary>
''' A maintenance work order's planned piece (tbMntoOTPrev, the order's IDOT) on a worker's row,
''' as ItemTrabajoPlanif/ItemTareaPlanif are for jobs and tasks.
''' </summary>
Public Class ItemOrdenTrabajoPlanif
    Inherits ItemPlanif

    Public MyTP As OrdenTrabajoPlanif
    Public IDOT As Object
    Public OficioConOperario As Boolean

    Public Sub New(ByVal IDOperarioPlan As Integer, ByVal IDMntoOTPrev As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date, _
                   ByVal HoraInicio As Date, ByVal Texto As String, ByVal IDOficio As String, ByVal HorasAsignadas As Double, ByVal IDOT As Object)
        MyBase.New(IDOperarioPlan, IDMntoOTPrev, String.Empty, FechaInicio, FechaFin, HoraInicio, Texto, IDOficio, HorasAsignadas, ItemPlanif.TipoPlanif.OrdenTrabajo)
        Me.IDOT = IDOT
    End Sub

    ''' <summary>From the pending work orders' grid: a work order has a start date only, so its window runs a year.</summary>
    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New(CInt(dr.Item("IDMntoOTPrev")), CStr(dr.Item("IDOperario") & String.Empty), CDate(dr.Item("FechaInicio")), _
                   CDate(dr.Item("FechaInicio")).AddYears(1), CStr(dr.Item("IDOficio") & String.Empty), ItemPlanif.TipoPlanif.OrdenTrabajo)
        Dim strTexto As String = "Orden Trabajo: " & dr.Item("NROT") & " - " & dr.Item("DescOT") & vbCrLf
        strTexto &= "Oficio: " & dr.Item("DescOficio")
        Me.Texto = strTexto
        If HorasDisponibles = 0 Then
            Me.HorasAsignar = Cyrinex.Expertis.Engine.Global.xRound(CDbl(dr.Item("HorasRestantes")), 2)
        Else
            Me.HorasAsignar = HorasDisponibles
        End If
        Me.IDOT = dr.Item("IDOT")
        If Cyrinex.Expertis.Engine.Global.Length(Me.IDOperario) > 0 Then Me.OficioConOperario = True
    End Sub

End Class
