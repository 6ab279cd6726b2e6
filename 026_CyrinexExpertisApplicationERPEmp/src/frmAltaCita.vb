' A dialog that records one new activity or appointment for an account through EmpresaActividad.
' Before showing it, the caller may set Operario, Fecha and Hora. The Load event copies those
' values into the controls, or uses defaults. Accept runs CheckData and then SaveData, and only
' closes the dialog with OK when saving follows a passing check. Changing the account clears the
' chosen contact person, because the person search is filtered by that account.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.CRM
Imports System.ComponentModel

Public Class frmAltaCita

    Private MFecha As Date
    Public WriteOnly Property Operario() As String
        Set(ByVal Value As String)
            IDOperario = Value
        End Set
    End Property
    Public WriteOnly Property Fecha() As Date
        Set(ByVal Value As Date)
            MFecha = Value
        End Set
    End Property

    Private MHora As Date
    Public WriteOnly Property Hora() As Date
        Set(ByVal Value As Date)
            MHora = Value
        End Set
    End Property

    Private IDOperario As String
    ''' <summary>
    ''' Holds the last account value the person selector was reset for. Starting it at String.Empty
    ''' means an untouched, empty account causes no reset on Validated.
    ''' </summary>
    Private mIDEmpresa As String = String.Empty
    Private Sub LoadDatos()
        ' An unset Date property stays at the Date default, so the Nothing comparison sends an
        ' unset Fecha to today's date for both date boxes.
        If Length(MFecha) > 0 AndAlso MFecha <> Nothing Then
            cbxFechaAlta.Value = MFecha
            cbxFecha.Value = MFecha
        Else
            cbxFechaAlta.Value = Today.Date
            cbxFecha.Value = Today.Date
        End If
        ' As with Fecha, an unset Hora falls back to the current time.
        If Length(MHora) > 0 AndAlso MHora <> Nothing Then
            cbxHora.Value = MHora
        Else
            cbxHora.Value = Now
        End If

        If Length(IDOperario) > 0 Then
            advIDOperario.Value = IDOperario
        End If
    End Sub

    Private Sub LoadDataPersonas()
        ' Value, Text and the description label are all cleared, so no stale contact from another
        ' account is left showing.
        AdvIDPersona.Value = Nothing
        AdvIDPersona.Text = String.Empty
        ULblDescPersona.Text = String.Empty
    End Sub

    Private Function CheckData() As Boolean
        ' Checks run in order and stop at the first empty required field, so the user sees one
        ' message at a time. Alta date, type, product, text, status, person and campaign are
        ' optional.
        If Length(advIDEmpresa.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Cuenta es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        If Length(cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        If Length(cbxHora.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Hora es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        If Length(advIDOperario.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Operario es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        Return True
    End Function

    Private Sub SaveData()
        Dim objEmpActividad As New EmpresaActividad
        ' Fills the first row of the table returned by AddNewForm, then persists it with Update.
        Dim dtEmpActividad As DataTable = objEmpActividad.AddNewForm()
        dtEmpActividad.Rows(0)("IDOperario") = advIDOperario.Value
        dtEmpActividad.Rows(0)("Fecha") = cbxFecha.Value
        dtEmpActividad.Rows(0)("Hora") = cbxHora.Value
        dtEmpActividad.Rows(0)("IDEmpresa") = advIDEmpresa.Value
        ' Duracion is always written, even when empty. The optional columns below are only set
        ' when they have a value, so otherwise they keep what AddNewForm put there.
        dtEmpActividad.Rows(0)("Duracion") = NtbDuracion.Value
        If Length(cbxFechaAlta.Value) > 0 Then
            dtEmpActividad.Rows(0)("FechaAlta") = cbxFechaAlta.Value
        End If
        If Length(cmbIDTipoActividad.Value) > 0 Then
            dtEmpActividad.Rows(0)("IDTipoActividad") = cmbIDTipoActividad.Value
        End If
        If Length(advIDProducto.Value) > 0 Then
            dtEmpActividad.Rows(0)("IDProducto") = advIDProducto.Value
        End If
        If Length(TxtDescripcion.Text) > 0 Then
            dtEmpActividad.Rows(0)("Texto") = TxtDescripcion.Text
        End If
        If Length(cmbIDSituacionActividad.Value) > 0 Then
            dtEmpActividad.Rows(0)("IDSituacionActividad") = cmbIDSituacionActividad.Value
        End If
        If Length(AdvIDPersona.Value) > 0 Then
            dtEmpActividad.Rows(0)("IDPersona") = AdvIDPersona.Value
        End If
        If Length(AdvCampaña.Value) > 0 Then
            dtEmpActividad.Rows(0)("IDCampaña") = AdvCampaña.Value
        End If

        objEmpActividad.Update(dtEmpActividad)
    End Sub


    '/*********************************** Form Base ***************************************/

    Private Sub frmAltaCita_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            SaveData()
            ' Setting DialogResult closes a modal form, so the dialog stays open when validation
            ' fails.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub AdvIDPersona_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDPersona.OpenningAdvSearch
        ' Stops the person search from opening until an account exists to filter by.
        If Length(advIDEmpresa.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar antes una cuenta para cargar sus personas de contacto.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            e.Cancel = True
        End If
    End Sub

    Private Sub AdvIDPersona_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDPersona.SetPredefinedFilter
        ' Restricts the contact search to people whose IDEmpresa equals the selected account.
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advIDEmpresa.Value)
        e.ForcePredefinedFilter = True
    End Sub

    Private Sub advIDEmpresa_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDEmpresa.SelectionChanged
        ' A selection from the account search always resets the person.
        mIDEmpresa = Convert.ToString(advIDEmpresa.Value)
        LoadDataPersonas()
    End Sub

    Private Sub advIDEmpresa_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles advIDEmpresa.Validated
        ' Covers typed account values. For example, after selecting account A, mIDEmpresa is "A".
        ' Leaving the field with "A" still there keeps the chosen person, while typing B clears
        ' it.
        If Convert.ToString(advIDEmpresa.Value) <> mIDEmpresa Then
            mIDEmpresa = Convert.ToString(advIDEmpresa.Value)
            LoadDataPersonas()
        End If
    End Sub

End Class
