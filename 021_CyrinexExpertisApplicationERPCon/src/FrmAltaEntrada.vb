''' <summary>
''' Dialog of the dedication query (CIDedicacion, action "Alta nueva entrada"): a clock record typed by
''' hand for an operator, a day and a time, as an entry or an exit, with an optional reason of absence.
''' Aceptar saves it through ControlPresencia (its validations: operator and reason exist, the time is
''' put on the record's day) and closes with OK; an error is shown and the dialog stays open.
''' </summary>
Public Class FrmAltaEntrada

    Private Sub FrmAltaEntrada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.cbxFecha.Value = Today.Date
            Me.cbxHora.Value = Date.Now
            Me.chkEntrada.Checked = True
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(Me.advIDOperario.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar un operario.")
        ElseIf Length(Me.cbxFecha.Value) = 0 OrElse Length(Me.cbxHora.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar la fecha y la hora.")
        Else
            Try
                Me.GuardarEntrada()
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' One record of tbControlPresencia: Fecha is the day chosen, Hora the time chosen on that day.
    ''' </summary>
    Private Sub GuardarEntrada()
        Dim bo As New Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia
        Dim dt As DataTable = bo.AddNewForm
        Dim dr As DataRow = dt.Rows(0)
        dr("IDOperario") = Me.advIDOperario.Value
        dr("Fecha") = CDate(Me.cbxFecha.Value).Date
        dr("Hora") = CDate(Me.cbxHora.Value)
        dr("Entrada") = Me.chkEntrada.Checked
        If Length(Me.advMotivoAusencia.Value) > 0 Then dr("MotivoAusencia") = Me.advMotivoAusencia.Value
        bo.Update(dt)
    End Sub

End Class
