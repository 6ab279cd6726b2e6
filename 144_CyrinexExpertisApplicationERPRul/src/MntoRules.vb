' Manages the rules grid: a rule's key can't be changed once it is set, and clicking the
' restrictions column opens a restriction form for the current rule. Option Compare Text makes the
' column-key matches in both handlers case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoRules

#Region " Constructor de la clase "
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub
#End Region

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDRule"
                ' Editing is cancelled when a row is current (Row is -1 otherwise) and its IDRule
                ' already has a value, so the key can only be typed while it is still empty.
                e.Cancel = Grid.Row <> -1 AndAlso Length(Grid.Value(e.Column.Key)) > 0
        End Select
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Dim ha As Janus.Windows.GridEX.GridArea = Grid.HitTest()
            ' Only clicks on cells and row headers reach the column check; clicks anywhere else
            ' are ignored.
            If ha = Janus.Windows.GridEX.GridArea.Cell Or ha = Janus.Windows.GridEX.GridArea.RowHeader Then
                Dim column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    Select Case column.Key
                        Case "AbrirPermisos"
                            Dim Form As New frmMntoRulesRestriction
                            ' The window title follows the current row's Allow flag: True gives
                            ' the allowed-groups title, False the not-allowed one.
                            If Grid.Value("Allow") Then
                                Form.Text = ExpertisApp.Traslate("Grupos Permitidos")
                            Else
                                Form.Text = ExpertisApp.Traslate("Grupos no Permitidos")
                            End If
                            ' The current row's IDRule is passed so the form opens that rule's
                            ' restrictions.
                            Form.AbrirRestricciones(Grid.Value("IDRule"))
                    End Select
                End If
            End If
        End With
    End Sub
End Class
