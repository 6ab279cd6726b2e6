Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Modal dialog that gathers one hour type, rate and time for every work order of a route on a
''' planning date, and hands the choice back to the caller in an AltaPartesInfo.
''' </summary>
Public Class frmPartesOTRuta

#Region "Campos"
    Private MStrIDCategoria As String
    Private MDteFechaParte As Date
    Private MBlnCancel As Boolean
#End Region

    Private PartesInfo As AltaPartesInfo

    ''' <summary>
    ''' Returns the filled AltaPartesInfo only when the dialog ends with OK; on Cancel or close it
    ''' returns Nothing.
    ''' </summary>
    Public Function AbrirPartesTrabajo(ByVal DteFechaParte As Date, ByVal StrIDCategoria As String, ByVal StrIDHoraPred As String, ByVal strDescHoraPred As String, ByVal strIdOperario As String) As AltaPartesInfo
        ' Establecemos los parametros con los que se trabaja.
        MStrIDCategoria = StrIDCategoria
        MDteFechaParte = DteFechaParte

        TxtFechaParte.Text = DteFechaParte
        ' Seteamos los campos Hora por defecto y el Precio del operario.
        AdvHora.Text = StrIDHoraPred
        ULblDescHora.Text = strDescHoraPred

        Dim PrecioHoraCat As HoraCategoria.DatosPrecioHoraCatOper
        Dim f As Filter

        PrecioHoraCat = New HoraCategoria.DatosPrecioHoraCatOper
        PrecioHoraCat.IDCategoria = StrIDCategoria
        PrecioHoraCat.IDHora = StrIDHoraPred
        PrecioHoraCat.Fecha = DteFechaParte
        PrecioHoraCat.IDOperario = strIdOperario

        ' The rate loaded on opening is the one for the operator, category, hour type and report
        ' date together.
        NtbTasa.Value = ExpertisApp.ExecuteTask(Of HoraCategoria.DatosPrecioHoraCatOper, Double)(AddressOf HoraCategoria.ObtenerPrecioHoraCategoriaOperario, PrecioHoraCat)

        ' Limpiamos el grid de Lineas.
        f = New Filter
        ' The grid starts empty and stays empty until both a route and a planning date are chosen.
        f.Add(New NoRowsFilterItem)
        Grid.Filter = f

        ' Seteamos el TotalOT a 0
        TxtTotalOT.Value = 0

        ' Created before showing the dialog because BtnAceptar_Click writes into it.
        PartesInfo = New AltaPartesInfo
        Me.ShowDialog()
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            AbrirPartesTrabajo = PartesInfo
        End If
    End Function

    ''' <summary>
    ''' Evento que cancela el cierre del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Se utiliza MBlnCancel ya que todas las teclas de cancelar(ESC, Bo.Cancelar, x), activan el evento Closing
    ''' por lo que si cancelo el bj.Aceptar y el formulario no se cierra, el parel de Cancelar y Aceptar cerrarían el 
    ''' formulario, y por eso utilizo dicho Booleano. Otra posibilidad es verificar el DialogResult</remarks>
    Private Sub frmPartesOTRuta_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The flag goes True at the start of every Aceptar click and only goes False on a valid
        ' Aceptar or on Cancelar. After a failed Aceptar, closing from the title bar is refused
        ' until one of those resets it.
        e.Cancel = MBlnCancel
    End Sub

