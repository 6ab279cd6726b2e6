''' <summary>
''' The grouped work reports of the vineyards (tbBdgObraParteAgrupado, keyed by the Guid IDParteAgrupado
''' and numbered NParteAgrupado from its counter): a day's work of a subtype (IDTipoObra, IDTipoTrabajo,
''' IDSubtipoTrabajo) done on several vineyards (ObraParteAgrupadoLinea, each with its share Porcentaje)
''' and observation points (ObraParteAgrupadoObservatorio), with the materials, labour, centres and other
''' costs it took (ObraParteAgrupadoMaterial, -Mod, -Centro, -Varios). GenerarPartesTrabajos shares them
''' over the marked vineyards' projects; GenerarAnaliticaFinca/-Observatorio open their analyses.
''' </summary>
Public Class ObraParteAgrupado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgObraParteAgrupado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The report's states (enumBdgEstadoParteAgrupado): pending, or its works generated.</summary>
    Public Enum enumBdgEstadoParteAgrupado
        Pendiente = 0
        Generado = 1
    End Enum

    Public Class Columnas
        Public Const TablaObraFinca As String = "OBRAFINCA"
        Public Const IDObra As String = "IDObra"
        Public Const IDFinca As String = "IDFinca"
    End Class

#Region " Addnew / Update "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroParte)
    End Sub

    ''' <summary>A new report: its id, today, pending, shared automatically, its counter's next number as a preview.</summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDParteAgrupado") = Guid.NewGuid
        data("Fecha") = Today
        data("Estado") = enumBdgEstadoParteAgrupado.Pendiente
        data("RepartoManual") = False
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(ObraParteAgrupado).Name, "NParteAgrupado")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
    End Sub

    ''' <summary>A report saved for the first time takes its number from its counter; without one it needs a number typed.</summary>
    <Task()> Public Shared Sub AsignarNumeroParte(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDParteAgrupado")) = 0 Then data("IDParteAgrupado") = Guid.NewGuid
        If Length(data("IDContador")) > 0 Then
            data("NParteAgrupado") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
        ElseIf Length(data("NParteAgrupado")) = 0 Then
            ApplicationService.GenerateError("El Nº de Parte es un dato obligatorio.")
        End If
    End Sub

#End Region

#Region " Reparto "

    ''' <summary>
    ''' The automatic share: each marked line takes its quantity's part of the marked lines' total
    ''' (Porcentaje, rounded to 2 decimals, the last marked line taking what rounding leaves so they add
    ''' up to 100); unmarked lines, and all when the total is 0, take 0.
    ''' </summary>
    Public Shared Sub RepartirPorcentajes(ByVal lineas As DataTable)
        If lineas Is Nothing Then Exit Sub
        Dim marcadas As New List(Of DataRow)
        Dim total As Double
        For Each dr As DataRow In lineas.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If CBool(Nz(dr("Marca"), False)) Then
                marcadas.Add(dr)
                total += CDbl(Nz(dr("Cantidad"), 0))
            ElseIf CDbl(Nz(dr("Porcentaje"), 0)) <> 0 Then
                dr("Porcentaje") = 0
            End If
        Next
        Dim asignado As Double
        For i As Integer = 0 To marcadas.Count - 1
            Dim pct As Double = 0
            If total <> 0 Then
                If i = marcadas.Count - 1 Then
                    pct = xRound(100 - asignado, 2)
                Else
                    pct = xRound(CDbl(Nz(marcadas(i)("Cantidad"), 0)) * 100 / total, 2)
                End If
            End If
            asignado += pct
            If CDbl(Nz(marcadas(i)("Porcentaje"), 0)) <> pct Then marcadas(i)("Porcentaje") = pct
        Next
    End Sub

    ''' <summary>A line's part of an amount: amount x Porcentaje / 100.</summary>
    Public Shared Function Parte(ByVal cantidad As Object, ByVal porcentaje As Object) As Double
        Return CDbl(Nz(cantidad, 0)) * CDbl(Nz(porcentaje, 0)) / 100
    End Function

#End Region

