' Lets the operator enter rejected quantities for each rejection cause. When shown, the form
' builds one button per cause from CausaRechazo and reuses any reject table frmMain already holds,
' showing its total. A button click reads a quantity from NumPad, stores it in that cause's row
' (creating the row on first use) and recomputes the total in txtQRechazada. OK runs the
' OFControlRechazo business rule on each row and hands the table back to frmMain, or Nothing for a
' zero total. It then hides the form and advances the action list; GuardarFin later saves the
' rows.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion

Public Class frmSelRechazo

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#Region " Variables miembro "
	Private Const cintCols As Integer = 2
	Private Const cintRows As Integer = 6

	''' <summary>
	''' CrearCR resizes this array to the cause count rounded up to even. A button's index here is
	''' its grid slot.
	''' </summary>
	Private mBotones(11) As Boton

	Private Const cstrFormatHora As String = "{0:t}"

	''' <summary>
	''' Shared with frmMain.dtOFControlRechazo. It stays Nothing until a cause button is clicked,
	''' unless frmMain already held a table.
	''' </summary>
	Private mdtOFControlRechazo As DataTable
	Private mdtCausaRechazo As DataTable
	Private mlngBotonSelected As Integer
#End Region

#Region " Código generado por el Diseñador de Windows Forms "

	Private Sub frmSelRechazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.WindowState = FormWindowState.Maximized
	End Sub

	Private Sub frmSelRechazo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		CrearCR()

		Me.txtQRechazada.Text = 0

		Me.Icon = Resources.iRechazo
		Me.lblTitle.Text = "Introducción de Cantidades Rechazadas"

		' Picks up rejects entered on an earlier visit so their total shows again.
		mdtOFControlRechazo = CType(Me.ParentForm, frmMain).dtOFControlRechazo
		If Not mdtOFControlRechazo Is Nothing Then Sumar()

	End Sub
#End Region


#Region " Métodos generales "

	Private Sub frmSelRechazo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
	End Sub

	Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles btnOk.Click
		Dim drOFControlRechazo As DataRow
		Dim Bdt As BusinessData
		Dim drColumn As DataColumn

		' An empty box does nothing. A zero total clears frmMain's table rather than keeping rows
		' whose quantities are all zero.
		If Len(Me.txtQRechazada.Value) > 0 Then
			If CType(Me.txtQRechazada.Text, Double) > 0 Then
				' Each row goes through the business rule so it carries whatever the rule computes
				' from its entered quantity before GuardarFin saves it.
				For Each drOFControlRechazo In mdtOFControlRechazo.Rows
					'Seleccionar el registro en Bdt
					Bdt = New BusinessData(drOFControlRechazo)

					'Calcular el campo QRechazadaUdProduccion
					Bdt = New OFControlRechazo().ApplyBusinessRule("QRechazadaUdProduccion", drOFControlRechazo("QRechazadaUdProduccion"), Bdt, Nothing)

					'Grabar los valores en el binario
					For Each drColumn In drOFControlRechazo.Table.Columns
						' Only columns the rule returned in Bdt are written back; the others keep
						' their values.
						If Bdt.ContainsKey(drColumn.ColumnName) Then
							drOFControlRechazo.Item(drColumn.ColumnName) = Bdt(drColumn.ColumnName)
						End If
					Next
				Next

				CType(Me.ParentForm, frmMain).dtOFControlRechazo = mdtOFControlRechazo
			Else
				CType(Me.ParentForm, frmMain).dtOFControlRechazo = Nothing
			End If
			Me.Visible = False
			ActionList.NextAction()
		End If
	End Sub

	'Ocultar el menu para habilitar los controles en el panel
	'cuando los txt estén dentro !!!!!!!!!!!!
	Private Sub txtQRechazada_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQRechazada.Click
		CType(Me.ParentForm, frmMain).HideMenu()
	End Sub

#Region "Private Sub txtQBuena_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQRechazada.KeyUp"
	Private Sub txtQBuena_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQRechazada.KeyUp
		' Enter in the quantity box acts as OK. btnOK_Click does not use its event arguments, so
		' Nothing is passed.
		If e.KeyCode = Keys.Enter Then btnOK_Click(Me.btnOk, Nothing)
	End Sub
