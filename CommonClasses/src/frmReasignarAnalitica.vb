''' <summary>
''' Moves the analytic breakdown of the journal entries of a fiscal year from one cost centre to
''' others. The user picks the source centre, the closing periods (from, to) of the year given in
''' IDEjercicio and the target centres with the share each takes (adding up to exactly 100 %). Every
''' breakdown row (entity DiarioContableCentro) of the source centre in an entry of those periods is
''' replaced by one row per target centre with its share of the amounts and of the percentage (the
''' last target takes what rounding leaves); a target centre that the entry already has for the same
''' management centre receives the share in its row. The number of entries changed is reported.
''' </summary>
Public Class frmReasignarAnalitica

    Private Const cnEntidadCentro As String = "DiarioContableCentro"
    Private Const cnTablaDiario As String = "tbDiarioContable"

    Private MStrEjercicio As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The fiscal year whose entries are reassigned; it also limits the periods offered.</summary>
    Public WriteOnly Property IDEjercicio() As String
        Set(ByVal Value As String)
            MStrEjercicio = Value
        End Set
    End Property

#Region " Métodos privados "

    Private Sub LoadData()
        Dim dtCentrosDestino As New DataTable
        dtCentrosDestino.Columns.Add("IDCentroCoste", GetType(String))
        dtCentrosDestino.Columns.Add("DescCentroCoste", GetType(String))
        dtCentrosDestino.Columns.Add("PorcenReparto", GetType(Double))
        GrdCentros.DataSource = dtCentrosDestino
        GrdCentros.Columns("PorcenReparto").DefaultValue = 0
        AdvCentroOrigen.Focus()
    End Sub

    Private Function CheckData() As Boolean
        If [Global].Length(AdvCentroOrigen.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un centro de coste de origen.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If [Global].Length(AdvPeriodoDesde.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un período desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If [Global].Length(AdvPeriodoHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un período hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Dim dtCentros As DataTable = CType(GrdCentros.DataSource, DataTable)
        If dtCentros Is Nothing OrElse dtCentros.Select().Length = 0 Then
            ExpertisApp.GenerateMessage("No se han introducido datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        For Each drCentro As DataRow In dtCentros.Select()
            If [Global].Length(drCentro("IDCentroCoste")) = 0 Then
                ExpertisApp.GenerateMessage("Debe seleccionar un Centro de Coste.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If CStr(drCentro("IDCentroCoste")) = CStr(AdvCentroOrigen.Value) Then
                ExpertisApp.GenerateMessage("El centro de coste de origen no puede ser un centro de destino.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next
        Dim decPorcentajeTotal As Decimal = CDec([Global].Nz(dtCentros.Compute("SUM(PorcenReparto)", String.Empty), 0))
        If decPorcentajeTotal <> 100 Then
            ExpertisApp.GenerateMessage("La suma de los porcentajes es diferente de 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Replaces the source centre's breakdown rows of the entries in the periods; returns how many
    ''' entries changed.
    ''' </summary>
    Private Function ReasignarAnalitica() As Integer
        Dim strOrigen As String = CStr(AdvCentroOrigen.Value)
        Dim fApuntes As New Filter
        fApuntes.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, MStrEjercicio))
        fApuntes.Add(New NumberFilterItem("Mes", FilterOperator.GreaterThanOrEqual, CInt(AdvPeriodoDesde.Value)))
        fApuntes.Add(New NumberFilterItem("Mes", FilterOperator.LessThanOrEqual, CInt(AdvPeriodoHasta.Value)))
        Dim dtApuntes As DataTable = New DataEngine().Filter(cnTablaDiario, fApuntes, "IDApunte")
        If dtApuntes Is Nothing OrElse dtApuntes.Rows.Count = 0 Then Return 0

        Dim ids(dtApuntes.Rows.Count - 1) As Object
        For i As Integer = 0 To dtApuntes.Rows.Count - 1
            ids(i) = dtApuntes.Rows(i)("IDApunte")
        Next

        Dim bhCentro As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadCentro)
        Dim dtCentros As DataTable = bhCentro.Filter(New InListFilterItem("IDApunte", ids, FilterType.Numeric))
        If dtCentros Is Nothing Then Return 0

        Dim destinos As New List(Of KeyValuePair(Of String, Double))
        For Each drDestino As DataRow In CType(GrdCentros.DataSource, DataTable).Select()
            destinos.Add(New KeyValuePair(Of String, Double)(CStr(drDestino("IDCentroCoste")), CDbl([Global].Nz(drDestino("PorcenReparto"), 0))))
        Next

        Dim monA As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.Today)
        Dim monB As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.Today)
        Dim decimales As New Dictionary(Of String, Integer)
        decimales("ImporteA") = IIf(monA Is Nothing, 2, monA.NDecimalesImporte)
        decimales("ImporteB") = IIf(monB Is Nothing, 2, monB.NDecimalesImporte)
        decimales("Importe") = decimales("ImporteA")
        decimales("Porcentaje") = 2

        Dim apuntes As New List(Of Object)
        Dim origenes() As DataRow = dtCentros.Select("IDCentroCoste = '" & strOrigen.Replace("'", "''") & "'")
        For Each drOrigen As DataRow In origenes
            If Not apuntes.Contains(drOrigen("IDApunte")) Then apuntes.Add(drOrigen("IDApunte"))
            Dim repartido As New Dictionary(Of String, Double)
            For Each campo As String In decimales.Keys
                repartido(campo) = 0
            Next
            For i As Integer = 0 To destinos.Count - 1
                Dim drDestino As DataRow = BuscarFila(dtCentros, drOrigen, destinos(i).Key)
                Dim blnNueva As Boolean = drDestino Is Nothing
                If blnNueva Then
                    drDestino = dtCentros.NewRow
                    For Each dc As DataColumn In dtCentros.Columns
                        drDestino(dc.ColumnName) = drOrigen(dc.ColumnName)
                    Next
                    drDestino("IDCentroCoste") = destinos(i).Key
                    For Each campo As String In decimales.Keys
                        If dtCentros.Columns.Contains(campo) Then drDestino(campo) = 0
                    Next
                End If
                For Each campo As String In decimales.Keys
                    If dtCentros.Columns.Contains(campo) Then
                        Dim dblTotal As Double = CDbl([Global].Nz(drOrigen(campo), 0))
                        Dim dblParte As Double
                        If i = destinos.Count - 1 Then
                            dblParte = dblTotal - repartido(campo)
                        Else
                            dblParte = [Global].xRound(dblTotal * destinos(i).Value / 100, decimales(campo))
                        End If
                        repartido(campo) += dblParte
                        drDestino(campo) = CDbl([Global].Nz(drDestino(campo), 0)) + dblParte
                    End If
                Next
                If blnNueva Then dtCentros.Rows.Add(drDestino)
            Next
            drOrigen.Delete()
        Next

        If apuntes.Count > 0 Then bhCentro.Update(dtCentros)
        Return apuntes.Count
    End Function

    ''' <summary>The row of the same entry (and line and management centre) for the target centre.</summary>
    Private Function BuscarFila(ByVal dtCentros As DataTable, ByVal drOrigen As DataRow, ByVal strCentro As String) As DataRow
        For Each dr As DataRow In dtCentros.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If dr Is drOrigen Then Continue For
            If CStr(dr("IDCentroCoste")) <> strCentro Then Continue For
            If Not Object.Equals(dr("IDApunte"), drOrigen("IDApunte")) Then Continue For
            If dtCentros.Columns.Contains("IDLinea") AndAlso Not Object.Equals(dr("IDLinea"), drOrigen("IDLinea")) Then Continue For
            If dtCentros.Columns.Contains("IDCentroGestion") AndAlso Not Object.Equals(dr("IDCentroGestion"), drOrigen("IDCentroGestion")) Then Continue For
            Return dr
        Next
        Return Nothing
    End Function

#End Region

#Region " Eventos "

    Private Sub frmReasignarAnalitica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then LoadData()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        GrdCentros.UpdateData()
        If CheckData() Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim intNumApuntes As Integer = ReasignarAnalitica()
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Se han reasignado | apunte/s.", MessageBoxButtons.OK, MessageBoxIcon.Information, intNumApuntes)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AdvPeriodoDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvPeriodoDesde.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, MStrEjercicio))
    End Sub

    Private Sub AdvPeriodoHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvPeriodoHasta.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, MStrEjercicio))
    End Sub

#End Region

End Class
