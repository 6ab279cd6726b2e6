' Lets a caller open a modal dialog that creates a new analysis for one wine, identifying the wine
' either by its ID or by a tank (IDDeposito). Both property setters fill the wine's text boxes and
' the mIDVino/mdtVino state. Accept reads that state, runs the CrearAnalisisVino task and then
' opens the BDGVA form on the new analysis. The Load handler must seed CurrentData before the user
' edits anything.
Option Compare Text
#Region " Imports "

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
#End Region

Public Class frmNuevoAnalisis
    Inherits FormBase

#Region "Variables de clase"
    ''' <summary>
    ''' Holds the wine row(s) last looked up by either property; only the tank setter clears it to
    ''' Nothing, and only when the tank text is empty.
    ''' </summary>
    Protected mdtVino As DataTable
    ''' <summary>
    ''' The wine that Accept analyses; Guid.Empty means no wine chosen and blocks Accept.
    ''' </summary>
    Protected mIDVino As Guid
#End Region

#Region "Propiedades"
    Public Property IDVino() As Guid
        Get
            Return Me.mIDVino
        End Get
        Set(ByVal value As Guid)
            Me.mIDVino = value
            ' Loads by primary key; if no row comes back, the text boxes keep their old values but
            ' mIDVino still takes the new ID.
            Me.mdtVino = New BdgVino().SelOnPrimaryKey(Me.mIDVino)
            If Me.mdtVino.Rows.Count > 0 Then
                Me.txtDeposito.Text = Me.mdtVino.Rows(0).Item("IDDeposito")
                Me.txtArticulo.Text = Me.mdtVino.Rows(0).Item("IDArticulo")
                Me.txtAlmacen.Text = Me.mdtVino.Rows(0).Item("IDAlmacen")
                Me.txtLote.Text = Me.mdtVino.Rows(0).Item("Lote")
                Me.clbFechaVino.Value = Me.mdtVino.Rows(0).Item("Fecha")
            End If
        End Set
    End Property

    Public Property IDDeposito() As String
        Get
            Return Me.txtDeposito.Text
        End Get
        Set(ByVal value As String)
            Me.txtDeposito.Text = value
            If Length(Me.txtDeposito.Text) > 0 Then
                ' Exactly one wine in the tank fills every field and locks the search button. More
                ' than one enables the search so the user can pick. Zero rows leaves the fields
                ' and mIDVino unchanged.
                Me.mdtVino = New DataEngine().Filter("NegBdgVinoEnDeposito", New FilterItem("IDDeposito", Me.txtDeposito.Text), Nothing, Nothing, False, False)
                If Me.mdtVino.Rows.Count = 1 Then
                    Me.txtDeposito.Text = Me.mdtVino.Rows(0).Item("IDDeposito")
                    Me.txtArticulo.Text = Me.mdtVino.Rows(0).Item("IDArticulo")
                    Me.txtAlmacen.Text = Me.mdtVino.Rows(0).Item("IDAlmacen")
                    Me.txtLote.Text = Me.mdtVino.Rows(0).Item("Lote")
                    Me.clbFechaVino.Value = Me.mdtVino.Rows(0).Item("Fecha")
                    ' Assigned to the field directly rather than through IDVino, so the wine is
                    ' not queried a second time.
                    Me.mIDVino = Me.mdtVino.Rows(0).Item("IDVino")
                    Me.cmdBuscarVino.Enabled = False
                ElseIf Me.mdtVino.Rows.Count > 1 Then
                    Me.cmdBuscarVino.Enabled = True
                End If
            Else
                Me.mdtVino = Nothing
            End If
        End Set
    End Property
#End Region


    ''' <summary>
    ''' A non-empty IDVino takes precedence over IDDeposito; when both are empty the dialog opens
    ''' with no wine.
    ''' </summary>
    Public Overridable Function AbrirFormulario(ByVal IDVino As Guid, Optional ByVal IDDeposito As String = "") As DialogResult
        If IDVino.Equals(Guid.Empty) AndAlso Length(IDDeposito) > 0 Then
            Me.IDDeposito = IDDeposito
        ElseIf Not IDVino.Equals(Guid.Empty) Then
            Me.IDVino = IDVino
            ' The wine is fixed by the caller, so searching for another is disabled.
            cmdBuscarVino.Enabled = False
        End If
        Return Me.ShowDialog()
    End Function

    Protected Overridable Sub frmNuevoAnalisis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Dim mdt As DataTable = New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis().AddNewForm
            ' Rows(0) requires AddNewForm to return at least one row; importing it seeds the
            ' form's current data with the new-analysis defaults.
            Me.CurrentData.ImportRow(mdt.Rows(0))
            Me.clbFechaAnalisis.Value = System.DateTime.Now
        End If
    End Sub

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Checks run in the order analysis, date, wine; the first missing value shows a message
        ' and leaves the dialog open.
        If Length(Me.AdvIDAnalisis.Value) = 0 Then
            Dim strMessage As String = "Debe indicar el Análisis que desea realizar."
            ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf Nz(Me.clbFechaAnalisis.Value, Date.MinValue) = Date.MinValue Then
            Dim strMessage As String = "Debe indicar la Fecha del Análisis."
            ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf Me.mIDVino.Equals(Guid.Empty) Then
            Dim strMessage As String = "Debe indicar el Vino que desea analizar."
            ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            ' Appending String.Empty turns an empty counter value into "", not Nothing.
            Dim datos As New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.DataCrearAnalisisVino(Me.clbFechaAnalisis.Value, Me.AdvIDAnalisis.Value, Nothing, Me.mIDVino, Me.AdvIDContador.Value & String.Empty)

            Dim resultado As Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.DataCrearAnalisisVinoResult = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.DataCrearAnalisisVino, Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.DataCrearAnalisisVinoResult)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.CrearAnalisisVino, datos)
            ' The BDGVA form is closed and reopened filtered to the new ID so it shows the new
            ' record; the dialog still returns OK when no ID comes back.
            If Not resultado Is Nothing AndAlso Not resultado.IDVinoAnalisis.Equals(Guid.Empty) Then
                Dim strFormName As String = "BDGVA"
                If ExpertisApp.IsFormOpen(strFormName) Then ExpertisApp.CloseForm(strFormName)
                ExpertisApp.OpenForm(strFormName, New FilterItem("IDVinoAnalisis", resultado.IDVinoAnalisis), Nothing, Nothing)
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' On a modal form, setting DialogResult closes it.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Protected Overridable Sub cmdBuscarVino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarVino.Click
        Dim strDeposito As String = Me.txtDeposito.Text
        Dim frmSelVino As New frmSelectVino
        With frmSelVino
            .Fecha = DateTime.Now
            .Deposito = strDeposito
            ' The search is limited to wines in the tank currently typed, with today's date.
            .FilterCriteria = New StringFilterItem("IDDeposito", strDeposito)
            If .ShowDialog = DialogResult.OK Then
                ' Goes through the IDVino setter so the wine's fields are reloaded for the chosen
                ' wine.
                Me.IDVino = .Vino
            End If
        End With
    End Sub

    Protected Overridable Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Limits the counter search to counters of the BdgVinoAnalisis entity.
        e.Filter.Add("Entidad", "BdgVinoAnalisis")
    End Sub
End Class
