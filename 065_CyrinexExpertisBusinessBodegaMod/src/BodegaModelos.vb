' Business classes for three kinds of declaration line, plus a small serializable pair of values
' (a movement-type id and a replace flag) for a data-loading call. Each line class passes its
' table name to BusinessHelper, adds a validation task that rejects rows missing required fields,
' and adds an update task that gives newly added rows a fresh Guid key. The bottling and wine
' entry/exit classes also map column names to change rules. These rules write the incoming value
' into the current row first, then fill descriptions from lookups or recompute related quantities.
' Option Compare Text makes string comparisons case-insensitive, including the Select Case on
' column names.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL


#Region " DataCargarDatos "
''' <summary>
''' The Serializable attribute lets the standard .NET formatters serialize instances. Both fields
''' are public and set only by the constructor.
''' </summary>
<Serializable()> Public Class DataCargarDatos
    Public IDModeloTipoMovimiento As String
    Public Reemplazar As Boolean

    Public Sub New(ByVal IDModeloTipoMovimiento As String, ByVal Reemplazar As Boolean)
        MyBase.New()
        Me.IDModeloTipoMovimiento = IDModeloTipoMovimiento
        Me.Reemplazar = Reemplazar
    End Sub
End Class
#End Region

#Region " BdgDeclaracionLinea55X "

