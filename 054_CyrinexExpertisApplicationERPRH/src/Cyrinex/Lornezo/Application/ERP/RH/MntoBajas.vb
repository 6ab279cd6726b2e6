' Keeps a master grid of IdTipoBaja rows and a detail grid, GridCausasBaja, in step, with the
' detail grid linked to the master through the IdTipoBaja column. Each change of master selection
' reloads the detail grid, filtered by the selected IdTipoBaja, or clears it when no keyed row is
' selected. Cancelling a record and saving both run the same selection handler again so the detail
' grid matches the master row afterwards. In both grids, the key column of a row that already has
' a key can no longer be edited.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.RH
#Region "Imports"

Imports System.ComponentModel
Imports System.Windows.Forms

Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Janus.Windows.GridEX

#End Region

Namespace Global.Cyrinex.Lornezo.Application.ERP.RH
Public Class MntoBajas

#Region "Definiciones Formulario"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The master and detail link fields both name IdTipoBaja, so the detail grid's IdTipoBaja
        ' column matches the master grid's column of the same name.
        GridCausasBaja.ParentData = Me.Grid

        GridCausasBaja.LinkFields = New String() {"IdTipoBaja"}
        GridCausasBaja.ParentLinkFields = New String() {"IdTipoBaja"}
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Métodos PrivateData"

    ' Disparar evento EditingCell para que el intellisense de IdTipoBaja funcione al insertar
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IdTipoBaja"
                    ' A new row (Row = -1) or a row with an empty key stays editable; an existing
                    ' row whose IdTipoBaja already has a value has the edit cancelled.
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub GridCausasBaja_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCausasBaja.EditingCell
        With Me.GridCausasBaja
            Select Case e.Column.Key
                Case "IdCausaBaja"
                    ' This applies the same lock to IdCausaBaja in the detail grid.
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' The detail grid is requeried only when a row is selected and its key is not empty.
        ' Otherwise its data source is cleared, so it stops showing the causes of the previously
        ' selected type.
        If Me.Grid.Row <> -1 And Length(Me.Grid.Value("IdTipoBaja")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IdTipoBaja", Me.Grid.GetValue("IdTipoBaja")))
            Me.GridCausasBaja.ReQuery(f)
        Else
            Me.GridCausasBaja.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both advanced-search lookups, IdSituacion and IdSituacionDetalle, get the same predefined
    ''' filter, Estado = False.
    ''' </summary>
    Private Sub GridCausasBaja_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridCausasBaja.AdvSearchSetPredefinedFilter
        With Me.GridCausasBaja
            Select Case e.Key
                Case "IdSituacion"
                    e.Filter.Add(New BooleanFilterItem("Estado", False))
                Case "IdSituacionDetalle"
                    e.Filter.Add(New BooleanFilterItem("Estado", False))
            End Select
        End With
    End Sub
#End Region

#Region " PrivateData "

    Private Sub MntoBajas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Configurar la Toolbar
        Call LoadConfigToolbar()

        'Configurar Ancho Grid Causas de Baja
        Call ConfigResize()

    End Sub
#End Region

#Region " ConfigToolBar "
    Private Sub LoadConfigToolbar()
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
#End Region

#Region "ConfigResize"

    Private Sub ConfigResize()
        ' The detail grid takes 60% of the form width minus the splitter. For example, a form 1000
        ' wide with a splitter 4 wide gives 597.6, which becomes 598 when it is assigned to the
        ' integer Width.
        GridCausasBaja.Width = (Me.Width - Splitter1.Width) * 0.6
    End Sub

#End Region

#Region "RecordCanceling"

    Private Sub MntoBajas_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordCanceling
        ' Pending detail edits are discarded first. The detail grid is then reloaded from the
        ' master's current row.
        Me.GridCausasBaja.CancelData()
        Me.Grid_SelectionChanged(Me.Grid, New System.EventArgs)
    End Sub

#End Region

#Region "UpdateData"

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The master row position is saved before the base update and restored after it, so the
        ' detail reload that follows uses the row that was current before saving.
        Dim nPosicion As Integer = Me.Grid.Row
        MyBase.UpdateData(EndCurrentEdit)
        Me.Grid.Row = nPosicion
        ' Actualizar las Situaciones tras la actualizacion:
        Me.Grid_SelectionChanged(Me.Grid, New System.EventArgs)
    End Sub

#End Region

End Class
End Namespace
