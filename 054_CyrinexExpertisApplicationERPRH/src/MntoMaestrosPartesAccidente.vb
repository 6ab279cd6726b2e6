' Maintains seven lookup lists used in accident reports, each shown in its own grid on a tab of
' TabMaestros. On load the form positions its data through GotoRecord and hides the ExecuteActions
' toolbar command. Any cell edit or row deletion in a grid flags the shared RecordsState as
' Modified, and once a row holds a value in its identifier column, that column is locked against
' further editing. The Excel command exports the DataTable behind whichever tab is selected.
' Option Compare Text makes the tab-name and column-key matches in Select Case ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoMaestrosPartesAccidente

#Region "Eventos al cargar el Form"

    Private Sub MntoMaestrosPartesAccidente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DesignMode is true while the form is open in the designer, so data navigation and
        ' toolbar changes run only at run time.
        If Not DesignMode Then
            GotoRecord(DataProviderActions.None, Nothing, Nothing)
            LoadConfigToolbar()
        End If
    End Sub

    ''' <summary>
    ''' Hides the ExecuteActions command for this form only.
    ''' </summary>
    Private Sub LoadConfigToolbar()
        ToolBar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

#End Region

#Region "Eventos EditingCell de Grid"

    ''' <summary>
    ''' RecordsState is set to Modified before the key check, so even an edit attempt that is then
    ''' cancelled marks the form as changed.
    ''' </summary>
    Private Sub GridActividadFisica_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridActividadFisica.EditingCell
        RecordsState = RecordsState.Modified
        With GridActividadFisica
            Select Case e.Column.Key
                Case "IdActividadFisica"
                    ' Not binds more loosely than =, so this reads as (.Row <> -1) And
                    ' (Length(value) > 0). For example, row 3 with IdActividadFisica "A1" gives
                    ' True And True, so the edit is cancelled. Row -1 gives False, so the key
                    ' stays editable there, as does a row whose key has a length of 0.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridDescripcionLesion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDescripcionLesion.EditingCell
        RecordsState = RecordsState.Modified
        With GridDescripcionLesion
            Select Case e.Column.Key
                Case "IdTipoLesion"
                    ' Same rule as the other grids: the IdTipoLesion key can be changed only at
                    ' row -1 or while it has a length of 0.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridDesviacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDesviacion.EditingCell
        RecordsState = RecordsState.Modified
        With GridDesviacion
            Select Case e.Column.Key
                Case "IdDesviacion"
                    ' Locks IdDesviacion on a row other than -1 once it holds a value.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridFormaContacto_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridFormaContacto.EditingCell
        RecordsState = RecordsState.Modified
        With GridFormaContacto
            Select Case e.Column.Key
                Case "IdForma"
                    ' Locks IdForma on a row other than -1 once it holds a value.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridParteLesionada_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridParteLesionada.EditingCell
        RecordsState = RecordsState.Modified
        With GridParteLesionada
            Select Case e.Column.Key
                Case "IdParteLesionada"
                    ' Locks IdParteLesionada on a row other than -1 once it holds a value.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridTipoLugar_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridTipoLugar.EditingCell
        RecordsState = RecordsState.Modified
        With GridTipoLugar
            Select Case e.Column.Key
                Case "IdLugar"
                    ' Locks IdLugar on a row other than -1 once it holds a value.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

    Private Sub GridTipoTrabajo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridTipoTrabajo.EditingCell
        RecordsState = RecordsState.Modified
        With GridTipoTrabajo
            Select Case e.Column.Key
                Case "IdTipoTrabajo"
                    ' Locks IdTipoTrabajo on a row other than -1 once it holds a value.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select

        End With
    End Sub

#End Region

#Region "Eventos DeletingRecords de Grid"

    ''' <summary>
    ''' Deletion never cancels the event and only flags pending changes; the six handlers below do
    ''' the same for the other grids.
    ''' </summary>
    Private Sub GridActividadFisica_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridActividadFisica.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridDesviacion_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridDesviacion.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridDescripcionLesion_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridDescripcionLesion.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridFormaContacto_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridFormaContacto.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridParteLesionada_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridParteLesionada.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridTipoLugar_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridTipoLugar.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

    Private Sub GridTipoTrabajo_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridTipoTrabajo.DeletingRecords
        RecordsState = RecordsState.Modified
    End Sub

#End Region

#Region " Exporta el Grid a Excel"

    Private Sub Excel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Excel.Click
        Dim dt As DataTable = Nothing
        ' Each tab name maps to its grid's DataSource, which is assigned straight into a DataTable
        ' variable.
        Select Case TabMaestros.SelectedTab.Name
            Case "TabPageTipoLugar"
                dt = GridTipoLugar.DataSource
            Case "TabPageTipoTrabajo"
                dt = GridTipoTrabajo.DataSource
            Case "TabPageActividadFisica"
                dt = GridActividadFisica.DataSource
            Case "TabPageDesviacion"
                dt = GridDesviacion.DataSource
            Case "TabPageFormaContacto"
                dt = GridFormaContacto.DataSource
            Case "TabPageParteLesionada"
                dt = GridParteLesionada.DataSource
            Case "TabPageDescripcionLesion"
                dt = GridDescripcionLesion.DataSource
        End Select
        ' When the selected tab matches none of the cases, dt stays Nothing and no export happens.
        If Not dt Is Nothing Then
            Util.DataTableToExcel(dt, Nothing)
        End If
    End Sub


#End Region

End Class
