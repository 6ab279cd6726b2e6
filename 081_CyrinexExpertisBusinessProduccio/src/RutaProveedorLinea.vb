' During update, new or modified price lines get PrecioA and PrecioB derived from Precio and the
' supplier's CambioA and CambioB rates read from view vNegProveedorMoneda. Each result is rounded
' with xRound to the importe decimals of currency A or B taken from MonedaCache. If the supplier
' has no row in the view, both prices are left as they were.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class RutaProveedorLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRutaProveedorLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarPrecios)
    End Sub

    <Task()> Public Shared Sub AsignarPrecios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Deleted and unchanged rows are skipped. A deleted row's current values cannot be read.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            Dim dtProveedor As DataTable
            Dim f As New DataEngine

            dtProveedor = f.Filter("vNegProveedorMoneda", New StringFilterItem("IdProveedor", data("IdProveedor")))

            If Not dtProveedor Is Nothing AndAlso dtProveedor.Rows.Count > 0 Then
                ' MonedaCache comes from the shared ServiceProvider rather than being built here.
                Dim mc As MonedaCache = services.GetService(Of MonedaCache)()
                Dim monedaA As MonedaInfo = mc.MonedaA
                Dim monedaB As MonedaInfo = mc.MonedaB

                ' For example, Precio 12.5 with CambioA 2 gives PrecioA 25, rounded to currency
                ' A's NDecimalesImporte. Only the first view row is used.
                data("PrecioA") = xRound(data("Precio") * dtProveedor.Rows(0)("CambioA"), monedaA.NDecimalesImporte)
                data("PrecioB") = xRound(data("Precio") * dtProveedor.Rows(0)("CambioB"), monedaB.NDecimalesImporte)
            End If
        End If
    End Sub

End Class