Public Class BdgDeclaracionLinea55X
    Inherits BusinessHelper

    ''' <summary>
    ''' The table name is handed to the BusinessHelper constructor, which ties this class to that
    ''' entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbBdgDeclaracionLinea55X"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The base tasks are registered before the mandatory-field check, so they are added to the
    ''' validation process ahead of it.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Each failed check calls GenerateError. The Guid check rejects both DBNull and Guid.Empty.
    ''' ClaseMovimiento and TipoDocumento use Nz with -1, so a null is caught as -1, and Fecha uses
    ''' DateTime.MinValue the same way. Unlike the other two line classes, this one also requires
    ''' Grado and Cantidad, which only need to be non-null, so zero is accepted.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If IsDBNull(data("IDDeclaracion")) OrElse data("IDDeclaracion").Equals(Guid.Empty) Then
            ApplicationService.GenerateError("El IDDeclaracion es obligatorio.")
        End If

        If Length(data("IDModelo")) = 0 Then
            ApplicationService.GenerateError("El Modelo es obligatorio.")
        End If

        If Length(data("IDModeloTipoMovimiento")) = 0 Then
            ApplicationService.GenerateError("El Tipo Movimiento Modelo es obligatorio.")
        End If

        If Nz(data("ClaseMovimiento"), -1) = -1 Then
            ApplicationService.GenerateError("La Clase de Movimiento es obligatoria.")
        End If

        If Nz(data("Fecha"), DateTime.MinValue) = DateTime.MinValue Then
            ApplicationService.GenerateError("La Fecha es obligatoria.")
        End If

        If Nz(data("TipoDocumento"), -1) = -1 Then
            ApplicationService.GenerateError("El Tipo Documento es obligatorio.")
        End If

        If IsDBNull(data("Grado")) Then
            ApplicationService.GenerateError("El Grado es obligatorio.")
        End If

        If IsDBNull(data("Cantidad")) Then
            ApplicationService.GenerateError("La Cantidad es obligatoria.")
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' The method exits unless the row is newly Added and its key is missing. A DBNull key fails
    ''' Equals(Guid.Empty), but the IsDBNull test then makes the exit condition false, so it still
    ''' gets a key. A key that is already set and non-empty is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState <> DataRowState.Added OrElse (Not data("IDDeclaracionLinea55X").Equals(Guid.Empty) AndAlso Not IsDBNull(data("IDDeclaracionLinea55X"))) Then Exit Sub

        data("IDDeclaracionLinea55X") = Guid.NewGuid()

    End Sub

End Class

#End Region

#Region " BdgDeclaracionLineaRegEmbotellado "

Public Class BdgDeclaracionLineaRegEmbotellado
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionLineaRegEmbotellado"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' The checks are the same as for the 55X lines, except that Grado and Cantidad are not
    ''' required here.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If IsDBNull(data("IDDeclaracion")) OrElse data("IDDeclaracion").Equals(Guid.Empty) Then
            ApplicationService.GenerateError("El IDDeclaracion es obligatorio.")
        End If

        If Length(data("IDModelo")) = 0 Then
            ApplicationService.GenerateError("El Modelo es obligatorio.")
        End If

        If Length(data("IDModeloTipoMovimiento")) = 0 Then
            ApplicationService.GenerateError("El Tipo de Movimiento es obligatorio.")
        End If

        If Nz(data("ClaseMovimiento"), -1) = -1 Then
            ApplicationService.GenerateError("La Clase de Movimiento es obligatoria.")
        End If

        If Nz(data("Fecha"), DateTime.MinValue) = DateTime.MinValue Then
            ApplicationService.GenerateError("La Fecha es obligatoria.")
        End If

        If Nz(data("TipoDocumento"), -1) = -1 Then
            ApplicationService.GenerateError("El Tipo Documento es obligatorio.")
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' This follows the same rule as the other classes: only Added rows with a DBNull or Guid.Empty
    ''' key get a new Guid.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState <> DataRowState.Added OrElse (Not data("IDDeclaracionLineaRegEmbotellado").Equals(Guid.Empty) AndAlso Not IsDBNull(data("IDDeclaracionLineaRegEmbotellado"))) Then Exit Sub

        data("IDDeclaracionLineaRegEmbotellado") = Guid.NewGuid()

    End Sub

    ''' <summary>
    ''' Three quantity columns share one handler, which branches on the name of the column that
    ''' changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brRules As New BusinessRules
        brRules.Add("IDArticuloOrigen", AddressOf CambioIDArticuloOrigen)
        brRules.Add("IDArticuloDestino", AddressOf CambioIDArticuloDestino)
        brRules.Add("CantidadDestino", AddressOf CambioCantidadesDestino)
        brRules.Add("LitrosPorEnvase", AddressOf CambioCantidadesDestino)
        brRules.Add("CantidadEnvasesDestino", AddressOf CambioCantidadesDestino)

        Return brRules
    End Function

    ''' <summary>
    ''' The new value is stored before the lookup, so SelOnPrimaryKey reads the updated article id.
    ''' If the article is cleared or not found, DescArticuloOrigen keeps its previous value.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDArticuloOrigen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' - Descripción Artículo - '
        If Length(data.Current("IDArticuloOrigen")) > 0 Then
            Dim objArticulo As New Negocio.Articulo
            Dim dtArticulo As DataTable = objArticulo.SelOnPrimaryKey(data.Current("IDArticuloOrigen"))

            If dtArticulo.Rows.Count > 0 Then
                data.Current("DescArticuloOrigen") = dtArticulo.Rows(0)("DescArticulo")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the origin rule, but fills DescArticuloDestino from the destination article.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDArticuloDestino(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' - Descripción Artículo - '
        If Length(data.Current("IDArticuloDestino")) > 0 Then
            Dim objArticulo As New Negocio.Articulo
            Dim dtArticulo As DataTable = objArticulo.SelOnPrimaryKey(data.Current("IDArticuloDestino"))

            If dtArticulo.Rows.Count > 0 Then
                data.Current("DescArticuloDestino") = dtArticulo.Rows(0)("DescArticulo")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The changed value is written first, so the calculation below uses it.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidadesDestino(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        Select Case data.ColumnName
            ' Changing the quantity or the litres per container recomputes the container count.
            ' For example, 750 with 0.75 gives 1000. The quotient is stored without rounding in
            ' this code.
            Case "CantidadDestino", "LitrosPorEnvase"
                If Nz(data.Current("LitrosPorEnvase"), 0) = 0 Then
                    ' - Si los litro/envase son cero, el n. de envases es cero'
                    data.Current("CantidadEnvasesDestino") = 0
                Else
                    data.Current("CantidadEnvasesDestino") = Nz(data.Current("CantidadDestino"), 0) / data.Current("LitrosPorEnvase")
                End If
            ' Changing the container count recomputes the quantity instead. For example, 1000
            ' containers × 0.75 gives 750. A null on either side counts as 0.
            Case "CantidadEnvasesDestino"
                data.Current("CantidadDestino") = Nz(data.Current("CantidadEnvasesDestino"), 0) * Nz(data.Current("LitrosPorEnvase"), 0)
        End Select
    End Sub

End Class

#End Region

#Region " BdgDeclaracionLineaRegEntradasSalidasVino "

Public Class BdgDeclaracionLineaRegEntradasSalidasVino
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionLineaRegEntradasSalidasVino"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' The checks match the other line classes, with IDArticulo added as a required field.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If IsDBNull(data("IDDeclaracion")) OrElse data("IDDeclaracion").Equals(Guid.Empty) Then
            ApplicationService.GenerateError("El ID. Declaración es obligatorio.")
        End If

        If Length(data("IDModelo")) = 0 Then
            ApplicationService.GenerateError("El Modelo es obligatorio.")
        End If

        If Length(data("IDModeloTipoMovimiento")) = 0 Then
            ApplicationService.GenerateError("El Tipo Movimiento Modelo es obligatorio.")
        End If

        If Nz(data("ClaseMovimiento"), -1) = -1 Then
            ApplicationService.GenerateError("La Clase de Movimiento es obligatoria.")
        End If

        If Nz(data("Fecha"), DateTime.MinValue) = DateTime.MinValue Then
            ApplicationService.GenerateError("La Fecha es obligatoria.")
        End If

        If Nz(data("TipoDocumento"), -1) = -1 Then
            ApplicationService.GenerateError("El Tipo Documento es obligatorio.")
        End If

        If Length(data("IDArticulo")) = 0 Then
            ApplicationService.GenerateError("El Artículo es obligatorio.")
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' As in the other classes, only Added rows whose key is DBNull or Guid.Empty receive a new
    ''' Guid.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState <> DataRowState.Added OrElse (Not data("IDDeclaracionLineaRegEntradasSalidasVino").Equals(Guid.Empty) AndAlso Not IsDBNull(data("IDDeclaracionLineaRegEntradasSalidasVino"))) Then Exit Sub

        data("IDDeclaracionLineaRegEntradasSalidasVino") = Guid.NewGuid()

    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brRules As New BusinessRules
        brRules.Add("IDArticulo", AddressOf CambioIDArticulo)
        brRules.Add("IDModeloTipoMovimiento", AddressOf CambioIDModeloTipoMovimiento)

        Return brRules
    End Function

    ''' <summary>
    ''' This copies the unit, wine colour and vintage from the article, then runs the colour and
    ''' vintage rules to fill their descriptions.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' - Descripción Artículo - '
        If Length(data.Current("IDArticulo")) > 0 Then
            Dim objArticulo As New Negocio.Articulo
            Dim dtArticulo As DataTable = objArticulo.SelOnPrimaryKey(data.Current("IDArticulo"))

            If dtArticulo.Rows.Count > 0 Then
                data.Current("IDUdInterna") = dtArticulo.Rows(0)("IDUdInterna")
                data.Current("IDColorVino") = dtArticulo.Rows(0)("IDColorVino")
                ' The chained rules reuse this same BusinessRuleData. Their first line therefore
                ' rewrites IDArticulo with its own value, and they then read the IDColorVino and
                ' IDAnada just copied from the article.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioColorVino, data, services)
                data.Current("IDAnada") = dtArticulo.Rows(0)("IDAnada")
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioAnada, data, services)
            Else
                ' If no article matches, all dependent fields are cleared, so no values from a
                ' previous article remain.
                data.Current("IDUdInterna") = DBNull.Value
                data.Current("IDColorVino") = DBNull.Value
                data.Current("DescColorVino") = DBNull.Value
                data.Current("IDAnada") = DBNull.Value
                data.Current("DescAnada") = DBNull.Value
            End If

        Else
            data.Current("IDUdInterna") = DBNull.Value
            data.Current("IDColorVino") = DBNull.Value
            data.Current("DescColorVino") = DBNull.Value
            data.Current("IDAnada") = DBNull.Value
            data.Current("DescAnada") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' When a colour id is present, its description is read from tbBdgMaestroColorVino. If no
    ''' master row matches, DescColorVino is left as it was and is not cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioColorVino(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' - Buscar el color de vino - '
        If Length(data.Current("IDColorVino")) > 0 Then
            Dim fil As New Filter
            fil.Add(New StringFilterItem("IDColorVino", FilterOperator.Equal, data.Current("IDColorVino")))
            Dim dtColor As DataTable = New DataEngine().Filter("tbBdgMaestroColorVino", fil)
            If dtColor.Rows.Count > 0 Then
                data.Current("DescColorVino") = dtColor.Rows(0)("DescColorVino")
            End If
        Else
            data.Current("DescColorVino") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' This works the same way as the colour rule, using tbBdgMaestroAnada and DescAnada.
    ''' </summary>
    <Task()> Public Shared Sub CambioAnada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' - Buscar el año - '
        If Length(data.Current("IDAnada")) > 0 Then
            Dim fil As New Filter
            fil.Add(New StringFilterItem("IDAnada", FilterOperator.Equal, data.Current("IDAnada")))
            Dim dtAnada As DataTable = New DataEngine().Filter("tbBdgMaestroAnada", fil)
            If dtAnada.Rows.Count > 0 Then
                data.Current("DescAnada") = dtAnada.Rows(0)("DescAnada")
            End If
        Else
            data.Current("DescAnada") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' The lookup uses IDModelo together with the movement-type id. IDModelo must already be set on
    ''' the row for a match to be found. If nothing matches, ClaseMovimiento keeps its previous
    ''' value, and it is set to DBNull only when the movement type is emptied.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDModeloTipoMovimiento(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' - Descripción de la Clase de Movimiento - '
        If Length(data.Current("IDModeloTipoMovimiento")) > 0 Then
            Dim objModeloTipoMovimiento As New BdgModeloTipoMovimiento
            Dim dtModeloTipoMovimiento As DataTable = objModeloTipoMovimiento.SelOnPrimaryKey(data.Current("IDModelo"), data.Current("IDModeloTipoMovimiento"))

            If dtModeloTipoMovimiento.Rows.Count > 0 Then
                data.Current("ClaseMovimiento") = dtModeloTipoMovimiento.Rows(0)("ClaseMovimiento")
            End If
        Else
            data.Current("ClaseMovimiento") = DBNull.Value
        End If
    End Sub

End Class

#End Region
