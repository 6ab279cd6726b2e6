' Builds SQL text for the advanced CRM search, runs it over a view, and sums ImporteA per customer
' for amount-based filtering. ConstruirWhereAvanzada turns SuperAdvInfo entries into subquery
' conditions, ConstruirFiltroEspecial joins them with a general condition under one WHERE, and
' SuperBusquedaAvanzada appends that text to a SELECT. FacturacionVentaPorCuenta queries a sales
' view twice, fills the customer table from EstructuraFacturacionVentaPorCuenta with per-customer
' totals and drops rows that CumpleCriterios rejects. Option Compare Text makes the string =
' comparisons here ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Text
''' <summary>
''' Clase de servicios para el asistente avanzado CRM
''' </summary>
Partial Public Class FiltrosCIEmpresaAvanzada

    <Serializable()> _
    Public Class DataConstruirFiltroEspecial
        Public whereGeneral As String
        Public whereAvanzada As String

        Public Sub New(ByVal whereGeneral As String, ByVal whereAvanzada As String)
            Me.whereGeneral = whereGeneral
            Me.whereAvanzada = whereAvanzada
        End Sub

    End Class

    <Task()> _
    Public Shared Function ConstruirFiltroEspecial(ByVal data As DataConstruirFiltroEspecial, _
                                                   ByVal services As ServiceProvider) As String

        ' The result is "" when both parts are empty, so callers can append it as is. Example:
        ' whereGeneral "Activo=1" and whereAvanzada "X IN (...) OR Y IN (...)" give " WHERE
        ' Activo=1 AND (X IN (...) OR Y IN (...))". With only whereAvanzada, the result is " WHERE
        ' X IN (...) OR Y IN (...)" with no parentheses.
        Dim whereFinal As New StringBuilder()

        'Obtener los wheres (general y avanzada) y comprobar si hay valor en alguno de ellos
        If (Length(data.whereGeneral) > 0 OrElse Length(data.whereAvanzada) > 0) Then
            'Añadir la palabra WHERE (solo a principio y a fin)
            whereFinal.Append(" WHERE ")

            'Concatenar primer where y añadir paréntesis si es necesario
            If Length(data.whereGeneral) > 0 Then
                whereFinal.Append(data.whereGeneral)
            End If

            If Length(data.whereAvanzada) > 0 Then
                If Length(data.whereGeneral) > 0 Then
                    ' The parentheses matter only when both parts exist. Without them, an OR
                    ' inside the advanced text would bind after the AND and could match rows
                    ' outside the general condition.
                    whereFinal.Append(" AND (")
                End If

                'concatenar el segundo where y cerrar el paréntesis si es necesario
                whereFinal.Append(data.whereAvanzada)

                If Length(data.whereGeneral) > 0 Then
                    whereFinal.Append(")")
                End If
            End If

        End If

        Return whereFinal.ToString

    End Function

    <Serializable()> _
    Public Class DataConstruirWhereAvanzada
        Public advInfo() As SuperAdvInfo
        Public entidad As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal advInfo() As SuperAdvInfo, ByVal entidad As String)
            Me.advInfo = advInfo
            Me.entidad = entidad
        End Sub
    End Class

    <Serializable()> _
    Public Class SuperAdvInfo
        Public strInNotIn As String
        Public strEntidad As String
        Public strCampo As String
        Public strCriterio As String
        ''' <summary>
        ''' The connector is appended after its own entry's condition and joins that condition to
        ''' the next one. The last entry's connector is cut off by ConstruirWhereAvanzada.
        ''' </summary>
        Public strAndOr As String
    End Class

    <Task()> _
    Public Shared Function ConstruirWhereAvanzada(ByVal data As DataConstruirWhereAvanzada, ByVal services As ServiceProvider) As String

        Dim strCampo As String
        Dim strCriterio As String

        Dim whereAvanzada As New StringBuilder

        If (Not data.advInfo Is Nothing AndAlso data.advInfo.Length > 0) Then
            For Each sadv As SuperAdvInfo In data.advInfo
                ' Because of Option Compare Text, "empresa" also matches here. In that case every
                ' subquery selects IDEmpresa and ignores strCampo.
                If data.entidad = GetType(Empresa).Name Then
                    strCampo = "IDEmpresa"
                Else
                    strCampo = sadv.strCampo
                End If
                ' "*" becomes the SQL LIKE wildcard "%". strCriterio must not be Nothing, because
                ' Replace is called on it.
                strCriterio = sadv.strCriterio.Replace("*", "%")
                whereAvanzada.Append(strCampo & " " & sadv.strInNotIn & " (SELECT " & strCampo & " FROM " & sadv.strEntidad & " WHERE " & strCriterio & ") " & sadv.strAndOr)
            Next
        End If
        ' Cuts the last four characters to drop the final connector. Example: strCampo
        ' "IDEmpresa", strInNotIn "IN", strEntidad "tbX", strCriterio "Nombre LIKE 'A*'" and
        ' strAndOr "AND" give "IDEmpresa IN (SELECT IDEmpresa FROM tbX WHERE Nombre LIKE 'A%')
        ' AND", and the cut leaves the text ending at ")". Math.Max returns "" for an empty
        ' builder.
        Return whereAvanzada.ToString.Substring(0, Math.Max(0, whereAvanzada.Length - 4))

    End Function

    <Serializable()> _
    Public Class DataSuperBusquedaAvanzada
        Public where As String
        Public vista As String

        Public Sub New(ByVal where As String, ByVal vista As String)
            Me.where = where
            Me.vista = vista
        End Sub
    End Class

    <Task()> _
    Public Shared Function SuperBusquedaAvanzada(ByVal data As DataSuperBusquedaAvanzada, ByVal services As ServiceProvider) As DataTable

        ' data.where is appended unchanged, so it must be empty or begin with a clause such as the
        ' " WHERE " text that ConstruirFiltroEspecial produces.
        Return AdminData.Execute("SELECT * FROM " & data.vista & " " & data.where, ExecuteCommand.ExecuteReader, False)

    End Function

    <Task()> _
    Public Shared Function CrearCriterioFiltrado(ByVal data As Filter, ByVal services As ServiceProvider) As String
        Return AdminData.ComposeFilter(data)
    End Function

#Region "Cuentas nuevas"

    <Serializable()> _
Public Class dataCIFacturacionPorCuenta
        Public fGeneral As Filter
        Public fVenta As Filter
        Public ImporteDesde As Double?
        Public ImporteHasta As Double?
        ''' <summary>
        ''' The constructor does not set this working value. FacturacionVentaPorCuenta writes the
        ''' current customer's total here before each CumpleCriterios call.
        ''' </summary>
        Friend ImporteA As Double = 0

        Sub New(ByVal filtroGeneral As Filter, ByVal filtroVenta As Filter, ByVal ImporteDesde As Double?, ByVal ImporteHasta As Double?)
            fGeneral = filtroGeneral
            fVenta = filtroVenta
            Me.ImporteDesde = ImporteDesde
            Me.ImporteHasta = ImporteHasta
        End Sub
    End Class

    <Task()> _
    Public Shared Function FacturacionVentaPorCuenta(ByVal data As dataCIFacturacionPorCuenta, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        Dim adoDE As New DataEngine
        dt = adoDE.Filter("vCRMNegFacturacionVentaPorCuenta", data.fGeneral, Nothing, Nothing, False, False)

        If dt.Rows.Count > 0 Then
            ' fVenta is changed in place, and the caller's filter keeps this addition. The second
            ' query must match both filters.
            data.fVenta.Add(data.fGeneral)
            dt = adoDE.Filter("vCRMNegFacturacionVentaPorCuenta", data.fVenta, Nothing, Nothing, False, False)

            Dim dtAux As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf EstructuraFacturacionVentaPorCuenta, data.fGeneral, services)
            If dt.Rows.Count > 0 Then
                ' Select returns an array of the rows, so deleting rows inside the loop does not
                ' disturb the iteration.
                For Each dr As DataRow In dtAux.Select
                    ' Compute returns DBNull when no sales row has that IDCliente, and Nz turns it
                    ' into 0. Example: sales rows C1 100, C1 50 and C2 30 give C1 a total of 150
                    ' and C3 a total of 0.
                    dr("ImporteA") = Nz(dt.Compute("SUM(ImporteA)", New StringFilterItem("IDCliente", dr("IDCliente")).Compose(New AdoFilterComposer)), 0)
                    data.ImporteA = CDbl(dr("ImporteA"))
                    If Not ProcessServer.ExecuteTask(Of dataCIFacturacionPorCuenta, Boolean)(AddressOf CumpleCriterios, data, services) Then
                        dr.Delete()
                    End If
                Next
            Else
                For Each dr As DataRow In dtAux.Select
                    dr("ImporteA") = 0
                    If Not ProcessServer.ExecuteTask(Of dataCIFacturacionPorCuenta, Boolean)(AddressOf CumpleCriterios, data, services) Then
                        dr.Delete()
                    End If
                Next
            End If
            ' AcceptChanges removes the rows marked by Delete, so only customers that passed are
            ' returned.
            dtAux.AcceptChanges()
            Return dtAux
        Else
            ' No sales row matched the general filter, so the customer structure is returned
            ' through a NoRowsFilterItem filter. It keeps the same columns, including ImporteA.
            Dim fVacio As New Filter
            fVacio.Add(New NoRowsFilterItem)
            Return ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf EstructuraFacturacionVentaPorCuenta, fVacio, services)
        End If
    End Function

    <Task()> _
Public Shared Function EstructuraFacturacionVentaPorCuenta(ByVal filtro As Filter, ByVal services As ServiceProvider) As DataTable
        Dim mdt As New DataEngine
        Dim dt As DataTable = mdt.Filter("vCRMNegClientesConEmpresa", filtro, Nothing, Nothing, False, False)
        dt.Columns.Add("ImporteA", GetType(Double))
        Return dt
    End Function

#End Region

End Class
