''' <summary>
''' Asks how much of a planned job, task or work order to take off the planner: the chosen piece
''' (rbtDeleteItem) or all the pieces of its chain (rbtAllItems). The Delete* flags say which kind
''' it is asked for.
''' </summary>
Public Class frmConfigDeletePlanificacion

    Private mDeleteTrabajos As Boolean
    Private mDeleteTareas As Boolean
    Private mDeleteOrdenesTrabajo As Boolean

    Public Property DeleteTrabajos() As Boolean
        Get
            Return mDeleteTrabajos
        End Get
        Set(ByVal value As Boolean)
            mDeleteTrabajos = value
            If value Then Textos("el trabajo")
        End Set
    End Property

    Public Property DeleteTareas() As Boolean
        Get
            Return mDeleteTareas
        End Get
        Set(ByVal value As Boolean)
            mDeleteTareas = value
            If value Then Textos("la tarea")
        End Set
    End Property

    Public Property DeleteOrdenesTrabajo() As Boolean
        Get
            Return mDeleteOrdenesTrabajo
        End Get
        Set(ByVal value As Boolean)
            mDeleteOrdenesTrabajo = value
            If value Then Textos("la orden de trabajo")
        End Set
    End Property

    Private Sub Textos(ByVal queEs As String)
        Me.rbtDeleteItem.Text = "Borrar sólo este periodo de " & queEs
        Me.rbtAllItems.Text = "Borrar toda la planificación de " & queEs
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
