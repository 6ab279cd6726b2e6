' Sets up the sanctions grid. At runtime, loading fills the Tipo column's value list from
' enumRHTipoSancion and hides the ExecuteActions toolbar command. Editing IdSancion is blocked
' once it holds a value, and each time the grid gets focus, Tipo's default is set to Retraso.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoSanciones

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MntoSanciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where the enum list and toolbar command are not loaded.
        If Not Me.DesignMode Then
            '-- Inicio cargarEnumTipoSancion
            LoadEnumTipoSancion()
            '-- Fin cargarEnumTipoSancion
            '-- Inicio ConfigurarMenu
            LoadConfigToolbar()
        End If
    End Sub

    Private Sub LoadEnumTipoSancion()

        EnumData.PopulateValueList("enumRHTipoSancion", Me.Grid.Columns("Tipo"))
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' Edit is cancelled only when the row index is not -1 and the cell already has a
                ' value, so an empty IdSancion stays editable.
                Case "IdSancion"
                    ' Autoincrement. El campo no es modificable
                    e.Cancel = (.Row <> -1 _
                               And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub


    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        ' Reapplied on every focus, replacing any other default set on the column meanwhile.
        Me.Grid.Columns("Tipo").DefaultValue = Business.BusinessEnum.enumRHTipoSancion.Retraso
    End Sub

End Class
