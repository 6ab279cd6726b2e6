''' <summary>
''' The standard and last cost of the articles (tbArticuloCosteEstandar) and their calculation: the
''' last cost of an article is worked out down its structure (tbArticuloEstructura) from the cost of
''' the articles bought (their last purchase price, else their standard price), written to the history
''' of calculations of that day (HistoricoCosteMaterial: the article, level 0, and each component) and
''' kept as the article's last cost; passing the last cost to standard makes it the article's standard
''' cost and standard price.
''' </summary>
Partial Public Class ArticuloCosteEstandar
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloCosteEstandar"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Histórico "

    ''' <summary>What to read of the history: its fields (all when none), the filter and the order.</summary>
    <Serializable()> Public Class DataHistFilter
        Public Campos As String
        Public Filtro As Filter
        Public Orden As String

        Public Sub New(ByVal Campos As String, ByVal Filtro As Filter, Optional ByVal Orden As String = Nothing)
            Me.Campos = Campos
            Me.Filtro = Filtro
            Me.Orden = Orden
        End Sub
    End Class

    ''' <summary>The components of the calculations the filter names (vNegHistoricoCosteMaterial).</summary>
    <Task()> Public Shared Function HistoricoMaterialFilter(ByVal data As DataHistFilter, ByVal services As ServiceProvider) As DataTable
        Return LeerHistorico("vNegHistoricoCosteMaterial", data)
    End Function

    ''' <summary>The operations of the calculations the filter names (vNegHistoricoCosteOperacion).</summary>
    <Task()> Public Shared Function HistoricoOperacionFilter(ByVal data As DataHistFilter, ByVal services As ServiceProvider) As DataTable
        Return LeerHistorico("vNegHistoricoCosteOperacion", data)
    End Function

    ''' <summary>The sundry costs of the calculations the filter names (vNegHistoricoCosteVarios).</summary>
    <Task()> Public Shared Function HistoricoVariosFilter(ByVal data As DataHistFilter, ByVal services As ServiceProvider) As DataTable
        Return LeerHistorico("vNegHistoricoCosteVarios", data)
    End Function

    Private Shared Function LeerHistorico(ByVal vista As String, ByVal data As DataHistFilter) As DataTable
        Dim campos As String = If(Length(data.Campos) > 0, data.Campos, "*")
        Return AdminData.GetData(vista, data.Filtro, campos, data.Orden)
    End Function

#End Region

