''' <summary>
''' A wine line of a real operation (tbBdgOperacionVino): an origin wine (Destino False) with the deposit it leaves and the quantity taken, or a destination wine (Destino True) with the deposit it goes to, its item, lot and quantity; NOperacion ties it to the header.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVino"

    Public Sub New()
        MyBase.New(BdgOperacionVino.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaOperacionVino")) = 0 OrElse data("IDLineaOperacionVino").Equals(Guid.Empty) Then
                data("IDLineaOperacionVino") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A material spent on a whole real operation (tbBdgOperacionMaterial): the item, warehouse, lot and location, the quantity (net, gross and waste) and its price, shared among the destination wines when the operation is saved with the global imputation ticked.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionMaterial"

    Public Sub New()
        MyBase.New(BdgOperacionMaterial.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionMaterial")) = 0 OrElse data("IDOperacionMaterial").Equals(Guid.Empty) Then
                data("IDOperacionMaterial") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A lot of a material of a whole real operation (tbBdgOperacionMaterialLote): the lot, location and quantity taken of it, with the seal numbers when the material is a seal.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionMaterialLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionMaterialLote"

    Public Sub New()
        MyBase.New(BdgOperacionMaterialLote.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionMaterialLote")) = 0 OrElse data("IDOperacionMaterialLote").Equals(Guid.Empty) Then
                data("IDOperacionMaterialLote") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A centre (a machine) used on a whole real operation (tbBdgOperacionCentro): the time, its unit, the quantity, the rate and whether it is charged to the wines' cost.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionCentro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionCentro"

    Public Sub New()
        MyBase.New(BdgOperacionCentro.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionCentro")) = 0 OrElse data("IDOperacionCentro").Equals(Guid.Empty) Then
                data("IDOperacionCentro") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A sundry cost of a whole real operation (tbBdgOperacionVarios): the sundry, its quantity, rate and whether it is charged to the wines' cost.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionVarios"

    Public Sub New()
        MyBase.New(BdgOperacionVarios.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionVarios")) = 0 OrElse data("IDOperacionVarios").Equals(Guid.Empty) Then
                data("IDOperacionVarios") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A sundry cost charged to a wine (tbBdgVinoVarios) by the operation that made or treated it (NOperacion): the sundry, its quantity, rate and date.
''' New rows get their key on update.
''' </summary>
Public Class BdgVinoVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgVinoVarios"

    Public Sub New()
        MyBase.New(BdgVinoVarios.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDVinoVarios")) = 0 OrElse data("IDVinoVarios").Equals(Guid.Empty) Then
                data("IDVinoVarios") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' A lot of a material charged to a wine (tbBdgVinoMaterialLote, hanging from the wine's material line IDVinoMaterial): the lot, location and quantity taken of it, with the seal numbers when the material is a seal.
''' New rows get their key on update.
''' </summary>
Public Class BdgVinoMaterialLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgVinoMaterialLote"

    Public Sub New()
        MyBase.New(BdgVinoMaterialLote.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDVinoMaterialLote")) = 0 OrElse data("IDVinoMaterialLote").Equals(Guid.Empty) Then
                data("IDVinoMaterialLote") = Guid.NewGuid
            End If
        End If
    End Sub

End Class

''' <summary>
''' The labour of a whole real operation (tbBdgOperacionMOD): the worker, category, hour kind, time and rate.
''' New rows get their key on update.
''' </summary>
Public Class BdgOperacionMOD
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacionMOD"

    Public Sub New()
        MyBase.New(BdgOperacionMOD.cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperacionMOD")) = 0 OrElse data("IDOperacionMOD").Equals(Guid.Empty) Then
                data("IDOperacionMOD") = Guid.NewGuid
            End If
        End If
    End Sub

    ''' <summary>A crew (IDGrupo) whose workers are to be added, the hour kind (IDHora) they work, the hours and how they are read (enumFactor).</summary>
    <Serializable()> Public Class dataGrupoOperario
        Public IDGrupo As String
        Public IDHora As String
        Public Cantidad As Double
        Public Factor As enumFactor
        Public Sub New(ByVal IDGrupo As String, ByVal IDHora As String, ByVal Cantidad As Double, ByVal Factor As enumFactor)
            Me.IDGrupo = IDGrupo
            Me.IDHora = IDHora
            Me.Cantidad = Cantidad
            Me.Factor = Factor
        End Sub
    End Class

    ''' <summary>A labour line for each worker of the crew, with the hour kind's rate for the worker's category (see OperariosGrupo).</summary>
    <Task()> Public Shared Function GeneracionOperariosPartesAgrupados(ByVal data As dataGrupoOperario, ByVal services As ServiceProvider) As DataTable
        Return OperariosGrupo.Generar(data.IDGrupo, data.IDHora, data.Cantidad, data.Factor)
    End Function

End Class
