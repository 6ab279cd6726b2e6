' Manages an operator's excedencia records, each tied to a contract, and keeps the contract's
' state in step with them. ADDExcedencia creates a record by running the IDOperario business rule.
' That rule finds the operator's contract, numbers the excedencia, and takes the start date and
' company from the contract's termination data. Validation allows only one current excedencia per
' contract. Saving a row with a new FechaFinReal moves an active contract to the default
' termination state. Deleting a non-current excedencia returns the contract to the default active
' state and clears its termination fields.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
  Public Class RHOperarioExcedencia
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioExcedencia"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class dataGetExcedencias
      Public IDOperario As String
      Public IDOpContrato As Integer?
      Public Sub New(ByVal IDOperario As String)
        Me.IDOperario = IDOperario
      End Sub
      Public Sub New(ByVal IDOperario As String, ByVal IDOpContrato As Integer)
        Me.IDOperario = IDOperario
        Me.IDOpContrato = IDOpContrato
      End Sub
    End Class

    <Task()> Public Shared Function GetExcedencias(ByVal data As dataGetExcedencias, ByVal services As ServiceProvider) As DataTable
      ' An empty operator returns Nothing without raising an error.
      If Length(data.IDOperario) > 0 Then
        If data.IDOpContrato Is Nothing Then
          Dim dt As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf RHOperarioContrato.GetContratoOperario, data.IDOperario, services)
          ' Only the first row returned by GetContratoOperario supplies the contract.
          If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then data.IDOpContrato = dt.Rows(0)("IDOpContrato")
        End If
        ' If no contract was found, the nullable comparison is not True, so the error branch runs.
        If data.IDOpContrato > 0 Then
          Return (New RHOperarioExcedencia).Filter(New NumberFilterItem("IDOpContrato", data.IDOpContrato))
        Else
          ApplicationService.GenerateError("El Operario no tiene Contrato en Alta.")
        End If
      End If
      Return Nothing
    End Function

    <System.Serializable()> _
    Public Class ADDExcedenciaInfo
      Public IDOpExcedencia As Integer
      Public NumExcedencia As Integer
      Public IDOperario As String
      Public IDExcedencia As String
      Public FechaInicio As Date
      Public Sub New(ByVal IDOperario As String, ByVal FechaInicio As Date, ByVal IDExcedencia As String)
        Me.IDOperario = IDOperario
        Me.FechaInicio = FechaInicio
        Me.IDExcedencia = IDExcedencia
      End Sub
    End Class

    <Task()> Public Shared Function ADDExcedencia(ByVal data As ADDExcedenciaInfo, ByVal services As ServiceProvider) As ADDExcedenciaInfo
      ' With an empty operator, nothing is created and data is returned unchanged.
      If Length(data.IDOperario) > 0 Then
        Dim BE As New RHOperarioExcedencia
        Dim dt As DataTable = BE.AddNew
        Dim dr As DataRow = dt.NewRow
        dr("IDOpExcedencia") = AdminData.GetAutoNumeric
        dr("IDOperario") = data.IDOperario
        dr("FechaInicio") = data.FechaInicio
        dr("IDExcedencia") = data.IDExcedencia
        dr("Vigente") = True
        ' Runs CambioIDOperario on the row. That rule fills NumExcedencia, IDOpContrato, IDEmpresa
        ' and Vigente, and replaces FechaInicio with the day after the contract's FechaBaja. It
        ' raises an error if the operator already has a current excedencia or the contract lacks a
        ' termination date and cause.
        dr = BE.ApplyBusinessRule("IDOperario", data.IDOperario, dr)
        dt.Rows.Add(dr)
        dt = BE.Update(dt)
        ' Values are read from dr after Update, so the caller receives whatever the save left in
        ' the row.
        data.IDOpExcedencia = dr("IDOpExcedencia")
        data.NumExcedencia = dr("NumExcedencia")
      End If
      Return data
    End Function

