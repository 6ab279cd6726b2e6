' Maintains which suppliers serve a route at a given centre. Validation rejects a
' route-centre-supplier key that already exists and any supplier not linked to the centre in
' CentroProveedor. On update, AsignarPrincipal keeps one principal supplier per route. The first
' supplier saved becomes principal, a newly marked principal unsets the stored one, and unchecking
' the only principal is reverted.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class RutaProveedor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Constantes "
    Private Const cnEntidad As String = "tbRutaProveedor"
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Validación "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarProveedor)
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim cp As New RutaProveedor
        ' The primary key is route, centre and supplier, in that order.
        Dim dt As DataTable = cp.SelOnPrimaryKey(data("IDRutaOP"), data("IDCentro"), data("IDProveedor"))
        ' The Count test comes before each clause, so the Original version is only read when a
        ' match exists. A modified row whose supplier is unchanged finds itself and is not
        ' flagged.
        If (dt.Rows.Count > 0 AndAlso data.RowState = DataRowState.Added) _
        OrElse (dt.Rows.Count > 0 AndAlso data("IDProveedor") <> data("IDProveedor", DataRowVersion.Original)) Then
            ApplicationService.GenerateError("Ya existe una línea con ese Proveedor.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarProveedor(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim cp As New CentroProveedor
        Dim odt As DataTable = cp.SelOnPrimaryKey(data("IDCentro"), data("IDProveedor"))
        ' The centre-supplier pair must exist in CentroProveedor.
        If Not odt Is Nothing AndAlso odt.Rows.Count <= 0 Then
            ApplicationService.GenerateError("El proveedor | no está asociado al centro |.", data("IDProveedor"), data("IDCentro"))
        End If
    End Sub
#End Region

#Region " Actualización "
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarPrincipal)
    End Sub

    <Task()> Public Shared Sub AsignarPrincipal(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add("IDRutaOP", FilterOperator.Equal, data("IDRutaOP"), FilterType.Numeric)
        ' This finds the principal rows stored for the route, which may include this row's own
        ' saved version.
        f.Add("Principal", FilterOperator.Equal, 1, FilterType.Boolean)

        Dim dt As DataTable = New RutaProveedor().Filter(f)
        ' When no principal is stored, as with the first supplier added to a route, this row
        ' becomes principal.
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
            data("Principal") = True
        ElseIf Nz(data("Principal"), False) Then
            ' Only the first principal found is compared. If it is a different supplier or centre,
            ' it is unset and saved, leaving this row as the principal.
            If data("IDProveedor") <> dt.Rows(0)("IDProveedor") OrElse data("IDCentro") <> dt.Rows(0)("IDCentro") Then
                dt.Rows(0)("Principal") = False
                UpdateTable(dt)
            End If
        ElseIf data.RowState = DataRowState.Modified _
        AndAlso data("Principal") <> data("Principal", DataRowVersion.Original) AndAlso dt.Rows.Count = 1 Then
            data("Principal") = True
        End If
    End Sub
#End Region
End Class
