' Manages purchase request lines: new lines get an automatic identifier, saving requires an
' article and delivery date, and business rules react to changes of article, requested quantity
' and supplier. Supplier assignment fills in missing suppliers with each article's default
' supplier and reruns the supplier rule so prices and discounts are recalculated. Other tasks
' close every line of a request or set a new state on a set of lines, and each writes its changes
' back through UpdateTable.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Database
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class SolicitudCompraLinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbSolicitudCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Registro de campos automáticos "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Runs after the base addnew tasks, so the identifier is set on the row they have
        ' prepared.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Tarea: AsignarValoresPredeterminados.
        ' Descripción: Posibles Acciones
        '   - Asginar Identificador con el Método AdminData.GetAutoNumeric
        '   - Asignar Fechas del Día
        '   - Asignar Usuarios y Auditorias (Para entidadades que No las poseen y son tipo Datos)
        '   - Asignar valores a los campos que se estime conveniente
        '   - Si el Valor no lo ha facilitado el Usuario
        ' Parámetros:
        '   - data.
        '   - services. 
        '
        data("IDLineaSolicitud") = AdminData.GetAutoNumeric

    End Sub
#End Region

#Region " Registro de validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        ' Length treats a null and an empty value alike, so either field missing raises the error.
        If Length(dr("IDArticulo")) = 0 OrElse Length(dr("FechaEntrega")) = 0 Then
            ApplicationService.GenerateError("El Artículo y la Fecha Entrega son obligatorios.")
        End If
    End Sub

#End Region

#Region " Registro de reglas de negocio "

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim services As New ServiceProvider
        Dim br As New SynonymousBusinessRules
        ' The synonym is registered before the shared detail rules are loaded, so rules written
        ' for Cantidad also apply to QSolicitada.
        br.AddSynonymous("QSolicitada", "Cantidad")

        br = ProcessServer.ExecuteTask(Of BusinessRules, BusinessRules) _
                    (AddressOf Negocio.ProcesoCompra.DetailBusinessRulesLin, br, services)

        ' These assignments come after DetailBusinessRulesLin and replace any handler it set for
        ' the same columns.
        br("IDArticulo") = AddressOf CambioArticulo
        br("QSolicitada") = AddressOf CambioQSolicitada
        br.Add("IDProveedor", AddressOf CambioIDProveedor)
        Return br
    End Function

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cache As EntityInfoCache(Of Negocio.ArticuloInfo)
        Dim infoArticulo As Negocio.ArticuloInfo

        ' An empty article, or one not found in the cache, leaves the row unchanged.
        If Length(data.Value) > 0 Then
            cache = services.GetService(Of EntityInfoCache(Of Negocio.ArticuloInfo))

            infoArticulo = cache.GetEntity(data.Value)

            If Not (infoArticulo Is Nothing) Then
                With infoArticulo
                    data.Current("IDUDCompra") = .IDUDCompra
                    data.Current("IDProveedor") = ProcessServer.ExecuteTask(Of String, String) _
                                                        (AddressOf Negocio.ArticuloProveedor.ProveedorPredeterminadoArticulo, data.Value, services)
                    ' The default supplier is also copied into the context, so the tariff step
                    ' that follows prices the line for that supplier.
                    data.Context("IDProveedor") = data.Current("IDProveedor")

                    'Aplicar tarifa
                    data.Context.Add("Origen", "SolicitudCompraLinea")
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Negocio.ProcesoCompra.CambioArticulo, data, services)
                End With
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioQSolicitada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' QPendiente is recomputed only when the change arrives under the QSolicitada name; a null
        ' QTramitada counts as zero. For example, 10 requested with 4 processed gives 6 pending.
        If data.ColumnName = "QSolicitada" Then
            data.Current("QPendiente") = data.Value - Nz(data.Current("QTramitada"), 0)
        End If

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Negocio.ProcesoCompra.CambioCantidad, data, services)
    End Sub

    <Task()> Public Shared Sub CambioIDProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Price and discounts are cleared first, so values from the previous supplier do not stay
        ' on the line if the new supplier's tariff sets none.
        data.Current("Precio") = 0
        data.Current("Dto1") = 0
        data.Current("Dto2") = 0
        data.Current("Dto3") = 0

        ' CambioArticulo may already have added Origen, so the key is added only when it is
        ' absent.
        If Not data.Context.ContainsKey("Origen") Then data.Context.Add("Origen", "SolicitudCompraLinea")
        'aplicar tarifa
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Negocio.ProcesoCompra.AplicarTarifaCompra, data, services)
    End Sub
