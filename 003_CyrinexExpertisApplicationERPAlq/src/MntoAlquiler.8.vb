' Event handlers of a rental maintenance form. Clicking the "Texto" cell in the activities or
' resources grid opens a text dialog, which is read-only once the job or the header is finished,
' and writes any change back. Resource edits are blocked while the header is finished. Before each
' business call the handlers load a context built from the current header record, with extra keys
' that depend on which grid's entity is being called. They also supply report data for one alias,
' refresh a bank label after a call, and raise refresh flags when an edit is cancelled.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatabaseHelper
Imports Cyrinex.Expertis.Engine.Primitivas
Imports Cyrinex.Expertis.Engine.UI.CommonBars
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Partial Public Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Tipo de albaran
    Enum enumTipoAlbaran
        Albaran
        AlbaranSalidaRetorno
    End Enum

    ''' <summary>
    ''' Agrupa la clave primaria de obras y trabajos.
    ''' Sirve para poder consultar los datos en el proveedor de datos.
    ''' </summary>
    ''' <remarks></remarks>
    Private Class TagTrabajo

        Public IDObra As Integer
        Public IDTrabajo As Integer

        ''' <summary>
        ''' Stores the work and job identifiers as given, so one instance identifies a single job
        ''' inside a single work.
        ''' </summary>
        Sub New(ByVal intIDObra As Integer, ByVal intIDTrabajo As Integer)
            Me.IDObra = intIDObra
            Me.IDTrabajo = intIDTrabajo
        End Sub

    End Class

    ''' <summary>
    ''' Reacts only when a row is current and the hit test lands on a cell or a row, so clicks on
    ''' headers or empty grid space do nothing.
    ''' </summary>
    Private Sub GridActividades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridActividades.Click
        With Me.GridActividades
            If .Row <> -1 Then
                Dim zone As Janus.Windows.GridEX.GridArea
                zone = CType(.HitTest(), Janus.Windows.GridEX.GridArea)
                If zone = Janus.Windows.GridEX.GridArea.Cell Or zone = Janus.Windows.GridEX.GridArea.Row Then
                    Dim miColumna As Janus.Windows.GridEX.GridEXColumn
                    miColumna = .ColumnFromPoint()
                    If Not IsNothing(miColumna) Then
                        Dim strN As String
                        strN = miColumna.Key
                        ' Under Option Compare Text this match ignores case, so a column keyed
                        ' "texto" would also open the dialog.
                        If strN = "Texto" Then
                            ' "Texto" se corresponde con la descripcion de la actividad
                            Dim Frm As New FormularioTexto
                            ' Appending String.Empty turns a DBNull or Nothing cell into an empty
                            ' string before it reaches the dialog.
                            Frm.Texto = .Value(miColumna.Key) & String.Empty
                            ' The text is locked if either the job state or the header state is
                            ' finished. Or evaluates both combo values every time.
                            Dim blnSoloLectura As Boolean = (cbxEstadoTrabajo.Value = enumotEstado.otEstadoTerminado) _
                                                         Or (cbxEstado.Value = enumocEstado.ocEstadoTerminado)
                            Frm.SoloLectura = blnSoloLectura
                            Frm.ShowDialog()
                            ' The comparison is ordinal, so a change in case alone counts as an
                            ' edit. An unchanged text is never written back to the cell.
                            If Not String.Equals(.Value(miColumna.Key) & String.Empty, Frm.Texto & String.Empty, System.StringComparison.Ordinal) Then _
                                .SetValue(miColumna.Key, Frm.Texto)
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is released here only after its text has been read.
                            Frm.Dispose()
                        ElseIf strN = "AltaActividad" Then
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Follows the same flow as the activities grid, but uses the fixed key "Texto" and sets the
    ''' read-only flag before loading the text.
    ''' </summary>
    Private Sub GridRecursos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRecursos.Click

        With Me.GridRecursos
            If .Row <> -1 Then
                Dim zone As Janus.Windows.GridEX.GridArea
                zone = CType(.HitTest(), Janus.Windows.GridEX.GridArea)
                If zone = Janus.Windows.GridEX.GridArea.Cell Or zone = Janus.Windows.GridEX.GridArea.Row Then
                    Dim miColumna As Janus.Windows.GridEX.GridEXColumn
                    miColumna = .ColumnFromPoint()
                    If Not IsNothing(miColumna) Then
                        Dim strN As String
                        strN = miColumna.Key
                        If strN = "Texto" Then
                            ' "Texto" se corresponde con la descripcion de la actividad
                            Dim Frm As New FormularioTexto
                            Dim blnSoloLectura As Boolean = (cbxEstadoTrabajo.Value = enumotEstado.otEstadoTerminado) _
                                                            Or (cbxEstado.Value = enumocEstado.ocEstadoTerminado)
                            Frm.SoloLectura = blnSoloLectura
                            Frm.Texto = .Value("Texto") & String.Empty
                            Frm.ShowDialog()
                            If Not String.Equals(.Value("Texto") & String.Empty, Frm.Texto & String.Empty, System.StringComparison.Ordinal) Then _
                                .SetValue("Texto", Frm.Texto)
                            Frm.Dispose()
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Button style is a column-level setting that persists across rows. Each edit attempt
    ''' therefore resets it: the IDOperario button is hidden while the header is finished and
    ''' embedded otherwise.
    ''' </summary>
    Private Sub GridRecursos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRecursos.EditingCell
        With Me.GridRecursos
            If cbxEstado.Value = enumocEstado.ocEstadoTerminado Then
                ' Every cell edit in resources is cancelled while the header is finished, not only
                ' the operator column.
                e.Cancel = True
                If e.Column.Key = "IDOperario" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                If e.Column.Key = "IDOperario" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonEmbedded
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' The context is cleared first so that keys added for one grid's entity, such as IDEjercicio,
    ''' do not carry over into a call for another entity. The common currency, customer and date
    ''' keys are then loaded from the header row.
    ''' </summary>
    Private Sub MntoAlquiler_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()
        e.Data.Context("IDCliente") = CurrentRow("IDCliente")
        e.Data.Context("EnMonedaA") = True
        e.Data.Context("IDMoneda") = advIDMoneda.Value
        e.Data.Context("CambioA") = CurrentRow("CambioA")
        e.Data.Context("CambioB") = CurrentRow("CambioB")
        e.Data.Context("IDMonedaA") = mMonedaA.ID
        e.Data.Context("Fecha") = CurrentRow("FechaInicio")
        e.Data.Context("TipoMnto") = TipoMnto.Alquiler

        Select Case e.EntityName
            Case Me.GridTrabajos.EntityName
                e.Data.Context("FechaIniCab") = CurrentRow("FechaInicio")
                e.Data.Context("FechaFinCab") = CurrentRow("FechaFin")
                ' NumeroLineas is the job grid's row count at the moment of the call, so a new
                ' line being added sees the existing count.
                e.Data.Context("NumeroLineas") = GridTrabajos.RowCount
            Case Me.GridMaterial.EntityName
                e.Data.Context("IDEjercicio") = mstrEjercicioActual
                e.Data.Context("QPrevTrabajo") = Me.GridMaterial.Value("QPrevTrabajo")
                ' mIDAlmacenOld keeps the warehouse the material row had when the call began. It
                ' falls back to an empty string when there is no current data, no IDAlmacen key,
                ' or an empty value.
                If Not IsNothing(e.Data.CurrentData) AndAlso e.Data.CurrentData.ContainsKey("IDAlmacen") AndAlso Length(e.Data.CurrentData("IDAlmacen")) > 0 Then
                    mIDAlmacenOld = e.Data.CurrentData("IDAlmacen")
                Else
                    mIDAlmacenOld = String.Empty
                End If
            Case Me.GridSegurosArticulos.EntityName
                e.Data.Context("IDObra") = CurrentRow("IDObra")
                e.Data.Context("FechaInicio") = cbxFechaInicio.Value
        End Select
    End Sub

    ''' <summary>
    ''' Only a DescBanco entry in the returned data is acted on; it replaces the bank description
    ''' label text, and a null value shows as empty.
    ''' </summary>
    Private Sub MntoAlquiler_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not IsNothing(e.Data) Then
            If e.Data.ContainsKey("DescBanco") Then
                CType(ulDescClienteBanco, Label).Text = e.Data("DescBanco") & String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the "LODS" report gets data here, and only when the jobs node holds at least one row.
    ''' The view is filtered by the header's IDObra and the current job row's IDTrabajo. If nothing
    ''' matches, e.DataSource is left as it was.
    ''' </summary>
    Private Sub MntoAlquiler_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Select Case e.Alias
            Case "LODS"
                If Not IsNothing(Me.ndTrabajos.Data) AndAlso Me.ndTrabajos.Data.Rows.Count > 0 Then
                    Dim intIDTrabajo As Integer
                    intIDTrabajo = drTrabajos("IdTrabajo")

                    Dim objBe As New Engine.BE.DataEngine
                    Dim o As Filter
                    o = New Filter
                    o.Add("IDObra", Me.CurrentRow("IDObra"))
                    o.Add("IDTrabajo", drTrabajos("IDTrabajo"))

                    ' Cargamos los datos
                    Dim dt As DataTable
                    dt = objBe.Filter("VrptMntoOrdenServicioGam", o)
                    If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                        e.DataSource = dt
                    End If
                    objBe = Nothing
                    o = Nothing
                    dt = Nothing
                End If

        End Select
    End Sub

    Private Sub MntoAlquiler_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
    End Sub

    ''' <summary>
    ''' Cancelling a record edit sets both flags; this handler never clears them.
    ''' </summary>
    Private Sub MntoAlquiler_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        blnRecordStateChanged = True
        blnRefreshArbol = True
    End Sub

End Class
