''' <summary>
''' The company's own details (tbDatosEmpresa: name, address, phones, tax id and its logos), one row,
''' printed on labels and documents.
''' </summary>
Public Class DatosEmpresa
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbDatosEmpresa"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The company's details without its logos (the image columns are left out).</summary>
    <Task()> Public Shared Function FilterSinLogos(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New DatosEmpresa().Filter()
        For Each col As DataColumn In (From c As DataColumn In dt.Columns Where c.DataType Is GetType(Byte()) Select c).ToList()
            dt.Columns.Remove(col)
        Next
        Return dt
    End Function
End Class
