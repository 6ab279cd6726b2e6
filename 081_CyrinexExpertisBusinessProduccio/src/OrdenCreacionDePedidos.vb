' Builds a per-user working table of pending order lines and works out, for each article and
' warehouse, how much will be available by each delivery date. CargarTemporalOrdenesCreacion
' clears the user's rows in tbOrdenCreacionDePedidos, refills them from the pending-order view and
' reads them back sorted by article, warehouse and delivery date. Planificar calls it first, adds
' the quantities from work orders already in the plant, and then walks the sorted rows to keep a
' running available balance. Option Compare Text makes the string comparisons here
' case-insensitive, including the article-warehouse key test.
Option Compare Text

Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Interfaces

Public Class OrdenCreacionDePedidos
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes de Entidad"

    ''' <summary>
    ''' The same table name is also written literally in the SQL of CargarTemporalOrdenesCreacion,
    ''' so renaming it means changing both places.
    ''' </summary>
    Private Const cnEntidad As String = "tbOrdenCreacionDePedidos"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class DatosPlanificar
        Public IDUsuario As String
        Public FilDatos As Filter
        Public FilGrid As Filter
    End Class

    <Task()> Public Shared Function Planificar(ByVal data As DatosPlanificar, ByVal services As ServiceProvider) As DataTable
        Dim dtTemp As DataTable
        ' The rows come back ordered by article, warehouse and delivery date, and the running
        ' balance loop below depends on that order.
        dtTemp = ProcessServer.ExecuteTask(Of DatosPlanificar, DataTable)(AddressOf CargarTemporalOrdenesCreacion, data, services)

        Dim fil As New Filter
        fil.Add("IDUsuarioMaq", data.IDUsuario)
        'Primero se calcula el valor de QDisponible para todos los artículos
        Dim filtro As String
        Dim dr As DataRow
        Dim filLin As Filter
        Dim drB As DataRow
        Dim drC As DataRow
        Dim dtResult As DataTable
        Dim dr2 As DataRow
        Dim dr3 As DataRow
        Dim l As Integer
        Dim drResult() As DataRow
        Dim drResult2() As DataRow
        Dim drResult3() As DataRow

        Dim dbl As Double
        Dim str As String
        Dim str2 As String
        Dim drTemp As DataRow

        Dim i As Integer
        Dim j As Integer
        Dim dt As DataTable
        If data.FilDatos.Count > 0 Then fil.Add(data.FilDatos)

        If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
            'Calculamos el QDisponible para todos los articulos
            dt = New DataEngine().Filter("vCtlGeneraOfDePedidoOrdenesPedidosEnFabrica", data.FilDatos)
            'Primero se actualiza el valor de disponible para los artículos/almacén con OF's en fabrica
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                drResult = dt.Select

                ' Each in-plant order is matched to the working rows for the same article and
                ' warehouse whose delivery date is on or before the order's end date.
                For i = 0 To drResult.Length - 1
                    dr = drResult(i)
                    filLin = New Filter
                    filLin.Add("IDArticulo", dr("IDArticulo"))
                    filLin.Add("IDAlmacen", dr("IDAlmacen"))
                    filLin.Add("FechaEntrega", FilterOperator.LessThanOrEqual, dr("FechaFin"))
                    filtro = filLin.Compose(New AdoFilterComposer())
                    drResult2 = dtTemp.Select(filtro)
                    For j = 0 To drResult2.Length - 1
                        drB = drResult2(j)
                        Dim blnCalculado As Boolean
                        ' str is a comma-separated list of order IDs. Wrapping both sides in
                        ' commas prevents partial matches: with str "112,5", order 12 searches for
                        ' ",12," in ",112,5," and is not found.
                        If Length(str) <> 0 Then
                            If InStr("," & str & ",", "," & CType(dr("IDOrden"), String) & ",", CompareMethod.Text) <> 0 Then
                                blnCalculado = True
                            Else
                                blnCalculado = False
                            End If
                        Else
                            blnCalculado = False
                        End If
                        If Not blnCalculado Then
                            drTemp = drB
                            'Actualizamos con las OFs ya planificadas  solo si no están en la cadena
                            drTemp("QEnFabrica") += dr("QEnFabrica")
                        End If

                        'Si no tiene fecha en fabrica qeuremos cual es la fecha más pequeña 
                        If AreEquals(Length(drB("FechaEnFabrica")), 0) Then
                            drB("FechaEnFabrica") = dr("FechaFin")
                        End If

                        If Length(str) <> 0 Then str &= ","
                        ' An order ID is added to the list only when it carries a positive
                        ' in-plant quantity.
                        If dr("QEnFabrica") > 0 Then str = str & dr.Item("IdOrden")
                    Next
                Next
            End If

            drResult3 = dtTemp.Select
            For k As Integer = 0 To drResult3.Length - 1
                dr2 = drResult3(k)
                ' A negative pending quantity is treated as zero so it cannot add to the balance.
                If dr2("QPendiente") < 0 Then dr2("QPendiente") = 0
                ' A new article-warehouse key starts a fresh balance from physical stock. Example:
                ' StockFisico 10, QEnFabrica 5 and QPendiente 8 give 7. A next row with the same
                ' key, QEnFabrica 0 and QPendiente 4, gives 3, and its StockFisico is set to 0 so
                ' the stock is counted only once.
                If str2 <> dr2("IDArticulo") & "-" & dr2("IDAlmacen") Then
                    str2 = CType(dr2("IDArticulo") & "-" & dr2("IDAlmacen"), String)
                    dbl = Nz(dr2("StockFisico"), 0) + dr2("QEnFabrica") - dr2("QPendiente")
                    dr2("QDisponible") = dbl
                Else
                    dbl = dbl + (dr2("QEnFabrica") - dr2("QPendiente"))
                    dr2("QDisponible") = dbl
                    dr2("StockFisico") = 0
                End If
                ' The clamp runs after the value is stored, so it only affects the following row.
                ' A balance of -2 is shown as -2, but the next row starts from 0.
                If dbl < 0 Then dbl = 0
            Next

            'Cargamos los filtros para entregar los datos
            If Not data.FilDatos Is Nothing Then
                ' Clone copies only the schema. Rows are copied through ItemArray, so the result
                ' table does not share rows with dtTemp.
                dtResult = dtTemp.Clone

                drResult3 = dtTemp.Select(data.FilGrid.Compose(New AdoFilterComposer))
                For l = 0 To drResult3.Length - 1
                    dr3 = drResult3(l)
                    drC = dtResult.NewRow
                    drC.ItemArray = dr3.ItemArray
                    dtResult.Rows.Add(drC)
                Next


                Return dtResult
            Else
                Return dtTemp
            End If

        End If

    End Function


    <Task()> Public Shared Function CargarTemporalOrdenesCreacion(ByVal data As DatosPlanificar, ByVal services As ServiceProvider) As DataTable
        Dim fil As New Filter
        Dim strSQL As String
        fil.Add("IDUsuarioMaq", data.IDUsuario)

        ' Only the current user's earlier rows are removed, which leaves other users' planning
        ' data in place.
        strSQL = "DELETE FROM tbOrdenCreacionDePedidos WHERE " & AdminData.ComposeFilter(fil)
        AdminData.Execute(strSQL)
        'Cargamos los filtros para entregar los datos
        If data.FilDatos.Count > 0 Then fil.Add(data.FilDatos)

        strSQL = "INSERT INTO tbOrdenCreacionDePedidos"
        strSQL &= "(IdUsuarioMaq,IdArticulo,DescArticulo,IDLineaPedido,IDPedido,"
        strSQL &= " IDCliente,FechaEntrega,QPendiente,IDAlmacen,StockFisico,"
        strSQL &= " Prioridad,PorcentajeRechazo,Plazo,LoteMinimo,Imprimir,Copias,IDCentroGestion)"
        ' The user ID is inserted as a SQL literal, with single quotes doubled.
        strSQL &= " SELECT '" & Replace(data.IDUsuario, "'", "''") & "',IdArticulo, DescArticulo,IDLineaPedido,"
        strSQL &= " IDPedido,IDCliente,FechaEntrega,QPendiente,IDAlmacen,StockFisico,"
        ' The Imprimir and Copias columns are filled with 0 for every loaded row.
        strSQL &= " Prioridad,PorcentajeRechazo , Plazo, LoteMinimo, 0, 0, IDCentroGestion"
        strSQL &= " FROM VCtlGeneraOfDePedidoConsPedidos"
        If data.FilDatos.Count > 0 Then strSQL &= " where " & AdminData.ComposeFilter(data.FilDatos)
        strSQL = strSQL & " order by IdArticulo, IDAlmacen, FechaEntrega"
        AdminData.Execute(strSQL)

        ' Rows are read back through the view using the user filter plus FilDatos, sorted in the
        ' order that Planificar's balance loop requires.
        Return New Engine.BE.DataEngine().Filter("VCtlGeneraOFDePedido", fil, , "IDArticulo, IDAlmacen, FechaEntrega")
    End Function

End Class