#Region " Guardar / Borrar "

    ''' <summary>What the screen saves: the header (CurrentData), the changes of its grids and the vineyards to add (one, a parent's children, a zone's).</summary>
    <Serializable()> Public Class dataParteAgrupado
        Public Cabecera As DataTable
        Public IDFinca As Object
        Public IDFincaHija As Object
        Public IDZonaFinca As Object
        Public LineasParteAgrupado As DataTable
        Public LineasParteAgrupadoObservatorio As DataTable
        Public LineasParteAgrupadoMAT As DataTable
        Public LineasParteAgrupadoMOD As DataTable
        Public LineasParteAgrupadoCEN As DataTable
        Public LineasParteAgrupadoVAR As DataTable
        Public LineasParteAgrupadoMATLote As DataTable
        Public LineasAnalisisValor As DataTable
        Public Sub New(ByVal Cabecera As DataTable)
            Me.Cabecera = Cabecera
        End Sub
    End Class

    ''' <summary>
    ''' Saves the header, then each grid's changes with the header's id (a new line its own id), adds a
    ''' line for each vineyard chosen that the report lacks (IDFincaHija; else IDFinca's children, or
    ''' IDFinca itself when it has none; else the zone's vineyards) with its surface as quantity, shares
    ''' the lines when the share is automatic, and writes the analyses' values changed.
    ''' </summary>
    <Task()> Public Shared Sub GuardarParteAgrupado(ByVal data As dataParteAgrupado, ByVal services As ServiceProvider)
        Dim cab As DataTable = data.Cabecera
        Dim boCab As New ObraParteAgrupado
        cab = boCab.Update(cab)
        Dim hdr As DataRow = cab.Rows(0)
        Dim id As Guid = CType(hdr("IDParteAgrupado"), Guid)

        Guardar(New ObraParteAgrupadoMaterial, "tbBdgObraParteAgrupadoMaterial", data.LineasParteAgrupadoMAT, id, "IDParteAgrupadoMat")
        Guardar(New ObraParteAgrupadoMod, "tbBdgObraParteAgrupadoMod", data.LineasParteAgrupadoMOD, id, "IDParteAgrupadoMod")
        Guardar(New ObraParteAgrupadoCentro, "tbBdgObraParteAgrupadoCentro", data.LineasParteAgrupadoCEN, id, "IDParteAgrupadoCentro")
        Guardar(New ObraParteAgrupadoVarios, "tbBdgObraParteAgrupadoVarios", data.LineasParteAgrupadoVAR, id, "IDParteAgrupadoVarios")
        Guardar(New ObraParteAgrupadoObservatorio, "tbBdgObraParteAgrupadoObservatorio", data.LineasParteAgrupadoObservatorio, id, "IDParteAgrupadoObservatorio")
        If Not data.LineasParteAgrupadoMATLote Is Nothing AndAlso Not data.LineasParteAgrupadoMATLote.GetChanges Is Nothing Then
            Dim lotes As DataTable = data.LineasParteAgrupadoMATLote.GetChanges
            For Each dr As DataRow In lotes.Rows
                If dr.RowState = DataRowState.Added AndAlso Length(dr("IDParteAgrupadoMatLote")) = 0 Then dr("IDParteAgrupadoMatLote") = Guid.NewGuid
            Next
            BusinessHelper.UpdateTable(GetType(ObraParteAgrupadoMaterialLote).Name, Recortar(lotes, "tbBdgObraParteAgrupadoMaterialLote"))
        End If

        Dim boLin As New ObraParteAgrupadoLinea
        Guardar(boLin, "tbBdgObraParteAgrupadoLinea", data.LineasParteAgrupado, id, "IDParteAgrupadoLinea")
        Dim lineas As DataTable = boLin.Filter(New GuidFilterItem("IDParteAgrupado", id))
        Dim nuevas As Boolean = False
        For Each f As DataRow In FincasElegidas(data).Rows
            If lineas.Select("IDFinca = '" & f("IDFinca").ToString & "'").Length > 0 Then Continue For
            Dim dr As DataRow = lineas.NewRow
            dr("IDParteAgrupadoLinea") = Guid.NewGuid
            dr("IDParteAgrupado") = id
            dr("IDFinca") = f("IDFinca")
            dr("Superficie") = Nz(f("Superficie"), 0)
            dr("Cantidad") = Nz(f("Superficie"), 0)
            dr("Marca") = False
            dr("CerrarLinea") = False
            dr("Porcentaje") = 0
            lineas.Rows.Add(dr)
            nuevas = True
        Next
        If Not CBool(Nz(hdr("RepartoManual"), False)) Then RepartirPorcentajes(lineas)
        If nuevas OrElse Not lineas.GetChanges Is Nothing Then boLin.Update(lineas)

        If Not data.LineasAnalisisValor Is Nothing Then
            Dim boValor As New BdgAnalisisLineaValor
            For Each v As DataRow In data.LineasAnalisisValor.Rows
                If v.RowState <> DataRowState.Modified Then Continue For
                Dim dt As DataTable = boValor.SelOnPrimaryKey(v("IDAnalisisCabecera"), v("IDVariable"))
                If dt.Rows.Count = 0 Then Continue For
                dt.Rows(0)("Valor") = v("Valor")
                dt.Rows(0)("ValorNumerico") = v("ValorNumerico")
                boValor.Update(dt)
            Next
        End If
    End Sub

    ''' <summary>A grid's changes saved on its entity: new rows take the header's id and, without one, their own.</summary>
    Private Shared Sub Guardar(ByVal bo As BusinessHelper, ByVal tabla As String, ByVal cambios As DataTable, ByVal id As Guid, ByVal clave As String)
        If cambios Is Nothing OrElse cambios.Rows.Count = 0 Then Exit Sub
        For Each dr As DataRow In cambios.Rows
            If dr.RowState <> DataRowState.Added Then Continue For
            dr("IDParteAgrupado") = id
            If Length(dr(clave)) = 0 Then dr(clave) = Guid.NewGuid
        Next
        Dim borradas As DataTable = cambios.GetChanges(DataRowState.Deleted)
        If Not borradas Is Nothing Then
            Dim pk As New List(Of Object)
            For Each dr As DataRow In borradas.Rows
                pk.Add(dr(clave, DataRowVersion.Original))
            Next
            Dim f As New Filter
            f.Add(New InListFilterItem(clave, pk.ToArray, FilterType.Guid))
            Dim dt As DataTable = bo.Filter(f)
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End If
        Dim resto As DataTable = cambios.GetChanges(DataRowState.Added Or DataRowState.Modified)
        If Not resto Is Nothing Then bo.Update(Recortar(resto, tabla))
    End Sub

    ''' <summary>The rows with only the table's own columns (a grid's view adds descriptions).</summary>
    Private Shared Function Recortar(ByVal dt As DataTable, ByVal tabla As String) As DataTable
        Dim esquema As DataTable = AdminData.GetData(tabla, New NoRowsFilterItem)
        For i As Integer = dt.Columns.Count - 1 To 0 Step -1
            If Not esquema.Columns.Contains(dt.Columns(i).ColumnName) Then dt.Columns.RemoveAt(i)
        Next
        dt.TableName = tabla
        Return dt
    End Function

    ''' <summary>The vineyards the header's search boxes name (their id and surface).</summary>
    Private Shared Function FincasElegidas(ByVal data As dataParteAgrupado) As DataTable
        Dim f As New Filter
        If Length(data.IDFincaHija) > 0 Then
            f.Add(New GuidFilterItem("IDFinca", data.IDFincaHija))
        ElseIf Length(data.IDFinca) > 0 Then
            Dim hijas As DataTable = AdminData.GetData("tbBdgFinca", New GuidFilterItem("IDFincaPadre", data.IDFinca), "IDFinca, Superficie")
            If hijas.Rows.Count > 0 Then Return hijas
            f.Add(New GuidFilterItem("IDFinca", data.IDFinca))
        ElseIf Length(data.IDZonaFinca) > 0 Then
            f.Add(New StringFilterItem("IDZonaFinca", data.IDZonaFinca))
        Else
            f.Add(New NoRowsFilterItem)
        End If
        Return AdminData.GetData("tbBdgFinca", f, "IDFinca, Superficie")
    End Function

    ''' <summary>Deletes the report IDParteAgrupado with all its lines.</summary>
    <Task()> Public Shared Sub BorrarParteAgrupado(ByVal IDParteAgrupado As String, ByVal services As ServiceProvider)
        Dim id As New Guid(IDParteAgrupado)
        Dim mats As DataTable = New ObraParteAgrupadoMaterial().Filter(New GuidFilterItem("IDParteAgrupado", id))
        If mats.Rows.Count > 0 Then
            Dim ids As New List(Of Object)
            For Each m As DataRow In mats.Rows
                ids.Add(m("IDParteAgrupadoMat"))
            Next
            Dim fl As New Filter
            fl.Add(New InListFilterItem("IDParteAgrupadoMat", ids.ToArray, FilterType.Guid))
            Dim lotes As DataTable = New ObraParteAgrupadoMaterialLote().Filter(fl)
            If lotes.Rows.Count > 0 Then Call New ObraParteAgrupadoMaterialLote().Delete(lotes)
        End If
        For Each bo As BusinessHelper In New BusinessHelper() {New ObraParteAgrupadoMaterial, New ObraParteAgrupadoMod, New ObraParteAgrupadoCentro, _
                                                             New ObraParteAgrupadoVarios, New ObraParteAgrupadoObservatorio, New ObraParteAgrupadoLinea, New ObraParteAgrupado}
            Dim dt As DataTable = bo.Filter(New GuidFilterItem("IDParteAgrupado", id))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        Next
    End Sub

#End Region

#Region " Copia "

    <Serializable()> Public Class CopiarParteAgrupadoResult
        Public IDParteAgrupadoDestino As Guid
        Public NParteAgrupadoDestino As String
    End Class

    ''' <summary>
    ''' A copy of the report, pending, numbered by its counter: its lines (unmarked, without project or
    ''' analysis), observation points (without analysis), materials, labour, centres and other costs.
    ''' </summary>
    <Task()> Public Shared Function CopiarParteAgrupado(ByVal IDParteAgrupado As Guid, ByVal services As ServiceProvider) As CopiarParteAgrupadoResult
        Dim boCab As New ObraParteAgrupado
        Dim origen As DataTable = boCab.SelOnPrimaryKey(IDParteAgrupado)
        If origen.Rows.Count = 0 Then Return Nothing
        Dim nueva As DataTable = boCab.AddNewForm
        Dim dr As DataRow = nueva.Rows(0)
        For Each c As DataColumn In origen.Columns
            Select Case c.ColumnName
                Case "IDParteAgrupado", "NParteAgrupado", "IDContador", "Estado", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
                Case Else
                    If nueva.Columns.Contains(c.ColumnName) Then dr(c.ColumnName) = origen.Rows(0)(c)
            End Select
        Next
        nueva = boCab.Update(nueva)
        Dim idNuevo As Guid = CType(nueva.Rows(0)("IDParteAgrupado"), Guid)

        Copiar(New ObraParteAgrupadoLinea, IDParteAgrupado, idNuevo, "IDParteAgrupadoLinea", "IDObra", "IDTrabajo", "IDAnalisisCabecera")
        Copiar(New ObraParteAgrupadoObservatorio, IDParteAgrupado, idNuevo, "IDParteAgrupadoObservatorio", "IDAnalisisCabecera")
        Copiar(New ObraParteAgrupadoMaterial, IDParteAgrupado, idNuevo, "IDParteAgrupadoMat")
        Copiar(New ObraParteAgrupadoMod, IDParteAgrupado, idNuevo, "IDParteAgrupadoMod")
        Copiar(New ObraParteAgrupadoCentro, IDParteAgrupado, idNuevo, "IDParteAgrupadoCentro")
        Copiar(New ObraParteAgrupadoVarios, IDParteAgrupado, idNuevo, "IDParteAgrupadoVarios")

        Dim res As New CopiarParteAgrupadoResult
        res.IDParteAgrupadoDestino = idNuevo
        res.NParteAgrupadoDestino = CStr(Nz(nueva.Rows(0)("NParteAgrupado"), String.Empty))
        Return res
    End Function

    Private Shared Sub Copiar(ByVal bo As BusinessHelper, ByVal origen As Guid, ByVal destino As Guid, ByVal clave As String, ByVal ParamArray vaciar() As String)
        Dim dt As DataTable = bo.Filter(New GuidFilterItem("IDParteAgrupado", origen))
        If dt.Rows.Count = 0 Then Exit Sub
        Dim copia As DataTable = dt.Clone
        For Each r As DataRow In dt.Rows
            Dim n As DataRow = copia.NewRow
            n.ItemArray = r.ItemArray
            n("IDParteAgrupado") = destino
            n(clave) = Guid.NewGuid
            For Each c As String In vaciar
                n(c) = DBNull.Value
            Next
            If copia.Columns.Contains("Marca") Then n("Marca") = False
            copia.Rows.Add(n)
        Next
        bo.Update(copia)
    End Sub

#End Region

#Region " Análisis "

    <Serializable()> Public Class DataGetAnalisis
        Public IDAnalisis As String
        Public DescAnalisis As String
        Public Estado As Integer?
    End Class

    ''' <summary>The analysis IDAnalisisCabecera's template, its description and state (all empty when there is none).</summary>
    <Task()> Public Shared Function GetAnalisis(ByVal IDAnalisisCabecera As Guid, ByVal services As ServiceProvider) As DataGetAnalisis
        Dim res As New DataGetAnalisis
        If IDAnalisisCabecera = Guid.Empty Then Return res
        Dim dt As DataTable = New BdgAnalisisCabecera().SelOnPrimaryKey(IDAnalisisCabecera)
        If dt.Rows.Count = 0 Then Return res
        res.IDAnalisis = CStr(Nz(dt.Rows(0)("IDAnalisis"), String.Empty))
        If Length(dt.Rows(0)("Estado")) > 0 Then res.Estado = CInt(dt.Rows(0)("Estado"))
        If res.IDAnalisis.Length > 0 Then
            Dim an As DataTable = AdminData.GetData("tbBdgAnalisis", New StringFilterItem("IDAnalisis", res.IDAnalisis))
            If an.Rows.Count > 0 Then res.DescAnalisis = CStr(Nz(an.Rows(0)("DescAnalisis"), String.Empty))
        End If
        Return res
    End Function

    <Serializable()> Public Class DataGenerarAnaliticaFinca
        Public IDParteAgrupadoLinea As Guid
        Public IDAnalisis As String
        Public Fecha As Date
        Public IDFinca As Guid
        Public Sub New(ByVal IDParteAgrupadoLinea As Guid, ByVal IDAnalisis As String, ByVal Fecha As Date, ByVal IDFinca As Guid)
            Me.IDParteAgrupadoLinea = IDParteAgrupadoLinea
            Me.IDAnalisis = IDAnalisis
            Me.Fecha = Fecha
            Me.IDFinca = IDFinca
        End Sub
    End Class

    <Serializable()> Public Class DataGenerarAnaliticaObservatorio
        Public IDParteAgrupadoObservatorio As Guid
        Public IDAnalisis As String
        Public Fecha As Date
        Public IDObservatorio As String
        Public Sub New(ByVal IDParteAgrupadoObservatorio As Guid, ByVal IDAnalisis As String, ByVal Fecha As Date, ByVal IDObservatorio As String)
            Me.IDParteAgrupadoObservatorio = IDParteAgrupadoObservatorio
            Me.IDAnalisis = IDAnalisis
            Me.Fecha = Fecha
            Me.IDObservatorio = IDObservatorio
        End Sub
    End Class

    ''' <summary>A pending analysis of the vineyard, of the template given, on the date, with its template's variables; the line keeps it (a line that has one gets no other).</summary>
    <Task()> Public Shared Sub GenerarAnaliticaFinca(ByVal data As DataGenerarAnaliticaFinca, ByVal services As ServiceProvider)
        Dim bo As New ObraParteAgrupadoLinea
        Dim lin As DataTable = bo.SelOnPrimaryKey(data.IDParteAgrupadoLinea)
        If lin.Rows.Count = 0 OrElse Length(lin.Rows(0)("IDAnalisisCabecera")) > 0 Then Exit Sub
        lin.Rows(0)("IDAnalisisCabecera") = NuevoAnalisis(data.IDAnalisis, data.Fecha, "IDFinca", data.IDFinca, 0, services)
        bo.Update(lin)
    End Sub

    ''' <summary>A pending analysis of the observation point, as for a vineyard; the report's point keeps it.</summary>
    <Task()> Public Shared Sub GenerarAnaliticaObservatorio(ByVal data As DataGenerarAnaliticaObservatorio, ByVal services As ServiceProvider)
        Dim bo As New ObraParteAgrupadoObservatorio
        Dim obs As DataTable = bo.SelOnPrimaryKey(data.IDParteAgrupadoObservatorio)
        If obs.Rows.Count = 0 OrElse Length(obs.Rows(0)("IDAnalisisCabecera")) > 0 Then Exit Sub
        obs.Rows(0)("IDAnalisisCabecera") = NuevoAnalisis(data.IDAnalisis, data.Fecha, "IDObservatorio", data.IDObservatorio, 1, services)
        bo.Update(obs)
    End Sub

    Private Shared Function NuevoAnalisis(ByVal IDAnalisis As String, ByVal Fecha As Date, ByVal campo As String, ByVal valor As Object, ByVal tipo As Integer, ByVal services As ServiceProvider) As Guid
        If Length(IDAnalisis) = 0 Then ApplicationService.GenerateError("Indique el Análisis a generar.")
        Dim boCab As New BdgAnalisisCabecera
        Dim cab As DataTable = AdminData.GetData("tbBdgAnalisisCabecera", New NoRowsFilterItem)
        Dim dr As DataRow = cab.NewRow
        Dim id As Guid = Guid.NewGuid
        dr("IDAnalisisCabecera") = id
        Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(BdgAnalisisCabecera).Name, services)
        If Length(dc.CounterID) > 0 Then dr("NAnalisisCabecera") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dc.CounterID, services)
        dr("IDAnalisis") = IDAnalisis
        dr("Fecha") = Fecha
        dr(campo) = valor
        dr("TipoAnalisis") = tipo
        dr("Estado") = 0
        cab.Rows.Add(dr)
        boCab.Update(cab)

        Dim variables As DataTable = AdminData.GetData("tbBdgAnalisisVariable", New StringFilterItem("IDAnalisis", IDAnalisis), Nothing, "Orden")
        If variables.Rows.Count > 0 Then
            Dim valores As DataTable = AdminData.GetData("tbBdgAnalisisLineaValor", New NoRowsFilterItem)
            For Each v As DataRow In variables.Rows
                Dim lv As DataRow = valores.NewRow
                lv("IDAnalisisCabecera") = id
                lv("IDVariable") = v("IDVariable")
                lv("Orden") = v("Orden")
                valores.Rows.Add(lv)
            Next
            Dim bov As New BdgAnalisisLineaValor
            bov.Update(valores)
        End If
        Return id
    End Function

