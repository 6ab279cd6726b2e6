Namespace Expertis.Business.RH
    ''' <summary>
    ''' Age ranges of the staff statistics (tbRHRangoEdad, keyed by IdRango): from EdadMinima to
    ''' EdadMaxima years, both included; an empty bound leaves that side open.
    ''' </summary>
    Public Class RHRangoEdad
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHRangoEdad"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>
        ''' Returns the IdRango of the first range (by IdRango) that holds the given age, or an
        ''' empty string when none does.
        ''' </summary>
        <Task()> Public Shared Function GetIdRango(ByVal Edad As Integer, ByVal services As ServiceProvider) As String
            Dim f As New Filter
            Dim fMin As New Filter(FilterUnionOperator.Or)
            fMin.Add(New IsNullFilterItem("EdadMinima", True))
            fMin.Add(New NumberFilterItem("EdadMinima", FilterOperator.LessThanOrEqual, Edad))
            f.Add(fMin)
            Dim fMax As New Filter(FilterUnionOperator.Or)
            fMax.Add(New IsNullFilterItem("EdadMaxima", True))
            fMax.Add(New NumberFilterItem("EdadMaxima", FilterOperator.GreaterThanOrEqual, Edad))
            f.Add(fMax)
            Dim dt As DataTable = New RHRangoEdad().Filter(f, "IdRango")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0)("IdRango"))
            Else
                Return String.Empty
            End If
        End Function
    End Class
End Namespace
