Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    ''' <summary>
    ''' The journal's export dialog (CIDiarioContBase's export action): the year and the company
    ''' (database) the marked entries go to, and whether what was exported before for them is
    ''' deleted first.
    ''' </summary>
    Public Class FrmEmpresaExportacion

        Public Property Ejercicio() As String
            Get
                Return Me.txtEjercicio.Text
            End Get
            Set(ByVal value As String)
                Me.txtEjercicio.Text = value
            End Set
        End Property

        Public Property Empresa() As String
            Get
                Return Me.txtEmpresa.Text
            End Get
            Set(ByVal value As String)
                Me.txtEmpresa.Text = value
            End Set
        End Property

        Public Property Borrar() As Boolean
            Get
                Return Me.chkBorrar.Checked
            End Get
            Set(ByVal value As Boolean)
                Me.chkBorrar.Checked = value
            End Set
        End Property

        Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
            If Length(Me.Ejercicio) = 0 OrElse Length(Me.Empresa) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y la Empresa.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub

    End Class
End Namespace
