' Generates payment-schedule rows for a project's local types and locals from a cadence table, and
' saves them in one table update per call. GenerarVencimientos dispatches on the kind fixed by the
' datosGeneracionVtos constructor: model rows for a local type, or final rows for a local. Both
' paths first delete the existing rows for the ID in the cadence table's first row. They then
' expand each cadence row into NumEfectos rows, dated by GenerarFechaVencimiento and priced with
' the VAT factor. GenerarAnulacionVencimientos adds one row per cancellation cadence row and
' deletes nothing.
Option Compare Text

Imports System.Data.Common
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

Public Class GenerarVencimientos

    ''' <summary>
    ''' Input for GenerarVencimientos. The constructor used decides whether model or final rows are
    ''' produced, because TipoGeneracion is set only there.
    ''' </summary>
    <Serializable()> _
    Public Class datosGeneracionVtos

        Public Cadencia As DataTable
        Public IDTipoIVA As String
        Public IDCliente As String
        ''' <summary>
        ''' Zero means no bank was given. The final and cancellation paths then look up the client's
        ''' default bank when IDCliente is set.
        ''' </summary>
        Public IDClienteBanco As Int32

        Friend TipoGeneracion As enumTipoVencimiento

        Public Sub New(ByVal Cadencia As DataTable, ByVal IDTipoIVA As String)
            Me.Cadencia = Cadencia
            Me.IDTipoIVA = IDTipoIVA
            Me.TipoGeneracion = enumTipoVencimiento.VencimientoModelo
        End Sub

        Public Sub New(ByVal Cadencia As DataTable, ByVal IDTipoIVA As String, ByVal IDCliente As String, ByVal IDClienteBanco As Int32)
            Me.Cadencia = Cadencia
            Me.IDTipoIVA = IDTipoIVA
            Me.IDCliente = IDCliente
            Me.IDClienteBanco = IDClienteBanco
            Me.TipoGeneracion = enumTipoVencimiento.VencimientoFinal
        End Sub

        Friend Enum enumTipoVencimiento
            VencimientoModelo = 0
            VencimientoFinal = 1
        End Enum

    End Class

    ''' <summary>
    ''' Date-calculation state that the caller changes between calls. One instance is reused for all
    ''' effects of a cadence row, and NumeroVto, TipoCadencia and Cadencia are overwritten before
    ''' each call.
    ''' </summary>
    <Serializable()> _
    Public Class dataCalculoFechaVto
        Public Cadencia As Int32
        Public TipoCadencia As BusinessEnum.enumoptvCadencia
        Public FechaInicio As DateTime
        Public NumeroVto As Int32
        Public DiaInicio As Integer

        Public Sub New(ByVal FechaInicio As DateTime)
            Me.FechaInicio = FechaInicio
            Me.DiaInicio = FechaInicio.Day
        End Sub
    End Class

    <Task()> _
    Public Shared Sub GenerarVencimientos(ByVal data As datosGeneracionVtos, ByVal services As ServiceProvider)
        ' Any other TipoGeneracion value matches neither branch, so nothing is deleted or
        ' generated.
        If data.TipoGeneracion = datosGeneracionVtos.enumTipoVencimiento.VencimientoModelo Then
            ProcessServer.ExecuteTask(Of datosGeneracionVtos)(AddressOf GenerarVencimientosModelo, data, services)
        ElseIf data.TipoGeneracion = datosGeneracionVtos.enumTipoVencimiento.VencimientoFinal Then
            ProcessServer.ExecuteTask(Of datosGeneracionVtos)(AddressOf GenerarVencimientosFinales, data, services)
        End If
    End Sub

    <Task()> _
    Public Shared Sub GenerarVencimientosModelo(ByVal data As datosGeneracionVtos, ByVal services As ServiceProvider)
        If Not IsNothing(data.Cadencia) AndAlso data.Cadencia.Rows.Count > 0 Then
            ' Existing model rows are removed only for the local type of the first cadence row, so
            ' all rows are expected to share that IDTipoLocal. The rows built below replace them.
            ProcessServer.ExecuteTask(Of Int32)(AddressOf DeleteVencimientosModelo, CInt(data.Cadencia.Rows(0).Item("IDTipoLocal")), services)
            ' The factor is divided by 100 to get a rate. A factor of 21 gives 0.21, so ImporteA
            ' 1000 later yields ImpIvaA 210 and ImpTotalA 1210.
            Dim PctIva As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, data.IDTipoIVA, services) / 100
            Dim PRM As ParametroObra = services.GetService(Of ParametroObra)()
            Dim ArticuloFacturacion As String = PRM.ArticuloFacturacionProyectos
            Dim Vto As New ObraPromoTipoLocalVencimiento
            Dim dt As DataTable = Vto.AddNew()
            For Each Dr As DataRow In data.Cadencia.Rows
                Dim dataCadencia As dataCalculoFechaVto = Nothing
                ' Without a start date no calculation state is created, and FechaVencimiento stays
                ' unset for every effect of this row.
                If Length(Dr("FechaInicio")) > 0 Then
                    dataCadencia = New dataCalculoFechaVto(CDate(Dr("FechaInicio")))
                End If

                ' Builds one row per effect. Index 0 is the first effect and is dated at
                ' FechaInicio; NumEfectos 0 produces no rows.
                For index As Integer = 0 To CInt(Dr("NumEfectos") - 1)
                    Dim drvencimiento As DataRow = dt.NewRow
                    drvencimiento("IDTipoLocalVencimiento") = AdminData.GetAutoNumeric()
                    drvencimiento("IDObra") = Dr("IDObra")
                    drvencimiento("IDTipoLocal") = Dr("IDTipoLocal")

                    If dataCadencia IsNot Nothing Then
                        dataCadencia.NumeroVto = index
                        dataCadencia.TipoCadencia = CInt(Dr("TipoCadencia"))
                        dataCadencia.Cadencia = CInt(Dr("Cadencia"))
                        drvencimiento("FechaVencimiento") = ProcessServer.ExecuteTask(Of dataCalculoFechaVto, Date)(AddressOf GenerarFechaVencimiento, dataCadencia, services)
                    End If

                    drvencimiento("IDPromoTipoVencimiento") = Dr("IDPromoTipoVencimiento")
                    drvencimiento("IDPromoClaseVencimiento") = Dr("IDPromoClaseVencimiento")

                    ' The description comes from the first cadence row of the same class.
                    ' Filtering the DefaultView does not disturb the For Each, which walks Rows
                    ' directly, but the last filter stays on the view after the method returns.
                    With data.Cadencia.DefaultView
                        .RowFilter = "IDPromoClaseVencimiento= '" & Dr("IDPromoClaseVencimiento") & "'"
                        If .Count > 0 Then drvencimiento("DescVencimiento") = data.Cadencia.DefaultView(0).Row("DescClaseVencimiento")
                    End With
                    drvencimiento("IdArticulo") = ArticuloFacturacion
                    If Length(data.IDTipoIVA) > 0 Then drvencimiento("IDTipoIVA") = data.IDTipoIVA
                    drvencimiento("IDFormaPago") = Dr("IDFormaPago")

                    drvencimiento("ImpVencimientoA") = Dr("ImporteA")
                    drvencimiento("ImpIvaA") = drvencimiento("ImpVencimientoA") * PctIva
                    drvencimiento("ImpTotalA") = drvencimiento("ImpVencimientoA") + drvencimiento("ImpIvaA")
                    drvencimiento("TipoFactura") = Dr("TipoFActura")

                    dt.Rows.Add(drvencimiento)
                Next
            Next
            ' All new rows are saved in a single update after both loops; the earlier delete ran
            ' as its own command.
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    ''' <summary>
    ''' Deletes through a filter composed on IDTipoLocal. Zero or negative IDs delete nothing.
    ''' </summary>
    <Task()> _
    Public Shared Sub DeleteVencimientosModelo(ByVal IDTipoLocal As Int32, ByVal services As ServiceProvider)
        If IDTipoLocal > 0 Then
            Dim strFilter As String = AdminData.ComposeFilter(New NumberFilterItem("IDTipoLocal", IDTipoLocal))
            Dim sql As New Text.StringBuilder
            sql.Append("DELETE FROM tbObraPromoTipoLocalVencimiento WHERE " & strFilter)
            Dim dmd As DbCommand = AdminData.GetCommand()
            dmd.CommandType = CommandType.Text
            dmd.CommandText = sql.ToString()
            AdminData.Execute(dmd, ExecuteCommand.ExecuteNonQuery, False)
        End If
    End Sub

    <Task()> _
    Public Shared Sub GenerarVencimientosFinales(ByVal data As datosGeneracionVtos, ByVal services As ServiceProvider)

        If Not IsNothing(data.Cadencia) AndAlso data.Cadencia.Rows.Count > 0 Then
            ' Same replace pattern as the model path, keyed on the IDLocal of the first cadence
            ' row.
            ProcessServer.ExecuteTask(Of Int32)(AddressOf DeleteVencimientosFinales, CInt(data.Cadencia.Rows(0).Item("IDLocal")), services)
            ' The default bank is fetched once and stored back into data, so every generated row
            ' uses the same bank.
            If Length(data.IDCliente) > 0 AndAlso data.IDClienteBanco = 0 Then data.IDClienteBanco = ProcessServer.ExecuteTask(Of String, Int32)(AddressOf ClienteBanco.GetBancoPredeterminado, data.IDCliente, services)
            Dim PctIva As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, data.IDTipoIVA, services) / 100
            Dim PRM As ParametroObra = services.GetService(Of ParametroObra)()
            Dim ArticuloFacturacion As String = PRM.ArticuloFacturacionProyectos
            Dim vto As New ObraPromoLocalVencimiento
            Dim dt As DataTable = vto.AddNew
            For Each Dr As DataRow In data.Cadencia.Rows
                ' Cancellation rows are skipped here; GenerarAnulacionVencimientos handles exactly
                ' those rows.
                If Dr("TipoVencimiento") <> BusinessEnum.enumcvTipoVencimiento.cvtAnulacion Then
                    Dim dataCadencia As dataCalculoFechaVto = Nothing
                    If Length(Dr("FechaInicio")) > 0 Then
                        dataCadencia = New dataCalculoFechaVto(CDate(Dr("FechaInicio")))
                    End If

                    For index As Integer = 0 To CInt(Dr("NumEfectos") - 1)
                        Dim drvencimiento As DataRow = dt.NewRow
                        drvencimiento("IDLocalVencimiento") = AdminData.GetAutoNumeric()
                        drvencimiento("IDObra") = Dr("IDObra")
                        drvencimiento("IDLocal") = Dr("IDLocal")
                        drvencimiento("IDTipoLocal") = Dr("IDTipoLocal")
                        If dataCadencia IsNot Nothing Then
                            dataCadencia.NumeroVto = index
                            dataCadencia.TipoCadencia = CInt(Dr("TipoCadencia"))
                            dataCadencia.Cadencia = CInt(Dr("Cadencia"))
                            drvencimiento("FechaVencimiento") = ProcessServer.ExecuteTask(Of dataCalculoFechaVto, Date)(AddressOf GenerarFechaVencimiento, dataCadencia, services)
                        End If
                        drvencimiento("IDPromoVencimiento") = Dr("IDPromoVencimiento")
                        drvencimiento("IDPromoClaseVencimiento") = Dr("IDPromoClaseVencimiento")

                        With data.Cadencia.DefaultView
                            .RowFilter = "IDPromoClaseVencimiento= '" & Dr("IDPromoClaseVencimiento") & "'"
                            If .Count > 0 Then
                                drvencimiento("DescVencimiento") = data.Cadencia.DefaultView(0).Row("DescClaseVencimiento")
                                ' ImprimirRecibo follows the TipoVencimiento of the first row of
                                ' this class in the filtered view, not Dr's own value. It is set
                                ' only for maintenance; otherwise it is left unset.
                                If data.Cadencia.DefaultView(0).Row("TipoVencimiento") = BusinessEnum.enumcvTipoVencimiento.cvtMantenimiento Then drvencimiento("ImprimirRecibo") = True
                            End If
                        End With
                        If Length(data.IDCliente) > 0 Then drvencimiento("IDCliente") = data.IDCliente
                        ' A row's own article takes precedence; the project billing article from
                        ' ParametroObra is the fallback.
                        If Length(Dr("IDArticulo")) > 0 Then
                            drvencimiento("IDArticulo") = Dr("IDArticulo")
                        Else
                            drvencimiento("IDArticulo") = ArticuloFacturacion
                        End If
                        If Length(data.IDTipoIVA) > 0 Then drvencimiento("IDTipoIVA") = data.IDTipoIVA
                        drvencimiento("IDFormaPago") = Dr("IDFormaPago")
                        ' The bank column is written only for a positive ID, so a client with no
                        ' default bank leaves it unset.
                        If data.IDClienteBanco > 0 Then drvencimiento("IdClienteBanco") = data.IDClienteBanco

                        drvencimiento("ImpVencimientoA") = Dr("ImporteA")
                        drvencimiento("ImpIvaA") = drvencimiento("ImpVencimientoA") * PctIva
                        drvencimiento("ImpTotalA") = drvencimiento("ImpVencimientoA") + drvencimiento("ImpIvaA")
                        drvencimiento("TipoFactura") = Dr("TipoFActura")


                        dt.Rows.Add(drvencimiento)
                    Next
                End If
            Next
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    <Task()> _
    Public Shared Sub DeleteVencimientosFinales(ByVal IDLocal As Int32, ByVal services As ServiceProvider)
        ' Only rows with Facturado false are deleted. Invoiced schedule rows for the local survive
        ' regeneration, and the new rows are added beside them.
        If IDLocal > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDLocal", IDLocal))
            f.Add(New BooleanFilterItem("Facturado", False))
            Dim strFilter As String = AdminData.ComposeFilter(f)
            Dim sql As New Text.StringBuilder
            sql.Append("DELETE FROM tbObraPromoLocalVencimiento WHERE " & strFilter)
            Dim dmd As DbCommand = AdminData.GetCommand()
            dmd.CommandType = CommandType.Text
            dmd.CommandText = sql.ToString()
            AdminData.Execute(dmd, ExecuteCommand.ExecuteNonQuery, False)
        End If
    End Sub

    <Task()> _
    Public Shared Function GenerarFechaVencimiento(ByVal data As dataCalculoFechaVto, ByVal services As ServiceProvider) As Date

        ' Returns Date.MinValue when Length reports no start date, or when TipoCadencia matches
        ' none of the cases.
        If Length(data.FechaInicio) > 0 Then
            ' The first effect (NumeroVto 0) falls on the start date itself.
            If data.NumeroVto < 1 Then
                Return data.FechaInicio
            Else
                Select Case data.TipoCadencia
                    Case BusinessEnum.enumoptvCadencia.cad_Dias
                        ' Days multiply from the start: Cadencia 15 with NumeroVto 3 gives the
                        ' start plus 45 days.
                        Return data.FechaInicio.AddDays(CDbl(data.Cadencia) * CDbl(data.NumeroVto))
                    Case BusinessEnum.enumoptvCadencia.cad_Semana
                        ' Weeks advance the stored start instead of multiplying by NumeroVto. This
                        ' yields evenly spaced dates only because the caller reuses one instance
                        ' with NumeroVto 1, 2, 3 in order. With Cadencia 2 the calls return
                        ' start+14, then start+28 days.
                        data.FechaInicio = data.FechaInicio.AddDays(7.0 * data.Cadencia)
                        Return data.FechaInicio
                    Case BusinessEnum.enumoptvCadencia.cad_Meses
                        ' Months multiply from the unchanged start. When a target month is
                        ' shorter, AddMonths clamps to its last day, and that shift does not carry
                        ' into later effects.
                        Return data.FechaInicio.AddMonths(data.Cadencia * data.NumeroVto)
                    Case BusinessEnum.enumoptvCadencia.cad_Years
                        Return data.FechaInicio.AddYears(data.Cadencia * data.NumeroVto)
                End Select
            End If
        End If
        Return Date.MinValue
    End Function

    <Task()> _
    Public Shared Sub GenerarAnulacionVencimientos(ByVal data As datosAnulacionVtos, ByVal services As ServiceProvider)
        If Not IsNothing(data.Cadencia) AndAlso data.Cadencia.Rows.Count > 0 Then
            If Length(data.IDCliente) > 0 AndAlso data.IDClienteBanco = 0 Then data.IDClienteBanco = ProcessServer.ExecuteTask(Of String, Int32)(AddressOf ClienteBanco.GetBancoPredeterminado, data.IDCliente, services)
            Dim PctIva As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, data.IDTipoIVA, services) / 100
            Dim PRM As ParametroObra = services.GetService(Of ParametroObra)()
            Dim ArticuloFacturacion As String = PRM.ArticuloFacturacionProyectos
            Dim vto As New ObraPromoLocalVencimiento
            Dim dt As DataTable = vto.AddNew
            ' Selects only cancellation rows, the complement of what GenerarVencimientosFinales
            ' processes. Each one yields exactly one row, whatever its NumEfectos, dated directly
            ' at its FechaInicio.
            Dim drVtos() As DataRow = data.Cadencia.Select("TipoVencimiento=" & BusinessEnum.enumcvTipoVencimiento.cvtAnulacion)
            For i As Integer = 0 To drVtos.Length - 1
                Dim dr As DataRow = drVtos(i)
                Dim drvencimiento As DataRow = dt.NewRow
                drvencimiento("IDLocalVencimiento") = AdminData.GetAutoNumeric()
                drvencimiento("IDObra") = dr("IDObra")
                drvencimiento("IDLocal") = dr("IDLocal")
                drvencimiento("IDTipoLocal") = dr("IDTipoLocal")
                If Length(dr("FechaInicio")) > 0 Then
                    drvencimiento("FechaVencimiento") = dr("FechaInicio")
                End If
                drvencimiento("DescVencimiento") = dr("DescClaseVencimiento")
                drvencimiento("IDPromoVencimiento") = dr("IDPromoVencimiento")
                drvencimiento("IDPromoClaseVencimiento") = dr("IDPromoClaseVencimiento")
                ' Cancellation rows are always flagged to print a receipt and never to print in
                ' the contract.
                drvencimiento("ImprimirRecibo") = True
                drvencimiento("ImprimirEnContrato") = False
                If Length(data.IDCliente) > 0 Then drvencimiento("IDCliente") = data.IDCliente
                If Length(dr("IDArticulo")) > 0 Then
                    drvencimiento("IDArticulo") = dr("IDArticulo")
                Else
                    drvencimiento("IDArticulo") = ArticuloFacturacion
                End If
                If Length(data.IDTipoIVA) > 0 Then drvencimiento("IDTipoIVA") = data.IDTipoIVA
                drvencimiento("IDFormaPago") = dr("IDFormaPago")
                If data.IDClienteBanco > 0 Then drvencimiento("IDClienteBanco") = data.IDClienteBanco
                drvencimiento("ImpVencimientoA") = dr("ImporteA")
                drvencimiento("ImpIvaA") = drvencimiento("ImpVencimientoA") * PctIva
                drvencimiento("ImpTotalA") = drvencimiento("ImpVencimientoA") + drvencimiento("ImpIvaA")
                drvencimiento("TipoFactura") = dr("TipoFactura")
                dt.Rows.Add(drvencimiento)
            Next
            ' The save is skipped when no cancellation rows were found.
            If dt.Rows.Count > 0 Then
                BusinessHelper.UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same inputs as the final generation but without a generation kind, because it serves only
    ''' cancellations.
    ''' </summary>
    <Serializable()> _
    Public Class datosAnulacionVtos
        Public Cadencia As DataTable
        Public IDTipoIVA As String
        Public IDCliente As String
        Public IDClienteBanco As Int32

        Public Sub New(ByVal Cadencia As DataTable, ByVal IDTipoIVA As String, ByVal IDCliente As String, ByVal IDClienteBanco As Int32)
            Me.Cadencia = Cadencia
            Me.IDTipoIVA = IDTipoIVA
            Me.IDCliente = IDCliente
            Me.IDClienteBanco = IDClienteBanco
        End Sub
    End Class

End Class
