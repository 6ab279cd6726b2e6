Namespace Expertis.Business.RH
    ''' <summary>
    ''' Sections of the companies of human resources (tbRHSeccion, keyed by IDSeccion, each of one
    ''' company: IDEmpresa). One section is flagged PredeterminadaBaja: an employee whose contract
    ''' ends is moved to it.
    ''' </summary>
    Public Class RHSeccion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSeccion"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>
        ''' Returns the IDSeccion of the section for leavers (PredeterminadaBaja), or an empty string
        ''' when none is flagged.
        ''' </summary>
        <Task()> Public Shared Function GetSeccionBaja(ByVal obj As Object, ByVal services As ServiceProvider) As String
            Dim dt As DataTable = New RHSeccion().Filter(New BooleanFilterItem("PredeterminadaBaja", True))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0)("IDSeccion"))
            Else
                Return String.Empty
            End If
        End Function
    End Class
End Namespace
