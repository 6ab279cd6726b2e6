Namespace Expertis.Business.RH

    ''' <summary>
    ''' The photo of an employee (tbOperarioFoto: IDOperario, Foto), shown and kept by the employee
    ''' file and shown by the medical file (054 MntoFichaTrabajador, MntoFichaMedica).
    ''' </summary>
    Public Class OperarioFoto
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbOperarioFoto"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>The photo of the employee, or Nothing when it has none.</summary>
        Public Function GetFoto(ByVal IDOperario As String) As Byte()
            Dim dt As DataTable = Me.Filter(New StringFilterItem("IDOperario", IDOperario))
            If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("Foto")) Then
                Return CType(dt.Rows(0)("Foto"), Byte())
            End If
            Return Nothing
        End Function
    End Class

End Namespace
