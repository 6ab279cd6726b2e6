' A maintenance form for one record that hosts BdgCtrlOperacion1 and delegates most of its work to
' it. On load it binds the control's header and reads optional parameters, where a CONFIRMARPLAN
' proposal opens a new record. It then registers three toolbar actions and restores the stored
' width of a side panel that shows a deposit diagram. Navigation and record updates push
' CurrentData into the control, and the control's events refresh the form, swap a command icon or
' enable the waste split. When the form closes, the panel width is saved under the same key it was
' read from.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgOperacion

    Protected cnNAME_SIZE_PANEL As String = "BdgOperacion"
    Protected cnDIAGRAMA_DEPOSITOS As String = "Diagrama Depósitos"
    Protected WithEvents CtrlPanelDepositos As CtrlPaintPanelDeposito
    Protected cnACCION_VER_MOVTOS As String = "Ver Movimientos"
    Protected cnACCION_ABRIR_OP_PLANIFICADA As String = "Abrir Operación Planificada"
    Protected cnACCION_ABRIR_OF As String = "Abrir Orden de Fabricación"

    ''' <summary>
    ''' Runs setup in this fixed sequence, and the stored panel width is applied before the panel
    ''' contents are built.
    ''' </summary>
    Protected Overridable Sub BdgOperacionPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If DesignMode Then Exit Sub

        BdgCtrlOperacion1.BindingCabecera()

        LoadParams()
        LoadToolbarActions()
        LoadAditionalPanelWidth()
        LoadAditionalPanel()

    End Sub

    Protected Overridable Sub LoadParams()

        If Params IsNot Nothing Then

            If TypeOf Params Is Hashtable Then
                Dim sParam As String = "CONFIRMARPLAN"
                ' The new row is created before the proposal is handed over, so the proposal fills
                ' a fresh record rather than the one currently shown.
                If CBool(Params.ContainsKey(sParam)) Then

                    NewRow.InvokeOnClick()

                    Dim Propuesta As DataPrcPropuestaOperacionResult = CType(Params(sParam), DataPrcPropuestaOperacionResult)
                    BdgCtrlOperacion1.PropuestaConfirmacionPlan(Propuesta)
                End If

            End If

        End If
    End Sub

   

    Protected Overridable Sub LoadAditionalPanelWidth()
        ' A value of zero or less means nothing usable was stored, and the designer width is kept.
        Dim nros As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)

        If nros > 0 Then
            AdditionalPanel.Width = nros
        End If
    End Sub

#Region " Panel Imputaciones Globales "


    ''' <summary>
    ''' The panel auto-hides and holds a single tab titled with cnDIAGRAMA_DEPOSITOS, filled by a
    ''' fresh CtrlPaintPanelDeposito.
    ''' </summary>
    Protected Overridable Sub LoadAditionalPanel()
        AdditionalPanel.AutoHide = True

        CtrlPanelDepositos = New CtrlPaintPanelDeposito()

        Dim p As New Janus.Windows.UI.Dock.UIPanel(cnDIAGRAMA_DEPOSITOS)
        Me.AdditionalPanel.Panels.Add(p)
        p.InnerContainer.Controls.Add(CtrlPanelDepositos)
        Me.CtrlPanelDepositos.Dock = DockStyle.Fill
        Me.CtrlPanelDepositos.Visible = True

    End Sub

#End Region

