Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.DO
Imports Cyrinex.Expertis.Engine.DO.DOConstantes
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Negocio

Public Class MntoModificaOf
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private Sub LoadEnums()
        ' The grid layout must contain the columns TipoOperacion and ControlProduccion.
        EnumData.PopulateValueList("enumtrTipoOperacion", Me.GridOpTeorico.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumrControlProduccion", Me.GridOpTeorico.Columns("ControlProduccion"))
    End Sub

    '' Devuelve la fecha de fin a partir de la fecha de inicio, la
    '' cantidad a fabricar y el lote mínimo en el alamacén del artículo.
    '' en el ejemplo se indica que su plazo de obtencion es de 5 días
    '' 18/02 --> 23/02  El lote mínimo es de 101 unidades, se pide fabricar 300
    '' unidades, entonces se tiene que fabricar 3 veces, por tanto el plazo
    '' total es de 3 (cantidad de veces) * 5 (días a sumar)
    Public Function CalcularFecha(ByVal dtmFecha As Date, ByVal Cantidad As Double, ByVal IDArticulo As String) _
            As Date
        Dim IDAlmacen As String
        Dim PDia As Long
        Dim PMes As Long
        Dim PAno As Long
        Dim dtAux As DataTable
        Dim Plazo As String
        Dim Catidad As Double
        Dim LoteMinimo As Long
        Dim HaCambiadoElMes As Boolean
        Dim dtmFechaAdaptada As DateTime

        Dim objArt As Articulo = New Articulo
        Dim objArtAlm As ArticuloAlmacen = New ArticuloAlmacen

        With dtmFecha
            PDia = .Day
            PMes = .Month
            PAno = .Year
        End With
        dtAux = New DataTable
        '' obtención del plazo del artículo
        dtAux = objArt.Filter(New FilterItem("IdArticulo", FilterOperator.Equal, IDArticulo))
        ' Without the article or its lead time the start date is returned as the end date.
        If dtAux Is Nothing OrElse dtAux.Rows.Count = 0 OrElse IsDBNull(dtAux.Rows(0)("Plazo")) Then Return dtmFecha
        Plazo = dtAux.Rows(0)("Plazo")
        '' obtención del lote mínimo para ese artículo en el almacén predeterminado
        Dim ofilter As New Filter
        Dim oAlmacenDO As DataArtAlm = New DataArtAlm
        oAlmacenDO.IDArticulo = IDArticulo
        ' The minimum lot is read from the article's default warehouse only.
        IDAlmacen = ExpertisApp.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, oAlmacenDO)

        ofilter.Add("IdArticulo", FilterOperator.Equal, IDArticulo)
        ofilter.Add("IdAlmacen", FilterOperator.Equal, IDAlmacen)
        dtAux = objArtAlm.Filter(ofilter)
        ' With no row for that warehouse, LoteMinimo stays 0 and the lead time is added just once.
        If Not dtAux Is Nothing AndAlso dtAux.Rows.Count > 0 Then
            LoteMinimo = dtAux.Rows(0)("LoteMinimo")
        End If
        '' número de veces que hay que fabricar el artículo para un lote mínimo
        If LoteMinimo <> 0 Then
            '' con este cálculo se obtiene el número de veces que ha de fabricarse
            Catidad = Cantidad / LoteMinimo
            '' si tiene decimales se cambian por 1 ya que es necesaria una vez más
            '' para obtener la cantidad pedida
            If Catidad <> CInt(Catidad) Then
                ' Partial runs round up. 300 / 101 = 2.97 gives 3 runs, while 300 / 100 = 3 stays
                ' 3. A quantity of 0 gives 0 runs, so the end date equals the start date.
                Catidad = Int(Catidad) + 1
            End If
            '' se suma al día de inicio de la fabricación tantos días como plazo
            '' de obtención del artículo multiplicado por la cantidad de fabricaciones
            PDia = PDia + (Catidad * Plazo)
        Else
            '' no hay lote mínimo definido
            PDia = PDia + Plazo
        End If
        dtmFechaAdaptada = dtmFecha.AddDays(PDia - dtmFecha.Day)
        PDia = dtmFechaAdaptada.Day
        PMes = dtmFechaAdaptada.Month
        PAno = dtmFechaAdaptada.Year

        '' se comprueba si el día resultante es mayor que 31, entonces habrá que 
        '' cambiar el mes
        If PDia > 31 Then
            '' se resta al día resultante 31 días y se cambia el mes
            PDia = PDia - 31
            '' hay que comprobar si con el nuevo mes haciendo un incremento de 1
            '' el año. es decir que si se está solicitando un plazo de obtención de
            '' 31 días en el mes de Diciembre cambiar de año.
            PMes = PMes + 1
            If PMes > 12 Then
                PMes = PMes - 12
                PAno = PAno + 1

            End If
        End If

        '' se intenta crear una objeto fecha  nueva con los valores pasados
        '' por parámetro, si se produce un error se incrementa el día de la fecha
        HaCambiadoElMes = False

        ' The day was already rolled over with each month's actual length above, so the date is
        ' valid and the loop ends at once.
        Do While Not HaCambiadoElMes
            Try
                '' se crea una fecha con el día obtención del weeken de la semana
                '' en el mes y año actuales
                Dim dtmNew As New Date(PAno, PMes, PDia)
                HaCambiadoElMes = True
            Catch exp As Exception
                PDia = PDia + 1
                '' se comprueba si el nuevo día resultante supera el número de
                '' días normales de un mes si es así se resta 31 y se le incrementa
                '' en uno al mes, si la suma anterior supera 12 meses, se le resta
                '' 12 para empezar por enero y se le incrementa 1 al año.
                If PDia > 31 Then
                    '' se resta al día resultante 31 días y se cambia el mes
                    PDia = PDia - 31
                    '' hay que comprobar si con el nuevo mes haciendo un incremento de 1
                    '' el año. es decir que si se está solicitando un plazo de obtención de
                    '' 31 días en el mes de Diciembre cambiar de año.
                    PMes = PMes + 1
                    If PMes > 12 Then
                        PMes = PMes - 12
                        PAno = PAno + 1

                    End If

                End If
            End Try
        Loop

        '' creación de la variale de tipo fecha con la fecha resultante
        dtmFechaAdaptada = New Date(PAno, PMes, PDia)
        '' se devuelve el valor calculado

        Return dtmFechaAdaptada

    End Function

    '' Abre una ventana con los tiempos de un registro del grid, sólo si
    '' se hace click en su columna TIEMPOS.
    '' Requiere que el Grid pasado por parámetro tenga en su diseño una
    '' columna llamada exactamente "Tiempos", donde se presente el botón
    '' "Tiempos" (usando un PopupTextBox con SelectType=Dialog)
    Private Sub ManejoTiempos(ByRef GridObv As Grid)
        With GridObv
            Dim ColHitTest As Janus.Windows.GridEX.GridArea = .HitTest()
            If ColHitTest = Janus.Windows.GridEX.GridArea.Cell AndAlso ColHitTest <> Janus.Windows.GridEX.GridArea.ColumnHeader Then
                Dim oColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(oColumn) Then
                    Select Case oColumn.Key
                        Case "Tiempos"
                            ' Opens the times window only for a click on a data cell of the
                            ' "Tiempos" column. The grid must also have an IDOrdenRuta column.
                            Dim objEmpleado As New FrmTiemposOperaciones
                            objEmpleado.OrdenRuta = .GetValue(.Columns("IDOrdenRuta").Index)
                            ' Modal, so the form can be disposed as soon as the window closes.
                            objEmpleado.ShowDialog()
                            objEmpleado.Dispose()
                    End Select
                End If
            End If
        End With
    End Sub

    '' cargar grid inferior
    Private Sub CargarGridOpReal()
        Dim filtro As New Filter()
        ' 1 = 2 never matches, so this filter empties the postings grid.
        filtro.Add(1, FilterOperator.Equal, 2)
        ' Postings are shown only for a selected operation whose IDRutaOp is not null. Otherwise
        ' the lower grid is cleared.
        If GridOpTeorico.Row >= 0 Then
            If Not IsDBNull(GridOpTeorico.GetValue("IDRutaOp")) Then
                Dim f As Filter = New Filter
                f.Add(New StringFilterItem("IDOrden", CurrentRow("IDOrden")))
                f.Add(New StringFilterItem("IDRutaOp", GridOpTeorico.GetValue("IDRutaOp")))
                GridOpReal.ReQuery(f)
            Else
                GridOpReal.ReQuery(filtro)
            End If
        ElseIf GridOpTeorico.Row = -1 Then
            GridOpReal.ReQuery(filtro)
        End If
        GridOpReal.Refresh()
    End Sub

    Private Sub MntoModificaOf_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.Load
        Me.LoadEnums()

        ''Capturamos el parámetro recibido y lo pasamos a Filtro de búsqueda
        If Not Me.Params Is Nothing Then
            ' Params must be a Hashtable, and its "Filtro" entry becomes the search filter.
            With CType(Me.Params, Hashtable)
                Me.FilterCriteria = .Item("Filtro")
            End With
        End If

    End Sub

    '' Validamos que la fecha fin no sea menor que la fecha inicio.
    Private Sub FwiFechaFin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaFin.Validating
        ' "00:00:00" and an empty value both count as no date, and the check is skipped.
        If ClbFechaInicio.Value <> "00:00:00" AndAlso ClbFechaFin.Value <> "00:00:00" _
            AndAlso Length(ClbFechaInicio.Value) <> 0 AndAlso Length(ClbFechaFin.Value) <> 0 Then
            If ClbFechaInicio.Value > ClbFechaFin.Value Then
                ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The stored end date is restored. e.Cancel is never set, so focus can still leave
                ' the field.
                ClbFechaFin.Value = CurrentRow("FechaFin")
                RecordsState = RecordsState.Modified
            End If
        End If
    End Sub

    '' cuando se modifica la fecha de inicio se calcula la  fecha fin, suma de la
    '' fecha inicio + el número de días de la obtención del artículo / vueltas
    Private Sub FwiFechaInicio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaInicio.Validating
        ' This replaces any end date already typed. An empty quantity is treated as 0.
        ClbFechaFin.Value = CalcularFecha(ClbFechaInicio.Value, Nz(NtbQFabricar.Value, 0), AdvIDArticulo.Text)
    End Sub

    '' interceptar click en columna tiempos (grid) y llamar a la grid inferior
    '' al cambiar la fila seleccionada.
    Private Sub GridOpTeorico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOpTeorico.Click
        ManejoTiempos(GridOpTeorico)
    End Sub

    Private Sub GridOpTeorico_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOpTeorico.SelectionChanged
        ' Each change of operation re-queries the postings grid.
        CargarGridOpReal()
    End Sub
End Class
