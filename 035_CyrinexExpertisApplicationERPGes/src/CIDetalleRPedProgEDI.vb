' Drives a record form for one EDI programmed sales order, showing its lines, related orders and
' delivery notes, and integrating it into the ERP through a process run. When a record is shown,
' the customer's VerificarEdi setting is read. If it asks for verification, the EDI last delivery
' note and accumulated quantity are compared with the ERP's values (GetLastDelivery,
' ShowVerifyWarning), which sets two check boxes and the verification panels. Procesar later reads
' those same check boxes against the form's FwiVerificarEDI value to decide whether Integrar may
' run, then closes or refreshes the form. Text comparison makes string equality checks here, such
' as the delivery-note ID texts, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.EDI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIDetalleRPedProgEDI

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Rows cannot be added or deleted from the toolbar, because the form only inspects and
        ' integrates existing EDI orders.
        ToolBar.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
        ToolBar.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

#End Region

#Region "Carga de menús y propiedades"

    ''' <summary>
    ''' Enum lists must be bound before LoadDiseño changes those same grid columns.
    ''' </summary>
    Private Sub CIDetalleRPedProgEDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolBarActions()
        LoadDiseño()
    End Sub

    ''' <summary>
    ''' Runs on every record change, so the total, the warning and the check boxes are recomputed
    ''' for each order shown.
    ''' </summary>
    Private Sub CIDetalleRPedProgEDI_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        'Mostrar numeros de albaranes en el total
        If Not jsGridAlbaranes.DataSource Is Nothing Then txtTotal.Text = CType(jsGridAlbaranes.DataSource, DataTable).Rows.Count

        'Avisar si el cliente esta configurado para validacion de albaran
        If Len(FwiIDCliente.Text) > 0 Then
            Dim objC As New Cliente
            Dim ds As DataTable
            ds = objC.SelOnPrimaryKey(FwiIDCliente.Text)
            If ds.Rows.Count > 0 Then
                ' A null setting is compared as -1. Only an explicit NoVerificar hides the warning
                ' without querying the last delivery.
                If Nz(ds.Rows(0).Item("VerificarEdi"), -1) = enumVerificarEDI.NoVerificar Then
                    Advertencia.Visible = False
                Else
                    'Mostrar Cantidad Acumulada e Ultimo albaran Exp.
                    GetLastDelivery()

                    'Mostrar advertencia
                    If Nz(ds.Rows(0).Item("VerificarEdi"), -1) = enumVerificarEDI.Ultimo_Albaran _
                    And fwiUltAlbaranOK.Checked = False Then
                        Advertencia.Visible = True
                    ElseIf Nz(ds.Rows(0).Item("VerificarEdi"), -1) = enumVerificarEDI.Total_acumulado _
                    And fwiQAcumOK.Checked = False Then
                        Advertencia.Visible = True
                    ElseIf Nz(ds.Rows(0).Item("VerificarEdi"), -1) = enumVerificarEDI.Ambos_Criterios _
                    And (fwiUltAlbaranOK.Checked = False Or fwiQAcumOK.Checked = False) Then
                        Advertencia.Visible = True
                    Else
                        Advertencia.Visible = False
                    End If
                End If
            End If
        Else
            ' With no customer there is nothing to verify, so the warning is hidden.
            Advertencia.Visible = False
        End If
    End Sub

    Private Sub TspLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TspLineas.Click
        'Mostrar numeros de albaranes en el total
        If Not jsGridAlbaranes.DataSource Is Nothing Then txtTotal.Text = CType(jsGridAlbaranes.DataSource, DataTable).Rows.Count
    End Sub

    Private Sub ExecuteActions_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteActions.Click
        Procesar()
    End Sub

    Private Sub LoadToolBarActions()
        ' Registers Procesar as a named form action, so it can also be started from the actions
        ' menu as well as from ExecuteActions.
        FormActions.Add("Procesar", AddressOf Procesar)
    End Sub

    Private Sub Procesar()
        ' This decides from the form's own FwiVerificarEDI value, not from the customer row read
        ' in Navigated, and it needs the check boxes set by GetLastDelivery. Any value without a
        ' case integrates without checks.
        Select Case FwiVerificarEDI.Value
            Case enumVerificarEDI.Ambos_Criterios
                If fwiUltAlbaranOK.Checked And fwiQAcumOK.Checked Then
                    Integrar()
                Else
                    ExpertisApp.GenerateMessage("El cliente | tiene establecido verificación del último albarán y de la cantidad acumulada y no coinciden." _
                        , MessageBoxButtons.OK _
                        , MessageBoxIcon.Warning, New Object() {ExpertisApp.Title, FwiIDCliente.Text})
                End If
            Case enumVerificarEDI.Ultimo_Albaran
                If fwiUltAlbaranOK.Checked Then
                    Integrar()
                Else
                    ExpertisApp.GenerateMessage("El cliente | tiene establecido verificación del último albarán y no coincide." _
                        , MessageBoxButtons.OK _
                        , MessageBoxIcon.Warning, New Object() {ExpertisApp.Title, FwiIDCliente.Text})
                End If
            ' The delayed accumulated-total mode is checked in the same way as the plain
            ' accumulated total.
            Case enumVerificarEDI.Total_acumulado, enumVerificarEDI.Total_acumulado_retrasado
                If fwiQAcumOK.Checked Then
                    Integrar()
                Else
                    ExpertisApp.GenerateMessage("El cliente | tiene establecido verificación de la cantidad acumulada y no coincide." _
                        , MessageBoxButtons.OK _
                        , MessageBoxIcon.Warning, New Object() {ExpertisApp.Title, FwiIDCliente.Text})
                End If
            Case Else
                Integrar()
        End Select

        ' Runs even when integration was refused by a warning. The record's Mantener flag then
        ' decides between closing the form and reloading its data.
        If Me.RecordsState = Engine.UI.RecordsState.DataLoaded Then
            If Me.CurrentRow IsNot Nothing Then
                If Not Me.CurrentRow("Mantener") Then
                    'Cerramos el formulario
                    Engine.UI.ExpertisApp.CloseForm(Me.ProgramInfo.ProgramID)
                Else
                    'Refrescamos el formulario
                    Me.UpdateData(True)
                End If
            End If
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumpvlEstado", jsGridPedidos.Columns("Estado"))
        EnumData.PopulateValueList("enumEquivalencia", jsGridEDIPedidoVentaLinea.Columns("Equivalencia"))
        EnumData.PopulateValueList("enumavlEstadoFactura", jsGridAlbaranes.Columns("EstadoFactura"))

        ' The combo binds to the Value/Text pairs of the enum so that FwiVerificarEDI.Value holds
        ' the enum number compared in Procesar and ShowVerifyWarning.
        Me.FwiVerificarEDI.ValueMember = "Value"
        Me.FwiVerificarEDI.DisplayMember = "Text"
        Me.FwiVerificarEDI.DataSource = New EnumData("enumVerificarEDI")
    End Sub

    Private Sub LoadDiseño()
        'Grids por edicion en linea
        jsGridPedidos.Columns("Estado").EditType = Janus.Windows.GridEX.EditType.NoEdit
        jsGridEDIPedidoVentaLinea.Columns("Equivalencia").EditType = Janus.Windows.GridEX.EditType.NoEdit
    End Sub

    Private Sub Integrar()
        If Me.RecordsState = Engine.UI.RecordsState.DataLoaded Then
            If Me.CurrentRow IsNot Nothing Then

                ' The process takes a list of order IDs, but only the current order is sent.
                Dim IDs As New List(Of Integer)
                IDs.Add(CurrentRow("IDPedidoEDI"))

                Dim objEngine As New Engine.BE.DataEngine
                ' The result is cast to LogProcessEDI. An empty log means nothing was integrated,
                ' so the user is told explicitly.
                Dim pr As LogProcessEDI = CType(objEngine.RunProcess(GetType(prcIntegrarEDI), IDs), LogProcessEDI)

                If Not pr Is Nothing Then
                    If pr.LogProcessItems.Count > 0 Then
                        General.TratarLog(pr)
                    Else
                        ExpertisApp.GenerateMessage("El proceso no ha dado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the ERP-side last delivery note and accumulated quantity for the current customer and
    ''' article, then marks each check box by comparing them with the EDI values.
    ''' </summary>
    Private Sub GetLastDelivery()
        Dim BHListEDI As New EDIPedidoVentaCabecera
        Dim BusListEDI As EDIPedidoVentaCabeceraInfo

        Dim Qty As Double
        Dim AlbActual As Integer
        Dim cadena As String = String.Empty

        ' With no EDI last delivery note, the check boxes keep whatever state they already had.
        If fwiIDUltAlbaranEDI.Text.Length = 0 Then
            'Nothing to do
            Exit Sub
        End If
        If Len(FwiIDCliente.Text) > 0 And Len(FwiIDArticulo.Text) > 0 Then
            BusListEDI = ExpertisApp.ExecuteTask(Of DataRow, EDIPedidoVentaCabeceraInfo)(AddressOf FuncionesIntegracionEDI.ObtenerUltimoEnvio, Me.CurrentRow)
            If Not BusListEDI Is Nothing Then
                ' An ERP delivery ID of 0 means no ERP delivery to compare against, so both checks
                ' are treated as passed.
                If BusListEDI.IDUltimoAlbaranExpertis <> 0 Then
                    AlbActual = BusListEDI.IDUltimoAlbaranExpertis
                    Qty = BusListEDI.CantidadAcumuladaExpertis
                    fwiIDUltAlbaranExp.Text = AlbActual
                    fwiQAcumRecibidaExp.Value = Qty

                    ' The EDI ID text is converted to a number before comparing. For example,
                    ' "0125" equals 125.
                    If CDbl(fwiIDUltAlbaranEDI.Text) = AlbActual Then
                        fwiUltAlbaranOK.Checked = True
                    Else
                        ShowVerifyWarning()
                        fwiUltAlbaranOK.Checked = False
                    End If

                    ' Each mismatch calls ShowVerifyWarning separately, so with both mismatched it
                    ' runs twice with the same outcome.
                    If fwiQAcumRecibidaEDI.Value = Qty Then
                        fwiQAcumOK.Checked = True
                    Else
                        ShowVerifyWarning()
                        fwiQAcumOK.Checked = False
                    End If
                Else
                    fwiUltAlbaranOK.Checked = True
                    fwiQAcumOK.Checked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the panels to the "correct" state and switches to the "wrong" state only if the
    ''' fields compared by the current mode differ. It also sets the explanatory label text for that
    ''' mode.
    ''' </summary>
    Private Sub ShowVerifyWarning()
        pnlVerificarMal.Visible = False
        pnlVerificarBien.Visible = True
        Dim cadena As String
        Select Case FwiVerificarEDI.Value
            Case enumVerificarEDI.Ambos_Criterios

                cadena = ExpertisApp.Traslate("El cliente tiene establecido verificación del último albarán y de la cantidad acumulada.")

                ' The IDs are compared here as text, unlike the numeric comparison in
                ' GetLastDelivery.
                If fwiIDUltAlbaranEDI.Text <> fwiIDUltAlbaranExp.Text _
                OrElse Not (fwiQAcumRecibidaEDI.Value = fwiQAcumRecibidaExp.Value) Then
                    EstadoVerificarEDI()
                End If

            Case enumVerificarEDI.Ultimo_Albaran
                cadena = ExpertisApp.Traslate("El cliente tiene establecido verificación del último albarán.")

                If fwiIDUltAlbaranEDI.Text <> fwiIDUltAlbaranExp.Text Then
                    EstadoVerificarEDI()
                End If
            Case enumVerificarEDI.Total_acumulado, enumVerificarEDI.Total_acumulado_retrasado
                cadena = ExpertisApp.Traslate("El cliente tiene establecido verificación de la cantidad acumulada.")

                ' Empty quantities are set to 0 so that a missing value compares as zero rather
                ' than as a mismatch.
                If Length(fwiQAcumRecibidaEDI.Value) = 0 Then fwiQAcumRecibidaEDI.Value = 0
                If Length(fwiQAcumRecibidaExp.Value) = 0 Then fwiQAcumRecibidaExp.Value = 0

                If Not (fwiQAcumRecibidaEDI.Value = fwiQAcumRecibidaExp.Value) Then
                    EstadoVerificarEDI()
                End If
            Case Else
                cadena = String.Empty
        End Select

        ' Both labels get the same text. For an unknown mode the label is cleared and hidden.
        If Len(cadena) > 0 Then
            lblVerificarEDIBien.Text = cadena
            lblVerificarEDI.Text = cadena
            lblVerificarEDI.Visible = True
        Else
            lblVerificarEDIBien.Text = String.Empty
            lblVerificarEDI.Text = String.Empty
            lblVerificarEDI.Visible = False
        End If
    End Sub

    Private Sub EstadoVerificarEDI()
        pnlVerificarMal.Visible = True
        pnlVerificarBien.Visible = False
    End Sub

    Private Sub jsGridPedidos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsGridPedidos.EditingCell
        ' Only the Eliminar cell is restricted. Editing is cancelled unless the order's Estado is
        ' Pendiente.
        If e.Column.Key = "Eliminar" Then
            'Bloquear dependiendo del estado
            If Me.jsGridPedidos.Value("Estado") <> enumpvlEstado.Pendiente Then
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

End Class
