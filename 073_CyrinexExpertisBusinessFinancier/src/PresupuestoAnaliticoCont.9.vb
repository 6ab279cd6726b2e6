' Builds budget-balance queries over tbPresupuestoAnaliticoCont by filling placeholder tokens
' (#...# and @...@) in SQL text with values from a DataGetSaldoPresupuesto, runs them through
' AdminData.GetData and returns DataTables with Cuenta, SaldoA and SaldoB columns.
' CuentaSaldoPresupuesto produces one SELECT block per account-prefix length, joins the blocks
' with UNION and takes extra FROM and WHERE text from ConfigurarConsultaAnalitica.
' CuentaAgrupacionSaldoPresupuesto and CuentaCCosteSaldoPresupuesto group by grouping and by cost
' centre; the first then merges in rows read from the vNegCuentasAgrupacion view. The nested
' classes are argument holders passed into budget tasks.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region " Task No Transaccionales "

#Region " Funciones para mostrar saldos en Presupuestos "

    ''' <summary>
    ''' Returns SaldoA and SaldoB totals for every account prefix from 1 up to the year's
    ''' DigitosPresupuestos characters, or Nothing when no IDEjercicio is given. Each prefix length
    ''' becomes its own SELECT ... GROUP BY block, and the blocks are joined with UNION, so one
    ''' table holds every level: with 3 digits, account 5720 contributes to the rows for Cuenta 5,
    ''' 57 and 572. UNION also drops rows that come out identical across levels.
    ''' </summary>
    <Task()> Public Shared Function CuentaSaldoPresupuesto(ByVal data As DataGetSaldoPresupuesto, ByVal services As ServiceProvider) As DataTable

        Dim dtResultado As DataTable
        Dim strSQL As String
        Dim objEjercicio As EjercicioContableInfo
        If Length(data.IDEjercicio) > 0 Then

            Dim objEjercicioAdapter As EntityInfoCache(Of EjercicioContableInfo)
            objEjercicioAdapter = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            ' The cached year entity supplies DigitosPresupuestos, which sets how deep the prefix
            ' levels go and so how many UNION blocks the query has.
            objEjercicio = objEjercicioAdapter.GetEntity(data.IDEjercicio)
            Dim intDigitos As Integer = objEjercicio.DigitosPresupuestos
            ' A stored value of 0 is treated as six digits, giving six blocks with prefixes
            ' LEFT(IdCContable,1) through LEFT(IdCContable,6).
            If objEjercicio.DigitosPresupuestos = 0 Then
                intDigitos = 6
            End If

            'Get Root Data
            Dim strCampos As String = "Cuenta, SaldoA, SaldoB"
            ' #Mayor# appears in both the select list and the GROUP BY, so both receive the same
            ' prefix expression and each block sums one row per distinct prefix.
            Dim strFROM As String = "SELECT #Mayor# AS Cuenta, SUM(tbPresupuestoAnaliticoCont.ImporteA) AS SaldoA, SUM(tbPresupuestoAnaliticoCont.ImporteB) AS SaldoB" & vbNewLine & _
                                    " FROM tbPresupuestoAnaliticoCont "
            ' @IDEjercicio@ later becomes a quoted literal, while #MesDesde# and #MesHasta# are
            ' inserted as bare numbers, so the period test is numeric and includes both ends.
            Dim strWHERE As String = " WHERE tbPresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (tbPresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine
            Dim strGROUPBY As String = " GROUP BY #Mayor#" & vbNewLine

            ' ConfigurarConsultaAnalitica returns extra text built from the same filter data. Its
            ' strFROM is appended right after the table name and its strWHERE after the period
            ' condition, so each must continue its clause, for example with a JOIN or an AND. Only
            ' strFROM and strWHERE are read from the result here.
            Dim objConsulta As DataConstruirConsulta = _
                ProcessServer.ExecuteTask(Of DataGetSaldoPresupuesto, DataConstruirConsulta) _
                (AddressOf ConfigurarConsultaAnalitica, data, services)

            If Length(objConsulta.strFROM) > 0 Then
                strFROM &= objConsulta.strFROM
            End If
            If Length(objConsulta.strWHERE) > 0 Then
                strWHERE &= objConsulta.strWHERE & vbNewLine
            End If
            Dim NumMayoresApuntes As Integer = intDigitos
            ' Tokens are replaced inside the loop, right after each block is appended, so only the
            ' newest block still holds #Mayor# and #NumMayor# and only it receives the current
            ' iCount. Replacing once after the loop would give every block the same length. With
            ' intDigitos = 2 the text becomes block(LEFT(...,1)) UNION block(LEFT(...,2)) UNION
            ' before trimming.
            For iCount As Integer = 1 To NumMayoresApuntes
                strSQL = strSQL & strFROM & _
                strWHERE & strGROUPBY & " UNION "

                strSQL = Replace(strSQL, "#Mayor#", "LEFT(tbPresupuestoAnaliticoCont.IdCContable," & iCount & ")")
                strSQL = Replace(strSQL, "#NumMayor#", iCount)
            Next
            ' Cuts the last six characters, the "UNION " of the separator that follows the final
            ' block, and leaves that separator's leading space. When the loop does not run, strSQL
            ' is Nothing, Len gives 0 and nothing is cut.
            If Len(strSQL) Then strSQL = Left(strSQL, Len(strSQL) - 6)
            ' Single quotes inside the values are doubled so they stay within SQL string literals.
            ' Only @IDEjercicio@ gets its surrounding quotes here; the centre and analytic-level
            ' tokens must already sit inside quotes in the text that contains them.
            strSQL = Replace(strSQL, "@IDEjercicio@", "'" & Replace(data.IDEjercicio, "'", "''") & "'")
            strSQL = Replace(strSQL, "@CCDesde@", Replace(data.IDCentroCosteDesde, "'", "''"))
            strSQL = Replace(strSQL, "@CCHasta@", Replace(data.IDCentroCosteHasta, "'", "''"))
            strSQL = Replace(strSQL, "@CGDesde@", Replace(data.IDCentroGestionDesde, "'", "''"))
            strSQL = Replace(strSQL, "@CGHasta@", Replace(data.IDCentroGestionHasta, "'", "''"))
            strSQL = Replace(strSQL, "#MesDesde#", data.MesDesde)
            strSQL = Replace(strSQL, "#MesHasta#", data.MesHasta)
            ' None of the @NivelAnalit...@ tokens, nor the @CC...@ and @CG...@ ones, occur in this
            ' method's own template, so these replacements act only on text supplied by
            ' ConfigurarConsultaAnalitica.
            strSQL = Replace(strSQL, "@NivelAnalit1D@", Replace(data.NivelAnalitica1Desde, "'", "''"))
            strSQL = Replace(strSQL, "@NivelAnalit1H@", Replace(data.NivelAnalitica1Hasta, "'", "''"))

            strSQL = Replace(strSQL, "@NivelAnalit2D@", Replace(data.NivelAnalitica2Desde, "'", "''"))
            strSQL = Replace(strSQL, "@NivelAnalit2H@", Replace(data.NivelAnalitica2Hasta, "'", "''"))

            strSQL = Replace(strSQL, "@NivelAnalit3D@", Replace(data.NivelAnalitica3Desde, "'", "''"))
            strSQL = Replace(strSQL, "@NivelAnalit3H@", Replace(data.NivelAnalitica3Hasta, "'", "''"))

            strSQL = Replace(strSQL, "@NivelAnalit4D@", Replace(data.NivelAnalitica4Desde, "'", "''"))
            strSQL = Replace(strSQL, "@NivelAnalit4H@", Replace(data.NivelAnalitica4Hasta, "'", "''"))

            strSQL = Replace(strSQL, "@NivelAnalit5D@", Replace(data.NivelAnalitica5Desde, "'", "''"))
            strSQL = Replace(strSQL, "@NivelAnalit5H@", Replace(data.NivelAnalitica5Hasta, "'", "''"))
            ' Empty query text returns Nothing instead of calling GetData.
            If Length(strSQL) > 0 Then
                dtResultado = AdminData.GetData(strSQL)
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
        Return dtResultado

    End Function

    ''' <summary>
    ''' Returns budget totals per grouping (IDAgrupacion reported as Cuenta) for a year and period
    ''' range. It then adds the ImporteA and ImporteB of the vNegCuentasAgrupacion rows that match
    ''' the same year, period and centre bounds, so groupings found only in that view also appear in
    ''' the result.
    ''' </summary>
    <Task()> Public Shared Function CuentaAgrupacionSaldoPresupuesto(ByVal data As DataGetSaldoPresupuesto, ByVal services As ServiceProvider) As DataTable

        Dim dtDatos1 As DataTable
        Dim strSQL As String

        'Get Root Data
        Dim strCampos As String = "Cuenta, SaldoA, SaldoB"
        Dim strFROM As String = "SELECT #Agrupacion# AS Cuenta, SUM(PresupuestoAnaliticoCont.ImporteA) AS SaldoA, SUM(PresupuestoAnaliticoCont.ImporteB) AS SaldoB" & vbNewLine & _
                                " FROM tbPresupuestoAnaliticoCont PresupuestoAnaliticoCont" & vbNewLine
        Dim strGROUPBY As String = " GROUP BY #Agrupacion#" & vbNewLine
        Dim strWHERE As String
        ' Chooses one of four WHERE texts. A centre range is tested only when at least one of its
        ' two bounds is non-empty, and both ranges are added when each has some bound. Every range
        ' uses BETWEEN with both quoted bounds and is inclusive.
        If Length(data.IDCentroCosteDesde) = 0 And Length(data.IDCentroCosteHasta) = 0 And Length(data.IDCentroGestionDesde) = 0 And Length(data.IDCentroGestionHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine
        ElseIf Length(data.IDCentroCosteDesde) = 0 And Length(data.IDCentroCosteHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')" & vbNewLine
        ElseIf Length(data.IDCentroGestionDesde) = 0 And Length(data.IDCentroGestionHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')" & vbNewLine
        Else
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')" & vbNewLine
        End If

        ' Appended after the branch so it follows whichever WHERE text was chosen. The token
        ' becomes IDAgrupacion, so budget rows with no grouping are left out.
        strWHERE &= " AND NOT #Agrupacion# IS NULL"

        strSQL = strFROM & strWHERE & strGROUPBY

        ' Replacements run after SELECT, WHERE and GROUP BY are joined, so every copy of a token
        ' in all three parts is filled.
        strSQL = Replace(strSQL, "#Agrupacion#", "PresupuestoAnaliticoCont.IDAgrupacion")
        strSQL = Replace(strSQL, "@IDEjercicio@", "'" & Replace(data.IDEjercicio, "'", "''") & "'")
        strSQL = Replace(strSQL, "@CCDesde@", Replace(data.IDCentroCosteDesde, "'", "''"))
        strSQL = Replace(strSQL, "@CCHasta@", Replace(data.IDCentroCosteHasta, "'", "''"))
        strSQL = Replace(strSQL, "@CGDesde@", Replace(data.IDCentroGestionDesde, "'", "''"))
        strSQL = Replace(strSQL, "@CGHasta@", Replace(data.IDCentroGestionHasta, "'", "''"))
        strSQL = Replace(strSQL, "#MesDesde#", data.MesDesde)
        strSQL = Replace(strSQL, "#MesHasta#", data.MesHasta)

        dtDatos1 = AdminData.GetData(strSQL)

        Dim f As New Filter
        Dim dtCuentasAgrupacion As DataTable
        f.Clear()
        ' The SQL always applies the period BETWEEN, but this view filter adds a period bound only
        ' when the value is above 0. It adds a centre bound for each bound that is non-empty, so a
        ' single given bound still filters here.
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        If data.MesDesde > 0 Then
            f.Add(New NumberFilterItem("IDPeriodo", FilterOperator.GreaterThanOrEqual, data.MesDesde))
        End If
        If data.MesHasta > 0 Then
            f.Add(New NumberFilterItem("IDPeriodo", FilterOperator.LessThanOrEqual, data.MesHasta))
        End If
        If Length(data.IDCentroCosteDesde) > 0 Then
            f.Add(New StringFilterItem("IDCentroCoste", FilterOperator.GreaterThanOrEqual, data.IDCentroCosteDesde))
        End If
        If Length(data.IDCentroCosteHasta) > 0 Then
            f.Add(New StringFilterItem("IDCentroCoste", FilterOperator.LessThanOrEqual, data.IDCentroCosteHasta))
        End If
        If Length(data.IDCentroGestionDesde) > 0 Then
            f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.GreaterThanOrEqual, data.IDCentroGestionDesde))
        End If
        If Length(data.IDCentroGestionHasta) > 0 Then
            f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.LessThanOrEqual, data.IDCentroGestionHasta))
        End If
        dtCuentasAgrupacion = New DataEngine().Filter("vNegCuentasAgrupacion", f)

        Dim fDatos As New Filter

        ' Merges each view row into the SQL result by Cuenta. A grouping not yet present gets a
        ' new row with the view's amounts, and one already present has them added to its first
        ' match. For example, an SQL row G1 with SaldoA 100 plus view rows G1 20, G2 5 and G2 7
        ' ends as G1 120 and G2 12, because the second G2 row finds the row the first one created.
        For Each row As DataRow In dtCuentasAgrupacion.Select
            fDatos.Clear()
            fDatos.Add(New StringFilterItem("Cuenta", row.Item("IDAgrupacion")))

            ' The filter is composed into an expression for DataTable.Select, so the lookup runs
            ' against the in-memory result and not the database.
            Dim strSelect As String = fDatos.Compose(New AdoFilterComposer)
            Dim rowsDatos As DataRow() = dtDatos1.Select(strSelect)
            If IsNothing(rowsDatos) OrElse rowsDatos.Length <= 0 Then
                Dim newRow As DataRow = dtDatos1.NewRow
                newRow("Cuenta") = row.Item("IDAgrupacion")
                newRow("SaldoA") = row.Item("ImporteA")
                newRow("SaldoB") = row.Item("ImporteB")
                dtDatos1.Rows.Add(newRow)
            Else
                rowsDatos(0).Item("SaldoA") += row.Item("ImporteA")
                rowsDatos(0).Item("SaldoB") += row.Item("ImporteB")
            End If
        Next

        Return dtDatos1

    End Function


    ''' <summary>
    ''' Has the same query shape and WHERE branches as the grouping task but groups by
    ''' IDCentroCoste. It returns the SQL totals directly, with no merge from a view, and leaves out
    ''' rows that have no cost centre.
    ''' </summary>
    <Task()> Public Shared Function CuentaCCosteSaldoPresupuesto(ByVal data As DataGetSaldoPresupuesto, ByVal services As ServiceProvider) As DataTable

        Dim strSQL As String

        'Get Root Data
        Dim strCampos As String = "Cuenta, SaldoA, SaldoB"
        Dim strFROM As String = "SELECT #CCoste# AS Cuenta, SUM(PresupuestoAnaliticoCont.ImporteA) AS SaldoA, SUM(PresupuestoAnaliticoCont.ImporteB) AS SaldoB" & vbNewLine & _
                                " FROM tbPresupuestoAnaliticoCont PresupuestoAnaliticoCont" & vbNewLine
        Dim strGROUPBY As String = " GROUP BY #CCoste#" & vbNewLine
        Dim strWHERE As String
        If Length(data.IDCentroCosteDesde) = 0 And Length(data.IDCentroCosteHasta) = 0 And Length(data.IDCentroGestionDesde) = 0 And Length(data.IDCentroGestionHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine
        ElseIf Length(data.IDCentroCosteDesde) = 0 And Length(data.IDCentroCosteHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')" & vbNewLine
        ElseIf Length(data.IDCentroGestionDesde) = 0 And Length(data.IDCentroGestionHasta) = 0 Then
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')" & vbNewLine
        Else
            strWHERE = " WHERE PresupuestoAnaliticoCont.IDEjercicio=@IDEjercicio@" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDPeriodo BETWEEN #MesDesde# AND #MesHasta#)" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')" & vbNewLine & _
                                     " AND (PresupuestoAnaliticoCont.IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')" & vbNewLine
        End If

        strWHERE &= " AND NOT #CCoste# IS NULL"

        strSQL = strFROM & strWHERE & strGROUPBY

        strSQL = Replace(strSQL, "#CCoste#", "PresupuestoAnaliticoCont.IDCentroCoste")
        ' Unlike the other two tasks, this one builds the year literal with Quoted rather than by
        ' doubling quotes inline.
        strSQL = Replace(strSQL, "@IDEjercicio@", Quoted(data.IDEjercicio))
        strSQL = Replace(strSQL, "@CCDesde@", Replace(data.IDCentroCosteDesde, "'", "''"))
        strSQL = Replace(strSQL, "@CCHasta@", Replace(data.IDCentroCosteHasta, "'", "''"))
        strSQL = Replace(strSQL, "@CGDesde@", Replace(data.IDCentroGestionDesde, "'", "''"))
        strSQL = Replace(strSQL, "@CGHasta@", Replace(data.IDCentroGestionHasta, "'", "''"))
        strSQL = Replace(strSQL, "#MesDesde#", data.MesDesde)
        strSQL = Replace(strSQL, "#MesHasta#", data.MesHasta)

        Return AdminData.GetData(strSQL)

    End Function


#End Region

#End Region

    ''' <summary>
    ''' Arguments for a budget update: the budget type, the budget DataTable, the year and CampoID.
    ''' All four are set only through the constructor and, being Friend, are visible only inside the
    ''' assembly.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarPresupuesto
        Friend TipoPresupuesto As enumTipoPresup
        Friend Presupuesto As DataTable
        Friend IDEjercicio As String
        Friend CampoID As String

        Public Sub New(ByVal TipoPresupuesto As enumTipoPresup, ByVal Presupuesto As DataTable, ByVal IDEjercicio As String, ByVal CampoID As String)
            Me.TipoPresupuesto = TipoPresupuesto
            Me.Presupuesto = Presupuesto
            Me.IDEjercicio = IDEjercicio
            Me.CampoID = CampoID
        End Sub
    End Class

    ''' <summary>
    ''' Bundles ValueIDEntidad, Entidad, CampoDescEntidad and the current IPropertyAccessor. Unlike
    ''' the other holders, its fields are public and it carries no Serializable attribute.
    ''' </summary>
    Public Class DataComprobarEntidad
        Public ValueIDEntidad As String
        Public Entidad As String
        Public CampoDescEntidad As String
        Public current As IPropertyAccessor

        Public Sub New(ByVal ValueIDEntidad As String, ByVal Entidad As String, ByVal CampoDescEntidad As String, ByVal current As IPropertyAccessor)
            Me.ValueIDEntidad = ValueIDEntidad
            Me.Entidad = Entidad
            Me.CampoDescEntidad = CampoDescEntidad
            Me.current = current
        End Sub
    End Class

    ''' <summary>
    ''' The constructor sets the year, budget type and filter. Presupuestos is not set there, so it
    ''' starts as Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetPresupuestos
        Friend IDEjercicio As String
        Friend TipoPresupuesto As enumTipoPresup
        Friend Filtro As Filter
        Friend Presupuestos As DataTable

        Public Sub New(ByVal IDEjercicio As String, ByVal TipoPresupuesto As enumTipoPresup, ByVal Filtro As Filter)
            Me.IDEjercicio = IDEjercicio
            Me.TipoPresupuesto = TipoPresupuesto
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' Holds a budget table together with the year, account, management centre and a Double amount.
    ''' The constructor sets every field.
    ''' </summary>
    <Serializable()> _
    Public Class DataDistribuirPresupuesto
        Friend Presupuestos As DataTable
        Friend IDEjercicio As String
        Friend IDCContable As String
        Friend IDCentroGestion As String
        Friend Importe As Double

        Public Sub New(ByVal Presupuestos As DataTable, ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal IDCentroGestion As String, ByVal Importe As Double)
            Me.Presupuestos = Presupuestos
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.IDCentroGestion = IDCentroGestion
            Me.Importe = Importe
        End Sub
    End Class

    ''' <summary>
    ''' The constructor sets the year, type, PorCContable, PorAgrupacion, the six Mayor flags,
    ''' Auxiliar and IDPeriodo, which defaults to -1 when omitted. Presupuestos, DatosInforme,
    ''' Saldos and all the public range and option fields start empty, so they have to be assigned
    ''' after construction.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetPresupuestosReports
        Friend IDEjercicio As String
        Friend Mayor1Checked As Boolean
        Friend Mayor2Checked As Boolean
        Friend Mayor3Checked As Boolean
        Friend Mayor4Checked As Boolean
        Friend Mayor5Checked As Boolean
        Friend Mayor6Checked As Boolean
        Friend Auxiliar As Boolean
        Friend TipoPresupuesto As enumTipoPresup
        Friend Presupuestos As DataTable
        Friend DatosInforme As DataTable
        Friend Saldos As DataTable
        Friend IDPeriodo As Integer
        Public CContableDesde As String
        Public CContableHasta As String
        Public IDAgrupacionDesde As String
        Public IDAgrupacionHasta As String
        Public CCosteDesde As String
        Public CCosteHasta As String
        Public NivelAnalitica1Desde As String
        Public NivelAnalitica1Hasta As String
        Public NivelAnalitica2Desde As String
        Public NivelAnalitica2Hasta As String
        Public NivelAnalitica3Desde As String
        Public NivelAnalitica3Hasta As String
        Public NivelAnalitica4Desde As String
        Public NivelAnalitica4Hasta As String
        Public NivelAnalitica5Desde As String
        Public NivelAnalitica5Hasta As String
        Public CGestionDesde As String
        Public CGestionHasta As String
        Public AgruparPorCCoste As Boolean
        Public Comparativo As Boolean
        Friend PorCContable As Boolean
        Friend PorAgrupacion As Boolean
        Public SoloPresupuestados As Boolean

        Public Sub New(ByVal IDEjercicio As String, ByVal TipoPresupuesto As enumTipoPresup, ByVal PorCContable As Boolean, ByVal PorAgrupacion As Boolean, _
                       ByVal Mayor1Checked As Boolean, ByVal Mayor2Checked As Boolean, ByVal Mayor3Checked As Boolean, ByVal Mayor4Checked As Boolean, _
                       ByVal Mayor5Checked As Boolean, ByVal Mayor6Checked As Boolean, ByVal Auxiliar As Boolean, Optional ByVal IDPeriodo As Integer = -1)
            Me.IDEjercicio = IDEjercicio
            Me.TipoPresupuesto = TipoPresupuesto
            Me.PorCContable = PorCContable
            Me.PorAgrupacion = PorAgrupacion
            Me.Mayor1Checked = Mayor1Checked
            Me.Mayor2Checked = Mayor2Checked
            Me.Mayor3Checked = Mayor3Checked
            Me.Mayor4Checked = Mayor4Checked
            Me.Mayor5Checked = Mayor5Checked
            Me.Mayor6Checked = Mayor6Checked
            Me.Auxiliar = Auxiliar
            Me.IDPeriodo = IDPeriodo
        End Sub
    End Class

    <Serializable()> _
    Public Class DataImportes
        Public Importe As Double
        Public ImporteAcumulado As Double
    End Class

    <Serializable()> _
    Public Class DataObtenerPresupestos
        Public IDCContable As String
        Public IDAgrupacion As String
        Public IDCentroCoste As String
        Public IDPeriodo As Integer
        Public Presupuestos As DataTable
        Public TipoPresupuesto As enumTipoPresup

        Public Sub New(ByVal Presupuestos As DataTable, ByVal TipoPresupuesto As enumTipoPresup, ByVal IDPeriodo As Integer, _
                       Optional ByVal IDCContable As String = "", Optional ByVal IDAgrupacion As String = "", Optional ByVal IDCentroCoste As String = "")
            Me.Presupuestos = Presupuestos
            Me.TipoPresupuesto = TipoPresupuesto
            Me.IDPeriodo = IDPeriodo
            If Length(IDCContable) > 0 Then Me.IDCContable = IDCContable
            If Length(IDAgrupacion) > 0 Then Me.IDAgrupacion = IDAgrupacion
            If Length(IDCentroCoste) > 0 Then Me.IDCentroCoste = IDCentroCoste
        End Sub
    End Class

    <Serializable()> _
    Public Class DataObtenerSaldos
        Public Saldos As DataTable
        Public IDEjercicio As String
        Public IDCContable As String
        Public IDPeriodoInicial As Integer
        Public IDPeriodoFinal As Integer
        Public IDCentroCoste As String
        Public IDAgrupacion As String

        Public Sub New(ByVal Saldos As DataTable, ByVal IDEjercicio As String, ByVal IDPeriodoInicial As Integer, ByVal IDPeriodoFinal As Integer, _
                       Optional ByVal IDCContable As String = "", Optional ByVal IDAgrupacion As String = "", Optional ByVal IDCentroCoste As String = "")
            Me.Saldos = Saldos
            Me.IDEjercicio = IDEjercicio
            Me.IDPeriodoInicial = IDPeriodoInicial
            Me.IDPeriodoFinal = IDPeriodoFinal
            If Length(IDCContable) > 0 Then Me.IDCContable = IDCContable
            If Length(IDAgrupacion) > 0 Then Me.IDAgrupacion = IDAgrupacion
            If Length(IDCentroCoste) > 0 Then Me.IDCentroCoste = IDCentroCoste
        End Sub
    End Class

    <Serializable()> _
    Public Class DataConstruirConsulta
        Public strSELECT As String
        Public strFROM As String
        Public strWHERE As String
        Public strGROUPBY As String
    End Class

End Class