#End Region


	''' <summary>
	''' CrearCR attaches this handler to every cause button; each button's Tag holds that cause's
	''' IDCausaRechazo.
	''' </summary>
	Private Sub btnCR_Click(ByVal Sender As Object, ByVal e As EventArgs)
		Dim dblQRechazadaUdProduccion As Double
		Dim drOFControlRechazoActual As DataRow
		Dim strIDCausaRechazo As String
		Dim drCausaRechazo As DataRow()
		Dim drOFControlRechazo() As DataRow
		Dim intIndex As Integer
		Dim oFilter As Filter

		Dim btnR As Boton = CType(Sender, Boton)
		'Capturar la posición del botón que ha sido presionado
		intIndex = Array.IndexOf(mBotones, btnR)

		strIDCausaRechazo = CStr(btnR.Tag)

		'Capturamos la cantidad
		Dim strQRechazadaUdProduccion As String
		strQRechazadaUdProduccion = NumPad.GetCode()

		' An empty NumPad entry leaves the quantity at 0. The cause's row then stays with 0 and
		' its button is deselected.
		If Len(strQRechazadaUdProduccion) > 0 Then
			dblQRechazadaUdProduccion = CType(strQRechazadaUdProduccion, Double)
		End If

		'Buscar el registro en OFControlRechazo para la causa seleccionada
		oFilter = New Filter
		oFilter.Add(New FilterItem("IDCausaRechazo", strIDCausaRechazo))

		' AddNewForm is used for its column layout. Its blank row is deleted so the table holds
		' only the cause rows entered here.
		If mdtOFControlRechazo Is Nothing Then
			mdtOFControlRechazo = New OFControlRechazo().AddNewForm
			mdtOFControlRechazo.Rows(0).Delete()
		End If
		drOFControlRechazo = mdtOFControlRechazo.Select(oFilter.Compose(New AdoFilterComposer))

		'Si no existe, creamos el registro y lo añadimos a la tabla
		If drOFControlRechazo.Length = 0 Then
			drOFControlRechazoActual = mdtOFControlRechazo.NewRow
			drOFControlRechazoActual.Item("IDCausaRechazo") = strIDCausaRechazo
			mdtOFControlRechazo.Rows.Add(drOFControlRechazoActual)
		Else
			drOFControlRechazoActual = drOFControlRechazo(0)
		End If

		drOFControlRechazoActual("QRechazadaUdProduccion") = dblQRechazadaUdProduccion

		'recuperar el total rechazado
		Sumar()

		'Recuperamos cada una para cambiar el botón
		drCausaRechazo = mdtCausaRechazo.Select(oFilter.Compose(New AdoFilterComposer))

		'Añadimos Información al botón
		If dblQRechazadaUdProduccion > 0 Then
			' drCausaRechazo(0) is the row the button was built from, since the Tag came from
			' mdtCausaRechazo. A positive quantity is appended under the description on a new
			' line.
			btnR.Selected = True
			btnR.Caption = CType(drCausaRechazo(0).Item("DescCausaRechazo") & vbCrLf & dblQRechazadaUdProduccion, String)
		Else
			btnR.Selected = False
			btnR.Caption = CType(drCausaRechazo(0).Item("DescCausaRechazo"), String)
		End If

	End Sub

	Private Sub CrearCR()
		Dim drCausaRechazo As DataRow
		Dim bntRx As Boton
		Dim intPos As Integer

		Dim intWidth As Integer
		Dim intHeight As Integer

		Dim intBorder As Integer
		Dim intTop As Integer

		mdtCausaRechazo = New CausaRechazo().Filter("IDCausaRechazo, DescCausaRechazo", Nothing, Nothing)

		'Añadimos para que salga bien
		If mdtCausaRechazo.Rows.Count Mod 2 = 0 Then
			ReDim mBotones(mdtCausaRechazo.Rows.Count - 1)
		Else
			ReDim mBotones(mdtCausaRechazo.Rows.Count)
		End If

		'applied to each box
		intWidth = CInt((Me.ClientRectangle.Width - 8) / 2)
		intBorder = General.cBorde
		intHeight = CInt((pnlBody.Height - intBorder - 8) / 7)
		intTop = intBorder

		intPos = 0
		For Each drCausaRechazo In mdtCausaRechazo.Rows
			bntRx = New Boton
			' Slot intPos goes to column intPos Mod 2 and row intPos \ 2, filling left to right,
			' then down. For example, intPos 3 lands in the right column of the second row.
			bntRx.SetBounds(4 + (intPos Mod 2) * intWidth, intTop + (intPos \ 2) * intHeight, intWidth, intHeight)
			bntRx.Caption = CType(drCausaRechazo("DescCausaRechazo"), String)
			bntRx.Tag = drCausaRechazo("IDCausaRechazo")
			mBotones.SetValue(bntRx, intPos)
			bntRx.Visible = True

			AddHandler bntRx.Click, AddressOf btnCR_Click
			pnlBody.Controls.Add(bntRx)

			intPos = intPos + 1
		Next
	End Sub

	Private Sub Sumar()
		Dim dblTotal As Double
		Dim drOFControl As DataRow

		' Callers ensure the table is not Nothing. The sum of all rows' quantities (e.g. 3 and 2
		' give 5) is what btnOK_Click tests.
		For Each drOFControl In mdtOFControlRechazo.Rows
			dblTotal = dblTotal + drOFControl.Item("QRechazadaUdProduccion")

		Next
		txtQRechazada.Text = CType(dblTotal, String)
	End Sub

#End Region

End Class
