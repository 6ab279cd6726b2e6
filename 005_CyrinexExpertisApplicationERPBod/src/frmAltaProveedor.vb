''' <summary>
''' A grower's new supplier (BdgCartillista's "Crear proveedor"): its code (empty: numbered by the counter
''' given, else by the suppliers' default one), name and data, which 064's BdgCartillista.CrearProveedor writes.
''' </summary>
Public Class frmAltaProveedor
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private ReadOnly mCampos As New Dictionary(Of String, System.Windows.Forms.TextBox)
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Dim y As Integer = 12
        For Each c As String() In New String()() {New String() {"IDProveedor", "Proveedor"}, New String() {"IDContador", "Contador"},
                New String() {"DescProveedor", "Descripción"}, New String() {"RazonSocial", "Razón Social"}, New String() {"Cif", "CIF"},
                New String() {"IDGrupoProveedor", "Grupo"}, New String() {"IDCNAE", "CNAE"}, New String() {"IDCentroGestion", "Centro Gestión"},
                New String() {"Direccion", "Dirección"}, New String() {"CodPostal", "Cód. Postal"}, New String() {"Poblacion", "Población"},
                New String() {"Provincia", "Provincia"}, New String() {"IDPais", "País"}, New String() {"IdZona", "Zona"},
                New String() {"Telefono1", "Teléfono"}, New String() {"Email", "Email"}}
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = c(1), .Location = New Point(12, y + 3), .Size = New Size(100, 16)})
            Dim t As New System.Windows.Forms.TextBox With {.Name = "txt" & c(0), .Location = New Point(115, y), .Size = New Size(260, 21)}
            Me.Controls.Add(t)
            mCampos.Add(c(0), t)
            y += 26
        Next
        cmdAceptar = New System.Windows.Forms.Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(219, y + 8)}
        cmdCancelar = New System.Windows.Forms.Button With {.Name = "cmdCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(300, y + 8)}
        Me.Controls.AddRange(New Control() {cmdAceptar, cmdCancelar})
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.ClientSize = New Size(390, y + 42)
        Me.Name = "frmAltaProveedor"
        Me.Text = "Crear Proveedor"
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Function Campo(ByVal nombre As String) As String
        Return mCampos(nombre).Text.Trim
    End Function

    Public Property DescProveedor() As String
        Get
            Return Campo("DescProveedor")
        End Get
        Set(ByVal value As String)
            mCampos("DescProveedor").Text = value
        End Set
    End Property
    Public ReadOnly Property IDProveedor() As String
        Get
            Return Campo("IDProveedor")
        End Get
    End Property
    Public ReadOnly Property IDContador() As String
        Get
            Return Campo("IDContador")
        End Get
    End Property
    Public ReadOnly Property Cif() As String
        Get
            Return Campo("Cif")
        End Get
    End Property
    Public ReadOnly Property IDGrupoProveedor() As String
        Get
            Return Campo("IDGrupoProveedor")
        End Get
    End Property
    Public ReadOnly Property IDCNAE() As String
        Get
            Return Campo("IDCNAE")
        End Get
    End Property
    Public ReadOnly Property FechaAlta() As Date
        Get
            Return Today
        End Get
    End Property
    Public ReadOnly Property IDCentroGestion() As String
        Get
            Return Campo("IDCentroGestion")
        End Get
    End Property
    Public ReadOnly Property RazonSocial() As String
        Get
            Return Campo("RazonSocial")
        End Get
    End Property
    Public ReadOnly Property Direccion() As String
        Get
            Return Campo("Direccion")
        End Get
    End Property
    Public ReadOnly Property CodPostal() As String
        Get
            Return Campo("CodPostal")
        End Get
    End Property
    Public ReadOnly Property Poblacion() As String
        Get
            Return Campo("Poblacion")
        End Get
    End Property
    Public ReadOnly Property Provincia() As String
        Get
            Return Campo("Provincia")
        End Get
    End Property
    Public ReadOnly Property IDPais() As String
        Get
            Return Campo("IDPais")
        End Get
    End Property
    Public ReadOnly Property IdZona() As String
        Get
            Return Campo("IdZona")
        End Get
    End Property
    Public ReadOnly Property Telefono1() As String
        Get
            Return Campo("Telefono1")
        End Get
    End Property
    Public ReadOnly Property Email() As String
        Get
            Return Campo("Email")
        End Get
    End Property

    ''' <summary>A supplier needs a name (077's Proveedor asks it too); the dialog stays open without one.</summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(DescProveedor) = 0 Then
            ExpertisApp.GenerateMessage("La Razón Social es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