#Region " Cálculo del coste último "

    ''' <summary>
    ''' Works out the last cost of the article today: each component of its structure, down to the
    ''' articles bought, with its quantity per unit of the article (its quantity in the structure with
    ''' its waste, Merma %, times those of the levels above) and its unit cost (a bought article's last
    ''' purchase price, else its standard price; a made one's, the sum of its own components). The
    ''' calculation replaces the history of the article of the same day (level 0 the article with its
    ''' cost, then its components in structure order) and the article's last cost figures. The history
    ''' rows written are returned.
    ''' </summary>
    <Task()> Public Shared Function CosteEstandarArticulo(ByVal IDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dtArt.Rows.Count = 0 Then ApplicationService.GenerateError("El artículo | no existe.", IDArticulo)
        Dim fecha As Date = Today

        Dim hist As New HistoricoCosteMaterial
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticuloPadre", IDArticulo))
        f.Add(New DateFilterItem("FechaCalculo", fecha))
        Dim anteriores As DataTable = hist.Filter(f)
        If anteriores.Rows.Count > 0 Then hist.Delete(anteriores)

        Dim dt As DataTable = hist.AddNew
        Dim raiz As DataRow = dt.NewRow
        dt.Rows.Add(raiz)
        Dim coste As Double = CosteComponentes(IDArticulo, IDArticulo, 1, 1, fecha, dt, New List(Of String) From {IDArticulo})
        LlenarFila(raiz, IDArticulo, IDArticulo, fecha, 0, dtArt.Rows(0), 1, 1, 0, coste)
        raiz("Orden") = 0
        BusinessHelper.UpdateTable(dt)

        ' The article's last cost: materials only, all of it direct and variable.
        Dim ace As New ArticuloCosteEstandar
        Dim dtCoste As DataTable = ace.SelOnPrimaryKey(IDArticulo)
        If dtCoste.Rows.Count = 0 Then
            Dim nuevo As DataRow = dtCoste.NewRow
            nuevo("IDArticulo") = IDArticulo
            For Each c As DataColumn In dtCoste.Columns
                If c.DataType Is GetType(Double) Then nuevo(c) = 0
            Next
            dtCoste.Rows.Add(nuevo)
        End If
        Dim r As DataRow = dtCoste.Rows(0)
        r("FechaUltimo") = fecha
        r("CosteUltimoA") = coste
        r("CosteMatUltA") = coste : r("CosteAcuMatUltA") = coste
        r("CosteOpeUltA") = 0 : r("CosteAcuOpeUltA") = 0
        r("CosteExtUltA") = 0 : r("CosteAcuExtUltA") = 0
        r("CosteVarUltA") = 0 : r("CosteAcuVarUltA") = 0
        r("CosteDirectoUltA") = coste : r("CosteIndirectoUltA") = 0
        r("CosteFijoUltA") = 0 : r("CosteVariableUltA") = coste
        BusinessHelper.UpdateTable(dtCoste)
        Return dt
    End Function

    ''' <summary>
    ''' The unit cost of an article made of components (their rows added to the history table); 0 when
    ''' it has none. The articles already in the branch (a structure that contains itself) are not
    ''' exploded again.
    ''' </summary>
    Private Shared Function CosteComponentes(ByVal IDArticuloPadre As String, ByVal IDArticulo As String, ByVal nivel As Integer, ByVal acumulada As Double, ByVal fecha As Date, ByVal dt As DataTable, ByVal rama As List(Of String)) As Double
        Dim componentes As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", IDArticulo), "IDComponente")
        Dim coste As Double = 0
        For Each comp As DataRow In componentes.Rows
            Dim idComp As String = CStr(comp("IDComponente"))
            Dim dtComp As DataTable = New Articulo().SelOnPrimaryKey(idComp)
            If dtComp.Rows.Count = 0 Then Continue For
            Dim merma As Double = If(componentes.Columns.Contains("Merma"), CDbl(Nz(comp("Merma"), 0)), 0)
            Dim cantidad As Double = CDbl(Nz(comp("Cantidad"), 0)) * (1 + merma / 100)
            Dim fila As DataRow = dt.NewRow
            dt.Rows.Add(fila)
            Dim unitario As Double
            Dim tipo As enumacsTipoArticulo = enumacsTipoArticulo.acsCompra
            If Not rama.Contains(idComp) AndAlso New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", idComp)).Select("IDComponente <> ''").Length > 0 Then
                tipo = enumacsTipoArticulo.acsFabrica
                rama.Add(idComp)
                unitario = CosteComponentes(IDArticuloPadre, idComp, nivel + 1, acumulada * cantidad, fecha, dt, rama)
                rama.Remove(idComp)
            Else
                Dim ultima As Double = CDbl(Nz(dtComp.Rows(0)("PrecioUltimaCompraA"), 0))
                unitario = If(ultima > 0, ultima, CDbl(Nz(dtComp.Rows(0)("PrecioEstandarA"), 0)))
            End If
            LlenarFila(fila, IDArticuloPadre, idComp, fecha, nivel, dtComp.Rows(0), CDbl(Nz(comp("Cantidad"), 0)), acumulada * cantidad, merma, unitario)
            fila("Tipo") = CInt(tipo)
            coste += cantidad * unitario
        Next
        Return coste
    End Function

    Private Shared Sub LlenarFila(ByVal fila As DataRow, ByVal IDArticuloPadre As String, ByVal IDComponente As String, ByVal fecha As Date, ByVal nivel As Integer, ByVal articulo As DataRow, ByVal cantidad As Double, ByVal acumulada As Double, ByVal merma As Double, ByVal unitario As Double)
        fila("IDHistorico") = AdminData.GetAutoNumeric
        fila("IDArticuloPadre") = IDArticuloPadre
        fila("FechaCalculo") = fecha
        fila("Orden") = fila.Table.Rows.IndexOf(fila)
        fila("IDEstrComp") = fila.Table.Rows.IndexOf(fila)
        fila("Nivel") = nivel
        If IsDBNull(fila("Tipo")) Then fila("Tipo") = CInt(enumacsTipoArticulo.acsFabrica)
        fila("IDComponente") = IDComponente
        fila("DescComponente") = articulo("DescArticulo")
        fila("Cantidad") = cantidad
        fila("CantidadAcumulada") = acumulada
        fila("Merma") = merma
        fila("PrecioEstandarA") = Nz(articulo("PrecioEstandarA"), 0)
        fila("CosteStdA") = unitario
        fila("CosteMatStdA") = unitario : fila("CosteAcuMatStdA") = unitario
        fila("CosteOpeStdA") = 0 : fila("CosteAcuOpeStdA") = 0
        fila("CosteExtStdA") = 0 : fila("CosteAcuExtStdA") = 0
        fila("CosteVarStdA") = 0 : fila("CosteAcuVarStdA") = 0
        fila("CosteDirectoStdA") = unitario : fila("CosteIndirectoStdA") = 0
        fila("CosteFijoStdA") = 0 : fila("CosteVariableStdA") = unitario
        fila("CosteTotal") = unitario * acumulada
    End Sub

    ''' <summary>The last cost of each article of the list; the articles it could not work out, with the reason.</summary>
    <Task()> Public Shared Function CosteEstandarMasivo(ByVal articulos As List(Of String), ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        For Each id As String In articulos
            Try
                ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf CosteEstandarArticulo, id, services)
                log.AddCreatedElement(id, id)
            Catch ex As Exception
                log.AddError(id, ex.Message)
            End Try
        Next
        Return log
    End Function

#End Region

#Region " Paso del coste último a estándar "

    ''' <summary>The article whose last cost becomes standard (and the structure it was worked out on, if one was named).</summary>
    <Serializable()> Public Class DataCosteUltimoACosteStd
        Public IDArticulo As String
        Public IDEstructura As String

        Public Sub New(ByVal IDArticulo As String, ByVal IDEstructura As String)
            Me.IDArticulo = IDArticulo
            Me.IDEstructura = IDEstructura
        End Sub
    End Class

    ''' <summary>The articles given (rows with IDArticulo), the date to stamp as standard (today when none) and the structure.</summary>
    <Serializable()> Public Class DataCosteUltimoACosteStdMasivo
        Public Articulos As DataTable
        Public FechaEstandar As Date
        Public IDEstructura As String

        Public Sub New(ByVal Articulos As DataTable, ByVal FechaEstandar As Date, ByVal IDEstructura As String)
            Me.Articulos = Articulos
            Me.FechaEstandar = FechaEstandar
            Me.IDEstructura = IDEstructura
        End Sub
    End Class

    ''' <summary>What a pass to standard did: the articles updated, and those not updated with the reason.</summary>
    <Serializable()> Public Class DataCosteUltimoACosteStdLog
        Public ArticulosActualizados As New List(Of String)
        Public Errores As New List(Of ClassErrors)
    End Class

    ''' <summary>
    ''' The article's last cost becomes its standard cost: the standard figures take the last ones (its
    ''' date, the date of the last calculation), and the article's standard price takes the last cost.
    ''' An article never calculated is not updated (an error of the log).
    ''' </summary>
    <Task()> Public Shared Function CosteUltimoACosteStd(ByVal data As DataCosteUltimoACosteStd, ByVal services As ServiceProvider) As DataCosteUltimoACosteStdLog
        Dim log As New DataCosteUltimoACosteStdLog
        PasarAEstandar(data.IDArticulo, Date.MinValue, log)
        Return log
    End Function

    ''' <summary>The last cost to standard for each article given, as CosteUltimoACosteStd does.</summary>
    <Task()> Public Shared Function CosteUltimoACosteStdMasivo(ByVal data As DataCosteUltimoACosteStdMasivo, ByVal services As ServiceProvider) As DataCosteUltimoACosteStdLog
        Dim log As New DataCosteUltimoACosteStdLog
        If data.Articulos IsNot Nothing Then
            For Each dr As DataRow In data.Articulos.Rows
                PasarAEstandar(CStr(dr("IDArticulo")), data.FechaEstandar, log)
            Next
        End If
        Return log
    End Function

    Private Shared Sub PasarAEstandar(ByVal IDArticulo As String, ByVal fechaEstandar As Date, ByVal log As DataCosteUltimoACosteStdLog)
        Dim ace As New ArticuloCosteEstandar
        Dim dt As DataTable = ace.SelOnPrimaryKey(IDArticulo)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("FechaUltimo")) Then
            log.Errores.Add(New ClassErrors(IDArticulo, "El artículo no tiene calculado el coste último."))
            Return
        End If
        Dim r As DataRow = dt.Rows(0)
        Dim fecha As Date = If(fechaEstandar = Date.MinValue, CDate(r("FechaUltimo")), fechaEstandar)
        r("FechaEstandar") = fecha
        r("CosteStdA") = r("CosteUltimoA")
        For Each par As String() In New String()() {New String() {"CosteMatStdA", "CosteMatUltA"}, New String() {"CosteOpeStdA", "CosteOpeUltA"},
                                                      New String() {"CosteExtStdA", "CosteExtUltA"}, New String() {"CosteVarStdA", "CosteVarUltA"},
                                                      New String() {"CosteAcuMatStdA", "CosteAcuMatUltA"}, New String() {"CosteAcuOpeStdA", "CosteAcuOpeUltA"},
                                                      New String() {"CosteAcuExtStdA", "CosteAcuExtUltA"}, New String() {"CosteAcuVarStdA", "CosteAcuVarUltA"},
                                                      New String() {"CosteDirectoStdA", "CosteDirectoUltA"}, New String() {"CosteIndirectoStdA", "CosteIndirectoUltA"},
                                                      New String() {"CosteFijoStdA", "CosteFijoUltA"}, New String() {"CosteVariableStdA", "CosteVariableUltA"}}
            r(par(0)) = r(par(1))
        Next
        BusinessHelper.UpdateTable(dt)

        Dim art As New Articulo
        Dim dtArt As DataTable = art.SelOnPrimaryKey(IDArticulo)
        If dtArt.Rows.Count > 0 Then
            dtArt.Rows(0)("PrecioEstandarA") = r("CosteUltimoA")
            If dtArt.Columns.Contains("FechaPrecioEstandar") Then dtArt.Rows(0)("FechaPrecioEstandar") = fecha
            BusinessHelper.UpdateTable(dtArt)
        End If
        log.ArticulosActualizados.Add(IDArticulo)
    End Sub

#End Region

End Class
