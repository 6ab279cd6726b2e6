' Business helper for the tbMaestroTipoCompra entity that adds two validation tasks to the base
' validate process. One task requires a description, and the other requires a key that must not
' already exist on newly added rows. Both tasks report failures through
' ApplicationService.GenerateError.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global

Public Class TipoCompra
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoCompra"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("DescTipoCompra")) = 0 Then
            ApplicationService.GenerateError("La descripción no puede ser nula.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidaClavePrimaria(ByVal dr As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, so edits to existing rows skip both the key-presence check
        ' and the duplicate check.
        If dr.RowState = DataRowState.Added Then
            If Length(dr("IDTipoCompra")) > 0 Then
                ' Looks the key up through a fresh helper instance, and any returned row means the
                ' key is already taken.
                Dim oDT As DataTable = New TipoCompra().SelOnPrimaryKey(dr("IDTipoCompra"))
                If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe un tipo de compra con esa clave.")
                End If
            Else
                ApplicationService.GenerateError("El Tipo es un dato obligatorio.")
            End If
        End If
    End Sub
End Class
