' Lets the user edit one stored record of accident and leave dates, place, injury details and
' hours, and save it to the database. On accept, the record is fetched again through RHOperarioIT
' using the IdOperarioIT of the form's current data. The values from the controls are copied into
' it and written back with Update. Cancel closes the form without saving. The section lookup is
' limited to the company that is selected.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class frmITAccidente

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' The record is saved before DialogResult is set. If ActualizarDatos throws, the dialog stays
    ''' open and never returns OK.
    ''' </summary>
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Me.ActualizarDatos()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Nothing typed in the controls is written back.
    ''' </summary>
    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the stored row again by primary key instead of editing CurrentData. Then it overwrites
    ''' the editable columns and saves them in one Update. This assumes CurrentData and the lookup
    ''' each return at least one row.
    ''' </summary>
    Private Sub ActualizarDatos()
        Dim dt As DataTable
        Dim oBe As New RHOperarioIT
        dt = oBe.SelOnPrimaryKey(Me.CurrentData.Rows(0)("IdOperarioIT"))
        dt.Rows(0)("FechaInicioIT") = Me.clbFechaInicioIT.Value
        dt.Rows(0)("FechaFinIT") = Me.clbFechaFinIT.Value
        ' Company and section are copied from Text, while the lookups further down are copied from
        ' Value.
        dt.Rows(0)("IdEmpresa") = Me.advIdEmpresa.Text
        dt.Rows(0)("IDSeccion") = Me.advIDSeccion.Text
        dt.Rows(0)("FechaAccidente") = Me.clbFechaAccidente.Value
        dt.Rows(0)("Descripcion") = Me.txtDescripcion.Text
        dt.Rows(0)("Diagnostico") = Me.txtDiagnostico.Text
        dt.Rows(0)("Asistencia") = Me.txtAsistencia.Text
        dt.Rows(0)("Observaciones") = Me.txtObservaciones.Text
        dt.Rows(0)("Secuelas") = Me.txtSecuelas.Text
        dt.Rows(0)("IDLugar") = Me.advIDLugar.Value
        dt.Rows(0)("IdTipoTrabajo") = Me.advIDTipoTrabajo.Value
        dt.Rows(0)("IdActividadFisica") = Me.advIDActividadFisica.Value
        dt.Rows(0)("IdDesviacion") = Me.advIDDesviacion.Value
        dt.Rows(0)("IDForma") = Me.advIDForma.Value
        dt.Rows(0)("IdParteLesionada") = Me.advIDParteLesionada.Value
        dt.Rows(0)("IDTipoLesion") = Me.advIDTipoLesion.Value

        dt.Rows(0)("HoraDia") = Me.ntbHoraDia.Value
        dt.Rows(0)("HoraTrabajo") = Me.ntbHoraTrabajo.Value

        oBe.Update(dt)
    End Sub

    ''' <summary>
    ''' Each section search is filtered to sections of the company currently held in advIdEmpresa.
    ''' </summary>
    Private Sub advIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, advIdEmpresa.Value)
    End Sub
End Class