#End Region

#Region " Generar Trabajos "

    ''' <summary>The report, its marked lines, its date and analysis, and its grids' costs to share.</summary>
    <Serializable()> Public Class dataDatosParteAgrupado
        Public IDParteAgrupado As Guid
        Public dtLineas As DataTable
        Public Fecha As Date
        Public IDAnalisis As String
        Public dtMateriales As DataTable
        Public dtMod As DataTable
        Public dtCentros As DataTable
        Public dtVarios As DataTable
        Public Sub New(ByVal IDParteAgrupado As Guid, ByVal dtLineas As DataTable, ByVal Fecha As Date, ByVal IDAnalisis As String)
            Me.IDParteAgrupado = IDParteAgrupado
            Me.dtLineas = dtLineas
            Me.Fecha = Fecha
            Me.IDAnalisis = IDAnalisis
        End Sub
    End Class

    ''' <summary>
    ''' For each marked line, in its vineyard's project (the line's IDObra, else the vineyard's campaign
    ''' project), the work of the report's subtype (made when the project lacks it) takes the line's
    ''' share (Porcentaje) of each labour line's hours and amount, each centre's hours and amount, each
    ''' material's quantity and each other cost's amount, as control lines on the date; the line keeps
    ''' its project and work and the report becomes generated.
    ''' </summary>
    <Task()> Public Shared Sub GenerarPartesTrabajos(ByVal data As dataDatosParteAgrupado, ByVal services As ServiceProvider)
        Dim boCab As New ObraParteAgrupado
        Dim cab As DataTable = boCab.SelOnPrimaryKey(data.IDParteAgrupado)
        If cab.Rows.Count = 0 Then Exit Sub
        Dim hdr As DataRow = cab.Rows(0)
        Dim boLin As New ObraParteAgrupadoLinea
        Dim mod_ As DataTable = AdminData.GetData("tbObraMODControl", New NoRowsFilterItem)
        Dim mat As DataTable = AdminData.GetData("tbObraMaterialControl", New NoRowsFilterItem)
        Dim cen As DataTable = AdminData.GetData("tbObraCentroControl", New NoRowsFilterItem)
        Dim var As DataTable = AdminData.GetData("tbObraVariosControl", New NoRowsFilterItem)
        Dim trabajos As DataTable = AdminData.GetData("tbObraTrabajo", New NoRowsFilterItem)

        For Each l As DataRow In data.dtLineas.Rows
            Dim lin As DataTable = boLin.SelOnPrimaryKey(l("IDParteAgrupadoLinea"))
            If lin.Rows.Count = 0 Then Continue For
            Dim pct As Object = lin.Rows(0)("Porcentaje")
            Dim idObra As Object = lin.Rows(0)("IDObra")
            If Length(idObra) = 0 Then idObra = ObraCampaña(lin.Rows(0)("IDFinca"))
            If Length(idObra) = 0 Then ApplicationService.GenerateError("La Finca | no tiene Obra.", AdminData.GetData("tbBdgFinca", New GuidFilterItem("IDFinca", lin.Rows(0)("IDFinca")), "CFinca").Rows(0)("CFinca").ToString)
            Dim obra As DataRow = AdminData.GetData("tbObraCabecera", New NumberFilterItem("IDObra", idObra)).Rows(0)
            Dim idTrabajo As Integer = Trabajo(obra, hdr, data.Fecha, trabajos)

            If Not data.dtMod Is Nothing Then
                For Each m As DataRow In data.dtMod.Select()
                    Dim n As DataRow = Control(mod_, "IDLineaMODControl", obra, idTrabajo, data.Fecha)
                    n("IDOperario") = m("IDOperario") : n("DescOperario") = m("DescOperario")
                    n("IDCategoria") = m("IDCategoria") : n("IDHora") = m("IDHora") : n("DescHora") = m("DescHora")
                    n("HorasRealMod") = Parte(m("QHoras"), pct) : n("TasaRealModA") = Nz(m("TasaA"), 0)
                    n("ImpRealModA") = Parte(m("ImporteA"), pct)
                    n("FechaInicio") = data.Fecha
                Next
            End If
            If Not data.dtCentros Is Nothing Then
                For Each c As DataRow In data.dtCentros.Select()
                    Dim n As DataRow = Control(cen, "IDLineaCentroControl", obra, idTrabajo, data.Fecha)
                    n("IDCentro") = c("IDCentro") : n("DescCentro") = c("DescCentro")
                    n("HorasRealCentro") = Parte(c("QHoras"), pct) : n("TasaRealCentroA") = Nz(c("TasaA"), 0)
                    n("ImpRealCentroA") = Parte(c("ImporteA"), pct)
                Next
            End If
            If Not data.dtMateriales Is Nothing Then
                For Each a As DataRow In data.dtMateriales.Select()
                    Dim n As DataRow = Control(mat, "IDLineaMaterialControl", obra, idTrabajo, data.Fecha)
                    n("IDMaterial") = a("IDArticulo") : n("DescMaterial") = a("DescArticulo") : n("IDAlmacen") = a("IDAlmacen")
                    n("QReal") = Parte(a("Cantidad"), pct) : n("QInterna") = n("QReal")
                    n("PrecioRealMatA") = Nz(a("PrecioA"), 0) : n("ImpRealMatA") = Parte(a("ImporteA"), pct)
                Next
            End If
            If Not data.dtVarios Is Nothing Then
                For Each v As DataRow In data.dtVarios.Select()
                    Dim n As DataRow = Control(var, "IDLineaVariosControl", obra, idTrabajo, data.Fecha)
                    n("IDVarios") = v("IDVarios") : n("DescVarios") = v("DescVarios")
                    n("ImpRealVariosA") = Parte(v("ImporteA"), pct)
                Next
            End If
            lin.Rows(0)("IDObra") = obra("IDObra")
            lin.Rows(0)("IDTrabajo") = idTrabajo
            boLin.Update(lin)
        Next
        If trabajos.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraTrabajo", trabajos)
        If mod_.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraMODControl", mod_)
        If mat.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraMaterialControl", mat)
        If cen.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraCentroControl", cen)
        If var.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraVariosControl", var)
        hdr("Estado") = enumBdgEstadoParteAgrupado.Generado
        boCab.Update(cab)
    End Sub

    ''' <summary>The vineyard's project of the latest campaign (tbObraCabecera.IDFinca), or nothing.</summary>
    Private Shared Function ObraCampaña(ByVal IDFinca As Object) As Object
        Dim dt As DataTable = AdminData.GetData("tbObraCabecera", New GuidFilterItem("IDFinca", IDFinca), "IDObra", "IDObra DESC")
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)("IDObra")
    End Function

    ''' <summary>The project's work of the report's subtype; a new one (kept in trabajos) when it has none.</summary>
    Private Shared Function Trabajo(ByVal obra As DataRow, ByVal hdr As DataRow, ByVal fecha As Date, ByVal trabajos As DataTable) As Integer
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", obra("IDObra")))
        f.Add(New StringFilterItem("IDSubtipoTrabajo", Nz(hdr("IDSubtipoTrabajo"), String.Empty)))
        Dim dt As DataTable = AdminData.GetData("tbObraTrabajo", f, "IDTrabajo")
        If dt.Rows.Count > 0 Then Return CInt(dt.Rows(0)("IDTrabajo"))
        For Each t As DataRow In trabajos.Rows
            If t("IDObra").Equals(obra("IDObra")) AndAlso t("IDSubtipoTrabajo").Equals(hdr("IDSubtipoTrabajo")) Then Return CInt(t("IDTrabajo"))
        Next
        Dim n As DataRow = trabajos.NewRow
        n("IDTrabajo") = AdminData.GetAutoNumeric
        n("IDObra") = obra("IDObra")
        n("CodTrabajo") = hdr("IDSubtipoTrabajo")
        n("DescTrabajo") = hdr("IDSubtipoTrabajo")
        n("IDTipoObra") = hdr("IDTipoObra")
        n("IDTipoTrabajo") = hdr("IDTipoTrabajo")
        n("IDSubtipoTrabajo") = hdr("IDSubtipoTrabajo")
        n("FechaInicio") = fecha
        n("Estado") = 0
        trabajos.Rows.Add(n)
        Return CInt(n("IDTrabajo"))
    End Function

    Private Shared Function Control(ByVal dt As DataTable, ByVal clave As String, ByVal obra As DataRow, ByVal idTrabajo As Integer, ByVal fecha As Date) As DataRow
        Dim n As DataRow = dt.NewRow
        n(clave) = AdminData.GetAutoNumeric
        n("IDObra") = obra("IDObra")
        n("NObra") = obra("NObra")
        n("IDTrabajo") = idTrabajo
        n("Fecha") = fecha
        dt.Rows.Add(n)
        Return n
    End Function

