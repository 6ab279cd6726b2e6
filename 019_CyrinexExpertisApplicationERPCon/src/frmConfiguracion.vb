' Shows and edits the settings of a point-of-sale session held in the TPVInfo object, which must
' be set before the form loads. Load copies its values into the controls, and each checkbox writes
' its change straight back into it. Alt+M or its button records a cash movement and opens an
' accounting simulation preview. The guid of each simulation is collected and unmarked when that
' preview closes. Cancel also cancels any open sales form.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Public Class frmConfiguracion
#Region "Miembros"
    Private MGuidsSimulacion As New System.Collections.Generic.List(Of Guid)
#End Region

#Region "Propiedades"

    Public Property TPVInfo() As ClsTPVInfo
        Get
            Return MStTPVInfo
        End Get
        Set(ByVal Value As ClsTPVInfo)
            MStTPVInfo = Value
        End Set
    End Property
    Private MStTPVInfo As ClsTPVInfo
#End Region

#Region "Metodos"

    ''' <summary>
    ''' Reads MStTPVInfo with no null check, so TPVInfo must be assigned before Load runs.
    ''' </summary>
    Private Sub LoadData()

        Me.txtTipoDocumento.Text = MStTPVInfo.DescTipoDocumento

        Me.cbCaja.Checked = MStTPVInfo.OptionCajaActiva
        Me.cbVisor.Checked = MStTPVInfo.OptionVisor
        Me.ChkButtons.Checked = MStTPVInfo.OptionButtons
        ' Setting Checked raises chbTicket_CheckedChanged when the value differs, which rewrites
        ' the header's Ticket flag and the document type before the lines below run.
        Me.chbTicket.Checked = MStTPVInfo.OptionTicket

        ' Same label rule as in chbTicket_CheckedChanged; keep both in step.
        Me.lblTicket.Text = IIf(chbTicket.Checked, "Nº Ticket", "Nº Albarán")
        Me.txtIDAlbaran.Text = MStTPVInfo.DrCabecera("NAlbaran")

        Me.txtIDCentroGestion.Text = MStTPVInfo.CentroGestion
        Me.ULblDescTienda.Text = MStTPVInfo.DescCentroGestion

        Me.TxtCaja.Text = MStTPVInfo.Caja

        Me.FrmDatosTienda.Enabled = MStTPVInfo.ModoTienda
        Me.FrmDatosTicket.Enabled = MStTPVInfo.ModoTicket
    End Sub

    ''' <summary>
    ''' Detaches itself first so a closed preview no longer calls back. It then unmarks every
    ''' collected simulation guid and empties the list, so a later preview starts fresh.
    ''' </summary>
    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler DirectCast(sender, Form).Closed, AddressOf FrmActionClosed
        For Each IDInfo As Guid In MGuidsSimulacion
            DesmarcarRegistro(IDInfo, Engine.FilterType.Guid)
        Next
        MGuidsSimulacion.Clear()
    End Sub
#End Region

#Region "Eventos "
    ''' <summary>
    ''' Alt+M adds a cash movement, F11 accepts, and both F12 and Escape cancel.
    ''' </summary>
    Private Sub frmConfiguracion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt Then
            If e.KeyCode = Keys.M Then
                Me.BtnAltaMovCaja_Click(Me, New EventArgs)
            End If
        End If
        If e.KeyCode = Keys.F11 Then
            BtnAceptar.PerformClick()
        End If
        If e.KeyCode = Keys.F12 Then
            BtnCancelar.PerformClick()
        End If
        If e.KeyCode = Keys.Escape Then
            BtnCancelar.PerformClick()
        End If
    End Sub

    Private Sub frmConfiguracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadData()

    End Sub

    Private Sub BtnAltaMovCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAltaMovCaja.Click
        Dim frmSalida As New frmSalidaMovCaja

        frmSalida.IDTPV = MStTPVInfo.Caja
        frmSalida.IDCentroGestion = MStTPVInfo.CentroGestion
        frmSalida.IDOperario = MStTPVInfo.Vendedor
        frmSalida.DescOperario = MStTPVInfo.Vendedor
        ' CDate throws if the header's FechaAlbaran is DBNull or not a date.
        frmSalida.Fecha = CDate(MStTPVInfo.DrCabecera("FechaAlbaran"))

        If frmSalida.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim DataInfoCaja As Business.Financiero.DataSimulacionContableInfoCaja = frmSalida.DataInfoConta
            ' OpenForm returns the preview already open, if any, so every guid marked while it
            ' is open is kept and all of them are unmarked when it closes.
            MGuidsSimulacion.Add(DataInfoCaja.GuidSimulacion)
            Dim FrmAction As System.Windows.Forms.Form

            FrmAction = Engine.UI.ExpertisApp.OpenForm("CISIMUCont", Nothing, DataInfoCaja, Me)
            AddHandler FrmAction.Closed, AddressOf Me.FrmActionClosed
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        ' Option Compare Text makes this name match case-insensitive. Each open form that matches
        ' must be a ControlVentas for the assignment below to succeed.
        Dim frmVentas As Form = Engine.UI.ExpertisApp.GetForm("TPVGV")
        For Each f As Form In System.Windows.Forms.Application.OpenForms
            If f.Name = frmVentas.Name Then
                Dim MalbaranLineasVentas As ControlVentas = f
                MalbaranLineasVentas.Cancel.InvokeOnClick()
            End If
        Next
        ' Setting DialogResult closes the modal dialog. It runs after the sales forms are
        ' cancelled.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each checkbox handler writes through at once, so a change stays in TPVInfo even if the user
    ''' then cancels.
    ''' </summary>
    Private Sub cbCaja_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCaja.CheckedChanged
        MStTPVInfo.OptionCajaActiva = Me.cbCaja.Checked
    End Sub

    Private Sub cbVisor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbVisor.CheckedChanged
        MStTPVInfo.OptionVisor = Me.cbVisor.Checked
    End Sub

    Private Sub ChkButtons_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkButtons.CheckedChanged
        MStTPVInfo.OptionButtons = Me.ChkButtons.Checked
    End Sub

    Private Sub chbTicket_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbTicket.CheckedChanged
        MStTPVInfo.OptionTicket = Me.chbTicket.Checked
        ' The flag is stored in the header row before NAlbaran is read back from it.
        MStTPVInfo.DrCabecera("Ticket") = MStTPVInfo.OptionTicket
        Me.txtIDAlbaran.Text = MStTPVInfo.DrCabecera("NAlbaran")
        Me.lblTicket.Text = IIf(chbTicket.Checked, "Nº Ticket", "Nº Albarán")
        ' If the box is checked, the Ticket value of enumTipoDocumento is converted to an Integer
        ' and its description is looked up. If it is unchecked, the Albaran value is used instead.
        MStTPVInfo.DescTipoDocumento = CommonClasses.CommonMembers.RecuperarDescripcionEnumerado("enumTipoDocumento", CInt(IIf(MStTPVInfo.OptionTicket, Business.BusinessEnum.enumTipoDocumento.Ticket, Business.BusinessEnum.enumTipoDocumento.Albaran)))
        Me.txtTipoDocumento.Text = MStTPVInfo.DescTipoDocumento
    End Sub

#End Region
 

End Class
