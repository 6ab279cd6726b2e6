''' <summary>
''' The wines' analyses (tbBdgVinoAnalisis, keyed by IDVinoAnalisis: an analysis template IDAnalisis made
''' to a wine on a date) and their values (tbBdgVinoVariable: a value per variable, as text and as a number).
''' </summary>
Public Class BdgVinoAnalisis
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVinoAnalisis"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new analysis (005's frmNuevoAnalisis starts from one) takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDVinoAnalisis") = Guid.NewGuid
    End Sub

    ''' <summary>A wine's new analysis: its date, template, notes, wine and the counter that numbers it
    ''' (empty: the analyses' default counter).</summary>
    <Serializable()> Public Class DataCrearAnalisisVino
        Public Fecha As Date
        Public IDAnalisis As String
        Public Observaciones As String
        Public IDVino As Guid
        Public IDContador As String
        Public Sub New(ByVal Fecha As Date, ByVal IDAnalisis As String, ByVal Observaciones As String, ByVal IDVino As Guid, ByVal IDContador As String)
            Me.Fecha = Fecha
            Me.IDAnalisis = IDAnalisis
            Me.Observaciones = Observaciones
            Me.IDVino = IDVino
            Me.IDContador = IDContador
        End Sub
    End Class

    <Serializable()> Public Class DataCrearAnalisisVinoResult
        Public IDVinoAnalisis As Guid
        Public NVinoAnalisis As String
    End Class

    ''' <summary>
    ''' Writes the wine's analysis, numbered by its counter, with a line for each variable of its template
    ''' (tbBdgAnalisisVariable) to be filled in the analyses' screen.
    ''' </summary>
    <Task()> Public Shared Function CrearAnalisisVino(ByVal data As DataCrearAnalisisVino, ByVal services As ServiceProvider) As DataCrearAnalisisVinoResult
        Dim strContador As String = data.IDContador
        If Length(strContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(BdgVinoAnalisis).Name, services)
            strContador = dc.CounterID
        End If
        Dim ba As New BdgVinoAnalisis
        Dim dt As DataTable = ba.AddNewForm
        Dim r As DataRow = dt.Rows(0)
        Dim result As New DataCrearAnalisisVinoResult
        result.IDVinoAnalisis = Guid.NewGuid
        If Length(strContador) > 0 Then result.NVinoAnalisis = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, strContador, services)
        r("IDVinoAnalisis") = result.IDVinoAnalisis
        r("NVinoAnalisis") = result.NVinoAnalisis
        r("IDVino") = data.IDVino
        r("IDAnalisis") = data.IDAnalisis
        r("Fecha") = data.Fecha
        If Length(data.Observaciones) > 0 Then r("Observaciones") = data.Observaciones
        ba.Update(dt)

        Dim bv As New BdgVinoVariable
        Dim lineas As DataTable = bv.AddNew
        For Each v As DataRow In AdminData.GetData("tbBdgAnalisisVariable", New StringFilterItem("IDAnalisis", data.IDAnalisis), Nothing, "Orden").Rows
            Dim l As DataRow = lineas.NewRow
            l("IDVinoAnalisis") = result.IDVinoAnalisis
            l("IDVariable") = v("IDVariable")
            lineas.Rows.Add(l)
        Next
        If lineas.Rows.Count > 0 Then bv.Update(lineas)
        Return result
    End Function

    ''' <summary>The analysis template, the wine and the dates asked for (MinValue: no limit); the filter
    ''' narrows the analyses further. The other criteria are the traceability query's: its current wines'
    ''' item, deposit, dates, state, deposit kind (-1: any), building, barrel, wood, type, family, subfamily and lot.</summary>
    <Serializable()> Public Class StGetAnalisisTraza
        Public IDAnalisis As String
        Public Filtro As Filter
        Public IDArticulo As String
        Public Lote As String
        Public SoloUltimo As Boolean
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public IDDeposito As String
        Public TipoDeposito As Integer
        Public IDEstadoVino As String
        Public IDNave As String
        Public IDBarrica As String
        Public IDMadera As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDSubfamilia As String
        Public IDVino As Guid
        Public Sub New(ByVal IDAnalisis As String, ByVal Filtro As Filter, ByVal IDArticulo As String, ByVal IDDeposito As String, ByVal SoloUltimo As Boolean, ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal IDEstadoVino As String, ByVal TipoDeposito As Integer, ByVal IDNave As String, ByVal IDBarrica As String, ByVal IDMadera As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubfamilia As String, ByVal Lote As String)
            Me.IDAnalisis = IDAnalisis
            Me.Filtro = Filtro
            Me.IDArticulo = IDArticulo
            Me.Lote = Lote
            Me.SoloUltimo = SoloUltimo
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.IDDeposito = IDDeposito
            Me.TipoDeposito = TipoDeposito
            Me.IDEstadoVino = IDEstadoVino
            Me.IDNave = IDNave
            Me.IDBarrica = IDBarrica
            Me.IDMadera = IDMadera
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDSubfamilia = IDSubfamilia
        End Sub
    End Class

    ''' <summary>
    ''' The wine's last analysis of the template (newest date): where the wine has none, that of the wines it
    ''' was made from (tbBdgVinoEstructura), nearest first. One row: IDAnalisis, NVinoAnalisis, FechaAnalisis,
    ''' IDVinoPadre (the wine analysed), IDVinoHijo (the wine asked for) and, per variable of the template, its
    ''' value as text (IDVariable) and as a number (IDVariable &amp; "_N"). No row where none is found.
    ''' Without a wine, the traceability query's rows (AnalisisTrazabilidadVinos).
    ''' </summary>
    <Task()> Public Shared Function getAnalisisTrazabilidad(ByVal data As StGetAnalisisTraza, ByVal services As ServiceProvider) As DataTable
        If data.IDVino = Guid.Empty Then Return AnalisisTrazabilidadVinos(data, services)
        Dim dt As New DataTable
        dt.Columns.Add("IDAnalisis", GetType(String))
        dt.Columns.Add("NVinoAnalisis", GetType(String))
        dt.Columns.Add("FechaAnalisis", GetType(Date))
        dt.Columns.Add("IDVinoPadre", GetType(Guid))
        dt.Columns.Add("IDVinoHijo", GetType(Guid))
        Dim variables As DataTable = AdminData.GetData("tbBdgAnalisisVariable", New StringFilterItem("IDAnalisis", data.IDAnalisis), Nothing, "Orden")
        For Each v As DataRow In variables.Rows
            dt.Columns.Add(CStr(v("IDVariable")), GetType(String))
            dt.Columns.Add(CStr(v("IDVariable")) & "_N", GetType(Double))
        Next

        Dim nivel As New List(Of Guid)
        nivel.Add(data.IDVino)
        Dim vistos As New List(Of Guid)
        Do While nivel.Count > 0
            Dim f As New Filter
            f.Add(New InListFilterItem("IDVino", nivel.Cast(Of Object).ToArray, FilterType.Guid))
            f.Add(New StringFilterItem("IDAnalisis", data.IDAnalisis))
            If data.FechaDesde <> Date.MinValue Then f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
            If data.FechaHasta <> Date.MinValue Then f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.FechaHasta))
            If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)
            Dim analisis As DataTable = AdminData.GetData("tbBdgVinoAnalisis", f, Nothing, "Fecha DESC")
            If analisis.Rows.Count > 0 Then
                Dim a As DataRow = analisis.Rows(0)
                Dim r As DataRow = dt.NewRow
                r("IDAnalisis") = a("IDAnalisis")
                r("NVinoAnalisis") = a("NVinoAnalisis")
                r("FechaAnalisis") = a("Fecha")
                r("IDVinoPadre") = a("IDVino")
                r("IDVinoHijo") = data.IDVino
                For Each v As DataRow In AdminData.GetData("tbBdgVinoVariable", New GuidFilterItem("IDVinoAnalisis", a("IDVinoAnalisis"))).Rows
                    Dim id As String = CStr(v("IDVariable"))
                    If dt.Columns.Contains(id) Then
                        r(id) = v("Valor")
                        r(id & "_N") = v("ValorNumerico")
                    End If
                Next
                dt.Rows.Add(r)
                Exit Do
            End If
            vistos.AddRange(nivel)
            Dim siguiente As New List(Of Guid)
            Dim fc As New Filter
            fc.Add(New InListFilterItem("IDVino", nivel.Cast(Of Object).ToArray, FilterType.Guid))
            For Each c As DataRow In AdminData.GetData("tbBdgVinoEstructura", fc).Rows
                Dim id As Guid = CType(c("IDVinoComponente"), Guid)
                If Not vistos.Contains(id) AndAlso Not siguiente.Contains(id) Then siguiente.Add(id)
            Next
            nivel = siguiente
        Loop
        dt.AcceptChanges()
        Return dt
    End Function

End Class

''' <summary>The values of a wine's analysis (tbBdgVinoVariable): per variable, as text and as a number.</summary>
Public Class BdgVinoVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVinoVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
