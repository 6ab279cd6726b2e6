' Handles the material grid of the rental maintenance form by routing its cell clicks, edit
' attempts and column buttons to dialogs for text, due dates, article or machine search, incidents
' and serial numbers. GridMaterial_EditingCell decides column by column whether a cell may be
' edited, mostly by whether the line's Estado is EnProceso. GridMaterial_Click and
' GridMaterial_ColumnButtonClick open the dialogs. CargarSearchArticulo writes the chosen material
' and lot into the current row, then runs the ObraMaterial business rules and copies their results
' back into the grid. Option Compare Text makes string comparisons here, including the Select Case
' on column keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Obras
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoAlquiler
    Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

    ''' <summary>
    ''' Acts only on a selected line that is in process and billed by jobs; otherwise it returns
    ''' silently. ValidarTipoFacturacionTrabajo must accept the line's job for material billing, and
    ''' the line must be flagged Facturable. Only then is the due-date generator opened, with the
    ''' line's data row, the header CurrentRow and the rental class.
    ''' </summary>
    Private Sub CargarFormVencimientos()
        Dim row As DataRow
        With Me.GridMaterial
            If .Row <> -1 AndAlso .Value("Estado") = enumomEstado.EnProceso AndAlso .Value("TipoFacturacion") = enumomATipoFacturacionAlquiler.PorTrabajos Then
                If Me.ValidarTipoFacturacionTrabajo(.Value("IDTrabajo"), enumotTipoFacturacion.TipoMaterial) Then
                    If CBool(.Value("Facturable")) Then

                        ' The grid may be bound to a DataView or directly to a DataTable.
                        ' Either way the row is taken from the data row bound to the current
                        ' grid row.
                        row = CType(.GetRow().DataRow, DataRowView).Row
                        With New FrmGeneraVencimientos
                            .AbrirGeneracionVencimientos(row, Me.CurrentRow, enumottfClaseVencimiento.Alquiler)
                        End With

                    Else
                        ExpertisApp.GenerateMessage("Este Material no es facturable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Este Material es facturable por trabajos completos", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The four variables passed to AbrirForm are read afterward as the search result: an article
    ''' ID, an optional machine number, an availability flag and a description that is not used
    ''' here.
    ''' </summary>
    Private Sub CargarSearchArticulo()

        Dim strIDMaquina As String = String.Empty
        Dim strNumeroMaquina As String = String.Empty
        Dim swDisponible As Boolean
        With New frmSearchArticulo
            Dim strDescripcion As String = ""
            .AbrirForm(strIDMaquina, strNumeroMaquina, swDisponible, strDescripcion)
        End With

        Dim objBusinessData As New BusinessCallData
        Dim columna As Janus.Windows.GridEX.GridEXColumn
        With GridMaterial

            ' With no machine number, only IDMaterial changes. With an available machine,
            ' IDMaterial is set and the number becomes the Lote, but only for articles whose
            ' NSerieObligatorio is set. Otherwise Lote is cleared and an error is shown. With an
            ' unavailable machine, only a message is shown.
            If Length(strNumeroMaquina) = 0 Then
                If Length(strIDMaquina) > 0 Then
                    .Value("IDMaterial") = strIDMaquina
                    objBusinessData.NewData("IDMaterial") = .Value("IDMaterial")
                End If
            ElseIf swDisponible Then
                If Length(strIDMaquina) > 0 Then .Value("IDMaterial") = strIDMaquina
                If Length(strNumeroMaquina) > 0 Then
                    Dim objArticulo As New Articulo
                    Dim dtArticulo As DataTable = objArticulo.SelOnPrimaryKey(strIDMaquina)
                    If Not IsNothing(dtArticulo) AndAlso dtArticulo.Rows.Count > 0 Then
                        If dtArticulo.Rows(0)("NSerieObligatorio") Then
                            .Value("Lote") = strNumeroMaquina
                        Else
                            .Value("Lote") = System.DBNull.Value
                            ExpertisApp.GenerateMessage("No se puede seleccionar un numero de Maquina para un Articulo que no tiene activo la gestión de números de Serie.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        objBusinessData.NewData("Lote") = .Value("Lote")
                    End If
                End If
            Else
                ' The machine number is passed as an extra argument to GenerateMessage alongside
                ' the message text.
                ExpertisApp.GenerateMessage("La máquina | no está disponible.", MessageBoxButtons.OK, MessageBoxIcon.Information, strNumeroMaquina)
            End If

            ' Runs whenever an article ID came back, even in the unavailable branch, where the
            ' grid row was not changed. The rules then recalculate from the row's current values.
            If Len(strIDMaquina) > 0 Then
                ' Every grid column is copied into CurrentData under its DataMember, so the rules
                ' see the whole row and not just the changed fields.
                For Each columna In .Columns
                    objBusinessData.CurrentData(columna.DataMember) = .Value(columna.Key)
                Next

                ' OnBusinessCalling lets handlers attach a context, which is carried into the data
                ' passed to the rules.
                Dim args As New BusinessCallingEventArgs(GridMaterial.EntityName, objBusinessData)
                Me.OnBusinessCalling(args)
                objBusinessData.Context = args.Data.Context

                objBusinessData.CurrentData = New ObraMaterial().BusinessRules(objBusinessData)
                For Each columna In .Columns
                    ' A result is written back only when a column keyed by that DataMember exists.
                    ' For example, a column keyed "X" but bound to "Y" is updated only if the grid
                    ' also has a column with key "Y".
                    If .Columns.Contains(columna.DataMember) Then
                        .Value(columna.Key) = objBusinessData.CurrentData(columna.DataMember)
                    End If
                Next
            End If

        End With
    End Sub

    ''' <summary>
    ''' Reacts only when a row is selected and the click landed on a cell or the record navigator.
    ''' The clicked column then selects which dialog to open.
    ''' </summary>
    Private Sub GridMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterial.Click
        Dim grdHT As Janus.Windows.GridEX.GridArea

        With GridMaterial

            If Not .Row = -1 Then
                grdHT = .HitTest

                If grdHT = Janus.Windows.GridEX.GridArea.Cell Or grdHT = Janus.Windows.GridEX.GridArea.RecordNavigator Then

                    Dim columna As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint

                    If Not IsNothing(columna) Then

                        ' A line is read-only when the job state is Fresado or the header state is
                        ' Pendiente. Or evaluates both comparisons.
                        Dim swSoloLectura As Boolean = (cbxEstadoTrabajo.Value = enumotEstado.Fresado Or cbxEstado.Value = enumocEstado.Pendiente)
                        Select Case columna.Key
                            Case "Texto"
                                ' The text editor opens even for read-only lines, with SoloLectura
                                ' set. The grid is written to only when the returned text differs
                                ' by ordinal comparison, so a change in letter case alone still
                                ' counts as a change.
                                Dim frmTexto As New FormularioTexto
                                frmTexto.Texto = .Value("Texto") & String.Empty
                                frmTexto.SoloLectura = swSoloLectura
                                frmTexto.ShowDialog()

                                If Not String.Equals(.Value("Texto") & String.Empty, frmTexto.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue("Texto", frmTexto.Texto)
                                End If
                                frmTexto.Dispose()
                            Case "Vencimiento"

                                If Not swSoloLectura Then
                                    Me.CargarFormVencimientos()
                                End If

                            Case "SearchArticulo"
                                If Not swSoloLectura And .Value("Estado") = enumomEstado.EnProceso Then
                                    Me.CargarSearchArticulo()
                                End If
                            Case "Incidencias"

                                ' Incidents need a saved line (non-empty IDLineaMaterial), the
                                ' material/service option selected and TipoFacturacion equal to 3.
                                ' The dialog gets the line, material, job and the header's IDObra.
                                If Length(.Value("IDLineaMaterial")) > 0 AndAlso rbtMaterialOServicio.Checked AndAlso .GetValue("TipoFacturacion") = 3 Then

                                    Dim frmIncidencias As New FrmIncidenciasAlquilerMat
                                    frmIncidencias.blnSoloLectura = swSoloLectura
                                    frmIncidencias.mIDLineaMaterial = CInt(.Value("IDLineaMaterial"))
                                    frmIncidencias.mIDMaterial = .Value("IDMaterial") & String.Empty
                                    frmIncidencias.mDescMaterial = .Value("DescMaterial") & String.Empty
                                    frmIncidencias.mIDObra = CType(Me.CurrentRow.Item("IDObra"), Integer)
                                    frmIncidencias.mIDTrabajo = CInt(.Value("IDTrabajo"))
                                    frmIncidencias.mCodTrabajo = .Value("CodTrabajo") & String.Empty
                                    frmIncidencias.ShowDialog()

                                End If

                        End Select
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Cancels or allows each cell edit. ButtonStyle and EditType are set on the column, not the
    ''' cell, so every edit re-applies them for the current row's state.
    ''' </summary>
    Private Sub GridMaterial_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMaterial.EditingCell
        With GridMaterial

            ' While the record is shown as blocked and no row is selected, editing is cancelled
            ' and any edit button is removed.
            If lblBloqueado.Visible AndAlso Me.GridMaterial.Row = -1 Then
                e.Cancel = True
                If .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton OrElse .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AutoEdit Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            ElseIf e.Column.Key = "SearchArticulo" Then
                Dim swSoloLectura As Boolean = (cbxEstadoTrabajo.Value = enumotEstado.Fresado Or cbxEstado.Value = enumocEstado.Pendiente)
                If Not swSoloLectura And (.Value("Estado") = enumomEstado.EnProceso) Then
                    Me.CargarSearchArticulo()
                End If
            ElseIf e.Column.Key = "DescMaterial" OrElse e.Column.Key = "Lote" OrElse e.Column.Key = "DescArticulo" Then

                If .Value("Estado") = enumomEstado.EnProceso Then
                    .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.AutoComplete
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AutoEdit
                Else
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            ElseIf e.Column.Key = "QPrev" OrElse e.Column.Key = "QUnidad" OrElse e.Column.Key = "FechaEntrega" OrElse e.Column.Key = "TipoFacturacion" OrElse e.Column.Key = "Facturable" Then
                If .Value("Estado") <> enumomEstado.EnProceso Then
                    e.Cancel = True
                End If
            ElseIf e.Column.Key = "IDMaterial" OrElse e.Column.Key = "IDAlmacen" OrElse e.Column.Key = "IDMaterialOrigen" OrElse _
            e.Column.Key = "CCVenta" OrElse e.Column.Key = "CCCompra" OrElse e.Column.Key = "IDUDInterna" OrElse e.Column.Key = "CodTrabajo" Then
                If .Value("Estado") = enumomEstado.EnProceso Then
                    .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.AutoComplete
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
                Else
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            ElseIf e.Column.Key = "TipoFactAlquiler" Then
                ' Cancelled only when the line is both not in process and not billed by periods.
                ' For example, a closed line billed by periods can still change TipoFactAlquiler.
                If .Value("Estado") <> enumomEstado.EnProceso AndAlso .Value("TipoFacturacion") <> enumomATipoFacturacionAlquiler.PorPeriodos Then
                    e.Cancel = True
                End If
            ElseIf e.Column.Key = "SeguimientoTarifa" OrElse e.Column.Key = "Seguimiento" Then
                ' Editing is always cancelled here; the state only decides whether the button
                ' shows. The content is then viewed through GridMaterial_ColumnButtonClick.
                If .Value("Estado") = enumomEstado.EnProceso Then
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AutoEdit
                Else
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            ElseIf e.Column.Key = "NoFacturarDiasMinimos" Then
                If .Value("Estado") = enumomEstado.EnProceso Then
                    ' For in-process lines the checkbox is editable only when the header row has
                    ' FacturarDiasMinimos set.
                    If CBool(CurrentRow.Item("FacturarDiasMinimos")) Then
                        .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.CheckBox
                    Else
                        e.Cancel = True
                    End If
                End If
            ElseIf e.Column.Key = "Estado" OrElse e.Column.Key = "EstadoRetorno" Then
                e.Cancel = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Opens the serial-number picker, limited to available serials of the line's article. Serials
    ''' already used as Lote on any row of the grid's view are excluded, so one machine cannot be
    ''' picked twice. The dialog instance stays in mNSerie after it closes.
    ''' </summary>
    Private Sub CargarNSerie()


        With GridMaterial
            Dim objFilter As New Filter
            objFilter.Add("Disponible", FilterOperator.Equal, 1)
            ' Length is used as a condition, so any non-zero length adds the article filter. With
            ' no material, serials of every article are offered.
            If Length(.Value("IDMaterial")) Then
                objFilter.Add("IDArticulo", FilterOperator.Equal, .Value("IDMaterial"), FilterType.String)
            End If

            Dim view As DataView
            ' The grid source may be a DataView or a DataTable; in both cases rows are read
            ' through a view.
            If TypeOf .DataSource Is DataView Then
                view = .DataSource
            Else
                view = CType(.DataSource, DataTable).DefaultView
            End If

            Dim row As DataRowView
            For Each row In view
                If Length(row.Row.Item("Lote")) > 0 Then
                    objFilter.Add(New StringFilterItem("NSerie", FilterOperator.NotEqual, row.Row.Item("Lote")))
                End If
            Next

            mNSerie = New Cyrinex.Expertis.Application.ERP.CommonClasses.NSerieSeleccion
            mNSerie.FilterCriteria = objFilter
            mNSerie.OrdenServicio = True
            mNSerie.Articulo = .Value("IDMaterial") & String.Empty
            mNSerie.ShowDialog()


        End With

    End Sub

    ''' <summary>
    ''' The four text columns open a read-only text viewer on the current value. Lote opens the
    ''' serial-number picker.
    ''' </summary>
    Private Sub GridMaterial_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMaterial.ColumnButtonClick
        Select Case e.Column.Key
            Case "SeguimientoTarifa", "Seguimiento", "DescMaterial", "DescArticulo"
                With New FormularioTexto
                    .Texto = Me.GridMaterial.Value(e.Column.Key) & String.Empty
                    .SoloLectura = True
                    .ShowDialog()
                End With
            Case "Lote"
                Me.CargarNSerie()
        End Select


    End Sub

End Class
