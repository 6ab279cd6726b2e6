' A dialog that offers several ways to create a new accounting year from a source year row. The
' caller assigns EjercicioOrigen before the form is shown. On load, the form shows and enables its
' radio buttons from that row and from the multiple-accounting parameter. It then applies the
' rules for the currently checked option. Each radio click re-applies those rules, so the date and
' cadence fields follow the selected option.
#Region " Imports "

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class frmCrearNuevoEjercicio
    Inherits FormBase

#Region "Private"

    Private mIDEjercicioCreado As String
    ''' <summary>
    ''' Must be set before Load runs, because loading reads it. If it is Nothing, the radio buttons
    ''' keep their designer state and the dates are not pre-filled.
    ''' </summary>
    Private mEjercicioOrigen As DataRow

#End Region

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
        AddHandler cmdAceptar.Click, AddressOf cmdAceptar_Click
    End Sub

#End Region

#Region "Public Propiedades"

    Public ReadOnly Property IDEjercicioCreado()
        Get
            Return Me.mIDEjercicioCreado
        End Get
    End Property

    Public Property EjercicioOrigen() As DataRow
        Get
            Return mEjercicioOrigen
        End Get
        Set(ByVal Value As DataRow)
            Me.mEjercicioOrigen = Value
        End Set
    End Property

#End Region

#Region "Eventos de Formulario"

    Private Sub frmCrearNuevoEjercicio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then
            Me.VisualizarControles()
            Me.HabilitarControles()
            Me.HabilitarControlesPorTipo()

        End If
    End Sub

#End Region

#Region "Metodos Privados"

    Private Sub VisualizarControles()
        Dim prmContabilidadMultiple As New Parametro
        Me.rbtTributario.Visible = prmContabilidadMultiple.ContabilidadMultiple
    End Sub

    Private Sub HabilitarControles()
        If Not Me.mEjercicioOrigen Is Nothing Then
            ' Nz treats a null flag as False, so a source with no Consolidacion value enables
            ' consolidation and disables elimination. A consolidated source allows only
            ' elimination.
            Me.rbtConsolidacion.Enabled = Not Nz(Me.mEjercicioOrigen("Consolidacion"), False)
            Me.rbtEliminacion.Enabled = Nz(Me.mEjercicioOrigen("Consolidacion"), False)
            Dim prmContabilidadMultiple As New Parametro
            If prmContabilidadMultiple.ContabilidadMultiple Then
                ' Stays disabled only when the source is neither elimination nor consolidation and
                ' has an empty IDEjercicioTributario. With False, False and an empty ID, the
                ' result is Not True, so it is disabled.
                Me.rbtTributario.Enabled = Not (Not Nz(Me.mEjercicioOrigen("Eliminacion"), False) _
                                                     AndAlso Not Nz(Me.mEjercicioOrigen("Consolidacion"), False) _
                                                    AndAlso Length(Me.mEjercicioOrigen("IDEjercicioTributario")) = 0)
            End If
        End If
    End Sub

#End Region

#Region "Eventos de Controles"

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub


    Private Sub rbt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    rbtConsolidacion.Click, rbtEliminacion.Click, _
    rbtSiguiente.Click, rbtTributario.Click
        Me.HabilitarControlesPorTipo()
    End Sub


    ''' <summary>
    ''' Called from Load as well as from clicks, so the initially checked option sets the fields.
    ''' </summary>
    Private Sub HabilitarControlesPorTipo()

        Me.cbxFechaDesde.Enabled = Me.rbtSiguiente.Checked
        Me.cbxFechaHasta.Enabled = Me.rbtSiguiente.Checked
        Me.nbxCadenciaPeriodo.Enabled = Me.rbtSiguiente.Checked

        If Me.rbtSiguiente.Checked Then
            If Not Me.mEjercicioOrigen Is Nothing Then
                ' Each source boundary moves forward one calendar year, and the cadence defaults
                ' to 1.
                Me.cbxFechaDesde.Value = DateAdd(DateInterval.Year, 1, CDate(Me.mEjercicioOrigen("FechaDesde")))
                Me.cbxFechaHasta.Value = DateAdd(DateInterval.Year, 1, CDate(Me.mEjercicioOrigen("FechaHasta")))
                Me.nbxCadenciaPeriodo.Value = 1
            End If
        Else
            ' Any other option clears the disabled fields to DBNull rather than leaving stale
            ' dates.
            Me.cbxFechaDesde.Value = System.DBNull.Value
            Me.cbxFechaHasta.Value = System.DBNull.Value
            Me.nbxCadenciaPeriodo.Value = System.DBNull.Value
        End If

    End Sub

#End Region

End Class
End Namespace
