''' <summary>
''' A wine line of a planned operation (tbBdgOperacionVinoPlan): an origin (Destino False) or destination (Destino True) deposit with the item, lot and quantity planned; NOperacionPlan ties it to the header.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlan
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlan"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlan.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaOperacionVinoPlan")) = 0 OrElse data("IDLineaOperacionVinoPlan").Equals(Guid.Empty) Then
                data("IDLineaOperacionVinoPlan") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A material planned for a whole planned operation (tbBdgOperacionPlanMaterial): the item, warehouse, lot and location and the quantity (net, gross and waste).
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionPlanMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionPlanMaterial"

    Public Sub New()
        MyBase.New(BdgOperacionPlanMaterial.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionPlanMaterial")) = 0 OrElse data("IDOperacionPlanMaterial").Equals(Guid.Empty) Then
                data("IDOperacionPlanMaterial") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A lot of a material planned for a whole planned operation (tbBdgOperacionPlanMaterialLote): the lot, location and quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionPlanMaterialLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionPlanMaterialLote"

    Public Sub New()
        MyBase.New(BdgOperacionPlanMaterialLote.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionPlanMaterialLote")) = 0 OrElse data("IDOperacionPlanMaterialLote").Equals(Guid.Empty) Then
                data("IDOperacionPlanMaterialLote") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A centre planned for a whole planned operation (tbBdgOperacionPlanCentro): the time, its unit and the quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionPlanCentro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionPlanCentro"

    Public Sub New()
        MyBase.New(BdgOperacionPlanCentro.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionPlanCentro")) = 0 OrElse data("IDOperacionPlanCentro").Equals(Guid.Empty) Then
                data("IDOperacionPlanCentro") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A sundry planned for a whole planned operation (tbBdgOperacionPlanVarios) and its quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionPlanVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionPlanVarios"

    Public Sub New()
        MyBase.New(BdgOperacionPlanVarios.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionPlanVarios")) = 0 OrElse data("IDOperacionPlanVarios").Equals(Guid.Empty) Then
                data("IDOperacionPlanVarios") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A material planned for a destination line of a planned operation (tbBdgOperacionVinoPlanMaterial, hanging from IDLineaOperacionVinoPlan): the item, warehouse, lot and location and the quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlanMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlanMaterial"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlanMaterial.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVinoPlanMaterial")) = 0 OrElse data("IDOperacionVinoPlanMaterial").Equals(Guid.Empty) Then
                data("IDOperacionVinoPlanMaterial") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A lot of a material planned for a destination line (tbBdgOperacionVinoPlanMaterialLote, hanging from IDOperacionVinoPlanMaterial): the lot, location and quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlanMaterialLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlanMaterialLote"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlanMaterialLote.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVinoPlanMaterialLote")) = 0 OrElse data("IDOperacionVinoPlanMaterialLote").Equals(Guid.Empty) Then
                data("IDOperacionVinoPlanMaterialLote") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A centre planned for a destination line of a planned operation (tbBdgOperacionVinoPlanCentro): the time, its unit and the quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlanCentro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlanCentro"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlanCentro.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVinoPlanCentro")) = 0 OrElse data("IDOperacionVinoPlanCentro").Equals(Guid.Empty) Then
                data("IDOperacionVinoPlanCentro") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A sundry planned for a destination line of a planned operation (tbBdgOperacionVinoPlanVarios) and its quantity.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlanVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlanVarios"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlanVarios.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVinoPlanVarios")) = 0 OrElse data("IDOperacionVinoPlanVarios").Equals(Guid.Empty) Then
                data("IDOperacionVinoPlanVarios") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' The labour planned for a whole planned operation (tbBdgOperacionPlanMOD): the worker, category and time.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionPlanMOD
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionPlanMOD"

    Public Sub New()
        MyBase.New(BdgOperacionPlanMOD.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionPlanMOD")) = 0 OrElse data("IDOperacionPlanMOD").Equals(Guid.Empty) Then
                data("IDOperacionPlanMOD") = Guid.NewGuid
            End If
        End If
    End Sub

    ''' <summary>A crew (IDGrupo) whose workers are to be planned, the hours and how they are read (enumFactor); planned labour has no hour kind.</summary>
    <Serializable()> Public Class dataGrupoOperario
        Public IDGrupo As String
        Public Cantidad As Double
        Public Factor As enumFactor
        Public Sub New(ByVal IDGrupo As String, ByVal Cantidad As Double, ByVal Factor As enumFactor)
            Me.IDGrupo = IDGrupo
            Me.Cantidad = Cantidad
            Me.Factor = Factor
        End Sub
    End Class

    ''' <summary>A planned labour line for each worker of the crew, with its hours (see OperariosGrupo); no hour kind, so no rate.</summary>
    <Task()> Public Shared Function GeneracionOperariosPartesAgrupados(ByVal data As dataGrupoOperario, ByVal services As ServiceProvider) As DataTable
        Return OperariosGrupo.Generar(data.IDGrupo, String.Empty, data.Cantidad, data.Factor)
    End Function

End Class

''' <summary>
''' The labour planned for a destination line of a planned operation (tbBdgOperacionVinoPlanMOD): the worker, category and time.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVinoPlanMOD
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVinoPlanMOD"

    Public Sub New()
        MyBase.New(BdgOperacionVinoPlanMOD.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVinoPlanMOD")) = 0 OrElse data("IDOperacionVinoPlanMOD").Equals(Guid.Empty) Then
                data("IDOperacionVinoPlanMOD") = Guid.NewGuid
            End If
        End If
    End Sub

    ''' <summary>A crew (IDGrupo) whose workers are to be planned, the hours and how they are read (enumFactor); planned labour has no hour kind.</summary>
    <Serializable()> Public Class dataGrupoOperario
        Public IDGrupo As String
        Public Cantidad As Double
        Public Factor As enumFactor
        Public Sub New(ByVal IDGrupo As String, ByVal Cantidad As Double, ByVal Factor As enumFactor)
            Me.IDGrupo = IDGrupo
            Me.Cantidad = Cantidad
            Me.Factor = Factor
        End Sub
    End Class

    ''' <summary>A planned labour line for each worker of the crew, with its hours (see OperariosGrupo); no hour kind, so no rate.</summary>
    <Task()> Public Shared Function GeneracionOperariosPartesAgrupados(ByVal data As dataGrupoOperario, ByVal services As ServiceProvider) As DataTable
        Return OperariosGrupo.Generar(data.IDGrupo, String.Empty, data.Cantidad, data.Factor)
    End Function

End Class
