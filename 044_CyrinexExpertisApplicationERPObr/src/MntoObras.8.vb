' Menu actions of the project maintenance form, each working on the project held in CurrentRow.
' Several actions pass IDObra and NObra in a Hashtable to another named form, closing any open
' instance of it first. Others show a dialog, run a business task through ExpertisApp.ExecuteTask
' under a wait cursor, and then call RefreshObra to reload. The shipping-address search limits
' itself to the current client and copies the picked address into the row and the text boxes.
' CargarMsProject exports the loaded works and the project's operators to a Microsoft Project file
' through late-bound COM, and Option Compare Text makes the string comparisons here, such as the
' tab keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra

Partial Public Class MntoObras
    Inherits SimpleMnto

#Region "Campos"

#End Region

#Region "Eventos Controles"

    ''' <summary>
    ''' Builds a dataCopiaObra for the current IDObra with the configuration chosen in the dialog,
    ''' then runs ObraCabecera.CopiarObra as a task. An IDObra of -1 in the result means no copy was
    ''' made, so no message is shown; otherwise the user may open the new project, which is loaded
    ''' by ID.
    ''' </summary>
    Protected Overridable Sub CopiarObra(Optional ByVal intClase As enumClaseObra = enumClaseObra.Proyecto)

        Dim frmCopia As New FrmCopiaObra
        frmCopia.VerContador = True
        ' The measurement options in the copy dialog are visible only when
        ' mblnGestionConstructoras is set.
        frmCopia.VerMediciones = mblnGestionConstructoras
        frmCopia.ClaseObra = intClase
        If frmCopia.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            Dim dataCopy As New Obra.dataCopiaObra(CurrentRow("IDObra"))
            dataCopy.ConfiguracionCopia = frmCopia.ConfiguracionCopia
            ' If the dialog left the counter empty, the copy reuses the current project's counter;
            ' appending String.Empty turns a DBNull into an empty string.
            If Length(dataCopy.ConfiguracionCopia.IDContador) = 0 Then dataCopy.ConfiguracionCopia.IDContador = CurrentRow("IDContador") & String.Empty
            If intClase = enumClaseObra.ObraPrototipo Then dataCopy.ConfiguracionCopia.SinOrigen = True
            Dim result As ResultadoCopiaObra = ExpertisApp.ExecuteTask(Of dataCopiaObra, ResultadoCopiaObra)(AddressOf Obra.ObraCabecera.CopiarObra, dataCopy)
            Cursor = Cursors.Default
            If result.IDObra <> -1 Then
                ' The '|' in the message text is replaced by result.NObra.
                If ExpertisApp.GenerateMessage("Se ha generado el Proyecto '|'. ¿Desea abrirlo.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, result.NObra) = System.Windows.Forms.DialogResult.Yes Then
                    RefreshObra(result.IDObra)
                    ' The tab's click handler is called directly, so the code that runs on a user
                    ' click also runs for the newly loaded project.
                    TabObras_Click(TabObras, New EventArgs())
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other form launchers here, this one does not close an existing instance first,
    ''' and it passes the form itself as the last argument.
    ''' </summary>
    Protected Overridable Sub AccionCopiarTiposTrabajos()
        Dim hash As New Hashtable
        hash.Add("IDObra", CurrentRow("IDObra"))
        hash.Add("NObra", CurrentRow("NObra"))
        ExpertisApp.OpenForm("COPIATIPOTRABAJO", Nothing, hash, Me)

    End Sub


    Protected Overridable Sub AccionEstructuraObra()
        ' The Length guard skips the action when the record has no IDObra yet; DescObra may be
        ' null, hence the String.Empty concatenation.
        If Length(CurrentRow("IDObra")) > 0 Then
            Dim frmEstructura As New frmEstructuraObra
            frmEstructura.AbrirEstructuraObra(CurrentRow("IDObra"), CurrentRow("NObra"), CurrentRow("DescObra") & String.Empty)
        End If
    End Sub

    Protected Overridable Sub AccionRecalcularObra()
        If Length(CurrentRow("IDObra")) > 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder al recálculo del Proyecto |. Este proceso puede tardar varios minutos. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, CurrentRow("NObra")) = Windows.Forms.DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                ' The recalculation runs only after the user confirms, and the '|' in the prompt
                ' is filled with NObra.
                ExpertisApp.ExecuteTask(Of Integer)(AddressOf ObraCabecera.RecalcularObra, CurrentRow("IDObra"))
                Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' RefreshObra gets -1 here, whereas CopiarObra passes the ID of the project it
                ' wants loaded.
                RefreshObra(-1)
            Else
                ' The cancel notice appears only when the user answers No; with an empty IDObra
                ' nothing is shown.
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
    End Sub

    Protected Overridable Sub AccionAbrirDireccionesEnvio()
        ' The search object is created once and reused. Because the handlers below use Handles on
        ' this field, assigning the instance wires their events automatically.
        If AdvDireccionEnvio Is Nothing Then
            AdvDireccionEnvio = New AdvancedSearch
        End If
        AdvDireccionEnvio.EntityName = "ClienteDireccion"
        AdvDireccionEnvio.ViewName = "tbClienteDireccion"
        AdvDireccionEnvio.Open()
    End Sub
    Protected Overridable Sub BusquedaDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvDireccionEnvio.SetPredefinedFilter
        ' With a client set, only that client's addresses flagged Envio are offered. With no
        ' client, NoRowsFilterItem makes the search return nothing rather than every address.
        If Length(CurrentRow("IDCliente")) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, CurrentRow("IDCliente"))
            e.Filter.Add("Envio", FilterOperator.Equal, True)
        Else
            e.Filter.Add(New NoRowsFilterItem())
        End If
    End Sub
    Protected Overridable Sub BusquedaDireccion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvDireccionEnvio.SelectionChanged
        ' Only the first selected row is used; IDDireccion is stored in the record, while the
        ' address parts go to the display boxes with nulls turned into empty strings.
        CurrentRow("IDDireccion") = AdvDireccionEnvio.SelectedRow.Rows(0)("IDDireccion")
        txtDireccion.Text = AdvDireccionEnvio.SelectedRow.Rows(0)("Direccion") & String.Empty
        txtCodPostal.Text = AdvDireccionEnvio.SelectedRow.Rows(0)("CodPostal") & String.Empty
        txtPoblacion.Text = AdvDireccionEnvio.SelectedRow.Rows(0)("Poblacion") & String.Empty
        txtProvincia.Text = AdvDireccionEnvio.SelectedRow.Rows(0)("Provincia") & String.Empty

    End Sub
    ''' <summary>
    ''' Uses late binding on Object variables, so Project members are resolved at run time. If the
    ''' COM class cannot be created, the user is warned and nothing else runs.
    ''' </summary>
    Protected Overridable Sub CargarMsProject()
        Dim objmsProject As Object
        Dim objProyecto As Object
        Dim Tarea As Object
        Dim Recurso As Object
        Dim drDatos As DataRow
        Dim dt As DataTable
        Dim fichero As String

        Try
            objmsProject = CreateObject("MSProject.Application")
        Catch Ex As Exception
            ExpertisApp.GenerateMessage("No tiene instalado Microsoft Project.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' With no works loaded, only the warning is shown; the cursor reset at the end runs on
        ' every path past the COM check.
        If Not (IsNothing(ndTrabajos.Data)) AndAlso ndTrabajos.Data.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("No se agregarán aquellos trabajos que no tengan datos en Fecha Inicio y Fecha Fin. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                objProyecto = objmsProject.Projects.Add

                For Each drDatos In ndTrabajos.Data.Rows
                    ' A work is exported only when both dates are present and neither is MinValue;
                    ' for example, a row with FechaInicio set but FechaFin null has Length 0 on
                    ' the end date and is skipped.
                    If Length(drDatos("FechaInicio")) > 0 AndAlso Length(drDatos("FechaFin")) > 0 AndAlso drDatos("FechaInicio") <> DateTime.MinValue AndAlso drDatos("FechaFin") <> Date.MinValue Then
                        ' Secuencia must convert to Integer, or CInt throws and the export stops.
                        Tarea = objProyecto.Tasks.Add(CInt(drDatos("Secuencia")))
                        Tarea.Name = drDatos("DescTrabajo")
                        ' These inner checks add IsDate, so a value that is not a date leaves the
                        ' task's start or finish as Project set it.
                        If Length(drDatos("FechaInicio")) > 0 AndAlso IsDate(drDatos("FechaInicio")) Then
                            Tarea.Start = CDate(drDatos("FechaInicio"))

                        End If
                        If Length(drDatos("FechaFin")) > 0 AndAlso IsDate(drDatos("FechaFin")) Then
                            Tarea.Finish = CDate(drDatos("FechaFin"))
                        End If
                        ' Nz maps a null amount to 0 before CDbl; the three ImpPrev columns fill
                        ' Cost, Cost1 and Cost2 in that order.
                        Tarea.Cost = CDbl(Nz(drDatos("ImpPrevTrabajoA"), 0))
                        Tarea.Cost1 = CDbl(Nz(drDatos("ImpPrevMatA"), 0))
                        Tarea.Cost2 = CDbl(Nz(drDatos("ImpPrevModA"), 0))
                        Tarea = Nothing
                    End If
                Next

                ' The operators assigned to this project become Project resources, each added
                ' under its IDOperario as text.
                dt = (New ObraOperario).Filter(New FilterItem("IDObra", FilterOperator.Equal, CurrentRow("IDObra")), Nothing, Nothing)

                If Not (IsNothing(dt)) AndAlso dt.Rows.Count > 0 Then
                    For Each drDatos In dt.Rows
                        Recurso = objProyecto.Resources.Add(CStr(drDatos("IDOperario")))
                        Recurso.Name = drDatos("DescOperario") & String.Empty
                        Recurso = Nothing
                    Next
                End If

                ' The file name is the application path plus "\Proyecto" plus NObra, for example
                ' C:\App and NObra 123 give C:\App\Proyecto123.
                fichero = ExpertisApp.Path() & "\Proyecto" & txtNObra.Text

                objProyecto.SaveAs(fichero)
                ExpertisApp.GenerateMessage("Proyecto '" & txtNObra.Text & "' generado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else
            ExpertisApp.GenerateMessage("No hay trabajos en este Proyecto.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Protected Overridable Sub AccionCertificacion()
        Dim frm As frmAddCertificacion
        ' Realizada is the default type; it stays so when the tabs are visible but neither
        ' Produccion nor Cliente is selected.
        Dim TipoTarifaProfesional As BusinessEnum.enumTipoCertificacion = BusinessEnum.enumTipoCertificacion.Realizada

        If blnTabTiposCertificacionVisible Then
            If TabTiposCertificacion.SelectedTab.Key = "Produccion" Then
                TipoTarifaProfesional = BusinessEnum.enumTipoCertificacion.Produccion
            ElseIf TabTiposCertificacion.SelectedTab.Key = "Cliente" Then
                TipoTarifaProfesional = BusinessEnum.enumTipoCertificacion.Cliente
            End If
        Else
            ' Counts the grid rows whose Estado is 1; GridCertificacion.DataSource must be a
            ' DataTable for the CType to succeed.
            Dim intFilasGridCertificacion As Integer = (From row As DataRow In CType(GridCertificacion.DataSource, DataTable) Where row("Estado") = 1).Count
            If intFilasGridCertificacion > 0 Then
                TipoTarifaProfesional = BusinessEnum.enumTipoCertificacion.Cliente
            Else
                ' When no grid row has Estado 1, -1 is passed as the certification type.
                TipoTarifaProfesional = -1
            End If
        End If
        frm = New frmAddCertificacion

        ' The third argument is True only when the tabs are visible and Cliente or Produccion is
        ' selected.
        frm.AbrirAltaCertificacion(CurrentRow("IDObra"), TipoTarifaProfesional, (blnTabTiposCertificacionVisible AndAlso (TabTiposCertificacion.SelectedTab.Key = "Cliente" OrElse TabTiposCertificacion.SelectedTab.Key = "Produccion")))

        ' The grid is re-queried first and then filtered, so the filter applies to the refreshed
        ' certification data.
        RequeryData()
        FiltrarGridCertificaciones()

    End Sub

    Protected Overridable Sub AccionGenerarTrabajosPeriodificados()
        Dim hash As New Hashtable
        hash("IDObra") = CurrentRow("IDObra")
        hash("NObra") = txtNObra.Text

        ' Closing an open instance makes the form open again with this project's IDObra and NObra
        ' instead of staying on the previous ones.
        If ExpertisApp.IsFormOpen("CITRABPERIODICOS") Then
            ExpertisApp.CloseForm("CITRABPERIODICOS")

        End If

        ExpertisApp.OpenForm("CITRABPERIODICOS", , hash)

    End Sub

    ''' <summary>
    ''' Same close-then-open pattern as above, for the periodic milestones form CIGENHITOS.
    ''' </summary>
    Protected Overridable Sub AccionGenerarHitosPeriodificados()
        Dim hash As New Hashtable
        hash("IDObra") = CurrentRow("IDObra")
        hash("NObra") = txtNObra.Text

        If ExpertisApp.IsFormOpen("CIGENHITOS") Then
            ExpertisApp.CloseForm("CIGENHITOS")

        End If

        ExpertisApp.OpenForm("CIGENHITOS", , hash)

    End Sub


    ''' <summary>
    ''' Warns that tasks without a start date are ignored, then offers the project's dates as
    ''' defaults in the dialog.
    ''' </summary>
    Protected Overridable Sub AccionIncluirTareas()
        ExpertisApp.GenerateMessage("Las Tareas sin fecha de Inicio establecida no se tendrán en cuenta en el proceso de generación.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Dim frmObraTareas As New FrmNewTrabajoTarea
        frmObraTareas.IDObra = CurrentRow("IDObra")
        frmObraTareas.FechaInicio = CurrentRow("FechaInicio")
        If Length(CurrentRow("FechaFin")) > 0 Then
            frmObraTareas.FechaFin = CurrentRow("FechaFin")
        End If
        If frmObraTareas.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            ' CodTrabajo is passed for both code arguments, and a missing end date becomes
            ' Date.MinValue through Nz.
            Dim dataAddTareasPred As New Obra.TareaPredefinida.dataADDTareasPredefinidas(CurrentRow("IDObra"), _
                                                                    CurrentRow("IDTipoObra"), _
                                                                    frmObraTareas.CodTrabajo, _
                                                                    frmObraTareas.CodTrabajo, _
                                                                    frmObraTareas.FechaInicio, _
                                                                    Nz(frmObraTareas.FechaFin, Date.MinValue))
            ExpertisApp.ExecuteTask(Of Obra.TareaPredefinida.dataADDTareasPredefinidas)(AddressOf Obra.TareaPredefinida.AddTareasPredefinidas, dataAddTareasPred)
            Cursor = Cursors.Default
            RefreshObra(-1)
        End If

    End Sub

    ''' <summary>
    ''' Same close-then-open pattern, for the form MGECCO.
    ''' </summary>
    Protected Overridable Sub AccionGenerarCompra()
        Dim hash As New Hashtable
        hash("IDObra") = CurrentRow("IDObra")
        hash("NObra") = txtNObra.Text

        If ExpertisApp.IsFormOpen("MGECCO") Then
            ExpertisApp.CloseForm("MGECCO")

        End If

        ExpertisApp.OpenForm("MGECCO", , hash)

    End Sub

    ''' <summary>
    ''' Same close-then-open pattern, for the form MEXPO.
    ''' </summary>
    Protected Overridable Sub AccionExpedicion()
        Dim hash As New Hashtable
        hash("IDObra") = CurrentRow("IDObra")
        hash("NObra") = txtNObra.Text

        If ExpertisApp.IsFormOpen("MEXPO") Then
            ExpertisApp.CloseForm("MEXPO")

        End If

        ExpertisApp.OpenForm("MEXPO", , hash)

    End Sub


    ''' <summary>
    ''' Same close-then-open pattern, for the form FACTOBRAS.
    ''' </summary>
    Protected Overridable Sub AccionFacturacion()

        Dim hash As New Hashtable
        hash("IDObra") = CurrentRow("IDObra")
        hash("NObra") = txtNObra.Text

        If ExpertisApp.IsFormOpen("FACTOBRAS") Then
            ExpertisApp.CloseForm("FACTOBRAS")
        End If

        ExpertisApp.OpenForm("FACTOBRAS", , hash)

    End Sub

    Protected Overridable Sub AccionAnaliticaPorObra()
        Dim frmAnalitica As New frmAnalitica
        ' Read-only depends on the Estado of drTrabajos, not of CurrentRow: only
        ' otEstadoEnTramitacion locks the analytic form.
        If drTrabajos("Estado") = enumotEstado.otEstadoEnTramitacion Then
            frmAnalitica.SoloLectura = True
        Else
            frmAnalitica.SoloLectura = False
        End If
        frmAnalitica.IDMoneda = CurrentRow("IDMoneda")
        frmAnalitica.Fecha = CurrentRow("FechaInicio")
        frmAnalitica.EntityName = Me.EntityName
        frmAnalitica.ViewName = "tbObraCabecera"
        ' The grid reads ObraAnalitica rows linked to the header through IDObra and is limited by
        ' the NumberFilterItem below; LoadForm runs last, after every property is set.
        frmAnalitica.Grid.EntityName = "ObraAnalitica"
        frmAnalitica.Grid.PrimaryDataFields = "IDObra"
        frmAnalitica.Grid.SecondaryDataFields = "IDObra"
        frmAnalitica.Grid.ViewName = "vFrmObraAnalitica"
        frmAnalitica.IDOrigen = CurrentRow("IDObra")
        frmAnalitica.TxtOrigen.Text = CurrentRow("NObra")
        frmAnalitica.DescOrigen.Text = CurrentRow("DescObra")
        frmAnalitica.OrigenObra = True
        frmAnalitica.FilterCriteria = New NumberFilterItem("IDObra", CurrentRow("IDObra"))

        frmAnalitica.LoadForm()

    End Sub
    Protected Overridable Sub mnuArbolTrabajos1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuArbolTrabajos1.Click
        ' The splitter follows the panel, so it is never shown beside a hidden tree panel.
        pnlTrabajos.Visible = Not (pnlTrabajos.Visible)
        Splitter1.Visible = pnlTrabajos.Visible
    End Sub


#End Region


End Class
