' Sets up an advanced company query screen and runs bulk actions on the rows checked in its grids:
' generating activities for companies or contact persons, updating activities, and sending mass
' mail. On load, the enum combos, toolbar state, form and grid actions and the program's saved
' filters are prepared before the form enters query mode and the tab handler is run once for the
' initial tab. Each toolbar action reads the selected tab key of TabDatos to pick a grid, collects
' that grid's checked IDs, and passes them with the values of a frmADDActividades dialog to a
' business task through ExpertisApp.ExecuteTask. It then reports how many IDs were sent and
' unchecks every row. The segmentation text comes from mstrWhereConsulta, which
' ConstruirWhereConsulta fills, and Option Compare Text makes the tab key comparisons
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.Empresa.DBEmpresaConsulta
Imports Cyrinex.Expertis.Business.CRM.FiltroCISuperior
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Business.Constantes
Imports Cyrinex.Expertis.Business.CRM.DBEmpresaVenta
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.DAConnection
Imports Cyrinex.Expertis.Business.CRM.DBActividad
Imports Cyrinex.Expertis.Business.CRM.DBPersonaContacto
Imports Cyrinex.Expertis.Business.CRM.DBCampaña

Imports Cyrinex.Expertis.Business.CRM.DBEmpresa
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM.FiltroStruct
Imports Cyrinex.Expertis.Business.CRM.DBCategoria
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine

Partial Public Class CIEmpresasAvanzadas

    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Variables"

