' Business logic for rows linking an asset to a preventive plan. When a row is added, defaults are
' filled in. Business rules react to edits of the counter/date mode, the contractor flag and the
' supplier. Validate tasks check required fields, that an asset appears only once per preventive,
' the contractor supplier type and date-mode completeness. Update tasks fill any values still
' empty and assign a route order. The shared Task methods run through the engine's processes in
' the order they are registered, and a planning query returns the yearly preventive plan.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class PreventivoActivo : Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPreventivoActivo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Event Methods "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Registered after the base add-new tasks, so these defaults are set once the base tasks
        ' have run.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarDefaultValues)
    End Sub

    <Task()> Public Shared Sub AsignarDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The line ID is taken at creation time; AsignarValores only generates one if this column
        ' is still empty on update.
        data("IDLineaActivo") = AdminData.GetAutoNumeric
        data("ConContrata") = False
        data("FechaInicio") = Today
        data("FechaUltima") = Today

        data("LunesExcluido") = False
        data("MartesExcluido") = False
        data("MiercolesExcluido") = False
        data("JuevesExcluido") = False
        data("ViernesExcluido") = False

        ' By default weekdays are allowed and weekends are excluded.
        data("SabadoExcluido") = True
        data("DomingoExcluido") = True
        data("Obligatorio") = False
        data("Planificar") = False
        ' AsignarValores applies the same zero fallback on update if these columns were cleared.
        data("Criterio") = 0
        data("TipoPeriodo") = 0

    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        GetBusinessRules = New BusinessRules
        ' Each column name maps to the handler that runs when that field changes in the UI.
        GetBusinessRules.Add("ContadorFecha", AddressOf CambioContadorFecha)
        GetBusinessRules.Add("ConContrata", AddressOf CambioConContrata)
        GetBusinessRules.Add("IDProveedor", AddressOf CambioProveedor)
    End Function

    <Task()> Public Shared Sub CambioContadorFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value leaves periodo alone. Switching to date mode with periodo null or 0 sets
        ' it to 1, while an existing 3 is kept. Any other mode resets it to 0.
        If Length(data.Value) > 0 Then
            If data.Value = enumpaContadorFecha.Fecha Then
                ' Cuando se pasa a fecha pongo por defecto 1 periodo.
                If Nz(data.Current("periodo"), 0) = 0 Then
                    data.Current("periodo") = 1
                End If
            Else
                ' Cuando se pasa a Contador ponemos el periodo a cero.
                data.Current("periodo") = 0
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioConContrata(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' When the flag is turned on, the new value is written into Current first, because
        ' ValidarProveedorContrata reads Current, not Value.
        If Not data.Value Then
            ' Si pasamos la Contrata a False ponemos Proveedor blando
            data.Current("IdProveedor") = String.Empty
            data.Current("DescProveedor") = String.Empty
        Else
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarProveedorContrata, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The supplier is stored in Current before validation so that ValidarProveedorContrata
        ' checks the new supplier.
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarProveedorContrata, data, services)
    End Sub

    <Task()> Public Shared Sub ValidarProveedorContrata(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Runs only when both columns are present in Current. An empty supplier raises an error
        ' only when the supplier itself was edited with contract on, so turning the flag on while
        ' no supplier is set passes here and is caught by ValidarConContrata on save.
        If data.Current.ContainsKey("ConContrata") AndAlso data.Current.ContainsKey("IDProveedor") Then
            If Length(data.Current("IDProveedor")) > 0 Then
                Dim oRow As DataRow = New Proveedor().GetItemRow( _
                    data.Current("IDProveedor"))
                If CBool(Nz(data.Current("ConContrata"), False)) Then
                    Dim strTipoProvContrata As String
                    ' A caller can supply the contractor supplier type in Context, which avoids
                    ' reading the parameter on every call.
                    If data.Context.ContainsKey("TipoProvContrata") Then
                        strTipoProvContrata = data.Context("TipoProvContrata")
                    Else
                        strTipoProvContrata = New Parametro().TipoProvContrata()
                    End If

                    ' Option Compare Text makes this type comparison case-insensitive.
                    If oRow("IDTipoProveedor") <> strTipoProvContrata Then
                        ApplicationService.GenerateError("El Proveedor introducido no es de Contrata.")
                    End If
                End If
            Else
                If (data.ColumnName = "IDProveedor" AndAlso CBool(Nz(data.Current("ConContrata"), False))) Then
                    ApplicationService.GenerateError("Si tiene Contrata el Proveedor es obligatorio.")
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Required fields are checked first, so the later tasks run against rows that already have
        ' a preventive, an asset and a mode.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarActivoPreventivo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarConContrata)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarContadorFecha)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPreventivo")) = 0 Then
            ApplicationService.GenerateError("El preventivo es obligatorio")
        End If

        If Length(data("IDActivo")) = 0 Then
            ApplicationService.GenerateError("El activo es obligatorio")
        End If

        If Length(data("ContadorFecha")) = 0 Then
            ApplicationService.GenerateError("Contador/Fecha es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarActivoPreventivo(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' No debe permitirse Insertar un mismo Activo en el mismo Preventivo
        Dim ofilNC As New Filter
        ' Looks for other rows with the same preventive and asset. For a modified row, its own
        ' IDLineaActivo is excluded so that saving it unchanged does not match itself. An added
        ' row has no stored copy to exclude.
        ofilNC.Add("IDPreventivo", FilterOperator.Equal, data("IDPreventivo"))
        ofilNC.Add("IDActivo", FilterOperator.Equal, data("IDActivo"))
        If data.RowState = DataRowState.Modified Then
            ofilNC.Add("IDLineaActivo", FilterOperator.NotEqual, data("IDLineaActivo"))
        End If
        Dim dtblNoConformidad As DataTable = New PreventivoActivo().Filter(ofilNC)
        If Not dtblNoConformidad Is Nothing AndAlso dtblNoConformidad.Rows.Count > 0 Then
            ApplicationService.GenerateError("El Activo que está intentando introducir ya está asignado al Preventivo |", data("IDPreventivo"))
        End If
    End Sub

    <Task()> Public Shared Sub ValidarConContrata(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' This is the save-time counterpart of ValidarProveedorContrata and always reads the type
        ' from Parametro. When contract is off, the supplier is set to DBNull here, so the row is
        ' saved without a supplier.
        If CBool(Nz(data("ConContrata"), False)) Then
            If Length(data("IDProveedor")) > 0 Then
                Dim oRow As DataRow = New Proveedor().GetItemRow(data("IDProveedor"))
                If oRow("IDTipoProveedor") <> _
                    New Parametro().TipoProvContrata() Then
                    ApplicationService.GenerateError("El Proveedor introducido no es de Contrata.")
                End If
            Else
                ApplicationService.GenerateError("Si tiene Contrata el Proveedor es obligatorio.")
            End If
        Else
            data("IDProveedor") = System.DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub ValidarContadorFecha(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only date mode is checked. For example, Periodo 0 or a missing FechaInicio raises the
        ' error, while counter mode skips the check.
        If data("ContadorFecha") = enumpaContadorFecha.Fecha Then
            If Length(data("FechaInicio")) = 0 OrElse _
                    Length(data("Periodo")) = 0 OrElse _
                    data("Periodo") = 0 Then

                ApplicationService.GenerateError("Si es por Fecha, la Fecha Inicial, el Periodo y el Tipo Periodo son obligatorios.")
            End If
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' AsignarValores is registered before AsignarOrdenRuta.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValores)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarOrdenRuta)

    End Sub

    <Task()> Public Shared Sub AsignarValores(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Nulls are filled at update as well as at add-new, so rows that never went through
        ' AsignarDefaultValues still get values.
        If Length(data("Coeficiente")) = 0 Then
            data("Coeficiente") = 0
        End If

        If Length(data("IDLineaActivo")) = 0 Then
            data("IDLineaActivo") = AdminData.GetAutoNumeric()
        End If

        If Length(data("Planificar")) = 0 Then
            data("Planificar") = False
        End If

        If Length(data("Criterio")) = 0 Then
            data("Criterio") = 0
        End If

        If Length(data("TipoPeriodo")) = 0 Then
            data("TipoPeriodo") = 0
        End If

    End Sub

    <Task()> Public Shared Sub AsignarOrdenRuta(ByVal data As DataRow, _
                    ByVal services As ServiceProvider)

        Dim oDR As DataRow
        Dim oOTCab As PreventivoCabecera = New PreventivoCabecera()
        Dim oOT As DataRow = oOTCab.GetItemRow(data("IDPreventivo"))
        oDR = New Activo().GetItemRow(data("IDActivo"))
        Dim oFilter As New Filter
        ' A route order is assigned only when the preventive header has a route and the row has no
        ' order yet.
        If Length(oOT("IDRutaOT")) > 0 Then
            If Length(data("OrdenRuta")) = 0 Then
                oFilter.Add("IDPreventivo", FilterOperator.Equal, data("IDPreventivo"))
                ' Sorting descending puts the highest existing order in row 0. For example,
                ' existing orders 10, 20 and 30 give the new row 40, and a preventive with no rows
                ' gives 10.
                Dim ODatos As DataTable = New PreventivoActivo().Filter(oFilter, "OrdenRuta DESC")
                If Not ODatos Is Nothing AndAlso ODatos.Rows.Count > 0 Then
                    data("OrdenRuta") = ODatos.Rows(0)("OrdenRuta") + 10
                Else
                    data("OrdenRuta") = 10
                End If
            End If

        End If
    End Sub

#End Region

#Region "Planificación"

    ''' <summary>
    ''' Serializable parameters for PlanAnualPreventivo: the plan year and an extra filter.
    ''' </summary>
    <Serializable()> _
    Public Class DataPlanAnualPreventivo
        Public Año As Integer
        Public Fil As Filter
    End Class

    <Task()> Public Shared Function PlanAnualPreventivo(ByVal data As DataPlanAnualPreventivo, ByVal services As ServiceProvider) As DataTable
        ' The year is inlined into the table-function text, and the filter is applied to the
        ' function's result.
        Return New DataEngine().Filter("fPlanAnualPreventivo(" & data.Año & ")", data.Fil, Nothing, Nothing, False, False)

    End Function

#End Region

End Class
