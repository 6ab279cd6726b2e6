''' <summary>
''' The settings of the surveys to generate (RHEncuesta.GenerarEncuestas): their date, kind and
''' aim, how many, and whom they go to: one employee or several (from the employee file), the
''' participants of a training action (from the action), or a company and section. The caller
''' reads the controls once the dialog is accepted.
''' </summary>
Partial Public Class frmGeneraEncuesta

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        cbxFecha.Value = Date.Today
    End Sub

    ''' <summary>Several employees may be chosen (their codes separated by commas).</summary>
    Public WriteOnly Property EncuestaMasivaOperarios() As Boolean
        Set(ByVal value As Boolean)
            advIDOperario.Enabled = value
        End Set
    End Property

    ''' <summary>The surveys go to the employees chosen, not to a company and section.</summary>
    Public WriteOnly Property OcultarEmpresaSeccion() As Boolean
        Set(ByVal value As Boolean)
            lblEmpresa.Visible = Not value
            AdvIDEmpresa.Visible = Not value
            lblSeccion.Visible = Not value
            AdvIDSeccion.Visible = Not value
        End Set
    End Property

    Public WriteOnly Property EncuestasAGenerar() As Integer
        Set(ByVal value As Integer)
            txtNumEncuestas.Value = value
        End Set
    End Property

    Public WriteOnly Property IDOperario() As String
        Set(ByVal value As String)
            advIDOperario.Text = value
        End Set
    End Property

    ''' <summary>The training action whose participants get the surveys; it is not chosen here.</summary>
    Public WriteOnly Property AccionFormativa() As Integer
        Set(ByVal value As Integer)
            AdvIDAccion.Value = value
            AdvIDAccion.Enabled = False
            lblOperario.Visible = False
            advIDOperario.Visible = False
        End Set
    End Property

    ''' <summary>The survey's kind and date are needed; without them the dialog stays open.</summary>
    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Engine.Global.Length(AdvIDTipoEncuesta.Text) = 0 Then
            ExpertisApp.GenerateMessage("El tipo de encuesta es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        ElseIf Engine.Global.Length(cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La fecha es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
