' Business entity for calibrated equipment rows in tbCalibracionEquipo, built on the engine's
' BusinessHelper task pipeline. New rows get their numeric columns set to zero. Each validation
' runs the base tasks, then the required-field, duplicate-ID and foreign-key checks against the
' family, supplier and unit-of-measure entities. A business rule on the family column copies that
' family's procedure into the row. ObtenerProximaCalibracion works out the next calibration date
' from the latest-calibration view.
Option Compare Text
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class CalibracionEquipo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCalibracionEquipo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "AddNew"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addNewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addNewProcess)
        addNewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Starts the purchase amount, range bounds, calibration period and resolution at 0 rather than
    ''' null on a new row.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("ImpCompraA") = 0
        data("RangoDesde") = 0
        data("RangoHasta") = 0
        data("PeriodoCalibracion") = 0
        data("Apreciacion") = 0
    End Sub
#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteFamilia)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteProveedor)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteUnidad)
    End Sub

    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCalibracionEquipo")) = 0 Then ApplicationService.GenerateError("Es obligatorio indicar el Identificador para el Equipo.")
        If Length(data("DescCalibracionEquipo")) = 0 Then ApplicationService.GenerateError("Es obligatorio indicar una Descripción para el Equipo.")
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' AndAlso binds tighter than OrElse, so every added row is checked, but a modified row is
        ' checked only when its ID differs from the original. Under Option Compare Text, a change
        ' in letter case alone counts as unchanged.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso data("IDCalibracionEquipo") <> data("IDCalibracionEquipo", DataRowVersion.Original) Then
            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ExistRecord, data("IDCalibracionEquipo"), services) Then
                ApplicationService.GenerateError("El Equipo '|' ya se encuentra registrada en la Base de Datos.", data("IDCalibracionEquipo"))
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarExisteFamilia(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The lookup is skipped for an empty family, and for a modified row whose family is
        ' unchanged. Nz turns a null original into an empty string, so going from no family to a
        ' family is still checked.
        If Length(data("IDCalibracionFamilia")) > 0 AndAlso (data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso data("IDCalibracionFamilia") <> Nz(data("IDCalibracionFamilia", DataRowVersion.Original), String.Empty)) Then
            If Not ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf CalibracionFamilia.ExistRecord, data("IDCalibracionFamilia"), services) Then
                ApplicationService.GenerateError("La Familia '|' no se encuentra registrada en la Base de Datos.", data("IDCalibracionFamilia"))
            End If
        End If
    End Sub
    <Task()> Public Shared Sub ValidarExisteProveedor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProveedor")) > 0 AndAlso (data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso data("IDProveedor") <> Nz(data("IDProveedor", DataRowVersion.Original), String.Empty)) Then
            ' The supplier is looked up by primary key, and a Nothing table counts as missing, the
            ' same as an empty one.
            Dim dt As DataTable = New Proveedor().SelOnPrimaryKey(data("IDProveedor"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Proveedor '|' no se encuentra registrada en la Base de Datos.", data("IDProveedor"))
            End If
        End If
    End Sub
    <Task()> Public Shared Sub ValidarExisteUnidad(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDUdMedida")) > 0 AndAlso (data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso data("IDUdMedida") <> Nz(data("IDUdMedida", DataRowVersion.Original), String.Empty)) Then
            ' Same pattern as the supplier check, against the unit-of-measure entity.
            Dim dt As DataTable = New UdMedida().SelOnPrimaryKey(data("IDUdMedida"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Familia '|' no se encuentra registrada en la Base de Datos.", data("IDUdMedida"))
            End If
        End If
    End Sub
#End Region

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim businessRule As BusinessRules = New BusinessRules()

        businessRule.Add("IDCalibracionFamilia", AddressOf CambioIDCalibracionFamilia)

        Return businessRule
    End Function

    ''' <summary>
    ''' Stores the incoming value in the row first, then sets Procedimiento from the chosen family.
    ''' It is copied when the family is found, and set to DBNull when the family is cleared or not
    ''' found. A found family whose Procedimiento is null also yields DBNull through Nz.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDCalibracionFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDCalibracionFamilia")) > 0 Then
            Dim dt As DataTable = New CalibracionFamilia() _
                                             .SelOnPrimaryKey(data.Value)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("Procedimiento") = Nz(dt.Rows(0)("Procedimiento"), DBNull.Value)
            Else
                data.Current("Procedimiento") = DBNull.Value
            End If
        Else
            data.Current("Procedimiento") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' Returns False for an empty ID without querying. Otherwise it returns True when filtering
    ''' this entity by IDCalibracionEquipo yields at least one row.
    ''' </summary>
    <Task()> Public Shared Function ExistRecord(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        If Length(data) > 0 Then
            Dim dt As DataTable = New CalibracionEquipo().Filter(New StringFilterItem("IDCalibracionEquipo", data))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the equipment's last calibration from VfrmUltimaCalibracion, joined to that report's
    ''' Aceptado flag and the equipment's PeriodoCalibracion. An accepted report gives UltimaFecha
    ''' plus PeriodoCalibracion months; otherwise the result is UltimaFecha itself. For example,
    ''' with UltimaFecha 15 March and a period of 6, accepted gives 15 September and not accepted
    ''' gives 15 March. With no row or no period, the default Date is returned.
    ''' </summary>
    <Task()> Public Shared Function ObtenerProximaCalibracion(ByVal StrID As String, ByVal services As ServiceProvider) As Date
        ' Single quotes in the ID are doubled so the value stays inside the SQL string literal.
        Dim strSQL As String = _
                        "select VfrmUltimaCalibracion.IDCalibracionEquipo, VfrmUltimaCalibracion.UltimoInforme, " & _
                        "VfrmUltimaCalibracion.UltimaFecha, tbCalibracionInforme.Aceptado " & _
                        ", tbCalibracionEquipo.PeriodoCalibracion " & _
                        "FROM VfrmUltimaCalibracion LEFT OUTER JOIN tbCalibracionInforme " & _
                        "ON VfrmUltimaCalibracion.UltimoInforme = tbCalibracionInforme.IDCalibracionInforme " & _
                        "LEFT OUTER JOIN tbCalibracionEquipo " & _
                        "ON VfrmUltimaCalibracion.IDCalibracionEquipo = tbCalibracionEquipo.IDCalibracionEquipo " & _
                        "where VfrmUltimaCalibracion.IDCalibracionEquipo = '" & Replace(StrID, "'", "''") & "'"
        Dim mData As New Engine.DAL.AdminData
        Dim Dt As DataTable = mData.Execute(strSQL, Engine.DAL.ExecuteCommand.DataTable)
        Dim datFecha As Date
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            If Length(Dt.Rows(0)("PeriodoCalibracion")) > 0 Then
                ' IIf evaluates both branches before choosing, so DateAdd is computed even when
                ' the report was not accepted.
                datFecha = CDate(IIf(CBool(Dt.Rows(0)("Aceptado")) _
                        , DateAdd("m", CDbl(Dt.Rows(0)("PeriodoCalibracion")), Dt.Rows(0)("UltimaFecha")) _
                        , Dt.Rows(0)("UltimaFecha")))
            End If
        End If
        Return datFecha
    End Function

End Class