#Region "Setear combos"

    Private Sub AdvIDHora_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvHora.SetPredefinedFilter
        ' Seteamos únicamente las Horas que pertenezcan a la categoria .

        If Length(MStrIDCategoria) > 0 Then
            ' Only hour types of the operator's category are offered; with no category no filter
            ' is added and the rate is set to 0.
            e.Filter.Add(New StringFilterItem("IDCategoria", MStrIDCategoria))
        Else
            ' La categoria es nula.
            NtbTasa.Value = 0
        End If
    End Sub

    Private Sub AdvIDHora_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvHora.SelectionChanged
        If Length(AdvHora.Text) > 0 Then
            ' Picking another hour type replaces the operator rate loaded on opening with the
            ' PrecioHoraA of the selected row.
            NtbTasa.Value = e.Selected.Rows(0).Item("PrecioHoraA")
            Dim dtHora As New DataTable
            ' dtHora stays an empty table unless the selected row has no description, so the check
            ' below then falls back to the row's own text.
            If Length(e.Selected.Rows(0).Item("DescHora")) = 0 Then
                dtHora = New DataEngine().Filter("tbMaestroHora", New StringFilterItem("IDHora", FilterOperator.Equal, AdvHora.Text), Nothing, Nothing, False, False)
            End If
            If Not (dtHora Is Nothing) AndAlso dtHora.Rows.Count > 0 Then
                ULblDescHora.Text = dtHora.Rows(0).Item("DescHora")
            ElseIf Length(e.Selected.Rows(0).Item("DescHora")) > 0 Then
                ULblDescHora.Text = e.Selected.Rows(0).Item("DescHora")
            Else
                ULblDescHora.Text = String.Empty
            End If
        Else
            ULblDescHora.Text = String.Empty
            NtbTasa.Value = 0
        End If
    End Sub

    Private Sub CmbIDRutaOT_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRutaOT.ValueChanged
        ' Al cambiar de ruta se pueden seleccionar fechas de realización de la misma.
        ' La fecha de realizacion es importante a la hora de construir las lineas.
        CmbFechaPlanificacion.Enabled = Length(CmbRutaOT.Value) > 0
        ' Clears the date so a date from the previous route is never kept with the new one.
        CmbFechaPlanificacion.Value = DBNull.Value
        CmbFechaPlanificacion.Text = String.Empty

        Dim f As New Filter

        If Length(CmbRutaOT.Value) > 0 Then CmbFechaPlanificacion.DataSource = New DataEngine().Filter("vFrmPartesOpRutaFechaRuta", New StringFilterItem("Ruta", FilterOperator.Equal, CmbRutaOT.Value), Nothing, Nothing, False, False)

        ' An always-false condition, so the grid empties until a date is chosen again.
        f.Add(1, FilterOperator.Equal, 2)
        Me.Grid.ReQuery(f)
        TxtTotalOT.Text = Me.Grid.RecordCount
    End Sub

    Private Sub CmbFechaPlanificacion_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFechaPlanificacion.ValueChanged
        ' Aqui es necesario volver a hacer un requery nuevo para pintar el listado
        ' de ordenes de trabajo relacionadas con la ruta seleccionada.

        ' Filtrar OT por la ruta seleccionada

        Dim f As New Filter

        f.Add(1, FilterOperator.Equal, 2)

        If Length(CmbRutaOT.Value) > 0 AndAlso Length(CmbFechaPlanificacion.Value) > 0 Then
            ' Shows the date without its time part.
            CmbFechaPlanificacion.Text = CDate(CmbFechaPlanificacion.Value).ToShortDateString
            f.Clear()
            f.Add(New StringFilterItem("IDRutaOT", CmbRutaOT.Value))
            f.Add(New DateFilterItem("FechaRealizacion", CmbFechaPlanificacion.Value))
        End If
        Me.Grid.Filter = f

        Me.GotoRecord(DataProviderActions.Stay, Nothing, Nothing)
        TxtTotalOT.Text = Me.Grid.RecordCount
    End Sub

#End Region

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Validaciones pertinentes

        MBlnCancel = True
        ' Checks run in this order and only the first failing one is reported; the dialog stays
        ' open.
        If Me.Grid.RecordCount > 0 Then
            If Length(CmbRutaOT.Value) > 0 Then
                If Length(CmbFechaPlanificacion.Value) > 0 Then
                    If Length(AdvHora.Text) > 0 Then
                        If Length(NtbTasa.Value) > 0 AndAlso NtbTasa.Value > 0 Then
                            If TxtTiempoHoras.Value > 0 Then
                                If ExpertisApp.GenerateMessage("Se va a proceder a la generación de una línea del Parte de Trabajo por cada OT afectada. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                                    ' One report line is built per grid row, so whatever the grid
                                    ' lists now is what is passed on.
                                    PartesInfo.dtLineasPartes = CType(Me.Grid.DataSource, DataTable)
                                    PartesInfo.FechaParte = MDteFechaParte
                                    PartesInfo.IDCategoria = MStrIDCategoria
                                    PartesInfo.ImporteTasa = NtbTasa.Text
                                    PartesInfo.Tiempo = TxtTiempoHoras.Value
                                    PartesInfo.IDHora = AdvHora.Text

                                    ' Must be False before DialogResult is set, since setting it
                                    ' closes the form and raises Closing.
                                    MBlnCancel = False
                                    Me.DialogResult = Windows.Forms.DialogResult.OK
                                Else
                                    ExpertisApp.GenerateMessage("Proceso Cancelado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Else
                                ExpertisApp.GenerateMessage("Debe establecer un valor válido al campo de Tiempo en Horas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El importe de la Tasa debe de ser superior a 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Se debe seleccionar un Tipo de Hora.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Se debe seleccionar una Fecha de Planificación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("Se debe seleccionar una Ruta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' No hay OT
            ExpertisApp.GenerateMessage("No hay líneas para generar los Parte de Trabajo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        MBlnCancel = False
        ' Reset before closing so a failed Aceptar does not keep the dialog open.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
