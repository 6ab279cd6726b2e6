Partial Public Class ArticuloProveedor

    ''' <summary>
    ''' Gives each work order planned line of the table (IDMntoOTPrev, IDArticulo) its article's
    ''' default supplier (ProveedorPredeterminadoArticulo) and saves it (tbMntoOTPrevLinea IDProveedor,
    ''' DescProveedor). Returns the articles that have no default supplier, separated by commas (empty
    ''' when all had one); their lines are left as they were.
    ''' </summary>
    <Task()> Public Shared Function ProveedorPredeterminadoArticuloDt(ByVal data As DataTable, ByVal services As ServiceProvider) As String
        Dim sinProveedor As New List(Of String)
        If data Is Nothing Then Return String.Empty
        Dim oLinea As BusinessHelper = BusinessHelper.CreateBusinessObject("MntoOTPrevLinea")
        For Each dr As DataRow In data.Rows
            Dim IDArticulo As String = dr("IDArticulo") & String.Empty
            Dim IDProveedor As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf ProveedorPredeterminadoArticulo, IDArticulo, services)
            If Length(IDProveedor) = 0 Then
                If Not sinProveedor.Contains(IDArticulo) Then sinProveedor.Add(IDArticulo)
                Continue For
            End If
            Dim dtLinea As DataTable = oLinea.SelOnPrimaryKey(dr("IDMntoOTPrev"))
            If dtLinea.Rows.Count = 0 Then Continue For
            dtLinea.Rows(0)("IDProveedor") = IDProveedor
            Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(IDProveedor)
            If dtProv.Rows.Count > 0 Then dtLinea.Rows(0)("DescProveedor") = dtProv.Rows(0)("DescProveedor")
            BusinessHelper.UpdateTable("MntoOTPrevLinea", dtLinea)
        Next
        Return String.Join(", ", sinProveedor.ToArray())
    End Function

End Class
