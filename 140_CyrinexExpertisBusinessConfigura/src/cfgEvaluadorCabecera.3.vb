' Expands a configurable article depth first into one flat table of structure components and one
' of route operations, keeping only the rows that the evaluated conditions allow. AddEstructura
' loads the article's components and keeps those whose conditions permit them. It lets
' ModificarCantidades adjust a copy of each kept component, then calls AddRuta and then itself for
' that component. AddRuta loads the article's operations, drops any whose condition is recorded as
' FALSE, and lets ModificarTiempos adjust each copy. All calls share one DataEstructuraRuta: its
' two result tables are created on first use from the loaded schema, and its Nivel counter tracks
' the current depth.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Data

Partial Public Class cfgEvaluadorCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Funciones Privadas "

    ''' <summary>
    ''' Recursion ends at a component whose structure query returns no rows, because nothing is then
    ''' added and nothing is called again.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Sub AddEstructura(ByVal dataEval As DataEstructuraRuta, ByVal services As BusinessProcesses.ServiceProvider)
        Dim Introducir As Boolean
        ' The first call clones the final structure table from this column list, so every level of
        ' the recursion shares these columns plus Nivel.
        Dim campos As String = "IDEstrComp," & _
                               "IDArticulo," & _
                               "IDEstructura," & _
                               "IDTipoEstructura, " & _
                               "IDComponente, " & _
                               "DescComponente, " & _
                               "Compra, " & _
                               "Venta, " & _
                               "Fabrica, " & _
                               "IDTipoEstructuraComponente, " & _
                               "IDEstructuraComponente, " & _
                               "Cantidad, " & _
                               "Merma, " & _
                               "Secuencia, " & _
                               "IDUdMedidaProduccion, " & _
                               "Factor, " & _
                               "CantidadProduccion," & _
                               "TieneEstructura, " & _
                               "IDUdInternaComponente, " & _
                               "Configurable, " & _
                               "Precio"
        Dim dtEstructura As DataTable
        Dim drEstructuraNew As DataRow
        Dim FilEst As Filter
        Dim FilCaract As Filter
        Dim FilEvalCar As Filter
        Dim dataModificarEvaluador As DataModificar
        Dim IDArticuloConfigurable As String
        Dim Filtro As String

        IDArticuloConfigurable = dataEval.IDArticuloConfigurable

        FilEst = New Filter
        FilEst.Add(New StringFilterItem("IDEstructura", dataEval.IDEstructura))
        FilEst.Add(New StringFilterItem("IDArticulo", IDArticuloConfigurable))
        dtEstructura = AdminData.GetData("vfrmMntoEstructuraConfigComponentesArticulo", FilEst, campos)
        ' Precio is made writable before the clone, so the result table built from this schema
        ' also accepts writes to Precio.
        dtEstructura.Columns("Precio").ReadOnly = False
        ' Only the outermost call creates the table; recursive calls find it already set and
        ' append to it, so all levels end up in one table.
        If dataEval.dtEstructuraFinal Is Nothing Then
            dataEval.dtEstructuraFinal = dtEstructura.Clone
        End If
        If Not dataEval.dtEstructuraFinal.Columns.Contains("Nivel") Then
            dataEval.dtEstructuraFinal.Columns.Add("Nivel", GetType(Int32))
        End If
        FilCaract = New Filter
        FilEvalCar = New Filter
        FilEvalCar.Add(New StringFilterItem("IDArticulo", IDArticuloConfigurable))
        If Not dtEstructura Is Nothing Then
            If dtEstructura.Rows.Count > 0 Then
                Dim dv As New DataView(dtEstructura, FilEvalCar.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                For Each dr As DataRowView In dv
                    Introducir = True
                    FilCaract.Clear()
                    ' The key is the component plus its structure line; IsNull on IDOperacion
                    ' picks structure-level conditions, not the operation-level ones AddRuta
                    ' reads.
                    FilCaract.Add(New StringFilterItem("IDComponente", dr.Row("IDComponente")))
                    FilCaract.Add(New NumberFilterItem("IDEstrComp", dr.Row("IDEstrComp")))
                    FilCaract.Add(New IsNullFilterItem("IDOperacion"))

                    If Not dataEval.Condiciones Is Nothing Then
                        Filtro = FilCaract.Compose(New AdoFilterComposer)
                        Dim dvCond As New System.Data.DataView(dataEval.Condiciones, Filtro, Nothing, DataViewRowState.CurrentRows)
                        ' Once matching conditions exist, the row is kept only if one of them has
                        ' a non-empty Valor equal to True. With Valor False and True it is kept;
                        ' with only False or empty values it is dropped; with no matching
                        ' condition it stays kept.
                        For Each drr As DataRowView In dvCond
                            Introducir = False
                            If Length(drr.Row("Valor")) > 0 Then
                                ' Option Strict Off lets the untyped Valor be compared with True
                                ' through implicit conversion.
                                If drr.Row("Valor") = True Then
                                    Introducir = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                    If Introducir Then
                        drEstructuraNew = dataEval.dtEstructuraFinal.NewRow
                        drEstructuraNew.ItemArray = dr.Row.ItemArray
                        ' Depth is raised before the adjustment and the recursion so both see the
                        ' component's level. A call entered at Nivel 0 gives its components level
                        ' 1 and their children level 2.
                        dataEval.Nivel += 1
                        dataModificarEvaluador = New DataModificar(dataEval.IDEvaluador, CStr(dr.Row("IDComponente")), dataEval.Nivel, dataEval.Caracteristicas, dataEval.Condiciones, dataEval.Acciones, drEstructuraNew, dataEval.Evaluacion)
                        ProcessServer.ExecuteTask(Of DataModificar)(AddressOf ModificarCantidades, dataModificarEvaluador, services)

                        ' Rows whose adjusted Cantidad and Merma are both zero are left out of the
                        ' result, but the recursion below still runs for that component.
                        If drEstructuraNew("Cantidad") <> 0 OrElse drEstructuraNew("Merma") <> 0 Then
                            dataEval.dtEstructuraFinal.Rows.Add(drEstructuraNew)
                        End If
                        ' The row is set after Rows.Add. It is the same object, so the level still
                        ' appears in the table.
                        drEstructuraNew("Nivel") = dataEval.Nivel

                        ' The shared object is redirected to the component so the nested calls
                        ' load its data. The current loop is unaffected because its rows are
                        ' already loaded. These fields are not restored, so after the loop they
                        ' hold the last kept component's IDs.
                        dataEval.IDArticuloConfigurable = CStr(dr.Row("IDComponente"))
                        dataEval.IDEstructura = CStr(dr.Row("IDEstructura"))
                        ' The component's operations are added before its sub-components, so route
                        ' rows follow the depth-first walk.
                        ProcessServer.ExecuteTask(Of DataEstructuraRuta)(AddressOf cfgEvaluadorCabecera.AddRuta, dataEval, services)
                        ProcessServer.ExecuteTask(Of DataEstructuraRuta)(AddressOf cfgEvaluadorCabecera.AddEstructura, dataEval, services)
                        ' Restores the depth so the next sibling gets the same level as this one.
                        dataEval.Nivel -= 1
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs at the current dataEval.Nivel. Called from AddEstructura, that is the level just given
    ''' to the component whose operations are loaded.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Sub AddRuta(ByVal dataEval As DataEstructuraRuta, ByVal services As BusinessProcesses.ServiceProvider)
        Dim campos As String
        Dim dtRutaVed As DataTable
        Dim Introducir As Boolean
        Dim drRutaVedNew As DataRow
        Dim FilEvalCar As Filter
        Dim FilEvalRut As Filter
        Dim dataModificarEvaluador As DataModificar
        campos = "IDRutaOp, " & _
                 "IDArticulo, " & _
                 "IDRuta, " & _
                 "IDTipoRuta, " & _
                 "Secuencia, " & _
                 "TipoOperacion, " & _
                 "IDOperacion, " & _
                 "DescOperacion, " & _
                 "Critica, " & _
                 "IDCentro, " & _
                 "FactorHombre, " & _
                 "TiempoPrep, " & _
                 "UdTiempoPrep, " & _
                 "TiempoEjecUnit, " & _
                 "UdTiempoEjec, " & _
                 "CantidadTiempo, " & _
                 "UdTiempo, " & _
                 "IDUdProduccion, " & _
                 "FactorProduccion, " & _
                 "ControlProduccion, " & _
                 "TiempoCiclo, " & _
                 "UdTiempoCiclo, " & _
                 "LoteCiclo, " & _
                 "PlazoSub, " & _
                 "UdTiempoPlazo, " & _
                 "SolapePor, " & _
                 "Ciclo, " & _
                 "Rendimiento, " & _
                 "IDCContable, " & _
                 "IdDocumentoEspecificacion, " & _
                 "CantidadTiempo100, " & _
                 "IDEstrComp, " & _
                 "FormulaCondicion, " & _
                 "IdPadre, " & _
                 "Nivel"
        Dim IDArticuloConfigurable As String
        IDArticuloConfigurable = dataEval.IDArticuloConfigurable
        FilEvalCar = New Filter
        FilEvalCar.Add(New StringFilterItem("IDArticulo", IDArticuloConfigurable))
        ' Añade filtro para que no recoja las operaciones de la estructura
        FilEvalCar.Add(New IsNullFilterItem("IDOperacion", False))
        ' An empty IDRuta loads the operations of every route of the article.
        If Length(dataEval.IDRuta) > 0 Then
            FilEvalCar.Add(New StringFilterItem("IDRuta", dataEval.IDRuta))
        End If
        dtRutaVed = AdminData.GetData("NegCfgRutaCondicion", FilEvalCar, campos)
        ' The schema comes from the view, which supplies its own Nivel field, so no column is
        ' added here as in AddEstructura.
        If dataEval.dtRutaFinal Is Nothing Then
            dataEval.dtRutaFinal = dtRutaVed.Clone
        End If
        FilEvalRut = New Filter
        If Not dtRutaVed Is Nothing Then
            If dtRutaVed.Rows.Count > 0 Then
                Dim dv As New DataView(dtRutaVed, Nothing, Nothing, DataViewRowState.CurrentRows)
                For Each dr As DataRowView In dv
                    Introducir = True
                    ' Operation rows are the reverse of structure rows: they stay in unless a
                    ' condition for this article, operation and characteristic is recorded with
                    ' Valor "FALSE". A row with no formula, or with no matching FALSE entry, is
                    ' always kept.
                    If Length(dr.Row("FormulaCondicion")) > 0 AndAlso Not dataEval.Condiciones Is Nothing Then
                        FilEvalRut.Clear()
                        FilEvalRut.Add(New StringFilterItem("IDComponente", dr.Row("IDArticulo")))
                        FilEvalRut.Add(New StringFilterItem("IDOperacion", dr.Row("IDOperacion")))
                        FilEvalRut.Add(New StringFilterItem("IDCaracteristica", dr.Row("FormulaCondicion")))
                        FilEvalRut.Add(New StringFilterItem("Valor", "FALSE"))
                        Dim dv0 As New DataView(dataEval.Condiciones, FilEvalRut.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                        If dv0.Count > 0 Then
                            Introducir = False
                        End If
                    End If

                    If Introducir Then
                        drRutaVedNew = dataEval.dtRutaFinal.NewRow
                        drRutaVedNew.ItemArray = dr.Row.ItemArray
                        dataModificarEvaluador = New DataModificar(dataEval.IDEvaluador, IDArticuloConfigurable, dataEval.Nivel, dataEval.Caracteristicas, dataEval.Condiciones, dataEval.Acciones, drRutaVedNew, dataEval.Evaluacion)
                        ProcessServer.ExecuteTask(Of DataModificar)(AddressOf ModificarTiempos, dataModificarEvaluador, services)
                        ' Unlike structure rows, operations are added with no check on the
                        ' adjusted values.
                        dataEval.dtRutaFinal.Rows.Add(drRutaVedNew)
                    End If
                Next
            End If
        End If
    End Sub

#End Region

End Class
