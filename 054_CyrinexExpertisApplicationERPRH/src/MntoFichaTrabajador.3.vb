' Drives the worker record form's actions, list filters and save logic for the current operator
' row. Action methods read CurrentRow and the selected rows of the IT, training, excedencia and
' survey grids, and open other forms by name with a filter or a Hashtable of parameters. The
' Workers, Candidates and All buttons set FilterCriteria and their check states, and each
' navigation calls ConfigFilterCriteria, which reads those check states to apply the same filter
' again. Each navigation also refreshes tabs, the photo and command states, and
' ActiveExecuteActions runs last because it reads the photo and contract data loaded by then.
' UpdateData checks the required fields and that only one contract is active, then saves through
' the base class. After the save it reports closed ITs or excedencias, can open the excedencia
' dialog, and goes back to the same operator and contract row.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.RH.RHOperarioExcedencia
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.IO
Imports System.Drawing.Image
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers


Partial Public Class MntoFichaTrabajador
    Inherits SimpleMnto

#Region " Constantes "


#End Region

#Region " Propiedades "

#End Region

#Region " Atributos "


#End Region

#Region " Métodos del Mantenimiento "

    'Declaro los metodos que se ejecutaran a traves de las acciones

#Region " Ejecución de Acciones (consulta) "

#Region " Generar IT "
    Protected Overridable Sub AccionGenerarIT()

        ' Gets the contract summary for the current operator through the task runner. If it
        ' returns Nothing, the method does nothing: no message and no form.
        Dim oContratoInfo As ContratoInfo = ExpertisApp. _
            ExecuteTask(Of String, ContratoInfo)(AddressOf RHOperarioContrato.GetContratoOperarioInfo, _
                                                 CurrentRow("IDOperario"))

        ' No se permite generar una IT si el Operario tiene Contrato pero está de excedencia 
        If oContratoInfo IsNot Nothing Then
            ' The checks run in a fixed order (excedencia, open IT, Baja state, zero contract id),
            ' so only the first condition that holds is reported.
            If oContratoInfo.Excedencia Then
                ExpertisApp.GenerateMessage("El Operario está de Excedencia, no puede generarse una IT.",
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf (oContratoInfo.ITAbierta) Then
                ExpertisApp.GenerateMessage("El Operario ya tiene una IT abierta.",
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf oContratoInfo.Estado = enumRHEstadoOperario.rhOpBaja Then
                ExpertisApp.GenerateMessage("El Operario no tiene Contrato, está de baja.",
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf CInt(oContratoInfo.IdOpContrato) = 0 Then
                ExpertisApp.GenerateMessage("El Operario no tiene Contrato, está de baja.",
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' The IT form gets its settings through this Hashtable: the ADDIT flag plus the
                ' operator id.
                Dim ht As New Hashtable
                ht("ADDIT") = True
                ht("IDOperario") = CurrentRow("IDOperario")
                ' An already open IT form is closed first, so the form opened next receives this
                ' Hashtable.
                If ExpertisApp.IsFormOpen("RHOPEIT") Then
                    ExpertisApp.CloseForm("RHOPEIT")
                End If
                ExpertisApp.OpenForm("RHOPEIT", , ht)
            End If
        End If
    End Sub
#End Region

#Region " Calendarios y Encuestas "
    Protected Overridable Sub AccionCargarCalendarioPartes()
        ' Opens the parts calendar as a modal dialog for the operator only. Unlike
        ' AccionCalendarioIT, it sets no IT id.
        Dim frmPartes As New frmCalendarioPartes
        frmPartes.IDOperario = Me.CurrentRow("IDOperario")
        frmPartes.DescOperario = Me.CurrentRow("DescOperario")
        frmPartes.ShowDialog()
    End Sub

    Protected Overridable Sub AccionVerCalendarioOperario()
        ' A reference calendar is required; an empty combo value only shows a warning.
        If Length(Me.cbxCalendarioRef.Value) > 0 Then
            Dim ht As New Hashtable
            ht("IDCalendario") = Me.cbxCalendarioRef.Value
            ' The operator is passed as a filter and the calendar id in the parameter Hashtable.
            ExpertisApp.OpenForm("RHCALOPERARIO", New FilterItem("IDOperario", CurrentRow("IDOperario")), ht)
        Else
            ExpertisApp.GenerateMessage("Debe de indicar un Calendario de Referencia.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Protected Overridable Sub AccionGenerarEncuesta()
        ' GenerarEncuesta returns True when the process completes; only then is the record set
        ' queried again.
        If General.GenerarEncuesta(CStr(CurrentRow("IDOperario")), True) Then
            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Clicks the Requery command from code so the survey results just generated are
            ' loaded.
            Requery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region " Opciones de listas "

#Region " Lista de Trabajadores/Candidatos/Todos "
    ''' <summary>
    ''' Vemos los Trabajadores
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub btnTrabajadores_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnTrabajadores.Click
        ' The filter is set first so that GotoRecord loads data with the new FilterCriteria, and
        ' then the record set returns to view mode.
        Me.VerTrabajadores()

        Me.GotoRecord()

        ' Ponemos el Maestro en modo Visualizar
        RecordsState = RecordsState.Visualizing
    End Sub

    ''' <summary>
    ''' Builds the workers filter: the security filter when there is one, joined with Candidato =
    ''' False.
    ''' </summary>
    Protected Overridable Sub VerTrabajadores()
        'Se cambia la lista de Trabajadores
        Me.ToolBar.Commands.Item("TipoFiltro").Text = "Trabajadores"

        Dim oFilter As New Filter
        ' A null or empty security filter is skipped, which leaves only the Candidato condition.
        If Not fSeguridad Is Nothing AndAlso fSeguridad.Count > 0 Then
            oFilter.Add(fSeguridad)
        End If
        oFilter.Add(New BooleanFilterItem("Candidato", False))
        Me.FilterCriteria = oFilter

        ' Exactly one of the three list buttons stays checked, and ConfigFilterCriteria relies on
        ' this to pick which filter to apply again.
        Me.btnTrabajadores.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.btnCandidatos.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.btnTodos.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub btnCandidatos_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnCandidatos.Click
        Me.VerCandidatos()

        Me.GotoRecord()

        ' Ponemos el Maestro en modo Visualizar
        RecordsState = RecordsState.Visualizing
    End Sub

    ''' <summary>
    ''' Vemos los Candidatos
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub VerCandidatos()
        'Cambia el Título del botón secundario
        Me.ToolBar.Commands.Item("TipoFiltro").Text = "Candidatos"
        'Nuevo Filter para casos especiales.
        'Se cambia la lista de Candidatos
        Dim oFilter As New Filter
        If Not fSeguridad Is Nothing AndAlso fSeguridad.Count > 0 Then
            oFilter.Add(fSeguridad)
        End If
        ' Same as VerTrabajadores except the condition is Candidato = True.
        oFilter.Add(New BooleanFilterItem("Candidato", True))
        Me.FilterCriteria = oFilter

        Me.btnTrabajadores.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.btnCandidatos.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.btnTodos.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub btnTodos_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnTodos.Click
        ' Passes False explicitly, which keeps the security filter when there is one.
        Me.VerTodos(False)

        Me.GotoRecord()

        ' Ponemos el Maestro en modo Visualizar
        RecordsState = RecordsState.Visualizing
    End Sub

    ''' <summary>
    ''' Vemos Todos
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub VerTodos(Optional ByVal blnlCancelFilterCriteria As Boolean = False)

        'Se cambia la lista de Todos
        Me.ToolBar.Commands.Item("TipoFiltro").Text = "Todos"

        ' The security filter becomes the whole criteria unless it is null or empty or the caller
        ' asks to cancel it. For example, VerTodos(True) sets FilterCriteria to Nothing even when
        ' a security filter exists, so no filter is applied at all.
        If Not fSeguridad Is Nothing AndAlso fSeguridad.Count > 0 AndAlso Not blnlCancelFilterCriteria Then
            Me.FilterCriteria = fSeguridad 'Se supone que tiene el seguridad
        Else
            Me.FilterCriteria = Nothing 'Vacio porque ha sido la primera vez
        End If

        Me.btnTrabajadores.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.btnCandidatos.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.btnTodos.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub
#End Region

#Region " Filtro para ctlContrato "
    ''' <summary>
    ''' Filtramos por los datos de la ficha del Contrato
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub btnFilterPanelContratos1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnFilterPanelContratos1.Click
        ' The filter panel logic belongs to the contract control; this button only forwards the
        ' request to it.
        CtlContrato2.ExecuteFilterCtlContrato()
    End Sub

    ''' <summary>
    ''' Cerrar el Panel de Filtro
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub btnClearFilterPanelContratos1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnClearFilterPanelContratos1.Click
        CtlContrato2.ClearFilterCtlContrato()
    End Sub
#End Region

#End Region

#End Region

    Protected Overridable Sub btnFiltro1_Popup(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Both contract filter commands are enabled only while the Contracts panel is the selected
        ' additional panel, and disabled otherwise.
        Dim enablePanel As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.False
        If Me.PanelContratosAbierto Then enablePanel = Janus.Windows.GridEX.InheritableBoolean.True
        'Solo se activa si el panel está visible
        Me.btnFilterPanelContratos1.Enabled = enablePanel
        Me.btnClearFilterPanelContratos1.Enabled = enablePanel
    End Sub

    Private Function PanelContratosAbierto() As Boolean
        ' Option Compare Text makes this panel text comparison case-insensitive.
        Return AdditionalPanel.SelectedPanel.Text = cnCONTRATOS
    End Function

#Region " Guardar Datos "

#Region " EXCEDENCIAS "
    ''' <summary>
    ''' Se manejan las Excedencias de mi Operario. 
    ''' </summary>
    Protected Overridable Sub GenerarExcedencia(ByVal FechaBajaContrato As Date)
        ' The dialog proposes a start date on the day after the contract's end date. For example,
        ' an end date of 31 March gives 1 April.
        Dim fae As New frmADDExcedencia
        fae.cbxFechaInicio.Value = FechaBajaContrato.AddDays(1)

        If fae.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Combines the operator, the start date chosen in the dialog and the excedencia type
            ' into the request. The task returns the same type, filled in.
            Dim oADDExcedenciaInfo As New ADDExcedenciaInfo(CurrentRow.Item("IDOperario") _
                                                            , fae.cbxFechaInicio.Value, fae.cmbIdExcedencia.Value)

            oADDExcedenciaInfo = ExpertisApp.ExecuteTask(Of ADDExcedenciaInfo, ADDExcedenciaInfo)(AddressOf RHOperarioExcedencia.ADDExcedencia, oADDExcedenciaInfo)
            ' An excedencia counts as created only when the returned id is not empty. The '|' in
            ' the message is replaced by NumExcedencia.
            If Length(oADDExcedenciaInfo.IDOpExcedencia) > 0 Then
                If ExpertisApp.GenerateMessage("Se ha generado la Excedencia '|'. ¿Desea abrir su mantenimiento?", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, oADDExcedenciaInfo.NumExcedencia) = Windows.Forms.DialogResult.Yes Then
                    ExpertisApp.OpenForm("RHEXCEDENCIA", New NumberFilterItem("IDOpExcedencia", oADDExcedenciaInfo.IDOpExcedencia))
                End If
            End If
        End If
    End Sub
#End Region

#End Region

#Region " Partes IT "

    ''' <summary>
    ''' Funcionalidad del botón de Partes IT
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub AccionPartesIT()
        ' Opens the IT form filtered to the IT selected in GridIT.
        ExpertisApp.OpenForm("RHOPEIT", New NumberFilterItem("IdOperarioIT", GridIT.GetValue("IdOperarioIT")))
    End Sub

#Region "Calendario de Partes IT"
    ''' <summary>
    ''' Generar el Calendario de Partes IT 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AccionCalendarioIT()
        Dim mo As New frmCalendarioPartes
        mo.IDOperario = Me.CurrentRow("IDOperario")
        mo.DescOperario = Me.CurrentRow("DescOperario")
        ' Unlike AccionCargarCalendarioPartes, this also passes the IT of the selected GridIT row.
        mo.IDOperarioIT = GridIT.GetValue("IDOperarioIT")
        mo.ShowDialog()
    End Sub
#End Region

#End Region

#Region "Acciones formativas"
    '''<summary>
    '''Boton que muestra la acción formativa de la línea del grid seleccionada
    ''' 
    '''</summary>
    Protected Overridable Sub AccionVerAccionesFormativas()
        ' Filters the training action form by CodAccion, taken from the selected training grid
        ' row.
        ExpertisApp.OpenForm("RHACCIONFORMATIVA", _
                                                New NumberFilterItem("CodAccion", GridFormacion.GetValue("CodAccion")))
    End Sub

    '''<summary>
    '''Abre la Excedencia correspondiente
    ''' 
    '''</summary>
    Protected Overridable Sub AccionAbrirExcedencia()
        ExpertisApp.OpenForm("RHEXCEDENCIA", _
                                                New NumberFilterItem("IDOpExcedencia", GridExcedencias.GetValue("IDOpExcedencia")))
    End Sub
    Protected Overridable Sub AccionVerAccionFormativa()
        ' Closing any open instance first makes the form open again with the survey row's IDAccion
        ' filter.
        If ExpertisApp.IsFormOpen("RHACCIONFORMATIVA") Then ExpertisApp.CloseForm("RHACCIONFORMATIVA")
        ExpertisApp.OpenForm("RHACCIONFORMATIVA", New NumberFilterItem("IDAccion", Me.GridEncuesta.GetValue("IDAccion")))
    End Sub
#End Region

#Region "Mostrar la foto en el PictureBox"
    Protected Overridable Sub PintarFoto()
        ' A photo is shown only when the photo data exists, has a row, and its Foto column is not
        ' DBNull. In every other case the picture is cleared, so the previous operator's photo is
        ' not left on screen.
        If ndFoto.Data IsNot Nothing AndAlso ndFoto.Data.Rows.Count > 0 _
        AndAlso Not IsDBNull(ndFoto.Data.Rows(0)("Foto")) Then
            Dim FotoImagen() As Byte = ndFoto.Data.Rows(0)("Foto")
            ' The stored bytes are wrapped in a MemoryStream so a Bitmap can be built from them.
            Dim ms As New MemoryStream(FotoImagen)
            PicFoto.Image = New Bitmap(ms)
        Else
            PicFoto.Image = Nothing
        End If
    End Sub
#End Region

#Region "Eventos del Mantenimiento"
    Protected Overridable Sub MntoFichaTrabajador_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Everything that depends on the row is skipped when no record is current. The filter,
        ' binding and refresh calls below run in either case.
        If Not Me.CurrentRow Is Nothing Then
            GridAnotacionesContrato.Enabled = True

            ' Appending String.Empty turns a DBNull value into an empty string before it is
            ' translated.
            lblInfoTrabajador.Text = ExpertisApp.Traslate(CurrentRow("InfoTrabajador") & String.Empty)

            ' When contracts exist, the substitution and subsidy tabs follow their checkboxes.
            ' When there are none, both tabs are hidden, BloquearInformacion is called with True
            ' for the contract tab and excedencias grid, and contract annotations are disabled.
            If Not ndContratos.Data Is Nothing AndAlso ndContratos.Data.Rows.Count > 0 Then
                TabPageSustituye.TabVisible = Me.chkSustitucion.Checked
                Me.TabPageSubvencion.TabVisible = Me.chbSubvencionado.Checked
            Else
                TabPageSustituye.TabVisible = False
                Me.TabPageSubvencion.TabVisible = False

                BloquearInformacion(TabDatosContrato, True, TabDatosContrato, GridExcedencias)

                GridAnotacionesContrato.Enabled = False
            End If
        End If

        ' Applies the list filter again on every navigation, based on the current button check
        ' states.
        ConfigFilterCriteria()

        Me.BindingDatosContrato()

        Me.TratarEdad()

        Me.PintarFoto()

        'Si al operario se le cambia de contrato de forma rápida, al mover por los registros parece que la pestaña de carnet de conducir
        'está trabada, porque aunque se haya cambiado de registro parece que conserva la información del anterior
        chbCarnetConducir_CheckedChanged(chbCarnetConducir, Nothing)

        ' Runs the operator tab's click handler from code so the tab's state is refreshed for the
        ' new record.
        Me.TabOperario_Click(Me.TabOperario, New System.EventArgs)

        Me.FormatoCandidato()
        ' Runs last because it reads the photo and contract data loaded above.
        Me.ActiveExecuteActions()
    End Sub

    Protected Overridable Sub ConfigFilterCriteria()
        'Para pintar según sea un Candidato o un Trabajador
        If Not blnCancelFilterCiteria Then
            If btnCandidatos.Checked = Janus.Windows.UI.InheritableBoolean.True Then
                VerCandidatos()
            ElseIf btnTrabajadores.Checked = Janus.Windows.UI.InheritableBoolean.True Then
                VerTrabajadores()
            Else
                VerTodos()
            End If
        End If
    End Sub

    Protected Overridable Sub FormatoCandidato()
        ' Candidates show their name and surnames in red. Everyone else takes the colour of the id
        ' textbox.
        If Not CurrentRow Is Nothing AndAlso CBool(Nz(CurrentRow("Candidato"), Nothing)) Then
            txtNombre.ForeColor = Color.Red
            txtApellidos.ForeColor = Color.Red
        Else
            txtNombre.ForeColor = txtIDOperario.ForeColor
            txtApellidos.ForeColor = txtIDOperario.ForeColor
        End If
    End Sub

    Protected Overridable Sub ActiveExecuteActions()
        ' The delete photo command is enabled only when a non-null photo is loaded, using the same
        ' test as PintarFoto.
        Dim cmdEnabled As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.True

        If Me.ndFoto.Data Is Nothing OrElse Me.ndFoto.Data.Rows.Count = 0 OrElse _
                                             IsDBNull(Me.ndFoto.Data.Rows(0)("Foto")) Then cmdEnabled = Janus.Windows.GridEX.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnDELETEFOTO).Enabled = cmdEnabled
        ' With no contract data at all, add contract is hidden and add IT stays enabled. With
        ' data, add IT is enabled only when there is at least one contract row.
        If Me.ndContratos.Data Is Nothing Then
            Me.ExecuteActions.Commands(cnADDCONTRATO).Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.ExecuteActions.Commands(cnADDIT).Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            If Me.ndContratos.Data.Rows.Count > 0 Then
                Me.ExecuteActions.Commands(cnADDIT).Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.ExecuteActions.Commands(cnADDIT).Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If
        ' mDenyInsert hides add contract whatever the contract state.
        If Me.mDenyInsert Then Me.ExecuteActions.Commands(cnADDCONTRATO).Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub


    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' A deleted row is saved straight away with no field validation, and then the record set
        ' moves on.
        If CurrentRow.RowState = DataRowState.Deleted Then
            MyBase.UpdateData(EndCurrentEdit)
            Me.GotoRecord()
        Else
            ' The first empty required field shows a message and nothing is saved.
            ' mblnActivarVerTodos is still reset at the end.
            If Length(Me.advIDEmpresa.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Operario debe tener una empresa asignada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.advIdSituacion.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Operario debe tener una situación asignada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.advIdSituacionDetalle.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Operario debe tener un detalle de la situación asignado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.clbFechaNacimiento.Value) = 0 Then
                ExpertisApp.GenerateMessage("La Fecha Nacimiento es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.cmbSexo.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Sexo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Me.ValidaContratoActivo Then

                ' The selected contract row is kept so it can be selected again after the reload.
                Dim intIITLin As Integer = Me.GridContratos.Row
                Dim dtFechaBajaContrato As Date
                Dim oDV As DataView
                Dim blnITAbierta As Boolean = False
                Dim blnExcedenciaVigente As Boolean = False
                Dim blnActualizaExcedencia As Boolean = False

                'Si existen contratos busco si hay alguno en activo
                If Me.GridContratos.RowCount > 0 Then

                    Dim mdDM As System.Data.DataView
                    ' Works on a copy so the row filter does not change the table bound to the
                    ' grid. ValidaContratoActivo has already ensured exactly one active contract,
                    ' so Item(0) is that contract.
                    mdDM = New System.Data.DataView(DirectCast(Me.GridContratos.DataSource, DataTable).Copy)

                    mdDM.RowFilter = New BooleanFilterItem("Activo", True) _
                                                            .Compose(New AdoFilterComposer)

                    ' A Baja contract needs both an end date and a cause. Exit Sub returns without
                    ' saving and also skips resetting mblnActivarVerTodos.
                    If Nz(mdDM.Item(0)("EstadoContrato"), Nothing) = enumBajaAlta.Baja Then

                        If Length(mdDM.Item(0)("FechaBaja")) = 0 Then
                            ExpertisApp.GenerateMessage("La Fecha de Baja es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If

                        If Length(mdDM.Item(0)("IDCausaBaja")) = 0 Then
                            ExpertisApp.GenerateMessage("La Causa de Baja es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If

                        'Esto tiene que hacerse así para que no modifique el objeto de datos
                        oDV = DirectCast(Me.GridIT.DataSource, DataTable).Copy.DefaultView
                        oDV.RowFilter = New BooleanFilterItem("Abierta", True) _
                                                        .Compose(New AdoFilterComposer)
                        ' Records whether any IT is open before saving, only to decide whether to
                        ' show the message after the save.
                        blnITAbierta = oDV.Count > 0

                        ' Vigente excedencias are checked only when the active contract is not
                        ' itself flagged as Excedencia.
                        If Not Nz(mdDM.Item(0)("Excedencia"), Nothing) Then
                            Dim oDVExc As DataView
                            oDVExc = New DataView(DirectCast(Me.GridExcedencias.DataSource, DataTable).Copy)
                            oDVExc.RowFilter = New BooleanFilterItem("Vigente", True) _
                                            .Compose(New AdoFilterComposer)
                            blnExcedenciaVigente = oDVExc.Count > 0
                        End If

                    End If

                    ' mblnExcedencia asks for an excedencia dialog after the save. This flag does
                    ' not depend on the Baja check; the date comes from the active contract's
                    ' FechaBaja.
                    If mblnExcedencia Then
                        blnActualizaExcedencia = True
                        dtFechaBajaContrato = mdDM.Item(0)("FechaBaja")
                    End If

                End If

                ' The base save runs before any message or dialog, so a follow-up excedencia is
                ' created only after the operator data is saved.
                MyBase.UpdateData(EndCurrentEdit)

                If blnITAbierta Then
                    ExpertisApp.GenerateMessage("Se han cerrado las ITs abiertas.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                If blnExcedenciaVigente Then
                    ExpertisApp.GenerateMessage("Se han cerrado las Excedencias vigentes.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                If blnActualizaExcedencia Then
                    ' Opens the excedencia dialog with the saved contract end date, after the
                    ' information messages.
                    GenerarExcedencia(dtFechaBajaContrato)
                End If

                blnITAbierta = False
                blnActualizaExcedencia = False
                ' Clearing mblnExcedencia stops the next save from opening the excedencia dialog
                ' again.
                mblnExcedencia = False

                ' The record set is reloaded on the same operator. The contract row is selected
                ' again only when both the grid row and the saved row are valid (not -1), and then
                ' the selection handler is called to refresh the controls that depend on it.
                GotoRecord(, New StringFilterItem("IDOperario", CurrentRow.Item("IDOperario")))
                If Me.GridContratos.Row >= 0 AndAlso intIITLin >= 0 Then Me.GridContratos.Row = intIITLin

                GridContratos_SelectionChanged(GridContratos, New System.EventArgs)
            End If
        End If
        ' Reset after both the save path and the validation failure paths.
        mblnActivarVerTodos = False
    End Sub

    Private Function ValidaContratoActivo() As Boolean
        ' An operator with no contracts passes. Otherwise exactly one contract must be active,
        ' checked on a copy of the grid data.
        If Me.GridContratos.RowCount > 0 Then
            Dim DV As DataView
            DV = New DataView(DirectCast(Me.GridContratos.DataSource, DataTable).Copy)
            DV.RowFilter = New BooleanFilterItem("Activo", True) _
                                                    .Compose(New AdoFilterComposer)
            If DV.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay un Contrato activo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            ElseIf DV.Count > 1 Then
                ' NumberToText turns the count into words, lower-cased, to replace '|'. For
                ' example, two active contracts give the count 2 in words.
                ExpertisApp.GenerateMessage("Hay | contratos activos. Sólo puede haber uno.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, NumberToText(DV.Count).ToLower)
                Return False
            End If
        End If

        Return True
    End Function

#End Region

#Region " Notificar La Grid "
    Protected Overridable Sub MntoFichaTrabajador_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        ' A new record starts with an unbound contract grid. When mblnActivarVerTodos is set, the
        ' list switches to All so the new record is not hidden by the workers or candidates
        ' filter.
        Me.GridContratos.DataSource = Nothing
        Me.GridContratos.EntityName = String.Empty
        If mblnActivarVerTodos Then VerTodos()
    End Sub

    Protected Overridable Sub MntoFichaTrabajador_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' Clears the contract grid's entity name before updating and, like the adding handler, can
        ' switch the list to All.
        Me.GridContratos.EntityName = String.Empty
        If mblnActivarVerTodos Then VerTodos()
    End Sub

#End Region

#End Region

End Class
