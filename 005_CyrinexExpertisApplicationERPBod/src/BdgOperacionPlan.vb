' Drives a form for planned operations: it shows the current row, hands most of the work to the
' embedded BdgCtrlOperacion1 control and adds toolbar actions plus a side panel hosting a
' CtrlPaintPanelDeposito. On Load it binds the header, registers the actions, restores the saved
' panel width and builds the panel. Each navigation passes the current data to the control and
' switches the actions on or off according to the row's Estado. Forms opened from the actions
' requery this form when they close. Option Compare Text makes string comparisons here
' case-insensitive, including the report aliases in SetReportSelectionCriteria.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Janus.Windows.UI.CommandBars
Imports System.Collections.Generic

Public Class BdgOperacionPlan

    ''' <summary>
    ''' Key under which the side panel width is saved on closing and read back on load; renaming it
    ''' loses the stored width.
    ''' </summary>
    Protected cnNAME_SIZE_PANEL As String = "BdgOperacionPlan"

    ''' <summary>
    ''' Must match the name of the designer command in UiCommandManager1, because SetPermisosToolbar
    ''' looks that command up by this string.
    ''' </summary>
    Protected cnACC_UI_REPARTIR_MERMA As String = "RepartirMerma"

    'Constantes de acciones del toolbar
    Protected cnACC_ANULAR_OPERACION As String = "Anular Operación"
    Protected cnACC_DESHACER_ANULACION As String = "Deshacer anulación"
    Protected cnACC_ACTUALIZAR_OCUPACION As String = "Actualizar Ocupación"
    Protected cnACC_PROPONER_CONFIRMACION_OPERACION As String = "Propuesta de Confirmación de la Operación"
    Protected cnACC_CONFIRMAR_OPERACION As String = "Confirmar Operación"
    Protected cnACC_CONFIRMAR_OPERACION_ABRIR As String = "Confirmar Operación y Abrir"
    Protected cnACC_VER_OPERACION As String = "Ver Operación"

    'Constantes del panel lateral
    Protected cnDIAGRAMA_DEPOSITOS As String = "Diagrama Depósitos"
    ''' <summary>
    ''' Created in LoadAditionalPanel, so it stays Nothing until the form has loaded outside the
    ''' designer.
    ''' </summary>
    Protected WithEvents CtrlPanelDepositos As CtrlPaintPanelDeposito
    ''' <summary>
    ''' Requeries only while navigating with a row, so coming back from a child form shows fresh
    ''' data without requerying over an add or edit in progress.
    ''' </summary>
    Private Sub BdgOperacionPlan_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.RecordsState = Engine.UI.RecordsState.Navigation AndAlso Not IsNothing(Me.CurrentRow) Then
            Me.Requery.InvokeOnClick()
        End If
    End Sub

    Private Sub BdgOperacionPlan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        General.SaveSizePanel(AdditionalPanel.Width, cnNAME_SIZE_PANEL)
    End Sub

