' What a customer is sold at: its prices per article with their quantity scales, its tariffs in
' order and its discounts per article type and family. A commercial offer, once accepted, updates
' them from its lines (Comercial's General.ActualizarArticuloCliente, ActualizarClienteTarifa,
' ActualizarClienteDescuentoFamilia); ProcesoComercial.TarifaComercial reads them.

''' <summary>
''' Quantity scales of a customer's price for an article (tbArticuloClienteLinea): from QDesde
''' units on, Precio (PVP with VAT) and the discounts Dto1 to Dto3.
''' </summary>
Partial Public Class ArticuloClienteLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloClienteLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>
''' The tariffs a customer is sold at (tbClienteTarifa), searched in their order (Orden).
''' </summary>
Public Class ClienteTarifa
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteTarifa"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>
''' A customer's discounts (Dto1 to Dto3) on the articles of a type (IDTipo) and family (IDFamilia;
''' empty: the whole type), keyed by an autonumeric IDClienteFamilia.
''' </summary>
Public Class ClienteDescuentoFamilia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteDescuentoFamilia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDClienteFamilia")) = 0 Then data("IDClienteFamilia") = AdminData.GetAutoNumeric
    End Sub
End Class

''' <summary>The description of an article in a language (tbArticuloIdioma: IDArticulo, IDIdioma, DescArticuloIdioma).</summary>
Public Class ArticuloIdioma
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloIdioma"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
