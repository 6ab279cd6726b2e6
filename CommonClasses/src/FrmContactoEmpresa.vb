''' <summary>
''' Shows a contact person (its name, phones, fax and e-mail) of a company or of a client: set
''' IDPersona, then AbrirContacto with the entity that keeps the person (EmpresaPersona keyed by
''' IDPersona, ClientePersonaContacto keyed by IDPersonaContacto).
''' </summary>
Public Class FrmContactoEmpresa

    Private mIDPersona As Object

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property IDPersona() As Object
        Get
            Return mIDPersona
        End Get
        Set(ByVal value As Object)
            mIDPersona = value
        End Set
    End Property

    ''' <summary>The person of the entity given, shown over the owner; a person not found is said so.</summary>
    Public Sub AbrirContacto(ByVal entidad As String, ByVal owner As IWin32Window)
        Dim dt As DataTable = BusinessHelper.CreateBusinessObject(entidad).SelOnPrimaryKey(mIDPersona)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No existe la persona de contacto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim r As DataRow = dt.Rows(0)
        Dim nombre As String = Valor(r, "Nombre")
        For Each apellido As String In New String() {"Apellido1", "Apellido2"}
            If Valor(r, apellido).Length > 0 Then nombre &= " " & Valor(r, apellido)
        Next
        lblNombreValor.Text = nombre
        lblTelefonoValor.Text = If(Valor(r, "Telefono1").Length > 0, Valor(r, "Telefono1"), Valor(r, "TelefonoDirecto"))
        lblMovilValor.Text = If(Valor(r, "Telefono2").Length > 0, Valor(r, "Telefono2"), Valor(r, "TelefonoMovil"))
        lblFaxValor.Text = Valor(r, "Fax")
        lblEmailValor.Text = Valor(r, "Email")
        Me.ShowDialog(owner)
    End Sub

    Private Shared Function Valor(ByVal r As DataRow, ByVal campo As String) As String
        If Not r.Table.Columns.Contains(campo) OrElse r.IsNull(campo) Then Return String.Empty
        Return CStr(r(campo))
    End Function

    Private Sub btnCerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCerrar.Click
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
