' Shows a dialog that gathers a number, description and date for a new Inmovilizado record. It
' saves the values as one new row through the Inmovilizado business object. The saved number is
' then exposed through IDNuevo. Accept closes the dialog with OK only after the fields pass
' validation and the save completes.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class frmNuevoInmov

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Stays Nothing until GrabarDatos finishes, so IDNuevo is Nothing after Cancel or failed
    ''' validation.
    ''' </summary>
    Public StrIDNuevo As String

    Public ReadOnly Property IDNuevo() As String
        Get
            Return StrIDNuevo
        End Get
    End Property

#Region "Metodos Envio"

    Private Function VerificarDatos() As Boolean

        ' The first failing check shows its message and returns, so each click reports at most one
        ' problem.
        If Length(TxtIdInmov.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Número de Inmovilizado es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(ClbFechaInmovilizado.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha inmovilizado es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    Private Sub GrabarDatos()
        Dim dtInmov As DataTable
        Dim inm As New Cyrinex.Expertis.Business.Negocio.Inmovilizado

        ' The field assignments below write into row 0 of the table AddNewForm returns.
        dtInmov = inm.AddNewForm()
        dtInmov.Rows(0).Item("IdInmovilizado") = Me.TxtIdInmov.Text
        dtInmov.Rows(0).Item("DescInmovilizado") = Me.TxtDescInmov.Text
        dtInmov.Rows(0).Item("FechaInmovilizado") = Me.ClbFechaInmovilizado.Value

        inm.Update(dtInmov)

        ' Set only after Update returns, so an exception during saving leaves IDNuevo unchanged.
        StrIDNuevo = Me.TxtIdInmov.Text

    End Sub

#End Region

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' When validation fails, DialogResult is left unset and the form stays open for
        ' correction.
        If VerificarDatos() Then
            GrabarDatos()
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

End Class
