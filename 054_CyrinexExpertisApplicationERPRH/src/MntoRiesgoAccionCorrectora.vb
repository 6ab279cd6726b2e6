Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class MntoRiesgoAccionCorrectora
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Eventos"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            ' Option Compare Text makes this key match case-insensitively.
            Select Case e.Column.Key
                Case "IdAccion"
                    ' Editing of the code is cancelled only when the row index is not -1 and the
                    ' cell already holds a code. Not binds looser than the comparisons, so it
                    ' negates only Row = -1. Row -1 and empty codes stay editable.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    'Sub Load ************************************************************************************
    '
    'Description: Carga de la forma y de los datos
    '
    'Parameters:
    '           sender : Objeto que produce el evento
    '           e      : Argumentos del evento
    '
    'Returns:
    '           Nada
    '
    '**********************************************************************************************
    Private Sub MntoRiesgoAccionCorrectora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadConfigToolbar()
    End Sub

#End Region

#Region "Metodos"

    'Sub LoadConfigToolbar************************************************************************
    ' 
    'Description: Se visualiza o no el boton y las opciones que contengan la propiedad 
    '             ActionType puesta a true
    'Parameters:
    '             Nada
    '
    'Returns:
    '             Nada
    '**********************************************************************************************
    Private Sub LoadConfigToolbar()
        With Me.Toolbar
            ' ExecuteActions is hidden on every load of this screen.
            .Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        End With
    End Sub

#End Region


End Class
