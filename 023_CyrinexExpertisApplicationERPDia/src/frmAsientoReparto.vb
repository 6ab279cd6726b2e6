' Modal dialog that collects the parameters for a distributed (reparto) entry: a predefined entry,
' a start and end date, and a period count with its unit. On load it fills the unit combo from an
' enum view. Accept runs the validation and sets DialogResult to OK only when every check passes,
' which closes the dialog. The caller then reads the values through the read-only properties.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class frmAsientoReparto

#Region "ATRIBUTOS"

#End Region

#Region "PROPIEDADES"

    ''' <summary>
    ''' Each property returns the control's current value as is. The values are only guaranteed to
    ''' be filled and in range after the dialog closed with OK.
    ''' </summary>
    Public ReadOnly Property IDAsientoPredefinido() As String
        Get
            Return cboAsientoPredefinido.Value
        End Get
    End Property

    Public ReadOnly Property FechaInicio() As Date
        Get
            Return cbxFechaInicio.Value
        End Get
    End Property

    Public ReadOnly Property FechaFin() As Date
        Get
            Return cbxFechaFin.Value
        End Get
    End Property

    Public ReadOnly Property UnidadPeriodicidad() As Business.BusinessEnum.enumUnidadPerioricidadReparto
        Get
            Return cboUnidad.Value
        End Get
    End Property

    Public ReadOnly Property Periodicidad() As Integer
        Get
            Return nbxPeriodo.Value
        End Get
    End Property

#End Region

#Region "EVENTOS"

    Private Sub frmAsientoReparto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Enum loading is skipped in the designer, so only the running form binds the unit list.
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

#End Region

#Region "MÉTODOS"

    ''' <summary>
    ''' Overridable, so a derived form can bind a different list to cboUnidad.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cboUnidad.DataSource = UI.EnumData.EnumView("enumUnidadPerioricidadReparto")
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' When validation fails, DialogResult stays unset and the dialog remains open; the failing
        ' check has already shown its message.
        If ValidarCamposObligatorios() Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, showing one message and returning
    ''' False. With no entry and no dates, only the entry message appears. Nz maps an empty date to
    ''' Date.MinValue, which counts as missing.
    ''' </summary>
    Private Function ValidarCamposObligatorios() As Boolean

        If Length(cboAsientoPredefinido.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un Asiento Predefinido.")
        ElseIf Nz(cbxFechaInicio.Value, Date.MinValue) = Date.MinValue Then
            ExpertisApp.GenerateMessage("Debe indicar una Fecha de Inicio.")
        ElseIf Nz(cbxFechaFin.Value, Date.MinValue) = Date.MinValue Then
            ExpertisApp.GenerateMessage("Debe indicar una Fecha de Fin.")
        ElseIf Nz(nbxPeriodo.Value) <= 0 Then
            ExpertisApp.GenerateMessage("Debe indicar una Periodicidad válida.")
        ElseIf Length(cboUnidad.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar una Periodicidad válida.")
        ElseIf cbxFechaInicio.Value < DiarioContableGeneral.mdatFechaIniEjercicio OrElse cbxFechaFin.Value > DiarioContableGeneral.mdatFechaFinEjercicio Then
            'la fecha de proceso debe de estar comprendida entre la fecha de inicio y fin del ejercicio
            ExpertisApp.GenerateMessage("El rango de Fechas es incorrecto para el ejercicio |.", MessageBoxButtons.OK, MessageBoxIcon.Information, DiarioContableGeneral.mstrEjercicioActual)
        Else
            Return True
        End If

        Return False
    End Function

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' Setting DialogResult closes the modal dialog without validating.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

End Class

End Namespace
