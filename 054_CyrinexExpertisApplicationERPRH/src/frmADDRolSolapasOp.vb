' Dialog for choosing a role from a table supplied by the caller; it closes with OK only when the
' role box has text, otherwise it warns and stays open.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

#End Region


Partial Public Class frmADDRolSolapasOp

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' The caller's table becomes the role list's data source.
    ''' </summary>
    Public WriteOnly Property Roles() As DataTable
        Set(ByVal Value As DataTable)
            Me.cbxIDGrupo.DataSource = Value
        End Set
    End Property

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Length(Me.cbxIDGrupo.Text) > 0 Then
            Me.DialogResult = DialogResult.OK
        Else
            ' DialogResult is left unchanged, so the dialog stays open.
            ExpertisApp.GenerateMessage("Debe introducir un Rol.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
End Class
