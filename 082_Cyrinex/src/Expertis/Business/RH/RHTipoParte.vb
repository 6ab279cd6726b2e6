Namespace Expertis.Business.RH
    ''' <summary>
    ''' Types of the notices of a sick leave (tbRHTipoParte, keyed by IDTipoParte), each of a kind
    ''' (Tipo, enumRHTipoParte: leave, confirmation, return, others).
    ''' </summary>
    Public Class RHTipoParte
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoParte"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>
        ''' Returns the IDTipoParte of the first notice type of the given kind (by IDTipoParte), or
        ''' an empty string when there is none.
        ''' </summary>
        <Task()> Public Shared Function GetTipoParte(ByVal Tipo As enumRHTipoParte, ByVal services As ServiceProvider) As String
            Dim dt As DataTable = New RHTipoParte().Filter(New NumberFilterItem("Tipo", Tipo), "IDTipoParte")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0)("IDTipoParte"))
            Else
                Return String.Empty
            End If
        End Function
    End Class
End Namespace
