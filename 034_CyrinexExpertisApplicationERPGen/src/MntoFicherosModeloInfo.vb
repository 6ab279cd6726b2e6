' Grid maintenance form that can be tied to one model. If its Params is a Hashtable with an
' "IDModelo" key, that model is stored, the grid is filtered to it, and it becomes the default for
' new rows. LoadParams runs on load, and LoadDefaultValues runs each time the grid gets focus.
' Cell editing locks IDModelo when a model is fixed, and opens a program picker for Formulario.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine

Public Class MntoFicherosModeloInfo
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto
    Protected mIDModelo As String

    ''' <summary>
    ''' The designer never runs LoadParams, so Params is only read at run time.
    ''' </summary>
    Protected Overridable Sub MntoFicherosModeloInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            LoadParams()
        End If
    End Sub

    Protected Overridable Sub LoadParams()
        ' If Params is missing or not a Hashtable, mIDModelo stays empty, so the grid is
        ' unfiltered and IDModelo stays an editable drop-down.
        If (Not Me.Params Is Nothing AndAlso TypeOf (Me.Params) Is Hashtable) Then
            Dim aParam As Hashtable = CType(Me.Params, Hashtable)
            If aParam.ContainsKey("IDModelo") Then
                Me.mIDModelo = aParam("IDModelo")

                'Filtro predefinido
                Me.FilterCriteria = New StringFilterItem("IDModelo", Me.mIDModelo)
            End If
        End If
    End Sub

    Protected Overridable Sub LoadDefaultValues()
        ' Resetting to DBNull first means an empty mIDModelo leaves no default behind.
        Me.Grid.Columns("IDModelo").DefaultValue = DBNull.Value
        If Length(Me.mIDModelo) > 0 Then
            Me.Grid.Columns("IDModelo").DefaultValue = Me.mIDModelo
        End If

    End Sub

    Protected Overridable Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        LoadDefaultValues()
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim frmSelecPrograma As frmSelecProgram
        Select Case e.Column.Key
            Case "IDModelo"
                ' A fixed model cancels the edit and hides the button, so every row keeps the
                ' filtered model.
                If Length(Me.mIDModelo) > 0 Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                End If

            Case "Formulario"
                frmSelecPrograma = New frmSelecProgram
                ' Only non-empty picker values overwrite Formulario or Descripcion; a cancelled
                ' dialog changes nothing, and the dialog is disposed either way.
                If frmSelecPrograma.ShowDialog() = DialogResult.OK Then
                    If Length(frmSelecPrograma.AliasPrograma) > 0 Then Me.Grid.Value("Formulario") = frmSelecPrograma.AliasPrograma
                    If Length(frmSelecPrograma.Descripcion) > 0 Then Me.Grid.Value("Descripcion") = frmSelecPrograma.Descripcion
                End If
                frmSelecPrograma.Dispose()

        End Select
    End Sub
End Class
