''' <summary>
''' The purchase invoice lines an element was bought with (tbElementoAmortizableFCL: IDElemento,
''' IDLineaFactura, IDFactura, ImporteA, ImporteB), shown on the element's invoices tab and added by
''' 037's InversionFacturaCompra.
''' </summary>
Public Class ElementoAmortizableFCL
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbElementoAmortizableFCL"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Links each invoice line given (IDElemento, IDLineaFactura) to its element, with the line's
    ''' invoice and amounts, and marks the line as invested (EstadoInmovilizado). A line already
    ''' linked to the element is left as it is.
    ''' </summary>
    <Task()> Public Shared Sub AddFactura(ByVal dt As DataTable, ByVal services As ServiceProvider)
        Dim fcl As New ElementoAmortizableFCL
        Dim nuevos As DataTable = fcl.AddNew()
        Dim lineas As BusinessHelper = BusinessHelper.CreateBusinessObject("FacturaCompraLinea")
        For Each r As DataRow In dt.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            If fcl.SelOnPrimaryKey(r("IDElemento"), r("IDLineaFactura")).Rows.Count > 0 Then Continue For
            Dim linea As DataTable = lineas.SelOnPrimaryKey(r("IDLineaFactura"))
            If linea.Rows.Count = 0 Then Continue For
            Dim n As DataRow = nuevos.NewRow
            n("IDElemento") = r("IDElemento")
            n("IDLineaFactura") = r("IDLineaFactura")
            n("IDFactura") = linea.Rows(0)("IDFactura")
            n("ImporteA") = linea.Rows(0)("ImporteA")
            n("ImporteB") = linea.Rows(0)("ImporteB")
            nuevos.Rows.Add(n)
            linea.Rows(0)("EstadoInmovilizado") = True
            lineas.Update(linea)
        Next
        fcl.Update(nuevos)
    End Sub
End Class
