' Maintenance screen whose grid refuses edits to the IDPuntoAveria column unless the grid's
' current row index is -1, so that key stays fixed on any other row.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Mnto
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.MntoMaestro.BusinessComponents
Imports Cyrinex.Expertis.Application.ERP.MntoMaestro.FrmOperativaOT
Public Class MntoPuntoAveria

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region "Eventos"

    ''' <summary>
    ''' Because of Option Compare Text, the key match ignores case; any other column falls through
    ''' the Select and this handler never cancels its edit.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDPuntoAveria" : e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub

#End Region
  
End Class
