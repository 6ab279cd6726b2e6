' Lists calendars, lets the user create a new reference calendar through a dialog, and opens a
' calendar's history or reference-year view from clickable grid columns. Creation ends with a
' requery so the grid shows the new calendar.
Option Compare Text

Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.DataEngine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Public Class MntoCalendarios
    Inherits GridMnto

    Private Sub MntoCalendarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        'Botón para visualizar los registros en la ventana a la que se accede
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub ADDCalendario1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ADDCalendario1.Click
        ' The Using block disposes the dialog after its settings are read. Only an OK result
        ' starts the creation task with the dialog's ConfigCopia, and the grid is requeried after
        ' it.
        Using f As New frmADDCalendarioReferencia
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ExpertisApp.ExecuteTask(Of dataADDCalendarioReferenciaAno)(AddressOf CalendarioReferencia.NuevoCalendarioReferencia, f.ConfigCopia)
                Me.Requery.InvokeOnClick()
            End If
        End Using
    End Sub
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCalendario"
                ' An existing ID is read-only: the edit is cancelled when the row position is not
                ' -1 and the ID is non-empty.
                e.Cancel = (Not (Grid.Row = -1) And (Length(Grid.Value(e.Column.Key)) > 0))
        End Select
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            'ver hisorico
            Dim hti As Janus.Windows.GridEX.GridArea = .HitTest()
            ' Clicks on headers or empty grid space are ignored. Only cell or row hits resolve the
            ' column under the pointer, and that column's key picks which view opens for the
            ' current row's calendar.
            If hti = Janus.Windows.GridEX.GridArea.Cell Or hti = Janus.Windows.GridEX.GridArea.Row Then
                Dim gc As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "VerHistorico"
                            General.AbrirHistoricoCalendario(Me.Grid.Value("IDCalendario"), Me.Grid.Value("DescCalendario"))
                        Case "VerCalendarioReferencia"
                            ExpertisApp.OpenForm("RHCALENDAREF", New FilterItem("IDCalendario", Me.Grid.Value("IDCalendario")), Nothing, Nothing)
                    End Select
                End If
            End If
        End With
    End Sub
End Class
