' Maintains the materials of a manufacturing order. Selecting a row in the materials list
' requeries the material-issue grid for that component and this order number. Validating the start
' date recomputes the end date from the article's lead time, the quantity to make and the minimum
' lot in its default warehouse. Validating the end date rejects an end before the start and
' restores the stored value. A filter passed in Params under "Filtro" becomes the form's criteria
' on load.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoModificaMat

    Private Sub CargarGridSalidaMat()
        Dim vFiltro As Filter
        vFiltro = New Filter

        vFiltro.Add(1, 0, 2)

        ' A filter on article and order number is built only when a row is selected and its
        ' component is not null. Otherwise the grid is requeried with the default filter built
        ' above.
        If GridListaMateriales.Row >= 0 Then
            If Not IsDBNull(GridListaMateriales.GetValue("IDComponente")) Then
                vFiltro = New Filter
                vFiltro.Add(New StringFilterItem("IdArticulo", GridListaMateriales.GetValue("IDComponente")))
                vFiltro.Add(New StringFilterItem("Documento", TxtNOrden.Text))
                GridSalidaMateriales.ReQuery(vFiltro)
            Else
                GridSalidaMateriales.ReQuery(vFiltro)
            End If
        ElseIf GridListaMateriales.Row = -1 Then
            GridSalidaMateriales.ReQuery(vFiltro)

        End If
        GridSalidaMateriales.Refresh()

    End Sub

    ''' <summary>
    ''' Returns dtmFecha unchanged when the article is not found or has no Plazo. Otherwise it adds
    ''' Plazo days for each started minimum lot, or a single Plazo when there is no minimum lot.
    ''' </summary>
    Public Function CalcularFecha(ByVal dtmFecha As Date, ByVal Cantidad As Double, ByVal IDArticulo As String) As Date
        Dim vPlazo As String
        Dim lngDia, lngMes, lngAno As Long
        Dim dblCantidad As Double
        Dim dtmFechaMnto As Date
        Dim vLoteMinimo As Long
        Dim dtvArticulo, dtvArtAlm As DataTable
        Dim vArticulo As New Cyrinex.Expertis.Business.Negocio.Articulo
        Dim vArtAlm As New Cyrinex.Expertis.Business.Negocio.ArticuloAlmacen
        Dim vFiltroArtAlm As Filter
        Dim vAlmacenPredeterminado As String

        With dtmFecha
            lngDia = .Day : lngMes = .Month : lngAno = .Year
        End With

        Dim dtvDatos As New DataTable
        dtvArticulo = vArticulo.Filter(New FilterItem("IdArticulo", FilterOperator.Equal, IDArticulo))

        If dtvArticulo Is Nothing OrElse dtvArticulo.Rows.Count = 0 OrElse IsDBNull(dtvArticulo.Rows(0).Item("Plazo")) Then Return dtmFecha
        vPlazo = dtvArticulo.Rows(0).Item("Plazo")

        vFiltroArtAlm = New Filter
        Dim de As New Cyrinex.Expertis.Business.Negocio.DataArtAlm
        de.IDArticulo = IDArticulo
        ' The minimum lot comes from the article's row in its default warehouse. If that row is
        ' missing, vLoteMinimo stays 0 and one Plazo is added.
        vAlmacenPredeterminado = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, de)
        vFiltroArtAlm.Add("IdArticulo", FilterOperator.Equal, IDArticulo)
        vFiltroArtAlm.Add("IdAlmacen", FilterOperator.Equal, vAlmacenPredeterminado)
        dtvArtAlm = vArtAlm.Filter(vFiltroArtAlm)
        If Not dtvArtAlm Is Nothing AndAlso dtvArtAlm.Rows.Count > 0 Then
            vLoteMinimo = dtvArtAlm.Rows(0).Item("LoteMinimo")
        End If

        If vLoteMinimo <> 0 Then
            dblCantidad = Cantidad / vLoteMinimo
            ' Rounds a fractional lot count up. For example, 250 / 100 = 2.5 becomes 3, so a Plazo
            ' of 4 adds 12 days, while an exact 3.0 stays 3. A quantity of 0 counts as zero lots,
            ' so the date does not move.
            If dblCantidad <> CInt(dblCantidad) Then dblCantidad = Int(dblCantidad) + 1

            lngDia = lngDia + (dblCantidad * vPlazo)
        Else
            lngDia = lngDia + vPlazo
        End If

        ' Overflow is rolled over month by month, using each month's actual number of days.
        While lngDia > Date.DaysInMonth(CInt(lngAno), CInt(lngMes))
            ' For example, 25 January plus 12 gives day 37. January has 31 days, so this becomes 6
            ' February.
            lngDia = lngDia - Date.DaysInMonth(CInt(lngAno), CInt(lngMes))
            lngMes = lngMes + 1
            If lngMes > 12 Then
                lngMes = lngMes - 12
                lngAno = lngAno + 1
            End If
        End While


        ' If the date constructor still throws, the day is stepped forward one at a time until a
        ' valid date forms. Past 31 it wraps into the next month, and past December into the next
        ' year.
        Dim blnFechaOk As Boolean = False
        While Not blnFechaOk
            Try
                dtmFechaMnto = New Date(lngAno, lngMes, lngDia)
                blnFechaOk = True
            Catch ex As Exception
                lngDia = lngDia + 1
                If lngDia > 31 Then
                    lngDia = lngDia - 31
                    lngMes = lngMes + 1
                    If lngMes > 12 Then
                        lngMes = lngMes - 12
                        lngAno = lngAno + 1
                    End If
                End If
            End Try
        End While

        dtmFechaMnto = New Date(lngAno, lngMes, lngDia)
        Return dtmFechaMnto
    End Function

    Private Sub MntoModificaMat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Me.Params Is Nothing Then
            Dim hshActions As Hashtable
            hshActions = CType(Params, Hashtable)
            ' Params is treated as a Hashtable, and only its "Filtro" entry is read.
            Me.FilterCriteria = hshActions.Item("Filtro")
        End If
    End Sub

    Private Sub MntoModificaMat_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        Select Case e.EntityName
            ' Calls for the form's own entity get no extra data. Calls for the materials grid
            ' receive the quantity-to-make text as "QFabricarGrid" in the context.
            Case Me.EntityName
                Return
            Case GridListaMateriales.EntityName
                e.Data.Context.Add("QFabricarGrid", NtbQFabricar.Text)
        End Select
    End Sub

    Private Sub GridListaMateriales_SelectionChanged(sender As Object, e As EventArgs) Handles GridListaMateriales.SelectionChanged
        CargarGridSalidaMat()
    End Sub

    Private Sub FwiFechaFin_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ClbFechaFin.Validating
        ' The dates are compared only when both are set, meaning neither is "00:00:00" nor empty.
        If (ClbFechaInicio.Value <> "00:00:00" AndAlso ClbFechaFin.Value <> "00:00:00") AndAlso [Global].Length(ClbFechaInicio.Value) <> 0 AndAlso [Global].Length(ClbFechaFin.Value) <> 0 Then
            If ClbFechaInicio.Value > ClbFechaFin.Value Then
                ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ClbFechaFin.Value = CurrentRow("FechaFin")
                RecordsState = RecordsState.Modified 'Because the value actually loaded was modified
            End If
        End If

    End Sub

    Private Sub FwiFechaInicio_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ClbFechaInicio.Validating
        ' Every validation of the start date overwrites the end date. A null quantity is treated
        ' as 0.
        ClbFechaFin.Value = CalcularFecha(ClbFechaInicio.Value, [Global].Nz(NtbQFabricar.Value, 0), AdvIDArticulo.Text)

    End Sub

End Class
