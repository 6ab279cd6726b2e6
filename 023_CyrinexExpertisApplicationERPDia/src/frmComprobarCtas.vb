' Dialog that asks for a fiscal year and an account range before a report runs. After the dialog
' closes with OK, the caller reads the choices back through the read-only properties. The title
' comes from the DatosTipoInforme passed to the constructor, and both account lookups are limited
' to the selected year.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero.Report
Imports System.Windows.Forms

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Public Class frmComprobarCtas
        Inherits Engine.UI.FormBase

        Public ReadOnly Property IDEjercicio() As String
            Get
                Return AdvEjercicio.Value & String.Empty
            End Get
        End Property

        Public ReadOnly Property IDCContableDesde() As String
            Get
                ' A blank from-account becomes 0 and a blank to-account becomes "9999999999",
                ' leaving that end of the range open.
                Return Nz(AdvCuentaDesde.Text, 0)
            End Get
        End Property

        Public ReadOnly Property IDCContableHasta() As String
            Get
                Return Nz(AdvCuentaHasta.Text, "9999999999")
            End Get
        End Property

        Friend Sub New(ByVal t As DatosTipoInforme)

            ' Llamada necesaria para el diseñador.
            InitializeComponent()

            ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
            ulblDescInforme.Text = t.TituloInforme

        End Sub
        Private Sub AdvCuentaDesde_SetPredefinedFilter(ByVal sender As Object, _
                                            ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvCuentaDesde.SetPredefinedFilter

            ' With no year chosen, no filter is added, so the lookup lists accounts of every year.
            If Length(Me.AdvEjercicio.Value) > 0 Then _
                e.Filter.Add(New Engine.StringFilterItem("IDEjercicio", Me.AdvEjercicio.Value))

        End Sub
        Private Sub AdvCuentaHasta_SetPredefinedFilter(ByVal sender As Object, _
                                    ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvCuentaHasta.SetPredefinedFilter

            If Length(Me.AdvEjercicio.Value) > 0 Then _
                e.Filter.Add(New Engine.StringFilterItem("IDEjercicio", Me.AdvEjercicio.Value))

        End Sub
        Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

            If Length(Me.AdvEjercicio.Value) = 0 Then
                Engine.UI.ExpertisApp.GenerateMessage("El Ejercicio es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' DialogResult is only set once a year is given, so without one the dialog stays open.
            Me.DialogResult = DialogResult.OK

        End Sub
        Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click

            Me.DialogResult = DialogResult.Cancel
            Exit Sub

        End Sub
    End Class
End Namespace
