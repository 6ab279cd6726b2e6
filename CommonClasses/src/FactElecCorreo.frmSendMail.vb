Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    ''' <summary>
    ''' Asks for the mail to send: its addresses (Para, with copies ParaCC and ParaCCO), subject,
    ''' text, the file its text is taken from (FicheroMensaje) and the file to attach (Adjunto).
    ''' The caller fills what it proposes and chooses what is shown (VerPara, VerAdjunto,
    ''' VerFichero) and whether the addresses may be changed (EditarPara); OK confirms.
    ''' </summary>
    Public Class frmSendMail

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        Public Property Para() As String
            Get
                Return txtPara.Text
            End Get
            Set(ByVal value As String)
                txtPara.Text = value
            End Set
        End Property

        Public Property ParaCC() As String
            Get
                Return txtParaCC.Text
            End Get
            Set(ByVal value As String)
                txtParaCC.Text = value
            End Set
        End Property

        Public Property ParaCCO() As String
            Get
                Return txtParaCCO.Text
            End Get
            Set(ByVal value As String)
                txtParaCCO.Text = value
            End Set
        End Property

        Public Property Asunto() As String
            Get
                Return txtAsunto.Text
            End Get
            Set(ByVal value As String)
                txtAsunto.Text = value
            End Set
        End Property

        Public Property Mensaje() As String
            Get
                Return txtMensaje.Text
            End Get
            Set(ByVal value As String)
                txtMensaje.Text = value
            End Set
        End Property

        Public Property FicheroMensaje() As String
            Get
                Return txtFicheroMensaje.Text
            End Get
            Set(ByVal value As String)
                txtFicheroMensaje.Text = value
            End Set
        End Property

        Public Property Adjunto() As String
            Get
                Return txtAdjunto.Text
            End Get
            Set(ByVal value As String)
                txtAdjunto.Text = value
            End Set
        End Property

        ''' <summary>Whether the addresses (Para, CC, CCO) are shown; a batch to each record's own address hides them.</summary>
        Public Property VerPara() As Boolean
            Get
                Return txtPara.Visible
            End Get
            Set(ByVal value As Boolean)
                For Each c As Control In New Control() {lblPara, txtPara, lblParaCC, txtParaCC, lblParaCCO, txtParaCCO}
                    c.Visible = value
                Next
            End Set
        End Property

        ''' <summary>Whether the addresses may be changed.</summary>
        Public Property EditarPara() As Boolean
            Get
                Return Not txtPara.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                For Each t As Cyrinex.Expertis.Engine.UI.TextBox In New Cyrinex.Expertis.Engine.UI.TextBox() {txtPara, txtParaCC, txtParaCCO}
                    t.ReadOnly = Not value
                Next
            End Set
        End Property

        Public Property VerAdjunto() As Boolean
            Get
                Return txtAdjunto.Visible
            End Get
            Set(ByVal value As Boolean)
                lblAdjunto.Visible = value
                txtAdjunto.Visible = value
                btnAdjunto.Visible = value
            End Set
        End Property

        Public Property VerFichero() As Boolean
            Get
                Return txtFicheroMensaje.Visible
            End Get
            Set(ByVal value As Boolean)
                lblFicheroMensaje.Visible = value
                txtFicheroMensaje.Visible = value
                btnFicheroMensaje.Visible = value
            End Set
        End Property

        Private Sub btnFicheroMensaje_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFicheroMensaje.Click
            dlgFichero.FileName = txtFicheroMensaje.Text
            If dlgFichero.ShowDialog(Me) = DialogResult.OK Then txtFicheroMensaje.Text = dlgFichero.FileName
        End Sub

        Private Sub btnAdjunto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdjunto.Click
            dlgFichero.FileName = txtAdjunto.Text
            If dlgFichero.ShowDialog(Me) = DialogResult.OK Then txtAdjunto.Text = dlgFichero.FileName
        End Sub

    End Class

End Namespace
