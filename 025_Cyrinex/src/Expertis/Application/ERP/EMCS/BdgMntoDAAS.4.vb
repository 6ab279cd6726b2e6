' A maintenance form for DAA headers whose actions and event handlers call business tasks on the
' current row, open text and certificate dialogs, and adjust controls to the row's data. On each
' navigation the combos and grids are reloaded, then controls are locked and labels and commands
' are set from the current row's flags. The actions that unlink origins, certify a reception or
' load default data each read IDDaa and other fields from CurrentRow, so they need a current row.
' Option Compare Text makes the string Select Case matches in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.UI.StatusBar
Imports System.Drawing
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Namespace Expertis.Application.ERP.EMCS


Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to the tab, text boxes and grids.
    ''' </summary>
    Public WithEvents TabsDAAs As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents txtDescModoTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDescMotivoCancelacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GrdDaaLineas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GrdControlCEE As Cyrinex.Expertis.Engine.UI.Grid
#End Region

#Region "Métodos Sobreescritos"

#Region "Métodos de inicialización y finalización"

#End Region

#Region "Métodos de carga de grids"

#End Region

#Region "Métodos de impresión"

#End Region

#End Region

#Region "Métodos de tareas(Guardar, AcceptarCambios, Borrar y Cancelar)"

#End Region

#Region "Métodos de Apertura y Cierre del formulario"

#End Region

#Region "Métodos específicos"

    ''' <summary>
    ''' Runs the unlink task for the current IDDaa, then builds a report from the returned
    ''' dictionaries: each key on its own line, followed by its values joined with commas on a
    ''' tab-indented line. For example, Pedidos {"P1": ["A","B"]} gives "P1", newline, tab, "A,B",
    ''' newline.
    ''' </summary>
    Protected Sub AccionDesvincularDAAOrigenes()
        Dim strNumeroDeOrden As String
        Dim strPedidos As String
        Dim strAlbaranes As String
        Dim strMensaje As String
        Dim strElem As String

        Cursor = Cursors.WaitCursor
        Dim mtkTask As New Task(Of Guid, BdgDAACabecera.DataDesvincularDAAOrigenes)( _
            AddressOf BdgDAACabecera.DesvincularDAAOrigenes)
        Dim data As BdgDAACabecera.DataDesvincularDAAOrigenes
        ' CType needs IDDaa to hold a Guid, so a current row with that value is a precondition.
        data = ExpertisApp.ExecuteTask(mtkTask, CType(Me.CurrentRow("IDDaa"), Guid))

        If Not data Is Nothing Then
            If Not data.Pedidos Is Nothing AndAlso data.Pedidos.Count > 0 Then
                For Each strNumeroDeOrden In data.Pedidos.Keys
                    strPedidos = strPedidos & strNumeroDeOrden & vbNewLine
                    strPedidos = strPedidos & vbTab & Join(data.Pedidos(strNumeroDeOrden).ToArray(), ",") & vbNewLine
                Next
            End If
            If Not data.Albaranes Is Nothing AndAlso data.Albaranes.Count > 0 Then
                For Each strElem In data.Albaranes.Keys
                    strAlbaranes = strAlbaranes & strElem & vbNewLine
                    strAlbaranes = strAlbaranes & vbTab & Join(data.Albaranes(strElem).ToArray(), ",") & vbNewLine
                Next
            End If
            ' The message appears only if something was unlinked; a Nothing result or two empty
            ' collections ends silently.
            If Length(strPedidos) > 0 OrElse Length(strAlbaranes) > 0 Then
                If Length(strPedidos) > 0 Then
                    strMensaje = ExpertisApp.Traslate("PEDIDOS:") & vbNewLine
                    ' Space(2) indents only the first key line, because it is added once in front
                    ' of the whole accumulated block.
                    strMensaje = strMensaje & Space(2) & strPedidos
                End If
                If Length(strAlbaranes) > 0 Then
                    strMensaje = strMensaje & ExpertisApp.Traslate("ALBARANES:") & vbNewLine
                    strMensaje = strMensaje & Space(2) & strAlbaranes
                End If
                ' The cursor is reset before the modal message so it does not stay busy while the
                ' user reads.
                Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Se han desvinculado los siguientes elementos. {0} {1}", _
                                            MessageBoxButtons.OK _
                                            , MessageBoxIcon.Information _
                                            , vbNewLine _
                                            , strMensaje)
            End If
        End If

        ' Resets the cursor again for the paths that show no message.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the certificate dialog with the row's IDDaa, send type and destination code; a null
    ''' destination code becomes -1 through Nz before the cast.
    ''' </summary>
    Protected Overridable Sub AccionCertificarRecepcionCompra()

        'Abrimos el Formulario de certificado de Inform
        Dim frmInform As New frmEnvioCertificadoRecepcion
        Dim dlgResultado As Windows.Forms.DialogResult

        dlgResultado = frmInform.AbrirFormulario( _
            CType(Me.CurrentRow("IDDaa"), Guid) _
            , CType(Me.CurrentRow("TipoEnvioDaa"), BdgDAACabecera.enumTipoEnvioDAA) _
            , CType(Nz(Me.CurrentRow("CodigoTipoDestino"), -1), BdgCodigoTipoDestino))

        Select Case dlgResultado

            ' OK and Retry both refresh the maintenance so child data shown here matches what the
            ' dialog changed.
            Case Windows.Forms.DialogResult.OK, Windows.Forms.DialogResult.Retry

                'Actualizamos el mantenimiento con la informacion de los hijos
                Me.Requery.InvokeOnClick()

        End Select

        ' Retry also switches to the control tab after the requery, so the refreshed control
        ' results are visible.
        If dlgResultado = Windows.Forms.DialogResult.Retry Then
            Me.TabsDAAs.TabPages("tbControlCEE").Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Loads the header whose IDDaa matches the key in the filter, and only when such a row exists
    ''' puts the form on it in edit mode; otherwise nothing changes.
    ''' </summary>
    Protected Overridable Sub AccionDatosPredeterminados()
        Dim dtDDaCabecera As DataTable
        Dim dFilter As Filter

        dtDDaCabecera = New BdgDAACabecera().Filter(New GuidFilterItem("IDDaa", Guid.Empty), Nothing, Nothing)

        If Not dtDDaCabecera Is Nothing AndAlso dtDDaCabecera.Rows.Count > 0 Then

            dFilter = New Filter
            dFilter.Add(New GuidFilterItem("IDDaa", FilterOperator.Equal, Guid.Empty))
            ' The same IDDaa condition becomes the form's filter, so GotoRecord by NDaa lands
            ' inside that one-row set.
            Me.FilterCriteria = dFilter

            GotoRecord(dtDDaCabecera.Rows(0)("NDaa"))

            'Marcamos que no se han encontrado datos y así no tratarlos
            Me.MBlnRegistro0 = True

            'Poner a edición
            Me.RecordsState = RecordsState.Editing


            ExpertisApp.GenerateMessage("Modifique los datos predeterminados que ve en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


#End Region

#Region "Métodos control de eventos"
#Region "BOTONES"
    ''' <summary>
    ''' Edits the transport mode description in a text dialog; the box is updated only on OK and
    ''' only if the text differs.
    ''' </summary>
    Protected Overridable Sub btnDescModoTransporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDescModoTransporte.Click
        Dim frmTexto As New CommonClasses.FormularioTexto

        frmTexto.Texto = txtDescModoTransporte.Text
        If frmTexto.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Appending String.Empty turns Nothing into "", so null and empty compare equal; the
            ' Ordinal comparison stays case-sensitive despite Option Compare Text.
            If Not String.Equals(txtDescModoTransporte.Text & String.Empty, frmTexto.Texto & String.Empty, System.StringComparison.Ordinal) Then
                txtDescModoTransporte.Text = frmTexto.Texto
            End If
        End If
        frmTexto.Dispose()

    End Sub

    ''' <summary>
    ''' Unlike the transport button, this copies the dialog text back whatever the dialog result is.
    ''' </summary>
    Protected Overridable Sub btnDescMotivoCancelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDescMotivoCancelacion.Click
        Dim frmTexto As New CommonClasses.FormularioTexto

        frmTexto.Texto = txtDescMotivoCancelacion.Text
        frmTexto.ShowDialog()
        txtDescMotivoCancelacion.Text = frmTexto.Texto

    End Sub
