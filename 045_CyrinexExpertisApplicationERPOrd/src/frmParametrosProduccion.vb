' Shows a dialog for two numeric order settings: one code from 1 to 5 tied to radio buttons RdPX0
' to RdPX4, and one from 1 to 2 tied to RdXP0 and RdXP1. The caller sets the properties before
' showing the form. On Load, CargarDatos checks the matching buttons, then shows either the
' editable panel or, when SoloLectura is True, a read-only summary. CheckedChanged handlers write
' each new choice back to the fields, which the caller then reads through the same properties.
Option Explicit On 

Partial Public Class frmParametrosProduccion
	Inherits Cyrinex.Expertis.Engine.UI.FormBase

	Public Sub New()
		MyBase.New()

		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()

		'Agregar cualquier inicialización después de la llamada a InitializeComponent()

	End Sub

	Private BlnSoloLectura As Boolean
	''' <summary>
	''' Codes 1 to 5 map to RdPX0 to RdPX4 in order; 0 or any other value leaves every button
	''' unchecked and, in read-only mode, shows an empty text.
	''' </summary>
	Private LngParamMat As Long
	Private LngParamTerm As Long

	Public Property ParametroMateriales() As Long
		Get
			Return Me.LngParamMat
		End Get
		Set(ByVal Value As Long)
			Me.LngParamMat = Value
		End Set
	End Property

	Public Property ParametroTerminado() As Long
		Get
			Return Me.LngParamTerm
		End Get
		Set(ByVal Value As Long)
			Me.LngParamTerm = Value
		End Set
	End Property

	Public Property SoloLectura() As Boolean
		Get
			Return Me.BlnSoloLectura
		End Get
		Set(ByVal Value As Boolean)
			Me.BlnSoloLectura = Value
		End Set
	End Property

	''' <summary>
	''' Hides the editing panel and buttons and fits the form to picSoloLectura. It then shows each
	''' frame caption with the selected button's caption beneath it. For example, LngParamMat = 3
	''' shows RdPX2's text under FrameSalMP's caption.
	''' </summary>
	Private Sub OnlyReadMode()

		Me.picMain.Visible = False
		Me.PanelButtons.Visible = False

		With Me.picSoloLectura
			Me.Height = .Height + 50
			.Visible = True
		End With

		Dim strPX As String
		Dim strXP As String

		strPX = String.Empty
		strXP = String.Empty

		Select Case Me.LngParamMat
			Case 1
				strPX = Me.RdPX0.Text
			Case 2
				strPX = Me.RdPX1.Text
			Case 3
				strPX = Me.RdPX2.Text
			Case 4
				strPX = Me.RdPX3.Text
			Case 5
				strPX = Me.RdPX4.Text
		End Select

		Select Case Me.LngParamTerm
			Case 1
				strXP = Me.RdXP0.Text
			Case 2
				strXP = Me.RdXP1.Text
		End Select

		Me.lblSoloLectura.Text = "El Estado de la Orden no permite modificar los valores de su parametrización"

		Me.lblMat.Text = Me.FrameSalMP.Text & ":" & vbCrLf & Space(10) & strPX
		Me.lblPT.Text = Me.FrameEntPT.Text & vbCrLf & Space(10) & strXP

	End Sub

	Private Sub CargarDatos()

		' Setting Checked raises the CheckedChanged handlers below, which write back the same
		' code, so the fields keep their values.
		If Me.LngParamMat > 0 Then
			Select Case Me.LngParamMat
				Case 1
					Me.RdPX0.Checked = True
				Case 2
					Me.RdPX1.Checked = True
				Case 3
					Me.RdPX2.Checked = True
				Case 4
					Me.RdPX3.Checked = True
				Case 5
					Me.RdPX4.Checked = True
			End Select
		End If

		If Me.LngParamTerm > 0 Then
			Select Case Me.LngParamTerm
				Case 1
					Me.RdXP0.Checked = True
				Case 2
					Me.RdXP1.Checked = True
			End Select
		End If


		If Me.BlnSoloLectura Then
			OnlyReadMode()
		Else

			' Sizing to picMain plus 20 leaves the hidden read-only panel outside the visible
			' area.
			Me.Height = Me.picMain.Height + 20
			Me.picSoloLectura.Visible = False

			Me.cmdOk.Focus()
		End If

		Me.Refresh()

	End Sub

	Private Sub frmParametrosProduccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		CargarDatos()
	End Sub

	Private Sub fwiPX0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPX0.CheckedChanged
		' The button being unchecked in the same group also raises its event but is ignored, so
		' the field keeps the latest selection.
		If Me.RdPX0.Checked Then Me.LngParamMat = 1
	End Sub

	Private Sub fwiPX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPX1.CheckedChanged
		If Me.RdPX1.Checked Then Me.LngParamMat = 2
	End Sub

	Private Sub fwiPX2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPX2.CheckedChanged
		If Me.RdPX2.Checked Then Me.LngParamMat = 3
	End Sub

	Private Sub fwiPX3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPX3.CheckedChanged
		If Me.RdPX3.Checked Then Me.LngParamMat = 4
	End Sub

	Private Sub fwiPX4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPX4.CheckedChanged
		If Me.RdPX4.Checked Then Me.LngParamMat = 5
	End Sub

	Private Sub fwiXP0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdXP0.CheckedChanged
		If Me.RdXP0.Checked Then Me.LngParamTerm = 1
	End Sub

	Private Sub fwiXP1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdXP1.CheckedChanged
		If Me.RdXP1.Checked Then Me.LngParamTerm = 2
	End Sub

End Class
