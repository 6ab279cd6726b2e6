' A dialog that collects a customer's tax ID, description and email and stores them in a
' GaiaDataDocumentInfo. On load it prefills the tax ID from DataDoc if one was set. Accept checks
' that all four inputs are filled, copies them and the company's Cif into DataDoc, then sets
' DialogResult to OK, so callers should read DataDoc only after an OK result. Any other close asks
' for confirmation first.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmRegisterClienteGAIA

#Region "Propiedades"
    ''' <summary>
    ''' Shared with the caller, who may replace it through DataDoc before the form loads. LoadData
    ''' reads it and SaveData overwrites its fields.
    ''' </summary>
    Private MyDataDoc As New GaiaDataDocumentInfo

    Public Property DataDoc() As GaiaDataDocumentInfo
        Get
            Return Me.MyDataDoc
        End Get
        Set(ByVal Value As GaiaDataDocumentInfo)
            Me.MyDataDoc = Value
        End Set
    End Property
#End Region

    Private Sub LoadData()
        ' If DataDoc is Nothing or its CifCliente is empty, the tax ID box is left blank.
        ' Otherwise the box is filled and focus skips ahead to the description.
        If Not MyDataDoc Is Nothing AndAlso Length(Me.MyDataDoc.CifCliente) > 0 Then
            Me.TxtCifCliente.Text = Me.MyDataDoc.CifCliente
            Me.TxtDescCliente.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first empty input, so each attempt shows at most one
    ''' warning.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        If Length(Me.AdvCliente.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Cliente es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If Length(Me.TxtCifCliente.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Cif de Cliente es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If Length(Me.TxtDescCliente.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Descripción de Cliente es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If Length(Me.TxtEmailCliente.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Email de Cliente es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    Private Sub SaveData()
        ' Takes Cif from the first row of the company data, falling back to String.Empty through
        ' Nz.
        Me.MyDataDoc.CifEmpresa = CStr(Nz(ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0)("Cif"), String.Empty))

        Me.MyDataDoc.CifCliente = Me.TxtCifCliente.Text
        Me.MyDataDoc.DescCliente = Me.TxtDescCliente.Text
        Me.MyDataDoc.EMailCliente = Me.TxtEmailCliente.Text
        ' The enum and its string form are set together and must name the same protocol.
        Me.MyDataDoc.Protocolo = enumGAIAProtocol.PDF_EMAIL
        Me.MyDataDoc.StrProtocolo = "PDF_EMAIL"
        Me.MyDataDoc.IDCliente = CStr(Me.AdvCliente.Value)
    End Sub

    Private Sub frmRegisterClienteGAIA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Accept and Cancel set DialogResult before closing, so they skip this prompt; only closes
        ' started any other way, such as Escape, reach it.
        If Me.DialogResult = DialogResult.None Then
            If ExpertisApp.GenerateMessage("¿Está seguro que desea salir?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.DialogResult = DialogResult.Cancel
            Else
                ' Answering No cancels the close and keeps the entries.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmRegisterClienteGAIA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmRegisterClienteGAIA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim okValidar = ValidarDatos()

        ' When validation fails, DialogResult stays None, so the form stays open for correction.
        If okValidar = True Then
            SaveData()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