#Region " Acciones Añadidas "


    Protected Overridable Sub LoadToolbarActions()
        ' Ver Movimientos is added without an icon and is split by a separator from the two
        ' actions that open related forms.
        Me.FormActions.Add(cnACCION_VER_MOVTOS, New ActionProcedure(AddressOf AccionVerMovimientos))
        Me.AddSeparator()
        FormActions.Add(cnACCION_ABRIR_OP_PLANIFICADA, New ActionProcedure(AddressOf AccionVerOperacionPlanificada), ExpertisApp.GetIcon("data_replace.ico", Nothing))
        FormActions.Add(cnACCION_ABRIR_OF, New ActionProcedure(AddressOf AccionVerOrdenFabricacionDeCabecera), ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))

       
    End Sub

    ''' <summary>
    ''' After each move, the embedded control receives the newly current record.
    ''' </summary>
    Protected Overridable Sub BdgOperacion_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        If DesignMode Then Exit Sub

        BdgCtrlOperacion1.CurrentData = CurrentData()
    End Sub

    ''' <summary>
    ''' After a save, the control gets the updated data as well.
    ''' </summary>
    Protected Overridable Sub BdgOperacion_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        If DesignMode Then Exit Sub

        BdgCtrlOperacion1.CurrentData = CurrentData()
    End Sub

    Protected Overridable Sub AccionVerMovimientos()

        BdgCtrlOperacion1.AccionVerMovimientos()

    End Sub

    Protected Overridable Sub AccionVerOrdenFabricacionDeCabecera()
        BdgCtrlOperacion1.AccionVerOrdenFabricacionDeCabecera()
    End Sub

    Protected Overridable Sub AccionVerOperacionPlanificada()
        ' With an empty NOperacionPlan, only a warning is shown and no form is opened.
        If Length(CurrentRow("NOperacionPlan")) > 0 Then
            Dim f As String = "BDGOPERCNPL"
            ' An already open BDGOPERCNPL is closed first, so the form reopens filtered on this
            ' record's plan number.
            If ExpertisApp.IsFormOpen(f) Then
                ExpertisApp.CloseForm(f)
            End If
            ExpertisApp.OpenForm(f, New FilterItem("NOperacionPlan", FilterOperator.Equal, CurrentRow("NOperacionPlan")), Nothing, Nothing)
        Else
            ExpertisApp.GenerateMessage("La operación actual no tiene una operación planificada vinculada.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BdgCtrlOperacion1_CambiarIconoImputacionesGlobales(ByVal ic As System.Drawing.Icon) Handles BdgCtrlOperacion1.CambiarIconoImputacionesGlobales
        ' The control raises this event when the global imputations icon must change, and the
        ' toolbar command shows the icon it passes.
        Me.UiCommandManager1.Commands("VerOcultarImpGlobales").Icon = ic
    End Sub

    Private Sub BdgCtrlOperacion1_Habilitar_Merma_VariosDepositos() Handles BdgCtrlOperacion1.Habilitar_Merma_VariosDepositos
        ' The command starts enabled. In add or edit state with a non-zero TotalPendienteReal, it
        ' is tagged "Real", gets that suffix on its tooltip and ends up disabled.
        RepartirMerma1.Enabled = Janus.Windows.UI.InheritableBoolean.True
        RepartirMerma1.ToolTipText = "Repartir Merma"
        If (Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.AddNew) Or (Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modified) Then
            If Not BdgCtrlOperacion1.TotalPendienteReal = 0 Then
                If Not BdgCtrlOperacion1.TotalPendienteReal = 0 Then
                    RepartirMerma1.Tag = "Real"
                End If

                RepartirMerma1.ToolTipText &= " " & RepartirMerma1.Tag
                RepartirMerma1.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If
    End Sub


#End Region

    Protected Overridable Sub BdgCtrlOperacion1_RefrescarFormulario() Handles BdgCtrlOperacion1.RefrescarFormulario
        If DesignMode Then Exit Sub

        ' Re-queries the form's data through the standard Requery command when the control asks
        ' for a refresh.
        Requery.InvokeOnClick()

    End Sub

    Protected Overridable Sub RepartirMerma_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RepartirMerma1.Click
        If DesignMode Then Exit Sub

        BdgCtrlOperacion1.RepartirMerma()
    End Sub

    Protected Overridable Sub VerOcultarImpGlobales_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerOcultarImpGlobales.Click
        If DesignMode Then Exit Sub

        ' The control toggles the imputations view and returns the icon that matches the new
        ' state.
        Me.UiCommandManager1.Commands("VerOcultarImpGlobales").Icon = BdgCtrlOperacion1.VerOcultarImputacionesGlobales()
    End Sub

    
    Private Sub BdgOperacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The same key is used by LoadAditionalPanelWidth, so the next open restores this width.
        General.SaveSizePanel(AdditionalPanel.Width, cnNAME_SIZE_PANEL)
    End Sub

End Class