#Region " Formulario "

    ''' <summary>
    ''' Order matters: the actions must be registered before the first Navigated, because
    ''' SetPermisosToolbar indexes the commands by key.
    ''' </summary>
    Protected Overridable Sub BdgOperacionPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            BdgCtrlOperacion1.BindingCabecera()
            LoadToolbarActions()
            LoadAditionalPanelWidth()
            LoadAditionalPanel()
        End If
    End Sub

    Protected Overridable Sub LoadAditionalPanelWidth()
        Dim width As Integer = General.GetSizePanel(Me.cnNAME_SIZE_PANEL)
        ' A stored width of zero or less leaves the designer width in place.
        If width > 0 Then
            AdditionalPanel.Width = width
        End If
    End Sub

    Protected Overridable Sub LoadAditionalPanel()

        Me.AdditionalPanel.AutoHide = True
        CtrlPanelDepositos = New CtrlPaintPanelDeposito()

        ' The panel takes its caption from cnDIAGRAMA_DEPOSITOS, and the diagram control fills its
        ' inner container.
        Dim uiPanelDeposito As New Janus.Windows.UI.Dock.UIPanel(Me.cnDIAGRAMA_DEPOSITOS)
        Me.AdditionalPanel.Panels.Add(uiPanelDeposito)
        uiPanelDeposito.InnerContainer.Controls.Add(CtrlPanelDepositos)
        CtrlPanelDepositos.Dock = DockStyle.Fill
        CtrlPanelDepositos.Visible = True

    End Sub

    Protected Overridable Sub LoadToolbarActions()

        ' FormActions.Add registers each procedure under its caption, so ExecuteActions.Commands
        ' can reach the command by that caption afterwards.
        Me.FormActions.Add(Me.cnACC_ACTUALIZAR_OCUPACION, New ActionProcedure(AddressOf AccionActualizarOcupacion), ExpertisApp.GetIcon("data_refresh.ico"))
        Me.AddSeparator()

        Me.FormActions.Add(Me.cnACC_PROPONER_CONFIRMACION_OPERACION, New ActionProcedure(AddressOf AccionProponerConfirmacionPlanificadas), ExpertisApp.GetIcon("data_ok.ico"))

        Me.FormActions.Add(Me.cnACC_CONFIRMAR_OPERACION, New ActionProcedure(AddressOf AccionConfirmarPlanificadas), ExpertisApp.GetIcon("data_ok.ico"))
        ' Shift+F7 fires the same confirmation action as the toolbar button.
        Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION).Shortcut = Shortcut.ShiftF7

        Me.FormActions.Add(Me.cnACC_CONFIRMAR_OPERACION_ABRIR, New ActionProcedure(AddressOf AccionConfirmarPlanificadasAbrir), ExpertisApp.GetIcon("data_ok.ico"))

        Me.FormActions.Add(Me.cnACC_VER_OPERACION, New ActionProcedure(AddressOf AccionVerOperacion), ExpertisApp.GetIcon("data_replace.ico"))

    End Sub

    ''' <summary>
    ''' Runs on each row change. The control gets the new data first, and then the toolbar
    ''' enablement is recalculated for that row.
    ''' </summary>
    Protected Overridable Sub BdgOperacion_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Not DesignMode Then

            'Las acciones se van a manejar desde el control
            Me.BdgCtrlOperacion1.CurrentData = CurrentData()

            Me.SetPermisosToolbar()
        End If
    End Sub

    Protected Overridable Sub SetPermisosToolbar()

        ' With no row or an empty Estado, the enablement left by the previous row stays as it is.
        If Me.CurrentRow Is Nothing OrElse Engine.Global.Length(Me.CurrentRow.Item("Estado")) = 0 Then
            Exit Sub
        End If

        ' Anulada and Finalizada disable all five commands, and Abierta enables them. Any other
        ' state changes nothing.
        Select Case CInt(CurrentRow("Estado"))
            Case Business.Bodega.BdgEstadoOperacionPlan.Anulada
                Me.UiCommandManager1.Commands(cnACC_UI_REPARTIR_MERMA).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_ACTUALIZAR_OCUPACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_PROPONER_CONFIRMACION_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION_ABRIR).Enabled = Janus.Windows.UI.InheritableBoolean.False
            Case Business.Bodega.BdgEstadoOperacionPlan.Finalizada
                Me.UiCommandManager1.Commands(cnACC_UI_REPARTIR_MERMA).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_ACTUALIZAR_OCUPACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_PROPONER_CONFIRMACION_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION_ABRIR).Enabled = Janus.Windows.UI.InheritableBoolean.False
            Case Business.Bodega.BdgEstadoOperacionPlan.Abierta
                Me.UiCommandManager1.Commands(cnACC_UI_REPARTIR_MERMA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(Me.cnACC_ACTUALIZAR_OCUPACION).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(Me.cnACC_PROPONER_CONFIRMACION_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION_ABRIR).Enabled = Janus.Windows.UI.InheritableBoolean.True
        End Select

    End Sub

#End Region

#Region " ToolBar "

    Protected Overridable Sub AccionRepartirMerma()
        Me.BdgCtrlOperacion1.RepartirMerma()
    End Sub

    Protected Overridable Sub AccionActualizarOcupacion()
        Me.BdgCtrlOperacion1.AccionActualizarOcupacion()
    End Sub


    ''' <summary>
    ''' Sends the current plan number, as a one-item list, to PrcPropuestaOperacion through
    ''' DataEngine. The first proposal returned is then passed under the "CONFIRMARPLAN" key to the
    ''' BDGOPERCN form.
    ''' </summary>
    Protected Overridable Sub AccionProponerConfirmacionPlanificadas()

        Dim lst As New List(Of String)
        lst.Add(CStr(CurrentRow("NOperacionPlan")))

        Dim param As New Business.Bodega.DataPrcPropuestaOperacion(Business.Bodega.enumBdgOrigenOperacion.NONE, _
                                                   Business.Bodega.OrigenOperacion.Ninguna, _
                                                   lst, True, False)
        ' The Finally block restores the cursor even if RunProcess throws, and the exception still
        ' reaches the caller.
        Me.Cursor = Cursors.WaitCursor
        Dim be As New Engine.BE.DataEngine
        Dim result As Business.Bodega.DataPrcPropuestaOperacionResultLog = Nothing
        Try
            result = CType(be.RunProcess(GetType(Business.Bodega.PrcPropuestaOperacion), param), Business.Bodega.DataPrcPropuestaOperacionResultLog)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        If result IsNot Nothing Then

            'Si el log contiene errores, mostramos éstos enviándolos a la ventana de errores. 
            Dim existenErrores As Boolean = (result.logPropuesta IsNot Nothing AndAlso _
                                result.logPropuesta.Errors IsNot Nothing AndAlso _
                                result.logPropuesta.Errors.Count > 0)

            ' When there are errors they are listed first, but the form is still opened with the
            ' first proposal if one exists, just as in the error-free branch.
            If existenErrores Then

                Dim frmError As New CommonClasses.frmMostrarErrores
                frmError.Abrir(result.logPropuesta.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores."), False)

                If result.lstPropuestas IsNot Nothing AndAlso result.lstPropuestas.Count > 0 Then

                    Dim htConfirmar As New Hashtable
                    htConfirmar.Add("CONFIRMARPLAN", result.lstPropuestas(0))
                    Dim cnFormAvanceComponente As String = "BDGOPERCN"

                    ' An instance that is already open is closed, so the form opens again with the
                    ' new CONFIRMARPLAN parameter.
                    If ExpertisApp.IsFormOpen(cnFormAvanceComponente) Then ExpertisApp.CloseForm(cnFormAvanceComponente)
                    Dim form As Windows.Forms.Form = ExpertisApp.OpenForm(cnFormAvanceComponente, Nothing, htConfirmar, Me)
                    ' When that form closes, FrmActionClosed requeries this form so it shows the
                    ' confirmed state.
                    AddHandler form.Closed, AddressOf FrmActionClosed

                End If
            Else

                If result.lstPropuestas IsNot Nothing AndAlso result.lstPropuestas.Count > 0 Then

                    Dim htConfirmar As New Hashtable
                    htConfirmar.Add("CONFIRMARPLAN", result.lstPropuestas(0))
                    Dim cnFormAvanceComponente As String = "BDGOPERCN"

                    If ExpertisApp.IsFormOpen(cnFormAvanceComponente) Then ExpertisApp.CloseForm(cnFormAvanceComponente)
                    Dim form As Windows.Forms.Form = ExpertisApp.OpenForm(cnFormAvanceComponente, Nothing, htConfirmar, Me)
                    AddHandler form.Closed, AddressOf FrmActionClosed
                End If

            End If

        Else
            ' Reached only when RunProcess returns Nothing. An empty proposal list with no errors
            ' opens nothing and shows no message.
            ExpertisApp.GenerateMessage("Ha ocurrido algún problema al generar la propuesta. No ha generado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub


    ''' <summary>
    ''' Repeats the enablement check so the Shift+F7 path also honours the state rules from
    ''' SetPermisosToolbar, and only runs when the row has a plan number.
    ''' </summary>
    Protected Overridable Sub AccionConfirmarPlanificadas()
        If ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION).Enabled = Janus.Windows.UI.InheritableBoolean.True Then
            If Length(Me.CurrentRow("NOperacionPlan")) > 0 Then
                Me.BdgCtrlOperacion1.AccionConfirmarPlanificadas(CStr(CurrentRow("NOperacionPlan")), False, False)
            End If
        End If
    End Sub

    Protected Overridable Sub AccionConfirmarPlanificadasAbrir()
        If ExecuteActions.Commands(Me.cnACC_CONFIRMAR_OPERACION_ABRIR).Enabled = Janus.Windows.UI.InheritableBoolean.True Then
            If Length(Me.CurrentRow("NOperacionPlan")) > 0 Then
                Me.BdgCtrlOperacion1.AccionConfirmarPlanificadas(CStr(CurrentRow("NOperacionPlan")), True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler is detached before the requery so the closed form no longer holds a reference
    ''' back to this one.
    ''' </summary>
    Protected Overridable Sub FrmActionClosed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RemoveHandler DirectCast(sender, System.Windows.Forms.Form).Closed, AddressOf FrmActionClosed
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Finds the operations whose NOperacionPlan matches the current row and opens BDGOPERCN
    ''' filtered to the NOperacion of the first match. If several rows match, only the first is
    ''' shown.
    ''' </summary>
    Protected Overridable Sub AccionVerOperacion()
        Dim _be As New Business.Bodega.BdgOperacion
        'Código Optimizado
        Dim dt As DataTable = _be.Filter(New FilterItem("NOperacionPlan", FilterOperator.Equal, Me.CurrentRow("NOperacionPlan")))

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim cnOPERACION_BDG As String = "BDGOPERCN"
            ExpertisApp.OpenForm(cnOPERACION_BDG, New FilterItem("NOperacion", FilterOperator.Equal, dt.Rows(0).Item("NOperacion")), )
        Else
            ExpertisApp.GenerateMessage("La operación actual no tienen una operación vinculada.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

    Private Sub BdgCtrlOperacion1_CambiarIconoImputacionesGlobales(ByVal ic As System.Drawing.Icon) Handles BdgCtrlOperacion1.CambiarIconoImputacionesGlobales
        ' The control raises this event to hand over the icon that reflects whether global
        ' imputations are visible.
        Me.UiCommandManager1.Commands("VerOcultarImpGlobales").Icon = ic
    End Sub

    Protected Overridable Sub BdgCtrlOperacion1_RefrescarFormulario() Handles BdgCtrlOperacion1.RefrescarFormulario
        If Not DesignMode Then
            Me.Requery.InvokeOnClick()
        End If
    End Sub

    Protected Overridable Sub RepartirMerma_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RepartirMerma.Click
        AccionRepartirMerma()
    End Sub

    ''' <summary>
    ''' The two report aliases are filtered by the current plan number, and the alias match ignores
    ''' case because of Option Compare Text. Other reports get no extra filter.
    ''' </summary>
    Protected Overridable Sub BdgOperacionPlan_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria

        Select Case e.Alias
            Case "BDGOPERPLANIF", "BDGREGEMBOT"
                e.Filter.Add(New FilterItem("NOperacionPlan", Me.CurrentRow("NOperacionPlan")))
        End Select

    End Sub

    ''' <summary>
    ''' The control toggles the global imputations and returns the icon for the new state, which is
    ''' shown on the command at once.
    ''' </summary>
    Protected Overridable Sub VerOcultarImpGlobales_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerOcultarImpGlobales.Click
        If Not DesignMode Then
            Me.UiCommandManager1.Commands("VerOcultarImpGlobales").Icon = Me.BdgCtrlOperacion1.VerOcultarImputacionesGlobales()
        End If
    End Sub

End Class