#End Region


#Region " Asignación de proveedor a una solicitud "
    ''' <summary>
    ''' Returns True only if every line without a supplier received a default supplier; a single
    ''' article without one makes it False, while the other lines are still filled in and saved.
    ''' </summary>
    <Task()> Public Shared Function AsignacionDeProveedor(ByVal dt As DataTable, ByVal services As ServiceProvider) As Boolean
        Dim blnSinProveedor As Boolean = True
        Dim strCIFProveedor As String
        Dim strIDArticulo As String
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Dim bdDatos As New BusinessData
            Dim bSolicitudLinea As New SolicitudCompraLinea
            Dim listResultados As DataRow()
            Dim r As DataRow, rNew As DataRow
            Dim c As DataColumn
            ' Sorting by article groups the lines, so the default supplier is looked up once for
            ' each run of lines with the same article.
            listResultados = dt.Select("IDProveedor IS NULL", "IDArticulo")
            For Each r In listResultados
                If strIDArticulo <> r("IDArticulo") Then
                    strIDArticulo = r("IDArticulo")
                    strCIFProveedor = ProcessServer.ExecuteTask(Of String, String)(AddressOf Negocio.ArticuloProveedor.ProveedorPredeterminadoArticulo, strIDArticulo, services)
                    bdDatos("IDProveedor") = strCIFProveedor & String.Empty
                End If
                If Length(strCIFProveedor) > 0 Then
                    r("IdProveedor") = strCIFProveedor

                    ' When a line has no delivery date, bdDatos keeps the date set by an earlier
                    ' line.
                    If Length(r("FechaEntrega")) > 0 Then bdDatos("Fecha") = r("FechaEntrega")
                    rNew = bSolicitudLinea.ApplyBusinessRule("IDProveedor", strCIFProveedor, r, bdDatos)

                    ' Only columns that also exist in the original table are copied back from the
                    ' row returned by the rule.
                    For Each c In rNew.Table.Columns
                        If r.Table.Columns.Contains(c.ColumnName) Then
                            r.Item(c.ColumnName) = rNew(c.ColumnName)
                        End If
                    Next
                Else
                    blnSinProveedor = False
                End If
            Next
            UpdateTable(dt)
        End If
        Return blnSinProveedor
    End Function
#End Region

#Region " Cerrar solicitud de compra "
    <Task()> Public Shared Sub CerrarSolicitud(ByVal strIDSolicitud As String, ByVal services As ServiceProvider)
        If Length(strIDSolicitud) > 0 Then
            Dim dt As DataTable
            ' Loads every line of the request; each one is marked Cerrada and all are saved in a
            ' single UpdateTable call. An empty ID does nothing.
            dt = New SolicitudCompraLinea().Filter(New StringFilterItem("IDSolicitud", strIDSolicitud))
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dim r As DataRow
                For Each r In dt.Rows
                    r("Estado") = Cyrinex.Expertis.Business.BusinessEnum.enumscEstado.Cerrada
                Next
                UpdateTable(dt)
            End If
        End If
    End Sub

#End Region

    <Serializable()> _
    Public Class DataSolicitud
        Public dt As DataTable
        Public Estado As Integer
    End Class

    <Task()> Public Shared Function ActualizarSolicitudCompraLinea(ByVal data As DataSolicitud, ByVal services As ServiceProvider) As DataTable
        If data.dt IsNot Nothing AndAlso data.dt.Rows.Count > 0 Then
            For Each r As DataRow In data.dt.Rows
                r("Estado") = data.Estado
                r("FechaEstado") = Date.Today
                ' Only states other than Cerrada and Cancelada add the marked quantity to
                ' QTramitada. For example, 4 processed plus 3 marked gives 7.
                If data.Estado <> enumscEstado.Cerrada AndAlso data.Estado <> enumscEstado.Cancelada Then
                    r("QTramitada") = r("QTramitada") + r("CantidadMarca1")
                End If
            Next
            ' The table is named before saving, because UpdateTable receives only the table
            ' itself.
            data.dt.TableName = "SolicitudCompraLinea"
            UpdateTable(data.dt)
        End If
        Return data.dt
    End Function


End Class
