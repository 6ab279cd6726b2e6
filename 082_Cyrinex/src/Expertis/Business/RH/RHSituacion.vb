Namespace Expertis.Business.RH
    ''' <summary>
    ''' Situations of an employee (tbRHSituacion, keyed by IDSituacion), each of a kind (Estado,
    ''' enumBajaAlta: leave or hire). One situation of each kind is flagged Predeterminado: the one
    ''' an employee takes when hired or when the contract ends.
    ''' </summary>
    Public Class RHSituacion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSituacion"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>
        ''' Returns the IDSituacion of the default situation of the given kind, or an empty string
        ''' when there is none.
        ''' </summary>
        <Task()> Public Shared Function GetSituacion(ByVal Estado As enumBajaAlta, ByVal services As ServiceProvider) As String
            Dim f As New Filter
            f.Add(New NumberFilterItem("Estado", Estado))
            f.Add(New BooleanFilterItem("Predeterminado", True))
            Dim dt As DataTable = New RHSituacion().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0)("IDSituacion"))
            Else
                Return String.Empty
            End If
        End Function
    End Class
End Namespace
