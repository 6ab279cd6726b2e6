' Maintains the tbOrdenUtillaje rows that link a manufacturing order and one of its route steps to
' IDUtillaje articles. CrearOrdenUtillaje rebuilds a step's rows: it deletes the existing ones,
' then copies IDUtillaje, Texto and critico from either RutaUtillajeAlternativo or RutaUtillaje
' into new rows with their own auto-numeric keys. Each copied IDUtillaje is passed through the
' CambiarUtillaje business rule, which resets IDAlmacen to the article's default warehouse. On
' validation, an added row is rejected when its IDUtillaje equals the article of its own
' OrdenFabricacion.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL.DALHelper

Public Class OrdenUtillaje
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Business logic"

#Region "Constantes"
    Private Const cnEntidad = "tbOrdenUtillaje"
#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Añadir"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Runs after the base add-new tasks, so every new row gets its IDOrdenRutaUtillaje key on
        ' top of the base defaults.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' CrearOrdenUtillaje builds rows directly with NewRow and does not pass through this task,
        ' so it sets the same key itself.
        data("IDOrdenRutaUtillaje") = AdminData.GetAutoNumeric()
    End Sub

    ''' <summary>
    ''' IDOrden, NOrden and IDOrdenRuta are copied into each new row. Alternativo selects the source
    ''' table. ID is used only by the alternative lookup, and IDRutaOp is used by both.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearOrdenUtillaje
        Public IDOrden As Integer
        Public NOrden As String
        Public IDRutaOp As Integer
        Public Alternativo As Boolean
        Public ID As Integer
        Public IDOrdenRuta As Integer
    End Class

    <Task()> Public Shared Function CrearOrdenUtillaje(ByVal data As DataCrearOrdenUtillaje, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
        Dim bo As OrdenUtillaje = New OrdenUtillaje()
        Dim dttOrdenUtillaje As DataTable
        Dim fOrdenUtillaje As Filter

        fOrdenUtillaje = New Filter
        fOrdenUtillaje.Add("IDOrden", FilterOperator.Equal, data.IDOrden)
        fOrdenUtillaje.Add("IDOrdenRuta", FilterOperator.Equal, data.IDOrdenRuta)
        ' This table serves two purposes: it holds the rows to delete, and it supplies the schema
        ' and container for the new rows that are returned.
        dttOrdenUtillaje = bo.Filter(fOrdenUtillaje, Nothing, Nothing)

        If dttOrdenUtillaje.Rows.Count > 0 Then
            ' The old rows are deleted before any source rows are read. This method only adds the
            ' new rows to the returned table and never persists them itself.
            bo.Delete(dttOrdenUtillaje)
        End If

        Dim dttRutaUtillajeComp As DataTable
        If data.Alternativo Then
            Dim f As Filter
            f = New Filter()
            f.Add("ID", FilterOperator.Equal, data.ID)
            f.Add("IDRutaOp", FilterOperator.Equal, data.IDRutaOp)

            dttRutaUtillajeComp = New RutaUtillajeAlternativo().Filter(f, Nothing, Nothing)
        Else
            ' The standard lookup filters on IDRutaOP alone, so ID is ignored when Alternativo is
            ' False.
            dttRutaUtillajeComp = New RutaUtillaje().Filter(New FilterItem("IDRutaOP", FilterOperator.Equal, data.IDRutaOp), Nothing, Nothing)
        End If

        ' If the source lookup is empty, the method returns no new rows, even though the existing
        ' rows were already deleted.
        For Each dr As DataRow In dttRutaUtillajeComp.Rows
            Dim rowOrdenUtillaje As DataRow = dttOrdenUtillaje.NewRow
            rowOrdenUtillaje("IDOrdenRutaUtillaje") = AdminData.GetAutoNumeric
            rowOrdenUtillaje("IDOrden") = data.IDOrden
            rowOrdenUtillaje("NOrden") = data.NOrden
            rowOrdenUtillaje("IDOrdenRuta") = data.IDOrdenRuta
            rowOrdenUtillaje("IDUtillaje") = dr("IDUtillaje")
            ' ApplyBusinessRule runs CambiarUtillaje for IDUtillaje and fills IDAlmacen. The row
            ' it returns replaces the local reference, so the rule's result is what receives Texto
            ' and critico and is then added.
            rowOrdenUtillaje = bo.ApplyBusinessRule("IDUtillaje", rowOrdenUtillaje("IDUtillaje"), rowOrdenUtillaje, Nothing)
            rowOrdenUtillaje("Texto") = dr("Texto")
            rowOrdenUtillaje("critico") = dr("critico")

            dttOrdenUtillaje.Rows.Add(rowOrdenUtillaje)
        Next

        Return dttOrdenUtillaje
    End Function

#End Region

#Region "Reglas de negocio"

    Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
        Dim oBrl As New Expertis.Engine.BE.BusinessRules
        ' IDUtillaje is the only field with a business rule here.
        oBrl.Add("IDUtillaje", New Task(Of BusinessRuleData)(AddressOf CambiarUtillaje))
        Return oBrl
    End Function

    <Task()> Public Shared Sub CambiarUtillaje(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        ' IDAlmacen is cleared first so that an empty IDUtillaje, or one with no default
        ' warehouse, leaves no stale warehouse from the previous article.
        data.Current("IDAlmacen") = Nothing

        If Length(data.Value) > 0 Then
            Dim oCriterioUtCC As New DataArtAlm
            oCriterioUtCC.IDArticulo = data.Value
            ' IDCentroGestion narrows the default-warehouse lookup only when the current record
            ' carries it; otherwise an empty string is passed.
            oCriterioUtCC.IDCentroGestion = IIf(data.Current.ContainsKey("IDCentroGestion"), data.Current.Item("IDCentroGestion"), String.Empty)
            Dim AlmacenUtCC As String = ProcessServer.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, oCriterioUtCC, services)
            ' If the lookup returns an empty string, IDAlmacen stays Nothing from the reset above.
            If Length(AlmacenUtCC) > 0 Then
                data.Current("IDAlmacen") = AlmacenUtCC
            End If
        End If

    End Sub

#End Region

#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarComponente)
    End Sub

    <Task()> Public Shared Sub ValidarComponente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only newly added rows are checked, so editing IDUtillaje on an existing row skips this
        ' validation.
        If data.RowState = DataRowState.Added Then
            Dim ofCabFilterTable As DataTable = New OrdenFabricacion().SelOnPrimaryKey(data("IDOrden"))
            If ofCabFilterTable.Rows.Count > 0 Then
                ' The order header is read by IDOrden. If no order is found, the row passes; if
                ' the order's IDArticulo equals IDUtillaje, GenerateError stops the save.
                If AreEquals(ofCabFilterTable.Rows(0)("IDArticulo"), data("IDUtillaje")) Then
                    ApplicationService.GenerateError("Este componente no puede formar parte de su propia estructura")
                End If
            End If
        End If
    End Sub

#End Region

End Class
