Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class MntoAptitud

#Region " CÓDIGO AUTOGENERADO "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Cancels editing of the code cell when the current row is a saved one (not the new-record
    ''' row, -1) and the code already holds a value. Other cells and rows stay editable.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key.ToUpper
                Case "IDAptitud".ToUpper
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub MntoAptitud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    ''' <summary>
    ''' The ExecuteActions command is hidden on this grid's toolbar.
    ''' </summary>
    Private Sub LoadConfigToolbar()
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
End Class
