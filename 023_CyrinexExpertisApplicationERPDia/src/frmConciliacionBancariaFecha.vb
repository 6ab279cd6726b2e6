' Dialog that shows a date range given by the caller and asks whether bank reconciliation should
' use value dates or operation dates. The caller sets FechaInicio and FechaFin before showing it
' and reads FechaValorConciliacion after it closes.
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
	Public Class frmConciliacionBancariaFecha
		Inherits Cyrinex.Expertis.Engine.UI.FormBase

		Private mdatFechaIni As Date
		Private mdatFechaFin As Date
		Private mblnOpcFechaValor As Boolean

		Public Sub New()
			MyBase.New()
			InitializeComponent()
		End Sub

		Public Property FechaInicio() As Date
			Get
				Return mdatFechaIni
			End Get
			Set(ByVal value As Date)
				mdatFechaIni = value
			End Set
		End Property

		Public Property FechaFin() As Date
			Get
				Return mdatFechaFin
			End Get
			Set(ByVal value As Date)
				mdatFechaFin = value
			End Set
		End Property

		Public Property FechaValorConciliacion() As Boolean
			Get
				Return mblnOpcFechaValor
			End Get
			Set(ByVal value As Boolean)
				mblnOpcFechaValor = value
			End Set
		End Property

		Private Sub frmConciliacionBancariaFecha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			' Appends to the designer text rather than replacing it; the dates are formatted with
			' the current culture.
			Label1.Text += CType(mdatFechaIni, String) + " hasta " + CType(mdatFechaFin, String)
		End Sub

		Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
			Me.Close()
		End Sub

		Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
			' If neither option is checked, or Cancelar closes the form, the flag keeps the
			' caller's value.
			If fwiFechasValor.Checked Then
				mblnOpcFechaValor = True
			ElseIf fwiFechasOperacion.Checked Then
				mblnOpcFechaValor = False
			End If

			Me.Close()
		End Sub

	End Class
End Namespace
