Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    Partial Public Class frmSendMail

        ''' <summary>The caption of the subject (029 shows "Asunto Ejem:" when it mails several invoices).</summary>
        Public Property AsuntoTexto() As String
            Get
                Return lblAsunto.Text
            End Get
            Set(ByVal value As String)
                lblAsunto.Text = value
            End Set
        End Property

        ''' <summary>Whether the user types the subject; False when each mail gets a subject of its own and the field only shows an example.</summary>
        Public Property VerAsunto() As Boolean
            Get
                Return Not txtAsunto.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                txtAsunto.ReadOnly = Not value
            End Set
        End Property

        ''' <summary>The example subject the field shows when the user doesn't type it (VerAsunto False).</summary>
        Public Property AsuntoEjemplo() As String
            Get
                Return txtAsunto.Text
            End Get
            Set(ByVal value As String)
                txtAsunto.Text = value
            End Set
        End Property

    End Class

End Namespace
