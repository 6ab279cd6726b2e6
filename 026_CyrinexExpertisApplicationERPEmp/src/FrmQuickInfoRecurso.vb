Option Compare Text
Public Class FrmQuickInfoRecurso

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Child controls raise their own MouseMove, so each must be listed; Hide keeps the instance
    ''' reusable.
    ''' </summary>
    Private Sub FrmQuickInfoRecurso_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, PrgOcupacion.MouseMove, LblOcupacion.MouseMove, PnlOcupacion.MouseMove, GrdHorarios.MouseMove
        Me.Hide()
    End Sub
End Class
