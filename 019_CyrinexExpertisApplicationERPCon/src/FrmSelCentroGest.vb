' Runs the opening step of a point-of-sale till session, where the user picks the till, management
' centre and seller and enters the opening cash balance. On Load, the centre comes from the user's
' assignment, and then the till's own centre link can replace it. The form then looks for today's
' still-open session for that till, which sets the balance or falls back to a configured default.
' An on-screen numpad routes digits through the FocusedControl key, and CheckData fills the centre
' and seller tables that SaveData later reads. SaveData creates or updates the session row and
' publishes the results through read-only properties before the form closes with OK.
Option Compare Text
Imports System.Drawing
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports System.IO
Public Class FrmSelCentroGest
    Inherits System.Windows.Forms.Form

    ''' <summary>DtTPVCajas DataTable con las Cajas.</summary>
    Public MDtCaja As DataTable
    Private IDCentroGestion As String
    Private MDescCentroGestion As String
    Private MRutaLogoTicket As String
    Private IDVendedor As String
    Private MDescVendedor As String
    ''<remarks>Id del Usuario conectado al TPV</remarks>
    Private IDUsuario As String
    ''<remarks> Máquina / TPV a la que se está conectado con el usuario en cuestión</remarks>
    Private IDMaquina As String
    ''<remarks>Logo que se imprimirá en el ticket y aparecerá en el TPV principal</remarks>
    Private MLogo As Byte()
    ''' <summary>
    ''' Takes the ID column of the session row that SaveData writes.
    ''' </summary>
    Private MIDCierre As Integer
    ''' <summary>
    ''' Routing key for numpad presses: "Saldo", "SaldoText", "CentroGestion" or "Vendedor". The
    ''' GotFocus handlers set it. With Option Compare Text the comparisons ignore case.
    ''' </summary>
    Protected FocusedControl As String
    ''' <summary>
    ''' Result of the last centre lookup by the typed code; SaveData reads its first row, so
    ''' CheckData must have filled it.
    ''' </summary>
    Protected MDtCentroGest As New DataTable
    ''' <summary>
    ''' Result of the last seller lookup; like the centre table, SaveData depends on CheckData
    ''' having filled it.
    ''' </summary>
    Protected MDtVendedor As New DataTable

    ''' <summary>
    ''' A caller can preset this, but LoadForm and LoadCaja may overwrite it during Load.
    ''' </summary>
    Public Property CentroGestion() As String
        Get
            Return IDCentroGestion
        End Get
        Set(ByVal value As String)
            IDCentroGestion = value
        End Set
    End Property

    Public ReadOnly Property DescCentroGestion() As String
        Get
            Return MDescCentroGestion
        End Get
    End Property

    Public ReadOnly Property RutaLogoTicket() As String
        Get
            Return MRutaLogoTicket
        End Get
    End Property

    Public ReadOnly Property Vendedor() As String
        Get
            Return IDVendedor
        End Get
    End Property

    Public ReadOnly Property DescVendedor() As String
        Get
            Return MDescVendedor
        End Get
    End Property

    Public Property Usuario() As String
        Get
            Return IDUsuario
        End Get
        Set(ByVal Value As String)
            IDUsuario = Value
        End Set
    End Property

    ''' <summary>
    ''' When preset before Load, LoadCaja uses this value as the till id instead of the computer
    ''' name.
    ''' </summary>
    Public Property Maquina() As String
        Get
            Return IDMaquina
        End Get
        Set(ByVal Value As String)
            IDMaquina = Value
        End Set
    End Property

    Public ReadOnly Property Logo() As Byte()
        Get
            Return MLogo
        End Get
    End Property

    Public ReadOnly Property IDCierre() As Integer
        Get
            Return MIDCierre
        End Get
    End Property


#Region "Form Loading"
    ''' <summary>
    ''' Carga del Formulario para buscar el caja y el centro de gestión
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadForm()
        Dim DtUsuarios As DataTable
        ' Takes the first centre assigned to the connected user, if any.
        DtUsuarios = New Negocio.UsuarioCentroGestion().Filter(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))
        ' Length is used as a condition here, so any non-zero length counts as true.
        If Not IsNothing(DtUsuarios) AndAlso DtUsuarios.Rows.Count > 0 AndAlso Length(DtUsuarios.Rows(0)("IDCentroGestion")) Then
            IDCentroGestion = DtUsuarios.Rows(0)("IDCentroGestion")
        End If
        ' A preassigned centre is locked by disabling both the text box and its lookup button.
        ' LoadCaja runs afterwards and can still replace the text from the till link.
        If Length(Me.IDCentroGestion) > 0 Then
            Me.TxtCentroGest.Enabled = False
            Me.BtnCentroGest.Enabled = False
            Me.TxtCentroGest.Text = Me.IDCentroGestion
            Me.TxtCentroGest.Focus()
        Else
            Me.TxtCentroGest.Focus()
        End If
        ' Sets a fixed box that ConfigureLogo scales the logo into. Load runs before Activated, so
        ' the size is in place first.
        Me.PicLogo.Size = New Size(511, 116)
    End Sub

    Private Sub LoadCaja()
        ' The preset machine id wins over the computer name as the till identifier.
        If Length(IDMaquina) > 0 Then
            TxtCaja.Text = IDMaquina
        Else
            TxtCaja.Text = ExpertisApp.ComputerName
        End If
        ' Looks up the till-to-centre link. When it is found, it overrides the centre and the
        ' machine id, so the till's configuration takes precedence over the user's assignment.
        Dim DtTPV As DataTable = New TPV.PCCentroGestion().Filter(New FilterItem("IDTPV", FilterOperator.Equal, TxtCaja.Text))
        If DtTPV IsNot Nothing AndAlso DtTPV.Rows.Count > 0 Then
            Me.TxtCentroGest.Text = DtTPV.Rows(0)("IDCentroGestion")
            Me.IDCentroGestion = DtTPV.Rows(0)("IDCentroGestion")
            IDMaquina = DtTPV.Rows(0)("IDTPV")
        End If
    End Sub

    Private Sub LoadTPVCaja()
        ' An open session means the same till, today's date and no closing time (HoraHasta is
        ' null).
        Dim Filtro As New Filter
        Filtro.Add("IDTPV", FilterOperator.Equal, TxtCaja.Text)
        Filtro.Add("Fecha", FilterOperator.Equal, Today.Date, FilterType.DateType)
        Filtro.Add(New IsNullFilterItem("HoraHasta", True))

        MDtCaja = New TPV.TPVCaja().Filter(Filtro)

    End Sub

#End Region

#Region "Private funciones"

    ''' <summary>
    ''' Reusing an open session locks its balance so it can't be changed. Otherwise the default
    ''' comes from the general parameters and stays editable.
    ''' </summary>
    Protected Overridable Sub LoadSaldoInicial()
        If MDtCaja IsNot Nothing AndAlso MDtCaja.Rows.Count > 0 Then
            NtbSaldoInicial.Value = MDtCaja.Rows(0)("SaldoInicial")
            NtbSaldoInicial.Enabled = False
        Else
            NtbSaldoInicial.Value = New Business.General.Parametro().CajaInicial()
        End If
    End Sub

    Protected Overridable Sub LoadDtCentroGest()
        ' Re-queried on each validation with whatever code is typed now; the selected columns are
        ' the ones SaveData reads.
        MDtCentroGest = New Negocio.CentroGestion().Filter(New FilterItem("IDCentroGestion", FilterOperator.Equal, TxtCentroGest.Text), "", "IDCentroGestion, DescCentroGestion, RutaLogoTicket")
    End Sub

    Protected Overridable Sub LoadDtVendedor()
        Dim filtro As New Filter
        ' Only operators flagged as point-of-sale sellers (VendedorTPV = 1) count, matching the
        ' filter used by the seller lookup dialog.
        filtro.Add("IDOperario", FilterOperator.Equal, TxtVendedor.Text)
        filtro.Add("VendedorTPV", FilterOperator.Equal, 1)
        MDtVendedor = New Business.General.Operario().Filter(filtro, "", "IDOperario, DescOperario")
    End Sub

    Private Sub LoadFocus()
        ' Each empty field takes focus in turn, so the last empty one wins. For example, with both
        ' the centre and the seller empty, focus ends on TxtVendedor.
        If Length(TxtCaja.Text) = 0 Then
            TxtCaja.Focus()
        End If
        If Length(NtbSaldoInicial.Value) = 0 Then
            NtbSaldoInicial.Focus()
        End If
        If Length(TxtCentroGest.Text) = 0 Then
            TxtCentroGest.Focus()
        End If
        If Length(TxtVendedor.Text) = 0 Then
            TxtVendedor.Focus()
        End If
    End Sub

    Private Sub LoadFonts()
        ' One font instance is shared by every field. The heights are then fixed at 34, and each
        ' lookup button is matched to its text box.
        Dim F As New Font("Verdana", 16)
        Me.TxtCaja.Font = F
        Me.NtbSaldoInicial.Font = F
        Me.NtbSaldoInicial.Height = 34
        Me.TxtSaldo.Font = F
        Me.TxtCentroGest.Font = F
        Me.TxtCentroGest.Height = 34
        Me.BtnCentroGest.Height = Me.TxtCentroGest.Height
        Me.TxtVendedor.Font = F
        Me.TxtVendedor.Height = 34
        Me.BtnVendedor.Height = Me.TxtVendedor.Height
    End Sub

    Protected Overridable Sub ValidateData()
        ' Setting DialogResult on a modal form closes it and hands OK to the caller, which then
        ' reads the public properties.
        If CheckData() Then
            SaveData()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: balance, centre, seller. The first failure shows a message, focuses
    ''' that field and returns False. An empty or zero balance is rejected.
    ''' </summary>
    Protected Overridable Function CheckData() As Boolean
        If Length(NtbSaldoInicial.Value) = 0 OrElse CDbl(NtbSaldoInicial.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe insertar un Saldo inicial de Caja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            NtbSaldoInicial.Focus()
            Return False
        Else
            ' Filling MDtCentroGest here is a required side effect, because SaveData reads its
            ' first row without checking it.
            Me.LoadDtCentroGest()

            If MDtCentroGest Is Nothing OrElse MDtCentroGest.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("El centro de gestión seleccionado no existe en el listado de centros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtCentroGest.Focus()
                Return False
            Else
                ' The seller table is filled only after the centre passes, so a True result
                ' guarantees both tables have a row.
                LoadDtVendedor()
                If Me.MDtVendedor Is Nothing OrElse Me.MDtVendedor.Rows.Count = 0 Then
                    ExpertisApp.GenerateMessage("El vendedor seleccionado no existe en el listado de vendedores.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    TxtVendedor.Focus()
                    Return False
                End If
                Return True
            End If
        End If
    End Function

    Private Sub SaveData()
        ''Datos del Centro de Gestion
        Me.IDCentroGestion = Me.TxtCentroGest.Text
        MDescCentroGestion = MDtCentroGest.Rows(0)("DescCentroGestion")
        ' Nz turns a missing logo path into an empty string.
        MRutaLogoTicket = Nz(MDtCentroGest.Rows(0)("RutaLogoTicket"), String.Empty)
        ''Datos del Vendedor
        Me.IDVendedor = Me.TxtVendedor.Text
        Me.MDescVendedor = Me.MDtVendedor.Rows(0)("DescOperario")
        ''Datos de la Caja
        Me.IDMaquina = Me.TxtCaja.Text
        Dim BECaja As New TPV.TPVCaja
        ' With no open session for today, a new row is built with the till, balance, today's date,
        ' the opening time and the seller. An existing session only gets its balance updated.
        If MDtCaja Is Nothing OrElse MDtCaja.Rows.Count = 0 Then
            MDtCaja = BECaja.AddNewForm
            MDtCaja.Rows(0)("IDTPV") = TxtCaja.Text
            MDtCaja.Rows(0)("SaldoInicial") = CDbl(Me.NtbSaldoInicial.Value)
            MDtCaja.Rows(0)("Fecha") = Today.Date
            MDtCaja.Rows(0)("HoraDesde") = DateTime.Now
            MDtCaja.Rows(0)("IDVendedorTPV") = Me.TxtVendedor.Text
        Else
            MDtCaja.Rows(0)("SaldoInicial") = CDbl(Me.NtbSaldoInicial.Value)
        End If
        MIDCierre = MDtCaja.Rows(0)("ID")
        BECaja.Update(MDtCaja)
    End Sub

    Protected Overridable Sub ConfigureLogo()
        ' Skipped in the designer and while the picture box has no drawable area.
        If Me.DesignMode Then Exit Sub
        If Me.PicLogo.ClientSize.Width <= 0 OrElse Me.PicLogo.ClientSize.Height <= 0 Then Exit Sub

        Dim dtConfig As DataTable
        'Configuración de la foto de la cabecera
        dtConfig = New Business.Negocio.DatosEmpresa().Filter("Logo", "", "")
        If Length(dtConfig.Rows(0)("Logo")) > 0 Then
            MLogo = dtConfig.Rows(0)("Logo")
        End If

        If Length(Me.TxtCentroGest.Text) > 0 Then
            Dim filtroFoto As New Filter
            filtroFoto.Add(New StringFilterItem("Entidad", "CentroGestion"))
            filtroFoto.Add(New StringFilterItem("Clave", Me.TxtCentroGest.Text))
            filtroFoto.Add(New BooleanFilterItem("Predeterminado", True))
            Dim dtFotoCentro As DataTable = New Business.General.EntidadFoto().Filter(filtroFoto)
            If dtFotoCentro.Rows.Count > 0 AndAlso Length(dtFotoCentro.Rows(0)("Foto")) > 0 Then
                MLogo = dtFotoCentro.Rows(0)("Foto")
            End If
        End If

        ' Shrinks the image to fit inside PicLogo and keeps the aspect ratio. Integer assignment
        ' rounds the Double quotients. For example, 1000x400 in 511x116 becomes a width of 511 and
        ' a height of 204, then a height of 116 and a width of 291.
        If Not MLogo Is Nothing Then
            Dim ms As New MemoryStream(MLogo)
            Dim img As Image = Image.FromStream(ms)
            Dim w, h, iw, ih As Integer
            iw = img.Width
            ih = img.Height

            If iw > Me.PicLogo.Width Then
                w = Me.PicLogo.Width
                ih = ih * (w / iw)
            Else
                w = iw
            End If

            If ih > Me.PicLogo.Height Then
                h = PicLogo.Height
                w = w * (h / ih)
            Else
                h = ih
            End If

            Dim Bm As New Bitmap(w, h)
            With Graphics.FromImage(Bm)
                .DrawImage(img, 0, 0, w, h)
                .Dispose()
            End With
            img.Dispose()
            ms.Dispose()
            ' The previous image is disposed only after the new bitmap is assigned, so the control
            ' never shows a disposed image. This also releases the old bitmap each time Activated
            ' runs.
            Dim OldImage As Image = Me.PicLogo.Image
            Me.PicLogo.Image = Bm
            If OldImage IsNot Nothing Then OldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same fit-inside scaling as ConfigureLogo, but against a button's size. The caller
    ''' receives the new bitmap, and in design mode the result is Nothing.
    ''' </summary>
    Protected Overridable Function ResizePicture(ByVal BtnImage As Cyrinex.Expertis.Engine.UI.Button, ByVal ImgByte As Byte()) As Image
        If Me.DesignMode Then Exit Function

        Dim ms As New IO.MemoryStream(ImgByte)
        Dim img As Image = Image.FromStream(ms)
        Dim w, h, iw, ih As Integer
        iw = img.Width
        ih = img.Height

        If iw > BtnImage.Width Then
            w = BtnImage.Width
            ih = ih * (w / iw)
        Else
            w = iw
        End If

        If ih > BtnImage.Height Then
            h = BtnImage.Height
            w = w * (h / ih)
        Else
            h = ih
        End If

        Dim Bm As New Bitmap(w, h)
        With Graphics.FromImage(Bm)
            .DrawImage(img, 0, 0, w, h)
            .Dispose()
        End With
        img.Dispose()
        ms.Dispose()
        Return Bm
    End Function

    Protected Overridable Sub AbrirBusquedaVendedor()
        ' The seller lookup lists only operators flagged VendedorTPV = 1, so a pick also passes
        ' the check in LoadDtVendedor.
        Dim FormBusqueda As New BuscadorTPV()
        FormBusqueda.EntityName = "Operario"
        FormBusqueda.ViewName = "tbMaestroOperario"

        Dim columnas As New List(Of DataGrdColInfo)()
        columnas.Add(New DataGrdColInfo("IDOperario", "Vendedor", 150, True))
        columnas.Add(New DataGrdColInfo("DescOperario", "Desc. Vendedor", 300, True))
        FormBusqueda.GridCols = columnas

        Dim busqCols As New List(Of String)()
        busqCols.Add("IDOperario")
        busqCols.Add("DescOperario")
        FormBusqueda.FindCols = busqCols

        FormBusqueda.CampoReferencia = "IDOperario"

        Dim Filt As New Filter
        Filt.Add("VendedorTPV", FilterOperator.Equal, 1)
        FormBusqueda.FilterResult = Filt
        FormBusqueda.VerTodoResultados = True

        If FormBusqueda.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dtResultado As DataTable = FormBusqueda.Resultado
            ' Only the first row of the lookup result is used.
            Me.TxtVendedor.Text = dtResultado.Rows(0)("IDOperario")
            MDescVendedor = dtResultado.Rows(0)("DescOperario")
        End If
    End Sub

    Protected Overridable Sub AbrirBusquedaCentroGestion()
        ' The centre lookup has no filter; CheckData still confirms the picked code exists.
        Dim FormBusqueda As New BuscadorTPV()
        FormBusqueda.EntityName = "CentroGestion"
        FormBusqueda.ViewName = "tbMaestroCentroGestion"

        Dim columnas As New List(Of DataGrdColInfo)()
        columnas.Add(New DataGrdColInfo("IDCentroGestion", "Centro Gestión", 150, True))
        columnas.Add(New DataGrdColInfo("DescCentroGestion", "Desc. Centro Gestión", 300, True))
        FormBusqueda.GridCols = columnas

        Dim busqCols As New List(Of String)()
        busqCols.Add("IDCentroGestion")
        busqCols.Add("DescCentroGestion")
        FormBusqueda.FindCols = busqCols

        FormBusqueda.CampoReferencia = "IDCentroGestion"

        If FormBusqueda.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dtResultado As DataTable = FormBusqueda.Resultado
            Me.TxtCentroGest.Text = dtResultado.Rows(0)("IDCentroGestion")
            MDescCentroGestion = dtResultado.Rows(0)("DescCentroGestion")
            ' Appending an empty string turns the value into a string.
            MRutaLogoTicket = dtResultado.Rows(0)("RutaLogoTicket") & String.Empty
        End If
    End Sub
#End Region

#Region "Form event"

    ''' <summary>
    ''' Runs on every activation, such as when a lookup dialog closes. The logo is re-queried then,
    ''' so it follows a newly chosen centre.
    ''' </summary>
    Private Sub frmSeleccionCentroGestion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.DesignMode Then Return
        LoadFocus()
        LoadFonts()
        ConfigureLogo()
    End Sub

    ''' <summary>
    ''' Order matters here: LoadCaja sets TxtCaja, which LoadTPVCaja filters on, and
    ''' LoadSaldoInicial reads the MDtCaja that LoadTPVCaja produces.
    ''' </summary>
    Private Sub frmSeleccionCentroGestion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return

        Me.LoadForm()
        Me.LoadCaja()
        Me.LoadTPVCaja()
        Me.LoadSaldoInicial()
    End Sub

    Private Sub frmSelCentroGest_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While Ctrl is held, each panel button gets a label showing its tooltip text. The
        ' empty-controls check stops key repeat from adding a second label.
        If e.Modifiers = Keys.Control Then
            Dim ctrl As Windows.Forms.Control
            For Each ctrl In Me.PnlConfigData.Controls
                If TypeOf ctrl Is Cyrinex.Expertis.Engine.UI.Button AndAlso ctrl.Controls.Count = 0 Then
                    Dim LblToolTip As New Cyrinex.Expertis.Engine.UI.Label
                    ctrl.Controls.Add(LblToolTip)
                    LblToolTip.Text = CType(CType(ctrl, Cyrinex.Expertis.Engine.UI.Button), Janus.Windows.EditControls.UIButton).ToolTipText
                    LblToolTip.Font = New System.Drawing.Font("Verdana", 14, System.Drawing.FontStyle.Bold)
                    LblToolTip.BackColor = System.Drawing.Color.White
                    LblToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    LblToolTip.Location = New System.Drawing.Point(CInt(ctrl.Width / 2 - LblToolTip.Width / 2), CInt(ctrl.Height / 2 - LblToolTip.Height / 2))
                    LblToolTip.BringToFront()
                End If
            Next
        End If
        ' Escape cancels the dialog; F4 and F5 trigger the seller and centre lookups through their
        ' buttons.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F4
                Me.BtnVendedor.PerformClick()
            Case Keys.F5
                Me.BtnCentroGest.PerformClick()
        End Select
    End Sub

    Private Sub frmSelCentroGest_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing Ctrl removes the tooltip labels and disposes each label and its font. The
        ' labels are first copied to an array because clearing the collection changes it.
        If e.KeyCode = Keys.ControlKey Then
            Dim ctrl As Windows.Forms.Control
            For Each ctrl In Me.PnlConfigData.Controls
                If TypeOf ctrl Is Cyrinex.Expertis.Engine.UI.Button AndAlso ctrl.Controls.Count > 0 Then
                    Dim Etiquetas(ctrl.Controls.Count - 1) As Windows.Forms.Control
                    ctrl.Controls.CopyTo(Etiquetas, 0)
                    ctrl.Controls.Clear()
                    For Each Etiqueta As Windows.Forms.Control In Etiquetas
                        Dim FuenteEtiqueta As Font = Etiqueta.Font
                        Etiqueta.Dispose()
                        FuenteEtiqueta.Dispose()
                    Next
                End If
            Next
        End If
    End Sub

#End Region

#Region "Button Events"

    Private Sub BtnCentroGest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCentroGest.Click
        AbrirBusquedaCentroGestion()
    End Sub

    Private Sub BtnVendedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVendedor.Click
        AbrirBusquedaVendedor()
    End Sub

    Private Sub BtnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum0.Click, BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum4.Click, BtnNum5.Click, BtnNum6.Click, BtnNum7.Click, BtnNum8.Click, BtnNum9.Click, BtnComa.Click, BtnClear.Click, BtnClearE.Click, BtnAceptarDatos.Click
        ' The button's Tag picks the action: a digit or comma, C (delete the last character), CE
        ' (clear) or ACEPTAR (confirm).
        If TypeOf sender Is Cyrinex.Expertis.Engine.UI.Button Then
            Dim Tag As Object = CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag

            If Tag = "1" OrElse Tag = "2" OrElse Tag = "3" OrElse Tag = "4" OrElse Tag = "5" _
                    OrElse Tag = "6" OrElse Tag = "7" OrElse Tag = "8" OrElse Tag = "9" OrElse Tag = "0" OrElse Tag = "," Then
                ' TxtSaldo is an edit buffer for the balance. On the first press after focusing
                ' NtbSaldoInicial, it is seeded with the shown value and the digit is appended.
                ' For example, "100" plus 5 gives "1005". Focusing TxtSaldo then switches the key
                ' to "SaldoText", so later presses no longer re-seed the buffer.
                If Me.FocusedControl = "SaldoText" OrElse Me.FocusedControl = "Saldo" Then
                    TxtSaldo.Visible = True
                    If TxtSaldo.Text.Length = 0 AndAlso Me.FocusedControl <> "SaldoText" Then
                        TxtSaldo.Text = Me.NtbSaldoInicial.Text
                    End If
                    TxtSaldo.Text &= CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
                    NtbSaldoInicial.Value = TxtSaldo.Text
                    TxtSaldo.Focus()
                Else
                    If Me.FocusedControl = "CentroGestion" Then
                        ''Centro de gestión
                        TxtCentroGest.Text &= CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
                        TxtCentroGest.Focus()
                    ElseIf Me.FocusedControl = "Vendedor" Then
                        TxtVendedor.Text &= CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
                        TxtVendedor.Focus()
                    End If
                End If
            Else
                If Tag = "C" Then
                    If Me.FocusedControl = "SaldoText" OrElse Me.FocusedControl = "Saldo" Then
                        TxtSaldo.Visible = True
                        If TxtSaldo.Text.Length = 0 AndAlso Me.FocusedControl <> "SaldoText" Then
                            TxtSaldo.Text = Me.NtbSaldoInicial.Text
                        End If
                        If TxtSaldo.Text.Length > 0 Then
                            ' Removes the last character only when the buffer has text; an empty
                            ' buffer stays empty.
                            TxtSaldo.Text = Strings.Left(TxtSaldo.Text, TxtSaldo.Text.Length - 1)
                        End If
                        NtbSaldoInicial.Value = TxtSaldo.Text
                        TxtSaldo.Focus()
                    Else
                        If Me.FocusedControl = "CentroGestion" Then
                            If TxtCentroGest.Text.Length > 0 Then
                                TxtCentroGest.Text = Strings.Left(TxtCentroGest.Text, TxtCentroGest.Text.Length - 1)
                            End If
                            TxtCentroGest.Focus()
                        ElseIf Me.FocusedControl = "Vendedor" Then
                            If TxtVendedor.Text.Length > 0 Then
                                TxtVendedor.Text = Strings.Left(TxtVendedor.Text, TxtVendedor.Text.Length - 1)
                            End If
                            TxtVendedor.Focus()
                        End If
                    End If
                ElseIf Tag = "CE" Then
                    If Me.FocusedControl = "SaldoText" OrElse Me.FocusedControl = "Saldo" Then
                        TxtSaldo.Visible = True
                        ' Clearing the balance also sets the numeric value to zero, which
                        ' CheckData will reject.
                        TxtSaldo.Text = String.Empty
                        NtbSaldoInicial.Value = 0
                        TxtSaldo.Focus()
                    Else
                        If Me.FocusedControl = "CentroGestion" Then
                            TxtCentroGest.Text = String.Empty
                            TxtCentroGest.Focus()
                        ElseIf Me.FocusedControl = "Vendedor" Then
                            TxtVendedor.Text = String.Empty
                            TxtVendedor.Focus()
                        End If
                    End If
                ElseIf Tag = "ACEPTAR" Then
                    ' ACEPTAR commits the buffer and hides it, then moves on to the centre, or to
                    ' the seller when the centre is locked. From the centre it moves to the
                    ' seller, and from the seller it validates.
                    If Me.FocusedControl = "SaldoText" OrElse Me.FocusedControl = "Saldo" Then
                        If Length(TxtSaldo.Text) > 0 Then
                            NtbSaldoInicial.Value = TxtSaldo.Text
                        End If
                        TxtSaldo.Visible = False
                        If TxtCentroGest.Enabled Then
                            TxtCentroGest.Focus()
                        Else
                            TxtVendedor.Focus()
                        End If
                    ElseIf Me.FocusedControl = "CentroGestion" Then
                        TxtVendedor.Focus()
                    ElseIf Me.FocusedControl = "Vendedor" Then
                        Me.ValidateData()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnSalirCGest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalirCGest.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "Keyboard Treatment"

    Private Sub CmbCaja_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.LoadTPVCaja()
        Me.LoadSaldoInicial()
    End Sub

    ''' <summary>
    ''' Leaving the balance buffer for another field commits its text to the numeric box and hides
    ''' it.
    ''' </summary>
    Private Sub TxtCentroGest_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCentroGest.GotFocus
        Me.FocusedControl = "CentroGestion"
        If TxtSaldo.Visible Then
            Me.NtbSaldoInicial.Value = Me.TxtSaldo.Text
            Me.TxtSaldo.Visible = False
        End If
    End Sub

    Private Sub TxtCentroGest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCentroGest.KeyDown
        Select Case e.KeyData
            Case Keys.F4
                Me.AbrirBusquedaCentroGestion()
            ' Enter or Tab validates at once, even with no seller entered; CheckData then reports
            ' the missing seller.
            Case Keys.Enter, Keys.Return, Keys.Tab
                Me.ValidateData()
        End Select
    End Sub

    Private Sub TxtVendedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVendedor.GotFocus
        Me.FocusedControl = "Vendedor"
        If TxtSaldo.Visible Then
            Me.NtbSaldoInicial.Value = Me.TxtSaldo.Text
            Me.TxtSaldo.Visible = False
        End If
    End Sub

    Private Sub TxtVendedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVendedor.KeyDown
        Select Case e.KeyData
            Case Keys.F4
                Me.AbrirBusquedaVendedor()
            Case Keys.Enter, Keys.Return, Keys.Tab
                ' Validation runs here only when a seller code has been typed.
                If Length(Me.TxtVendedor.Text) > 0 Then
                    Me.ValidateData()
                End If
        End Select
    End Sub

    Private Sub TxtSaldo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSaldo.GotFocus
        Me.FocusedControl = "SaldoText"
    End Sub

    Private Sub TxtSaldo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSaldo.KeyPress
        ' Lets through digits, Enter, line feed, backspace and both decimal separators; any other
        ' key is marked handled and dropped.
        If Not Char.IsDigit(e.KeyChar) Then
            If Not (e.KeyChar = Chr(13) OrElse e.KeyChar = Chr(10) OrElse e.KeyChar = Chr(8) OrElse e.KeyChar = "," OrElse e.KeyChar = ".") Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub NtbSaldoInicial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbSaldoInicial.GotFocus
        Me.FocusedControl = "Saldo"
    End Sub

    Private Sub NtbSaldoInicial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NtbSaldoInicial.KeyDown
        Select Case e.KeyData
            Case Keys.Enter, Keys.Return, Keys.Tab
                ' Enter or Tab validates only when the balance box shows text.
                If Length(NtbSaldoInicial.Text) > 0 Then
                    Me.ValidateData()
                End If
        End Select
    End Sub
#End Region


End Class
