' Edits a stored record and saves it on accept: the row is reloaded by the IdOperarioIT of the
' form's first current-data row, filled from the dialog's controls, saved through RHOperarioIT,
' and the dialog then closes with OK. Cancel closes without saving.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum
Public Class frmITNoAccidente
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region " Botones "

    ''' <summary>
    ''' Saving runs before DialogResult is set, so if the update throws, the dialog does not return
    ''' OK.
    ''' </summary>
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Me.ActualizarDatos()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

#End Region

#Region " Metodos Privados "

    Private Sub ActualizarDatos()
        Dim o As New RHOperarioIT
        ' Reloads the stored row instead of editing CurrentData, so columns not set below keep
        ' their saved values. Both tables must contain a row.
        Dim dt As DataTable = o.SelOnPrimaryKey(Me.CurrentData().Rows(0)("IdOperarioIT"))
        dt.Rows(0)("FechaInicioIT") = clbFechaInicioIT.Value
        dt.Rows(0)("FechaFinIT") = clbFechaFinIT.Value
        dt.Rows(0)("IdPatologia") = advIDPatologia.Value
        dt.Rows(0)("Diagnostico") = txtDiagnostico.Text
        dt.Rows(0)("Observaciones") = txtObservaciones.Text
        dt.Rows(0)("Medico") = txtMedico.Text
        o.Update(dt)
    End Sub

#End Region

#Region " Eventos "

    Private Sub advIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        ' Limits the section search to the company chosen in advIdEmpresa.
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value)
    End Sub

#End Region

End Class
