' Dialog that collects activity data in one of two modes: adding activities (the default) or
' mass-modifying them. Setting ModificarActividades to True before showing the form switches to
' modify mode, which relabels the form and hides the segmentation panel. cmdAceptar_Click then
' reads the mode flag to decide whether the form may close with OK.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class frmADDActividades
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"
    ''' <summary>
    ''' True means add mode; only the ModificarActividades setter clears it.
    ''' </summary>
    Private ADDActividades As Boolean = True
#End Region

#Region "Propiedades"
    Public WriteOnly Property ModificarActividades() As Boolean
        Set(ByVal Value As Boolean)
            ' Assigning False does nothing, so the form cannot return to add mode.
            If Value = True Then
                Me.ADDActividades = False
                Me.lblMensaje.Text = "Se procederá a la modificación masiva de Actividades. Introduzca los datos que desea modificar:"
                Me.Text = "Modificación masiva de actividades"
                Me.pnlSegmentacion.Visible = False
                ' Each True assignment subtracts the panel height again.
                Me.Height = Me.Height - Me.pnlSegmentacion.Height
            End If
        End Set
    End Property
#End Region

#Region "Métodos de los Formularios"
    Private Sub AdvIDOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' Limits the operator search to records whose Vendedor flag is True.
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
    End Sub
    Private Sub AdvIDOperario_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDOperario.Validating
        If Length(Me.AdvIDOperario.Text) = 0 Then
            Me.ulDescOperario.Text = String.Empty
        End If
    End Sub
#End Region

#Region "Comportamiento del los Controles"
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Reset to None so the dialog stays open unless a branch below sets OK.
        Me.DialogResult = DialogResult.None

        If Me.ADDActividades Then
            ' All eight values must be non-empty; one blank field keeps the dialog open and shows
            ' a warning.
            If Length(Me.cbxIDCampaña.Value) > 0 And _
                Length(Me.cbxIDProducto.Value) > 0 And _
                Length(Me.cbxTipoActividad.Value) > 0 And _
                Length(Me.cbxIDSituacionActividad.Value) > 0 And _
                Length(Me.AdvIDOperario.Text) > 0 And _
                Length(Me.cbxFecha.Value) > 0 And _
                Length(Me.cbxHora.Value) > 0 And _
                Length(Me.txtTexto.Text) > 0 Then

                Me.DialogResult = DialogResult.OK

            Else
                ExpertisApp.GenerateMessage("Todos los datos son obligatorios.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' Modify mode accepts without validation, so fields may be left empty.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
#End Region

End Class