#End Region

#Region "Navegación"

    ''' <summary>
    ''' The loaders run on every navigation; locking, labels and command visibility are set only
    ''' when there is a current row.
    ''' </summary>
    Protected Overridable Sub BdgMntoDAAS_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs)
        Me.LoadEMCSCodesPorTipoEnvio()
        Me.LoadGridDetallesTransporte()
        Me.LoadGridDetallesDocumentos()
        Me.LoadGridDocumentosCertificados()
        Me.LoadLineas()

        If Not Me.CurrentRow Is Nothing Then
            BloquearTipoDAA()
            ComprobarTipoEnvioDAA()
            BloquearSiEnviado()

            If Nz(Me.CurrentRow("DaaRecepcion"), False) Then lblAEATEnvInterEnvio.Text = ExpertisApp.Traslate("Recepción") Else lblAEATEnvInterEnvio.Text = ExpertisApp.Traslate("Envío")

            lblRecepcion.Visible = Nz(Me.CurrentRow("DAARecepcion"), False)

            ' Reception DAAs hide NewRow and Delete; a null flag counts as False through Nz, so
            ' those commands are shown.
            If Nz(Me.CurrentRow("DaaRecepcion"), False) Then
                UiCommandManager1.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                UiCommandManager1.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.True
            End If

        End If


    End Sub

    ''' <summary>
    ''' Both result combos share one list chosen by send type; any other type, or an empty value,
    ''' leaves their data sources unchanged.
    ''' </summary>
    Protected Overridable Sub LoadEMCSCodesPorTipoEnvio()

        If Not Me.CurrentRow Is Nothing AndAlso Length(Me.CurrentRow("TipoEnvioDAA")) > 0 Then
            Select Case Me.CurrentRow("TipoEnvioDAA")
                Case BdgDAACabecera.enumTipoEnvioDAA.International
                    Me.cmbResultadoRecepcion.DataSource = mdtResultadoRecepInterno
                    Me.cmbResultadoRecepcionCab.DataSource = mdtResultadoRecepInterno
                Case BdgDAACabecera.enumTipoEnvioDAA.Intracomunitario
                    Me.cmbResultadoRecepcion.DataSource = mdtResultadoRecepIntra
                    Me.cmbResultadoRecepcionCab.DataSource = mdtResultadoRecepIntra
            End Select
        End If
    End Sub

    ''' <summary>
    ''' International shows Variedad and Anada at width 100; Intracomunitario hides them and zeroes
    ''' their widths; other types keep the current layout.
    ''' </summary>
    Protected Overridable Sub SettingGrdDaaLineasPorTipoEnvio()

        If Not Me.CurrentRow Is Nothing AndAlso Length(Me.CurrentRow("TipoEnvioDAA")) > 0 Then
            Select Case Me.CurrentRow("TipoEnvioDAA")
                Case BdgDAACabecera.enumTipoEnvioDAA.International
                    Me.GrdDaaLineas.Columns("Variedad").Visible = True
                    Me.GrdDaaLineas.Columns("Anada").Visible = True
                    Me.GrdDaaLineas.Columns("Variedad").Width = 100
                    Me.GrdDaaLineas.Columns("Anada").Width = 100

                Case BdgDAACabecera.enumTipoEnvioDAA.Intracomunitario
                    Me.GrdDaaLineas.Columns("Variedad").Visible = False
                    Me.GrdDaaLineas.Columns("Anada").Visible = False
                    Me.GrdDaaLineas.Columns("Variedad").Width = 0
                    Me.GrdDaaLineas.Columns("Anada").Width = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The document type stays editable only while AadReferenceCode is empty; CurrentRow must not
    ''' be Nothing, which the caller at 191 checks.
    ''' </summary>
    Protected Overridable Sub BloquearSiEnviado()
        cmbTipoDocumento.Enabled = (Length(Me.CurrentRow("AadReferenceCode")) = 0)
    End Sub

    Protected Overridable Sub GrdControlCEE_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdControlCEE.FormattingRow
        ' Code "0" gets image 0, and any other code gets image 1.
        Select Case e.Row.Cells("CodigoError").Value
            Case "0"
                e.Row.Cells("IconError").ImageIndex = 0
            Case Else
                e.Row.Cells("IconError").ImageIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' For the four text columns, the current row's cell value is shown read-only; &amp;
    ''' String.Empty turns a Nothing value into "".
    ''' </summary>
    Protected Overridable Sub GrdControlCEE_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdControlCEE.ColumnButtonClick
        With GrdControlCEE
            Select Case e.Column.Key

                Case "DescError", "LocalizacionError", "Fichero", "FicheroProcesado"
                    CargarTexto(.GetValue(e.Column.Key) & String.Empty)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Opens the shared text dialog read-only so long values can be viewed but not edited.
    ''' </summary>
    Public Sub CargarTexto(ByVal strTexto As String)
        Dim frmTexto As New CommonClasses.FormularioTexto

        frmTexto.Texto = strTexto
        frmTexto.SoloLectura = True
        frmTexto.ShowDialog()
    End Sub

    Protected Overridable Sub BloquearTipoDAA()
        ' In VALRecord state the enabled flags are left as they are; otherwise both type combos
        ' are editable only for a new record, so a saved DAA keeps its types.
        If Not RecordsState = RecordsState.VALRecord Then
            Dim blnIsNew As Boolean = RecordsState = RecordsState.NewRecord
            cbxTipoDAA.Enabled = blnIsNew
            cbxTipoEnvioDAA.Enabled = blnIsNew
        End If
    End Sub
#End Region

#End Region

End Class

End Namespace
