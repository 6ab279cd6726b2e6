''' <summary>
''' The card of a company, of a contact person or of an activity, opened from the icons of the
''' company screens' grids: the record's name as title and its main data, read through its
''' business object (Empresa, EmpresaPersona, EmpresaActividad).
''' </summary>
Public Class FrmFichaEmpresa

    Public Enum enumTipoFicha
        Empresa
        Contacto
        Actividad
    End Enum

    Private mTipoFicha As enumTipoFicha
    Private mIDEmpresa As String
    Private mIDPersona As Integer
    Private mIDActividad As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property TipoFicha() As enumTipoFicha
        Get
            Return mTipoFicha
        End Get
        Set(ByVal value As enumTipoFicha)
            mTipoFicha = value
        End Set
    End Property

    Public Property IDEmpresa() As String
        Get
            Return mIDEmpresa
        End Get
        Set(ByVal value As String)
            mIDEmpresa = value
        End Set
    End Property

    Public Property IDPersona() As Integer
        Get
            Return mIDPersona
        End Get
        Set(ByVal value As Integer)
            mIDPersona = value
        End Set
    End Property

    Public Property IDActividad() As Integer
        Get
            Return mIDActividad
        End Get
        Set(ByVal value As Integer)
            mIDActividad = value
        End Set
    End Property

    Private Sub FrmFichaEmpresa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case mTipoFicha
            Case enumTipoFicha.Empresa
                CargarEmpresa()
            Case enumTipoFicha.Contacto
                CargarContacto()
            Case enumTipoFicha.Actividad
                CargarActividad()
        End Select
    End Sub

    Private Sub CargarEmpresa()
        Me.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Ficha de Empresa")
        Dim dt As DataTable = New Cyrinex.Expertis.Business.CRM.Empresa().SelOnPrimaryKey(mIDEmpresa)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        lblTitulo.Text = dr("DescEmpresa") & String.Empty
        AñadirDato("Código", dr("IDEmpresa"))
        AñadirDato("Razón Social", dr("RazonSocial"))
        AñadirDato("C.I.F.", dr("CifCliente"))
        AñadirDato("Dirección", dr("Direccion"))
        AñadirDato("Población", Trim(dr("CodPostal") & " " & dr("Poblacion")))
        AñadirDato("Provincia", dr("Provincia"))
        AñadirDato("Teléfono", dr("Telefono1"))
        AñadirDato("Teléfono 2", dr("Telefono2"))
        AñadirDato("Fax", dr("Fax"))
        AñadirDato("E-mail", dr("Email"))
        AñadirDato("Web", dr("Web"))
    End Sub

    Private Sub CargarContacto()
        Me.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Ficha de Persona de Contacto")
        Dim dt As DataTable = New Cyrinex.Expertis.Business.CRM.EmpresaPersona().SelOnPrimaryKey(mIDPersona)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        lblTitulo.Text = Trim(Trim(dr("Nombre") & " " & dr("Apellido1")) & " " & dr("Apellido2"))
        AñadirDato("Empresa", DescripcionEmpresa(dr("IDEmpresa") & String.Empty))
        AñadirDato("Cargo", dr("IDCargo"))
        AñadirDato("Teléfono", dr("TelefonoDirecto"))
        AñadirDato("Móvil", dr("TelefonoMovil"))
        AñadirDato("Fax", dr("Fax"))
        AñadirDato("E-mail", dr("Email"))
        AñadirDato("Dirección", dr("Direccion"))
        AñadirDato("Población", Trim(dr("CodPostal") & " " & dr("Poblacion")))
        AñadirDato("Provincia", dr("Provincia"))
    End Sub

    Private Sub CargarActividad()
        Me.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Ficha de Actividad")
        Dim dt As DataTable = New Cyrinex.Expertis.Business.CRM.EmpresaActividad().SelOnPrimaryKey(mIDActividad)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        Dim tipo As String = dr("IDTipoActividad") & String.Empty
        If tipo.Length > 0 Then
            Dim dtTipo As DataTable = New Cyrinex.Expertis.Business.CRM.TipoActividad().SelOnPrimaryKey(tipo)
            If dtTipo.Rows.Count > 0 Then tipo = dtTipo.Rows(0)("DescTipoActividad") & String.Empty
        End If
        lblTitulo.Text = tipo
        AñadirDato("Actividad", dr("IDActividad"))
        AñadirDato("Empresa", DescripcionEmpresa(dr("IDEmpresa") & String.Empty))
        AñadirDato("Fecha", IIf(Length(dr("Fecha")) > 0, Format(dr("Fecha"), "d"), String.Empty))
        AñadirDato("Hora", dr("Hora"))
        AñadirDato("Situación", dr("IDSituacionActividad"))
        AñadirDato("Campaña", dr("IDCampaña"))
        AñadirDato("Producto", dr("IDProducto"))
        AñadirDato("Operario", dr("IDOperario"))
        AñadirDato("Texto", dr("Texto"))
    End Sub

    Private Function DescripcionEmpresa(ByVal IDEmpresa As String) As String
        If IDEmpresa.Length = 0 Then Return String.Empty
        Dim dt As DataTable = New Cyrinex.Expertis.Business.CRM.Empresa().SelOnPrimaryKey(IDEmpresa)
        If dt.Rows.Count = 0 Then Return IDEmpresa
        Return IDEmpresa & " - " & dt.Rows(0)("DescEmpresa")
    End Function

    ''' <summary>One line of the card: the caption and the value (a line without value is left out).</summary>
    Private Sub AñadirDato(ByVal titulo As String, ByVal valor As Object)
        Dim texto As String = valor & String.Empty
        If texto.Length = 0 Then Exit Sub
        Dim fila As Integer = tblDatos.RowCount
        tblDatos.RowCount = fila + 1
        tblDatos.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        tblDatos.Controls.Add(New System.Windows.Forms.Label() With {.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(titulo), .AutoSize = True, .Font = New Font(Me.Font, FontStyle.Bold), .Margin = New Padding(3, 4, 3, 4)}, 0, fila)
        tblDatos.Controls.Add(New System.Windows.Forms.Label() With {.Text = texto, .AutoSize = True, .MaximumSize = New Size(260, 0), .Margin = New Padding(3, 4, 3, 4)}, 1, fila)
    End Sub

End Class
