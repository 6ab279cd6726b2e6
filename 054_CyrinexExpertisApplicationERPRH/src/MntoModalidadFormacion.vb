Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class MntoModalidadFormacion

#Region " CÓDIGO AUTOGENERADO "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub MntoRHPrueba_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    ''' <summary>
    ''' The ExecuteActions command is hidden on this grid's toolbar.
    ''' </summary>
    Private Sub LoadConfigToolbar()
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Cancels editing of the modality code when the current row is a saved one (not the new-record
    ''' row, -1) and the code already holds a value. Other cells and rows stay editable.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key.ToUpper
                Case "IDMODALIDAD".ToUpper
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub
End Class
