Partial Public Class ProgramaLinea

    ''' <summary>
    ''' A line that a process adds to a programme (EDI's PrcCrearProgramaVenta): nothing confirmed or
    ''' served yet, first in its order, valued per unit, with no discounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        For Each campo As String In New String() {"QPrevista", "QInterna", "QConfirmada", "QServida", "Confirmada", "Dto1", "Dto2", "Dto3", "Importe"}
            If Length(data(campo)) = 0 Then data(campo) = 0
        Next
        If Length(data("IDOrdenLinea")) = 0 Then data("IDOrdenLinea") = 1
        If Length(data("UdValoracion")) = 0 Then data("UdValoracion") = 1
    End Sub
End Class
