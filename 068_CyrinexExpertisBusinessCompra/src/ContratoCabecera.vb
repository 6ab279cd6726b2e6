' Defines a purchase contract header entity: an info class that loads one header row by key, and a
' business helper that hooks tasks into the engine's add-new, validate and update pipelines and
' adds field-change rules. On add-new, a counter default and today's date are filled in. On
' update, IDContrato is assigned from the counter and IDCentroGestion is defaulted. The row is
' then saved and marked, and a currency change is pushed down to the contract's lines. Changing
' the supplier sets the currency from that supplier and then runs the currency rule, which copies
' CambioA and CambioB. Option Compare Text makes the string equality tests below case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General.Contador
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1019")> _
Public Class ContratoCabeceraInfo
    Inherits ClassEntityInfo

    Public IDContrato As String
    Public FechaContrato As Date
    Public IDCentroGestion As String
    Public IDProveedor As String
    Public IDMoneda As String

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub
    Public Sub New(ByVal IDContrato As String)
        Me.Fill(IDContrato)
    End Sub
    ''' <summary>
    ''' Looks the row up by primary key; when no row comes back it raises an error quoting the first
    ''' key value instead of filling any fields.
    ''' </summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)

        Dim dt As DataTable = New ContratoCabecera().SelOnPrimaryKey(PrimaryKey)

        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Contrato | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1019")> _
Public Class ContratoCabecera
    Inherits Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbContratoCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <BusinessProcesses.Task()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' Hands the row to Contador.LoadDefaultCounterValue for the IDContrato field under this
        ' entity's type name.
        Dim DefaultValueData As New DatosDefaultCounterValue
        DefaultValueData.row = data
        DefaultValueData.EntityName = GetType(ContratoCabecera).Name
        DefaultValueData.FieldName = "IDContrato"
        BusinessProcesses.ProcessServer.ExecuteTask(Of DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DefaultValueData, services)

        data("FechaContrato") = Date.Today

    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf General.ValidarContratoObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf General.ValidarProveedorObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf General.ValidarMonedaObligatoria)

    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Order matters: IDContrato and IDCentroGestion are set before UpdateEntityRow writes the
        ' row, and AplicarCambiosMoneda runs last, comparing current values against the row's
        ' original version.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarCentroGestion)

        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)

        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)

        updateProcess.AddTask(Of DataRow)(AddressOf AplicarCambiosMoneda)


    End Sub
    <BusinessProcesses.Task()> _
    Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' Only newly added rows that carry an IdContador get a generated IDContrato; other rows
        ' keep the ID they already have.
        If data.RowState = DataRowState.Added AndAlso Length(data("IdContador")) > 0 Then
            data("IDContrato") = BusinessProcesses.ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        End If
    End Sub
    <BusinessProcesses.Task()> _
    Public Shared Sub AsignarCentroGestion(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' An empty IDCentroGestion falls back to the general parameter's CentroGestion; a value
        ' already set is kept.
        If Length(data("IDCentroGestion")) = 0 Then
            Dim oP As ParametroGeneral = services.GetService(Of ParametroGeneral)()
            data("IDCentroGestion") = oP.CentroGestion
        End If

    End Sub
    <BusinessProcesses.Task()> _
    Public Shared Sub AplicarCambiosMoneda(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Only modified rows go on, and they stop here unless IDMoneda or FechaContrato differs
        ' from its original version. Nulls compare as empty strings and Date.MinValue, so null to
        ' null counts as unchanged.
        If data.RowState <> DataRowState.Modified Then Exit Sub
        If data("IDMoneda") & String.Empty = data("IDMoneda", DataRowVersion.Original) & String.Empty _
          AndAlso Nz(data("FechaContrato"), Date.MinValue) = Nz(data("FechaContrato", DataRowVersion.Original), Date.MinValue) Then
            Exit Sub
        End If

        Dim linea As New ContratoLinea()
        Dim dt As DataTable = linea.Filter(New FilterItem("IDContrato", data("IDContrato")))
        ' A contract with no lines converts nothing, the header included.
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then

            Return
        End If

        ' Only a currency change converts; a date-only change gets past the early exit but does
        ' nothing here. For example, moving from one currency to another converts the header
        ' first, then each line, all at the contract's FechaContrato.
        If data("IDMoneda") <> data("IDMoneda", DataRowVersion.Original) & String.Empty Then

            Dim prm As New DataCambioMoneda(New DataRowPropertyAccessor(data), CStr(data("IDMoneda", DataRowVersion.Original)), CStr(data("IDMoneda")), CDate(data("FechaContrato")))

            BusinessProcesses.ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, prm, services)

            ' Each line's prices are taken from the old currency to the new one as well.
            For Each dr As DataRow In dt.Rows
                prm = New DataCambioMoneda(New DataRowPropertyAccessor(dr), CStr(data("IDMoneda", DataRowVersion.Original)), CStr(data("IDMoneda")), CDate(data("FechaContrato")))
                BusinessProcesses.ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, prm, services)
            Next

            ' All converted lines are saved with a single Update call on the filtered table.
            linea.Update(dt)
        End If

    End Sub

    Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
        Dim br As New BusinessRules

        ' Edits to IDProveedor or IDMoneda run these rules.
        br.Add("IDProveedor", AddressOf CambioProveedor)
        br.Add("IDMoneda", AddressOf CambioMoneda)

        Return br
    End Function
    <BusinessProcesses.Task()> _
    Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)

        ' With a supplier set, IdMoneda comes from the cached supplier and CambioMoneda then runs
        ' on the same data. Because data.ColumnName is still IDProveedor, that rule rewrites the
        ' supplier value before reading the new IDMoneda.
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDProveedor")) > 0 Then

            Dim oCache As EntityInfoCache(Of ProveedorInfo) = services.GetService(Of EntityInfoCache(Of ProveedorInfo))()
            Dim proveedor As ProveedorInfo = oCache.GetEntity(data.Current("IDProveedor"))

            data.Current("IdMoneda") = proveedor.IDMoneda

            BusinessProcesses.ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioMoneda, data, services)
        End If
    End Sub
    <BusinessProcesses.Task()> _
    Public Shared Sub CambioMoneda(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' An empty IDMoneda leaves CambioA and CambioB untouched; otherwise both are copied from
        ' the cached currency.
        If Length(data.Current("IDMoneda")) > 0 Then

            Dim oCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim moneda As MonedaInfo = oCache.GetMoneda(data.Current("IDMoneda"))

            data.Current("CambioA") = moneda.CambioA
            data.Current("CambioB") = moneda.CambioB

        End If

    End Sub

End Class