#Region "Constructor. Validaciones y Actualizaciones"

    ''' <summary>
    ''' ValidarVigencia runs before the contract update, so a current excedencia is rejected before
    ''' its contract is touched.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
      MyBase.RegisterDeleteTasks(deleteProcess)
      deleteProcess.AddTask(Of DataRow)(AddressOf ValidarVigencia)
      deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarDatosAltaOperario)
    End Sub

    <Task()> Public Shared Sub ValidarVigencia(ByVal dr As DataRow, ByVal services As ServiceProvider)
      If dr("Vigente") Then ApplicationService.GenerateError("Esta Excedencia no se puede borrar. Está vigente.")
    End Sub

    <Task()> Public Shared Sub ActualizarDatosAltaOperario(ByVal dr As DataRow, ByVal services As ServiceProvider)
      Dim BEC As New RHOperarioContrato
      ' Restores the contract named by the deleted row: the termination date, type, cause and text
      ' are cleared, and the default active state is set.
      Dim drC As DataRow = BEC.GetItemRow(dr("IdOpContrato"))
      drC("FechaBaja") = DBNull.Value
      drC("IDEstado") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoAlta, Nothing, services)
      drC("IDTipoBaja") = DBNull.Value
      drC("IDCausaBaja") = DBNull.Value
      drC("TextoBaja") = DBNull.Value
      BEC.Update(drC.Table)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf ComprobarExcedenciasVigentes)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDOperario")) = 0 Then
        ApplicationService.GenerateError("El Operario es un dato obligatorio.")
      End If
      If Length(data("IDOpContrato")) = 0 Then
        ApplicationService.GenerateError("El Contrato es un dato obligatorio.")
      End If
      If Length(data("IDExcedencia")) = 0 Then
        ApplicationService.GenerateError("Motivo Excedencia es un dato obligatorio.")
      End If
      If Length(data("IDEmpresa")) = 0 Then
        ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
      End If
      If Length(data("FechaInicio")) = 0 Then
        ApplicationService.GenerateError("La Fecha Inicio es un dato obligatorio.")
      End If
      ' A row that is not marked Vigente must carry its actual end date.
      If (Not Nz(data("Vigente"), Nothing)) And (Length(data("FechaFinReal")) = 0) Then
        ApplicationService.GenerateError("La Fecha Fin Real es un dato obligatorio.")
      End If
    End Sub

    <Task()> Public Shared Sub ComprobarExcedenciasVigentes(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Vigente here means the row is becoming current and must be checked against the contract's
      ' stored rows.
      Dim Vigente As Boolean = False
      If data.RowState = DataRowState.Added Then
        Vigente = Nz(data("Vigente"), Nothing)
      ElseIf data.RowState = DataRowState.Modified Then
        ' For a modified row, this evaluates True only when Vigente is now True and differs from
        ' its original value. For example, a row changed from False to True is checked, while a
        ' row that was already current is not.
        Vigente = IIf(Not (CBool(data("Vigente")) _
                      AndAlso CBool(data("Vigente") <> Nz(data("Vigente", DataRowVersion.Original), Nothing))), False, True)
      End If
      If Vigente Then
        Dim objFilter As New Filter
        Dim dt As DataTable
        ' Looks for any stored current excedencia on the same contract. Finding one rejects the
        ' row.
        objFilter.Add(New NumberFilterItem("IDOpContrato", data("IDOpContrato")))
        objFilter.Add(New BooleanFilterItem("Vigente", True))
        dt = New RHOperarioExcedencia().Filter(objFilter)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
          ApplicationService.GenerateError("Sólo puede haber una Excedencia vigente por Contrato.")
        End If
      End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      ' The identifier task is registered before TratarFinExcedencia.
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
      updateProcess.AddTask(Of DataRow)(AddressOf TratarFinExcedencia)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        If Length(data("IDOpExcedencia")) = 0 Then
          data("IDOpExcedencia") = AdminData.GetAutoNumeric
        End If
      End If
    End Sub

    <Task()> Public Shared Sub TratarFinExcedencia(ByVal drExcedencia As DataRow, ByVal services As ServiceProvider)
      Dim Ok As Boolean = False
      ' The contract is updated only when FechaFinReal is set on a new row, or changed to a
      ' different non-empty value on a modified row. Clearing the date does nothing.
      If drExcedencia.RowState = DataRowState.Added Then
        If Length(drExcedencia("FechaFinReal")) <> 0 Then Ok = True
      ElseIf drExcedencia.RowState = DataRowState.Modified Then
        If Length(drExcedencia("FechaFinReal")) > 0 AndAlso drExcedencia("FechaFinReal") <> Nz(drExcedencia("FechaFinReal", DataRowVersion.Original), Nothing) Then
          Ok = True
        End If
      End If
      If Ok Then
        Dim BEC As New RHOperarioContrato
        Dim drC As DataRow = BEC.GetItemRow(drExcedencia("IdOpContrato"))
        ' Only an active contract is moved. It gets the default termination state and the cause
        ' configured in RHParametro.
        If CBool(drC("Activo")) Then
          drC("IDEstado") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoBaja, Nothing, services)
          Dim CausaBaja As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHParametro.GetCausaBajaContrato, Nothing, services)
          Dim TipoBaja As String = String.Empty
          ' The termination type comes from the configured cause's own IDTipoBaja. Each field is
          ' written only when a value was found.
          If CausaBaja.Length > 0 Then TipoBaja = New RHCausaBaja().GetItemRow(CausaBaja)("IDTipoBaja") & String.Empty
          If Length(TipoBaja) > 0 Then drC("IdTipoBaja") = TipoBaja
          If Length(CausaBaja) > 0 Then drC("IDCausaBaja") = CausaBaja
          BusinessHelper.UpdateTable(drC.Table)
        End If
      End If
    End Sub

#End Region
#Region "Reglas de Negocio"
    Public Overrides Function GetBusinessRules() As BusinessRules
      ' Assigning IDOperario or FechaFinReal through the business rules triggers the matching
      ' handler below.
      Dim Rules As New BusinessRules
      Rules.Add("IDOperario", AddressOf CambioIDOperario)
      Rules.Add("FechaFinReal", AddressOf CambioFechaFinReal)
      Return Rules
    End Function

    <Task()> Public Shared Sub CambioIDOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
      If Length(data.Value) > 0 Then
        Dim ContratoInfo As ContratoInfo
        ContratoInfo = ProcessServer.ExecuteTask(Of String, ContratoInfo)(AddressOf RHOperarioContrato.GetContratoOperarioInfo, data.Value, services)
        If Not ContratoInfo Is Nothing Then
          ' An operator whose contract already reports a current excedencia cannot get another
          ' one.
          If ContratoInfo.Excedencia And ContratoInfo.Vigente Then
            ApplicationService.GenerateError("El Operario ya está de excedencia.")
          End If
          If ContratoInfo.IdOpContrato > 0 Then
            ' Reads the operator's highest NumExcedencia from vRHTotalExcedenciasOperario and adds
            ' one. For example, a highest value of 2 gives 3, and no previous rows give 1.
            Dim dt As DataTable = AdminData.GetData("vRHTotalExcedenciasOperario", New StringFilterItem("IDOperario", data.Value), "TOP 1 *", "NumExcedencia DESC")
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
              data.Current("NumExcedencia") = dt.Rows(0)("NumExcedencia") + 1
            Else
              data.Current("NumExcedencia") = 1
            End If
            data.Current("IDOpContrato") = ContratoInfo.IdOpContrato
            Dim drC As DataRow = New RHOperarioContrato().GetItemRow(ContratoInfo.IdOpContrato)
            ' The contract must already have both a FechaBaja and an IDCausaBaja. A FechaBaja on
            ' day D yields a FechaInicio of D plus one day, and the new row is marked current.
            If Length(drC("FechaBaja")) > 0 AndAlso Length(drC("IDCausaBaja")) > 0 Then
              data.Current("FechaInicio") = CDate(drC("FechaBaja")).AddDays(1)
              data.Current("IDEmpresa") = drC("IDEmpresa")
              data.Current("Vigente") = True
            Else
              ApplicationService.GenerateError("Antes de generar la Excedencia debe indicar en el Contrato la Fecha de Baja y su Causa.")
            End If
          Else
            ApplicationService.GenerateError("El Operario no tiene contrato.")
          End If
        End If
      End If
    End Sub

    <Task()> Public Shared Sub CambioFechaFinReal(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
      ' When the context row reports the contract in excedencia, an empty end date keeps the row
      ' current and a filled one ends it. Otherwise, clearing the date raises an error, and
      ' setting a date is accepted without change.
      If CBool(data.Context("Excedencia")) Then
        data.Current("Vigente") = Length(data.Value) = 0
      ElseIf Length(data.Value) = 0 Then
        ApplicationService.GenerateError("El Estado del Contrato no es correcto. Primero debe actualizarlo a Excedencia.")
      End If
    End Sub

#End Region
  End Class


End Namespace
