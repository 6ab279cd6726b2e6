Namespace Expertis.Business.RH
    ''' <summary>
    ''' Detailed situations of an employee (tbRHSituacionDetalle, keyed by IDSituacionDetalle),
    ''' each of a kind (Estado, enumBajaAlta). One of each kind is flagged Predeterminado: the one an
    ''' employee takes when hired or when the contract ends.
    ''' </summary>
    Public Class RHSituacionDetalle
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSituacionDetalle"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>
        ''' Returns the IDSituacionDetalle of the default detailed situation of the given kind, or
        ''' an empty string when there is none.
        ''' </summary>
        <Task()> Public Shared Function GetSituacionDetalle(ByVal Estado As enumBajaAlta, ByVal services As ServiceProvider) As String
            Dim f As New Filter
            f.Add(New NumberFilterItem("Estado", Estado))
            f.Add(New BooleanFilterItem("Predeterminado", True))
            Dim dt As DataTable = New RHSituacionDetalle().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0)("IDSituacionDetalle"))
            Else
                Return String.Empty
            End If
        End Function
    End Class
End Namespace
