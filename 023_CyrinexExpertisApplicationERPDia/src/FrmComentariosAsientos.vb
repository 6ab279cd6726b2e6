' Edits the free-text comment of one journal entry. The caller sets IDApunte, and the form's Load
' then filters DiarioContable by that ID into a DataTable that the form keeps. Accept writes the
' textbox back into the same row and passes the whole table to UpdateDiarioContable through
' ExecuteTask. Cancel closes without saving anything.
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAConstants

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class FrmComentariosAsientos
    Inherits Engine.UI.FormBase

#Region "Variables"
    ''' <summary>
    ''' Holds the rows loaded at startup, so SaveData updates that same row instead of querying
    ''' again.
    ''' </summary>
    Private MDtApunte As DataTable
    Private MIDApunte As Integer
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Must be set before the form loads, because Load reads it to choose the entry; if never set
    ''' it stays 0.
    ''' </summary>
    Public WriteOnly Property IDApunte() As Integer
        Set(ByVal Value As Integer)
            MIDApunte = Value
        End Set
    End Property
#End Region

#Region "Métodos"
    Private Sub LoadTextoAsiento()
        MDtApunte = New Business.Financiero.DiarioContable().Filter(New FilterItem("IDApunte", FilterOperator.Equal, MIDApunte), Nothing, Nothing)
        If MDtApunte.Rows.Count > 0 Then
            ' A Texto of length zero leaves the textbox as it is.
            If Engine.Global.Length(MDtApunte.Rows(0)("Texto")) > 0 Then
                TxtTexto.Text = CStr(MDtApunte.Rows(0)("Texto"))
            End If
        End If
    End Sub

    Private Sub SaveData()
        ' Relies on LoadTextoAsiento having found a row; only the first row is written.
        MDtApunte.Rows(0)("Texto") = TxtTexto.Text
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Financiero.DiarioContable.UpdateDiarioContable, MDtApunte)
    End Sub
#End Region

#Region "Eventos"
    Private Sub FrmComentariosAsientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTextoAsiento()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        SaveData()
        ' Setting DialogResult closes the modal dialog, and this happens only after the save call
        ' has returned.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

End Class
End Namespace