#End Region

End Class

''' <summary>A vineyard of a grouped report (tbBdgObraParteAgrupadoLinea): its surface, quantity worked, share, mark, project and analysis.</summary>
Public Class ObraParteAgrupadoLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoLinea")
    End Sub
End Class

''' <summary>A material a grouped report used (tbBdgObraParteAgrupadoMaterial), with its plant-health data; its lots are ObraParteAgrupadoMaterialLote.</summary>
Public Class ObraParteAgrupadoMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoMaterial")
    End Sub
End Class

''' <summary>The lots of a grouped report's material (tbBdgObraParteAgrupadoMaterialLote).</summary>
Public Class ObraParteAgrupadoMaterialLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoMaterialLote")
    End Sub
End Class

''' <summary>A centre a grouped report used (tbBdgObraParteAgrupadoCentro): hours, rate and amount.</summary>
Public Class ObraParteAgrupadoCentro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoCentro")
    End Sub
End Class

''' <summary>Another cost of a grouped report (tbBdgObraParteAgrupadoVarios).</summary>
Public Class ObraParteAgrupadoVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoVarios")
    End Sub
End Class

''' <summary>An operator's hours on a grouped report (tbBdgObraParteAgrupadoMod): hour kind, category, hours, rate and amount.</summary>
Public Class ObraParteAgrupadoMod
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoMod")
    End Sub

    ''' <summary>How a crew's hours are given (enumFactor): each operator's, or the crew's to share.</summary>
    Public Enum enumFactor
        PorOperario = 0
        Total = 1
    End Enum

    <Serializable()> Public Class dataGrupoOperario
        Public IDParteAgrupado As Guid
        Public IDGrupo As String
        Public IDHora As String
        Public DescHora As String
        Public QHoras As Double
        Public Factor As Integer
        Public Sub New(ByVal IDParteAgrupado As Guid, ByVal IDGrupo As String, ByVal IDHora As String, ByVal DescHora As String, ByVal QHoras As Double, ByVal Factor As Integer)
            Me.IDParteAgrupado = IDParteAgrupado
            Me.IDGrupo = IDGrupo
            Me.IDHora = IDHora
            Me.DescHora = DescHora
            Me.QHoras = QHoras
            Me.Factor = Factor
        End Sub
    End Class

    ''' <summary>
    ''' A labour line for each operator of the crew IDGrupo (tbMaestroGrupoOperario): the hours given
    ''' (each operator's, or shared equally when the factor is Total), the hour kind, the operator's
    ''' category and its latest rate for that hour kind (tbHoraCategoria), and the amount.
    ''' </summary>
    <Task()> Public Shared Function GeneracionOperariosPartesAgrupados(ByVal data As dataGrupoOperario, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        For Each c As String In New String() {"IDParteAgrupado", "IDOperario", "DescOperario", "IDHora", "DescHora", "QHoras", "TasaA", "ImporteA", "IDCategoria", "DescCategoria"}
            dt.Columns.Add(c, If(c = "QHoras" OrElse c = "TasaA" OrElse c = "ImporteA", GetType(Double), If(c = "IDParteAgrupado", GetType(Guid), GetType(String))))
        Next
        Dim ops As DataTable = AdminData.GetData("vBdgGrupoOperario", New StringFilterItem("IDGrupo", data.IDGrupo), Nothing, "IDOperario")
        If ops.Rows.Count = 0 Then Return dt
        Dim horas As Double = data.QHoras
        If data.Factor = enumFactor.Total Then horas = xRound(data.QHoras / ops.Rows.Count, 2)
        For Each o As DataRow In ops.Rows
            Dim tasa As Double = 0
            If Length(o("IDCategoria")) > 0 AndAlso Length(data.IDHora) > 0 Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDCategoria", o("IDCategoria")))
                f.Add(New StringFilterItem("IDHora", data.IDHora))
                Dim t As DataTable = AdminData.GetData("tbHoraCategoria", f, "PrecioHoraA", "FechaDesde DESC")
                If t.Rows.Count > 0 Then tasa = CDbl(Nz(t.Rows(0)("PrecioHoraA"), 0))
            End If
            Dim r As DataRow = dt.NewRow
            r("IDParteAgrupado") = data.IDParteAgrupado
            r("IDOperario") = o("IDOperario")
            r("DescOperario") = o("DescOperario")
            r("IDHora") = data.IDHora
            r("DescHora") = data.DescHora
            r("QHoras") = horas
            r("TasaA") = tasa
            r("ImporteA") = xRound(horas * tasa, 2)
            r("IDCategoria") = o("IDCategoria")
            r("DescCategoria") = o("DescCategoria")
            dt.Rows.Add(r)
        Next
        Return dt
    End Function
End Class

''' <summary>An observation point of a grouped report (tbBdgObraParteAgrupadoObservatorio), its mark and analysis.</summary>
Public Class ObraParteAgrupadoObservatorio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgObraParteAgrupadoObservatorio")
    End Sub

    <Serializable()> Public Class DataInsFincaObs
        Public IDObservatorio As String
        Public IDParteAgrupado As Guid
        Public Lineas As DataTable
        Public Sub New(ByVal IDObservatorio As String, ByVal IDParteAgrupado As Guid, ByVal Lineas As DataTable)
            Me.IDObservatorio = IDObservatorio
            Me.IDParteAgrupado = IDParteAgrupado
            Me.Lineas = Lineas
        End Sub
    End Class

    ''' <summary>The report's lines with a new line for each vineyard the point watches that they lack (its code, name and surface as quantity).</summary>
    <Task()> Public Shared Function InsertarFincasObservatorio(ByVal data As DataInsFincaObs, ByVal services As ServiceProvider) As DataTable
        Dim lineas As DataTable = data.Lineas
        If lineas Is Nothing Then lineas = AdminData.GetData("vBdgMntoObraParteAgrupadoLineas", New GuidFilterItem("IDParteAgrupado", data.IDParteAgrupado))
        Dim fincas As DataTable = AdminData.GetData("vBdgObservatorioFincaParte", New StringFilterItem("IDObservatorio", data.IDObservatorio))
        For Each f As DataRow In fincas.Rows
            If lineas.Select("IDFinca = '" & f("IDFinca").ToString & "'").Length > 0 Then Continue For
            Dim dr As DataRow = lineas.NewRow
            dr("IDParteAgrupadoLinea") = Guid.NewGuid
            dr("IDParteAgrupado") = data.IDParteAgrupado
            dr("IDFinca") = f("IDFinca")
            dr("CFinca") = f("CFinca")
            dr("DescFinca") = f("DescFinca")
            dr("Superficie") = Nz(f("Superficie"), 0)
            dr("Cantidad") = Nz(f("Superficie"), 0)
            dr("Porcentaje") = 0
            dr("Marca") = False
            dr("CerrarLinea") = False
            lineas.Rows.Add(dr)
        Next
        Return lineas
    End Function
End Class

''' <summary>The crews of operators (tbMaestroGrupoOperario, entity Grupo); their operators are in tbMaestroGrupoOperarioLinea.</summary>
Public Class GrupoOperario
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbMaestroGrupoOperario")
    End Sub
End Class