#End Region

    Private Sub CIEmpresasAvanzadas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mBeforeLoad = False

        LoadEnums()
        LoadConfigToolbar()
        LoadToolBarActions()
        LoadGridActions()
        LoadFiltros()

        ' Query mode is set only after enums, toolbar, actions and filters are loaded, so the mode
        ' change works on a fully built form; the tab handler is then invoked by hand because no
        ' tab change event fires at load.
        RecordsState = Expertis.Engine.UI.RecordsState.Consulta 'para entrar directamente en modo consulta
        'CIEmpresasAvanzaDas_Use padre de la CIBase, que saca nros de registro, establece fecha
        'de modificación, modo, y llama a métodos virtuales como AfterModeChange, etc.
        'si no pasa por CIBase, no se nos abre la ficha en modo consulta.

        TabDatos_SelectedTabChanged(Me.TabDatos, New Janus.Windows.UI.Tab.TabEventArgs(CType(Me.TabDatos, Janus.Windows.UI.Tab.UITab).SelectedTab))

    End Sub

    ''' <summary>
    ''' Each of the four operator combos gets its own EnumData built from the same enumOperandos
    ''' list, so changing one combo's selection does not move the others.
    ''' </summary>
    Private Sub LoadEnums()

        Me.cmbOperadorEmpresa.DataSource = New Expertis.Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorActividad.DataSource = New Expertis.Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorCategoria.DataSource = New Expertis.Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorPersona.DataSource = New Expertis.Engine.UI.EnumData("enumOperandos")
        Me.cbxListaRobinson.DataSource = New Expertis.Engine.UI.EnumData("enumBoolean")
        ' The Robinson list combo starts at enumBoolean.enumBNinguno rather than being left empty.
        cbxListaRobinson.Value = enumBoolean.enumBNinguno

    End Sub

    ''' <summary>
    ''' Must run before LoadFiltros, because LoadFiltros turns DeleteFiltros1 back on when saved
    ''' filters exist; reversing the order would leave the delete button disabled even when there
    ''' are filters to delete.
    ''' </summary>
    Private Sub LoadConfigToolbar()

        'Consulta los objetos padre
        Me.UiCommandManager1.Commands("Search").Visible = InheritableBoolean.False
        Me.Save1.Enabled = InheritableBoolean.False
        Me.DeleteFiltros1.Enabled = InheritableBoolean.False

    End Sub

    Private Sub LoadToolBarActions()

        ' Each action's key is a constant, and the handler decides from the active tab which grid
        ' it works on; the separator keeps the two activity actions apart from the mail action.
        Me.FormActions.Add(cnADDACTIVIDADES, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionGenerarActividades), ExpertisApp.GetIcon("index_add.ico"))
        Me.FormActions.Add(cnUPDATEACTIVIDADES, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionModificarActividades), ExpertisApp.GetIcon("index_replace.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnENVIOMASIVOMAIL, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionEnvioMasivoMails), ExpertisApp.GetIcon("mail_out.ico"))

    End Sub

    Private Sub LoadFiltros()

        ' Borramos filtros anteriores
        ReDim Preserve FiltrosPrograma(-1)
        ' Emptying both the array and the command list first means a repeated call rebuilds the
        ' filter buttons instead of adding duplicates.
        Me.Filtros1.Commands.Clear()

        ' Cargamos filtro del programa
        FiltrosPrograma = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Guid, FiltroCISuperior.FiltroSuperiorInfo())(AddressOf FiltroCISuperior.CargarFiltros, Me.ProgramInfo.ProgramID)
        ' When the task returns Nothing or an empty array, no buttons are added and DeleteFiltros1
        ' stays disabled as LoadConfigToolbar left it.
        If Not FiltrosPrograma Is Nothing AndAlso FiltrosPrograma.Length > 0 Then
            For Each Filtro As Cyrinex.Expertis.Business.CRM.FiltroCISuperior.FiltroSuperiorInfo In FiltrosPrograma
                Dim Command As Janus.Windows.UI.CommandBars.UICommand
                Command = New Janus.Windows.UI.CommandBars.UICommand
                Command.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckButtonGroupItem
                ' The command key holds IDFiltro, the only identifier carried by the button, so
                ' the shared click handler must use the key to tell which filter was chosen.
                Command.Key = Filtro.IDFiltro
                Command.Text = Filtro.DescFiltro
                ' All filter buttons share one click handler, CargarFiltro.
                AddHandler Command.Click, AddressOf CargarFiltro
                Me.Filtros1.Commands.Add(Command)
            Next
            ' Si tiene filtros configurador, activamos el borrado
            Me.DeleteFiltros1.Enabled = InheritableBoolean.True
        End If

    End Sub

    ''' <summary>
    ''' Every result grid gets an "Abrir Cuenta" action through its own handler, since each grid
    ''' exposes the company through different rows; only the activity and contact person grids get a
    ''' second action.
    ''' </summary>
    Private Sub LoadGridActions()

        'Acciones de gEmpresas
        Me.GridEmpresas.Actions.Add("Abrir Cuenta", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresaDesdeEmpresa), ExpertisApp.GetIcon("xEmpresas1.ico"))

        'Acciones de gActividades
        Me.GridActividades.Actions.Add("Abrir Cuenta", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresaDesdeActividad), ExpertisApp.GetIcon("xEmpresas1.ico"))
        Me.GridActividades.Actions.Add("Abrir Actividad", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AccionAbrirActividad), ExpertisApp.GetIcon("xConsultaVisitas.ico"))

        'Acciones de gCategorias
        Me.GridCategorias.Actions.Add("Abrir Cuenta", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresaDesdeCategoria), ExpertisApp.GetIcon("xEmpresas1.ico"))

        'Acciones de gPersonaContacto
        Me.GridPersonas.Actions.Add("Abrir Cuenta", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresaDesdePersonaContacto), ExpertisApp.GetIcon("xEmpresas1.ico"))
        Me.GridPersonas.Actions.Add("Abrir Persona Contacto", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AccionAbrirPersonaContacto), ExpertisApp.GetIcon("xPersonasContacto.ico"))

        'Acciones de gVentas
        Me.GridVentas.Actions.Add("Abrir Cuenta", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresaDesdeVentas), ExpertisApp.GetIcon("xEmpresas1.ico"))


    End Sub

    Private Sub AccionGenerarActividades()

        Dim strTabActivo As String = CType(Me.TabDatos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key
        ' Only three tabs are handled; on any other tab the action does nothing and shows no
        ' message. The Ventas tab reuses the company routine with GridVentas.
        If strTabActivo = "Empresas" Then
            AccionGenerarActividadesEmpresa(Me.GridEmpresas)

        ElseIf strTabActivo = "Personas" Then
            ' Contact persons use a separate routine because it sends integer IDPersona values to
            ' a different business task.
            AccionGenerarActividadesPersonaContacto()

        ElseIf strTabActivo = "Ventas" Then
            AccionGenerarActividadesEmpresa(Me.GridVentas)

        End If

    End Sub


    ''' <summary>
    ''' Abre el form Frm Add - Multiple Actividades 
    ''' para un conjunto de Empresas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionGenerarActividadesEmpresa(ByVal gEmpresa As Cyrinex.Expertis.Engine.UI.Grid)

        ' With no checked rows, the user gets a warning and no dialog or task runs.
        If gEmpresa.CheckedRecordsCount > 0 Then

            If ExpertisApp.GenerateMessage("Se generarán las actividades de la empresas seleccionadas. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim frmMant As New frmADDActividades
                ' The where clause is rebuilt only on the Empresas tab; when called from Ventas,
                ' mstrWhereConsulta keeps whatever value it last held.
                If (CType(Me.TabDatos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key = "Empresas") Then
                    ConstruirWhereConsulta()
                End If
                ' The segmentation is prefilled but editable; the text sent to the task is read
                ' back from the dialog after it closes, so user edits are kept.
                frmMant.txtSegmentacion.Text = mstrWhereConsulta
                If frmMant.ShowDialog = DialogResult.OK Then

                    Dim drMarcados As DataTable
                    Dim aIDEmpresa As String() = {}
                    drMarcados = gEmpresa.CheckedRecords()
                    For Each drFila As DataRow In drMarcados.Rows
                        ' Starting from an empty array, UBound is -1, so each ReDim Preserve adds
                        ' one slot; three checked rows give indexes 0, 1 and 2 and a length of 3.
                        ReDim Preserve aIDEmpresa(UBound(aIDEmpresa) + 1)
                        aIDEmpresa(UBound(aIDEmpresa)) = drFila.Item("IDEmpresa")
                    Next

                    Dim oInfoDatosActividad As Cyrinex.Expertis.Business.CRM.infoDatosActividad
                    ' This overload receives the company IDs as a String array plus the
                    ' segmentation text, unlike the update path.
                    oInfoDatosActividad = New Cyrinex.Expertis.Business.CRM.infoDatosActividad(aIDEmpresa, frmMant.cbxIDCampaña.Value, _
                                            frmMant.cbxIDProducto.Value, frmMant.cbxTipoActividad.Value, frmMant.cbxIDSituacionActividad.Value, _
                                            frmMant.AdvIDOperario.Text, frmMant.cbxFecha.Value, frmMant.cbxHora.Value, _
                                            frmMant.txtTexto.Text, frmMant.txtSegmentacion.Text)

                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.infoDatosActividad)(AddressOf Cyrinex.Expertis.Business.CRM.EmpresaActividad.ADDActividades, oInfoDatosActividad)
                    ' The count shown is the number of IDs collected here, not a figure returned
                    ' by the task.
                    ExpertisApp.GenerateMessage("Se han generado | Actividades.", MessageBoxButtons.OK, MessageBoxIcon.Information, aIDEmpresa.Length)

                    'Descheckar todos los marcados
                    UnCheckAllRecords()

                End If

            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Abre el form Frm Add - Multiple Actividades
    ''' para un conjunto de Personas de Contacto
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionGenerarActividadesPersonaContacto()

        If Me.GridPersonas.CheckedRecordsCount > 0 Then

            If ExpertisApp.GenerateMessage("Se generarán las actividades de la personas de contacto seleccionadas. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim frmMant As New frmADDActividades
                ' Unlike the company routine, this always rebuilds the where clause before
                ' prefilling the segmentation.
                ConstruirWhereConsulta()
                frmMant.txtSegmentacion.Text = mstrWhereConsulta
                If frmMant.ShowDialog = DialogResult.OK Then

                    Dim drMarcados As DataTable
                    Dim aIDPersona As Integer() = {}
                    drMarcados = Me.GridPersonas.CheckedRecords()
                    For Each drFila As DataRow In drMarcados.Rows
                        ReDim Preserve aIDPersona(UBound(aIDPersona) + 1)
                        ' IDs are collected into an Integer array, so IDPersona values are
                        ' converted from the row's object value.
                        aIDPersona(UBound(aIDPersona)) = drFila.Item("IDPersona")
                    Next

                    Dim oInfoDatosActividad As Cyrinex.Expertis.Business.CRM.infoDatosActividad
                    oInfoDatosActividad = New Cyrinex.Expertis.Business.CRM.infoDatosActividad(aIDPersona, frmMant.cbxIDCampaña.Value, _
                                            frmMant.cbxIDProducto.Value, frmMant.cbxTipoActividad.Value, frmMant.cbxIDSituacionActividad.Value, _
                                            frmMant.AdvIDOperario.Text, frmMant.cbxFecha.Value, frmMant.cbxHora.Value, _
                                            frmMant.txtTexto.Text, frmMant.txtSegmentacion.Text)

                    ' The task is ADDActividadesPorPersona, which receives person IDs rather than
                    ' company IDs.
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.infoDatosActividad)(AddressOf EmpresaActividad.ADDActividadesPorPersona, oInfoDatosActividad)
                    ExpertisApp.GenerateMessage("Se han generado | Actividades.", MessageBoxButtons.OK, MessageBoxIcon.Information, aIDPersona.Length)

                    'Descheckar todos los marcados
                    UnCheckAllRecords()

                End If

            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Abre el formulario FRM Update - Multiple Actividades
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionModificarActividades()

        ' Works only on the activity grid, whatever tab is active.
        If Me.GridActividades.CheckedRecordsCount > 0 Then

            If ExpertisApp.GenerateMessage("Se modificarán las actividades de la empresas seleccionadas. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim frmMant As New frmADDActividades
                ' The dialog is put into modify mode and no segmentation is prefilled, since
                ' existing activities are updated rather than created.
                frmMant.ModificarActividades = True
                If frmMant.ShowDialog = DialogResult.OK Then

                    Dim drMarcados As DataTable
                    Dim aIDActividad As Integer() = {}
                    drMarcados = Me.GridActividades.CheckedRecords()
                    For Each drFila As DataRow In drMarcados.Rows
                        ReDim Preserve aIDActividad(UBound(aIDActividad) + 1)
                        aIDActividad(UBound(aIDActividad)) = drFila.Item("IDActividad")
                    Next

                    Dim oInfoDatosActividad As Cyrinex.Expertis.Business.CRM.infoDatosActividad
                    ' Concatenating with String.Empty turns a Nothing combo value into an empty
                    ' string, and Nz is given DateTime.MinValue as the fallback for a blank date
                    ' or hour. Fields the user leaves empty therefore reach UpdateActividades as
                    ' "" or MinValue, and this overload takes no segmentation argument.
                    oInfoDatosActividad = New Cyrinex.Expertis.Business.CRM.infoDatosActividad(aIDActividad, (frmMant.cbxIDCampaña.Value & String.Empty), _
                                            (frmMant.cbxIDProducto.Value & String.Empty), (frmMant.cbxTipoActividad.Value & String.Empty), (frmMant.cbxIDSituacionActividad.Value & String.Empty), _
                                            frmMant.AdvIDOperario.Text, Nz(frmMant.cbxFecha.Value, System.DateTime.MinValue), Nz(frmMant.cbxHora.Value, System.DateTime.MinValue), _
                                            frmMant.txtTexto.Text)

                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.infoDatosActividad)(AddressOf EmpresaActividad.UpdateActividades, oInfoDatosActividad)
                    ' The count reported is the number of checked activity IDs sent for update.
                    ExpertisApp.GenerateMessage("Se han modificado | Actividades.", MessageBoxButtons.OK, MessageBoxIcon.Information, aIDActividad.Length)

                    'Descheckar todos los marcados
                    UnCheckAllRecords()

                End If

            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub AccionEnvioMasivoMails()

        ' Only the Actividades and Personas tabs start a mailing; on other tabs the action
        ' silently does nothing.
        Select Case CType(Me.TabDatos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key
            Case "Actividades"
                AccionEnvioMasivoMailsActividades()

            Case "Personas"
                AccionEnvioMasivoMailsPersonaContacto()
        End Select

    End Sub

#Region "Envios Mails"

    ''' <summary>
    ''' Builds one EmailInfo per row of dvMarcados, all sharing the same subject, body, attachment
    ''' and message file, and hands them to SendMail. The number of mails equals the number of rows,
    ''' so two rows for the same activity produce two mails.
    ''' </summary>
    Private Function EnviarMails(ByVal Data As Cyrinex.Expertis.Business.General.MailOptionsInfo, ByVal dvMarcados As DataView, ByVal Asunto As String, ByVal Mensaje As String, ByVal Adjunto As String, ByVal FicheroMensaje As String) As Cyrinex.Expertis.Business.General.LogProcess

        Dim intTotal As Integer = 0
        Dim dicActividades As New Generic.Dictionary(Of Integer, String)
        For Each oData As DataRowView In dvMarcados
            If Not dicActividades.ContainsKey(oData("IDActividad")) Then dicActividades.Add(oData("IDActividad"), oData.Row("EmailPersonaContacto"))
            ' The array grows by one each pass and slot intTotal is filled, so existing entries in
            ' Data.Mails are overwritten from index 0. If dvMarcados is empty, Data.Mails is left
            ' as it came in.
            ReDim Preserve Data.Mails(intTotal)
            Data.Mails(intTotal) = New Cyrinex.Expertis.Business.General.EmailInfo
            Data.Mails(intTotal).Email = oData.Row("EmailPersonaContacto")
            Data.Mails(intTotal).Asunto = Asunto
            Data.Mails(intTotal).Mensaje = Mensaje
            Data.Mails(intTotal).FicheroAdjunto = Adjunto
            Data.Mails(intTotal).FicheroMensaje = FicheroMensaje
            intTotal = intTotal + 1
        Next

        ' The LogProcess from SendMail is returned unchanged to the caller.
        Return FactElecCorreo.Correos.SendMail(Data)

    End Function

    ''' <summary>
    ''' Same as EnviarMails, but it sends at most one mail per IDPersona. For rows with persons 5, 5
    ''' and 7, two mails go out, and person 5 gets the address from the first of its rows.
    ''' </summary>
    Private Function EnviarMailsP(ByVal Data As Cyrinex.Expertis.Business.General.MailOptionsInfo, ByVal dvMarcados As DataView, ByVal Asunto As String, ByVal Mensaje As String, ByVal Adjunto As String, ByVal FicheroMensaje As String) As Cyrinex.Expertis.Business.General.LogProcess

        Dim intTotal As Integer = 0
        Dim dicPersonasContacto As New Generic.Dictionary(Of Integer, String)
        For Each oData As DataRowView In dvMarcados
            ' The dictionary check is what deduplicates: a row whose IDPersona is already a key
            ' adds no mail and does not advance intTotal.
            If Not dicPersonasContacto.ContainsKey(oData("IDPersona")) Then
                dicPersonasContacto.Add(oData("IDPersona"), oData.Row("EmailPersonaContacto"))
                ReDim Preserve Data.Mails(intTotal)
                Data.Mails(intTotal) = New Cyrinex.Expertis.Business.General.EmailInfo
                Data.Mails(intTotal).Email = oData.Row("EmailPersonaContacto")
                Data.Mails(intTotal).Asunto = Asunto
                Data.Mails(intTotal).Mensaje = Mensaje
                Data.Mails(intTotal).FicheroAdjunto = Adjunto
                Data.Mails(intTotal).FicheroMensaje = FicheroMensaje
                intTotal = intTotal + 1
            End If
        Next

        ' Data.Mails holds exactly intTotal entries here when at least one row was seen; the send
        ' result is returned as is.
        Return FactElecCorreo.Correos.SendMail(Data)

    End Function

#End Region

End Class
