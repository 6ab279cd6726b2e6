' Hosts a form viewer above a collapsible panel of test results, and passes the viewer's field
' events on to callbacks that the host registers. InicializarDepuracion loads the form, opens the
' viewer and hands it to the results panel. The Load handler hooks form-change notifications only
' if a form is already set, so initialization has to come first. Field-change events run built-in
' checks for a few field codes and send every other field to the host's change and coherence
' callbacks. The lower panel's height is kept in panelAltura so the panel can collapse to a strip
' above the toggle button and later be restored.
Imports Galvelor.ETramit.NetTramitNet
Imports Galvelor.ETramit.NetTramitNet.NetTramitNet
Imports BradeTo.D2.Depuracion.Formularios.GestorVisualizacion
Imports Galvelor.ETramit.AdhForm
Imports BradeTo.D2.Depuracion.Interfaz
Imports Galvelor.eTramit.Visor.Negocio

Public Class usrDepuracion

#Region "Variables"

	''' <summary>
	''' Last splitter distance at which the lower panel was open, used when the panel is restored.
	''' It only changes while the splitter sits above the collapse threshold.
	''' </summary>
	Private panelAltura As Integer
	''' <summary>
	''' Single-character captions for the toggle button, drawn with the Marlett font that the
	''' constructor sets.
	''' </summary>
	Private Const chrMaximitzar As Char = "2"c
	Private Const chrMinimitzar As Char = "0"c

	''' <summary>
	''' True while the results panel is expanded. The button toggles it, and dragging the splitter
	''' down to the collapse threshold sets it to False.
	''' </summary>
	Private bDepuracionMaximizada As Boolean = True

	''' <summary>
	''' Field codes that trigger the on-enter callback. An empty list means every field triggers it.
	''' </summary>
	Private listaClavesSuscritasAlEntrar As New List(Of String)
	''' <summary>
	''' Filter for the change-start callback, following the same empty-means-all rule.
	''' </summary>
	Private listaClavesSuscritasCambiadoInicio As New List(Of String)
	Private metodoClaveModificada As CampoModificado
	Private metodoClavesSuscritasAlEntrar As CampoSuscritoAlEntrar
	Private metodoClavesSuscritasCambiadoInicio As CampoCambiadoInicio
	Private metodoCuestionarioModificado As CuestionarioModificado
	Private metodoPasoReglasCoherencia As PasoReglasCoherencia
	''' <summary>
	''' Kept so DesSuscribir removes the same delegate that the Load handler added to the form.
	''' </summary>
	Private fireChangeFormul As Formul.FireChangeFormul
	Private formulario As Formul

#End Region

#Region "Constructor"

	Public Sub New()
		' AÑADIMOS LA LLAMADA REQUERIDA POR EL DISEÑADOR.
		InitializeComponent()

		' The caption characters depend on Marlett, so any other font the designer left is
		' replaced.
		If btnMinimitzarDepuracio.Font.FontFamily.Name <> "Marlett" Then btnMinimitzarDepuracio.Font = New Drawing.Font(New Drawing.FontFamily("Marlett"), 6.5, FontStyle.Regular, GraphicsUnit.Point, 2)
		btnMinimitzarDepuracio.Text = chrMinimitzar
		' AÑADIMOS LA INICIALIZACIÓN NECESARIA DESPUÉS DE LLAMAR A InitializeComponent().

		panelAltura = splitContenidor.SplitterDistance
		netTramitVisor.RecordarUltimoCampoPagina = False
		netTramitVisor.EspacioSeparacionTexto = NetTramitNet.eEspacioSeparacionTexto.FITAVINIL
		netTramitVisor.MostrarAjudaEpigrafEnArbre = False


	End Sub

#End Region

#Region "Propiedades Publicas"

	Public Property MostrarMenuVisor() As Boolean
		Get
			Return netTramitVisor.MostrarMenu
		End Get
		Set(ByVal value As Boolean)
			netTramitVisor.MostrarMenu = value
		End Set
	End Property

	Public ReadOnly Property MenusVisor() As ToolStripMenuItem()
		Get
			Return netTramitVisor.BarresDMenu
		End Get
	End Property

	Public Property MostrarToolbarVisor() As Boolean
		Get
			Return netTramitVisor.MostrarToolbar
		End Get
		Set(ByVal value As Boolean)
			netTramitVisor.MostrarToolbar = value
		End Set
	End Property

	Public ReadOnly Property ToolbarVisor() As ToolStrip
		Get
			Return netTramitVisor.BarraDEines
		End Get
	End Property

	Public ReadOnly Property Formul() As Formul
		Get
			Return formulario
		End Get
	End Property

	Public Property MostrarDepuracion As Boolean
		Get
			Return Not splitContenidor.Panel2Collapsed
		End Get

		Set(value As Boolean)
			splitContenidor.Panel2Collapsed = Not value
			' Showing a collapsed panel again also brings it back to the remembered height.
			If value And bDepuracionMaximizada = False Then
				bDepuracionMaximizada = True
				MaximizarDepuracion(True)
			End If
		End Set
	End Property

	Public Property PaginaActual() As Integer
		Get
			Return netTramitVisor.ObtenerPaginaActual
		End Get

		Set(value As Integer)
			netTramitVisor.SituarPagina(value)
		End Set
	End Property

	Public ReadOnly Property Modificado() As Boolean
		Get
			Return netTramitVisor.Formulario.Modificat
		End Get
	End Property

	Public ReadOnly Property NetTramitNet() As NetTramitNet
		Get
			Return netTramitVisor
		End Get
	End Property

#End Region

#Region "Enumerados Publicos"

	''' <summary>
	''' These values are passed unchanged to the viewer's Imprimir.
	''' </summary>
	Public Enum TipoDeImpresion
		Todo = 1
		Envio = 2
		TodoMenosMemoria = 3
		Huella = 4
	End Enum

#End Region

#Region "Metodos Publicos"

	Public Sub Acercar()
		netTramitVisor.ZoomAcercar()
	End Sub

	Public Sub Alejar()
		netTramitVisor.ZoomAlejar()
	End Sub

	Public Sub AnchuraPantalla()
		netTramitVisor.ZoomAnchura()
	End Sub

	Public Function GuardaValorCampoActivo(validar As Boolean) As Boolean
		Return netTramitVisor.GuardaValorCampoActivo(validar)
	End Function

	Public Sub Imprimir(TipoImpresion As TipoDeImpresion, marcaAgua As Boolean)
		netTramitVisor.Imprimir(TipoImpresion, marcaAgua)
	End Sub

	''' <summary>
	''' The form must be set and the viewer opened before the results panel receives the viewer. The
	''' panel is also given the current MostrarDepuracion value.
	''' </summary>
	Public Sub InicializarDepuracion(idInstCuest As InfoCuest, modificable As Boolean, configuracion As clsConfiguracionDepuracion, metodoEjecutaTest As EjecutarElTest)
		formulario = singletonGestorVisualizacion.Instancia.DameFormul(idInstCuest, modificable)
		netTramitVisor.Formulario = formulario
		netTramitVisor.Modificable = modificable
		netTramitVisor.Open()
		resultadoTestConjuntos.netTramit = netTramitVisor
		resultadoTestConjuntos.InicializarResultadoTest(idInstCuest, modificable, configuracion, MostrarDepuracion, metodoEjecutaTest)
	End Sub

	''' <summary>
	''' EjecutarTest and Depurar both run the same test pass on the results panel.
	''' </summary>
	Public Sub EjecutarTest()
		resultadoTestConjuntos.EjecutarTestConjuntos()
	End Sub

	Public Function CumpleObligatorias() As Boolean
		Return resultadoTestConjuntos.CumpleObligatorias
	End Function

	Public Function ObligatoriasIncumplidas() As List(Of String)
		Return resultadoTestConjuntos.ObligatoriasIncumplidas()
	End Function

	Public Function RecomendadasIncumplidas() As List(Of String)
		Return resultadoTestConjuntos.RecomendadasIncumplidas()
	End Function

	Public Sub Depurar()
		resultadoTestConjuntos.EjecutarTestConjuntos()
	End Sub

	Public Sub SuscribirValorClavesModificadasAntesValidar(metodo As CampoModificado)
		metodoClaveModificada = metodo
	End Sub

	''' <summary>
	''' Replaces any earlier filter and callback. A Nothing list leaves the filter empty, so every
	''' field triggers the callback.
	''' </summary>
	Public Sub SuscribirValorClavesModificadasAlEntrar(listaClaves As List(Of String), metodo As CampoSuscritoAlEntrar)
		listaClavesSuscritasAlEntrar.Clear()
		If listaClaves IsNot Nothing Then
			listaClavesSuscritasAlEntrar.AddRange(listaClaves)
		End If
		metodoClavesSuscritasAlEntrar = metodo
	End Sub

	Public Sub SuscribirValorClavesModificadasAlCambiadoInicio(listaClaves As List(Of String), metodo As CampoCambiadoInicio)
		listaClavesSuscritasCambiadoInicio.Clear()
		If listaClaves IsNot Nothing Then
			listaClavesSuscritasCambiadoInicio.AddRange(listaClaves)
		End If
		metodoClavesSuscritasCambiadoInicio = metodo
	End Sub

	Public Sub SuscribirModificacionesCuestionario(metodo As CuestionarioModificado)
		metodoCuestionarioModificado = metodo
	End Sub

	Public Sub SuscribirPasoReglasCoherencia(metodo As PasoReglasCoherencia)
		metodoPasoReglasCoherencia = metodo
	End Sub

	''' <summary>
	''' Removes the form-change delegate only when both the form and the delegate exist, then clears
	''' all five callbacks so the host is no longer called. The Disposed handler also runs this.
	''' </summary>
	Public Sub DesSuscribir()
		If (netTramitVisor.Formulario IsNot Nothing) AndAlso (fireChangeFormul IsNot Nothing) Then netTramitVisor.Formulario.RemoveFireFormul(fireChangeFormul)
		metodoClavesSuscritasAlEntrar = Nothing
		metodoClavesSuscritasCambiadoInicio = Nothing
		metodoClaveModificada = Nothing
		metodoCuestionarioModificado = Nothing
		metodoPasoReglasCoherencia = Nothing
		listaClavesSuscritasAlEntrar.Clear()
	End Sub


	''' <summary>
	''' This overload always validates before it stores the active field's value.
	''' </summary>
	Public Function GuardaValorCampoActivo() As Boolean
		Return netTramitVisor.GuardaValorCampoActivo(True)
	End Function

#End Region

#Region "Metodos Privados"

	''' <summary>
	''' Switches between the remembered height and the collapsed position.
	''' </summary>
	Private Sub btnMinimitzarDepuracio_Click(sender As Object, e As System.EventArgs) Handles btnMinimitzarDepuracio.Click
		bDepuracionMaximizada = Not bDepuracionMaximizada
		MaximizarDepuracion(bDepuracionMaximizada)
	End Sub

	Private Sub splitContenidor_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitContenidor.SplitterMoved
		' The threshold is the control height minus the button height minus 3. For example, a
		' height of 400 and a button of 20 give 377. A drop at 300 is remembered as the new
		' height, while a drop at 377 or lower collapses the panel and leaves panelAltura
		' unchanged.
		If splitContenidor.SplitterDistance < Me.Height - btnMinimitzarDepuracio.Height - 3 Then
			panelAltura = splitContenidor.SplitterDistance
			btnMinimitzarDepuracio.Text = chrMinimitzar
		Else
			bDepuracionMaximizada = False
			MaximizarDepuracion(False)
			btnMinimitzarDepuracio.Text = chrMaximitzar
		End If
	End Sub

	Private Sub usrDepuracion_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
		DesSuscribir()
	End Sub

	''' <summary>
	''' Runs only when a form was assigned before loading; OnFireChangeFormul then passes the
	''' notifications to the host.
	''' </summary>
	Private Sub usrDepuracion_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		If netTramitVisor.Formulario IsNot Nothing Then
			fireChangeFormul = New Formul.FireChangeFormul(AddressOf OnFireChangeFormul)
			netTramitVisor.Formulario.AddFireFormul(fireChangeFormul)
		End If
	End Sub

	''' <summary>
	''' Four field codes get built-in validation and set cambiarDeCampo themselves, and these fields
	''' skip the host's change and coherence callbacks. An empty value always lets the user leave
	''' the field.
	''' </summary>
	Private Sub netTramitVisor_CampoCambiadoFin(codigoCampo As String, valor As String, ByRef cambiarDeCampo As Boolean) Handles netTramitVisor.CampoCambiadoFin
		If codigoCampo = "C1040" OrElse codigoCampo = "C1060" Then
			If valor <> "" Then
				If Galvelor.EDN.Utiles.NIF.Comprobar_CIF_NIF_NIE(valor) = False Then
					' Yes keeps focus on the field so it can be corrected. No accepts the invalid
					' value and moves on.
					If MsgBox("El NIF introducido es incorrecto. ¿Desea modificarlo?", MsgBoxStyle.YesNo, "NIF incorrecto") = MsgBoxResult.Yes Then
						cambiarDeCampo = False
					Else
						cambiarDeCampo = True
					End If
				Else
					cambiarDeCampo = True
				End If
			Else
				cambiarDeCampo = True
			End If
		ElseIf codigoCampo = "C1037" Then
			If valor <> "" Then
				' Requires word characters, dots or hyphens before the @, then a domain label,
				' optional further labels, and one or two final alphabetic labels of at least two
				' letters. A mismatch blocks leaving the field and offers no override.
				Dim expresionEMail As String = "^[\w\.\-]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,}){1,2}$"
				Dim regex As New System.Text.RegularExpressions.Regex(expresionEMail)
				If regex.IsMatch(valor) = False Then
					MsgBox("El correo electrónico introducido es incorrecto.", MsgBoxStyle.Exclamation, "Correo electrónico incorrecto")
					cambiarDeCampo = False
				Else
					cambiarDeCampo = True
				End If
			Else
				cambiarDeCampo = True
			End If
		ElseIf codigoCampo = "C8081202" Then

			If valor <> "" Then
				' The value is rejected only when it is neither a valid NIE nor a valid NIF.
				' Unlike C1040 and C1060, the user cannot keep an invalid value here.
				If (Galvelor.EDN.Utiles.NIF.Comprobar_NIE(valor) = False) AndAlso (Galvelor.EDN.Utiles.NIF.Comprobar_NIF(valor) = False) Then
					MsgBox("El DNI introducido es incorrecto.", MsgBoxStyle.Exclamation, "DNI incorrecto")
					cambiarDeCampo = False
				Else
					cambiarDeCampo = True
				End If
			Else
				cambiarDeCampo = True
			End If
		ElseIf codigoCampo = "C8081209" Then
			If valor <> "" Then
				Dim ExpresionEMail As String = "^[\w\.\-]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,}){1,2}$"
				Dim regex As New System.Text.RegularExpressions.Regex(ExpresionEMail)
				If regex.IsMatch(valor) = False Then
					MsgBox("El correo electrónico introducido es incorrecto.", MsgBoxStyle.Exclamation, "Correo electrónico incorrecto")
					cambiarDeCampo = False
				Else
					cambiarDeCampo = True
				End If
			Else
				cambiarDeCampo = True
			End If
		Else
			' Any other field sends its final value to the host and then runs the coherence rules.
			' Leaving the field is always allowed.
			If metodoClaveModificada IsNot Nothing Then metodoClaveModificada(codigoCampo, valor)
			If metodoPasoReglasCoherencia IsNot Nothing Then metodoPasoReglasCoherencia()
			cambiarDeCampo = True
		End If
	End Sub

	Private Sub netTramitVisor_CampoCambiadoInicio(codigoCampo As String, valorNuevo As String, ByRef cancel As Boolean) Handles netTramitVisor.CampoCambiadoInicio
		' cancel is passed by reference so the host callback can veto the change.
		If listaClavesSuscritasCambiadoInicio.Count = 0 OrElse listaClavesSuscritasCambiadoInicio.Contains(codigoCampo) Then
			If metodoClavesSuscritasCambiadoInicio IsNot Nothing Then metodoClavesSuscritasCambiadoInicio(codigoCampo, valorNuevo, cancel)
		End If
	End Sub

	Private Sub netTramitVisor_CampoEnterFocus(codigoVisual As Long, codigoCampo As String) Handles netTramitVisor.CampoEnterFocus
		If listaClavesSuscritasAlEntrar.Count = 0 OrElse listaClavesSuscritasAlEntrar.Contains(codigoCampo) Then
			If metodoClavesSuscritasAlEntrar IsNot Nothing Then metodoClavesSuscritasAlEntrar(codigoCampo)
		End If
		' The coherence rules run on every focus entry, whatever the key filter holds.
		If metodoPasoReglasCoherencia IsNot Nothing Then metodoPasoReglasCoherencia()
	End Sub

	Private Sub MaximizarDepuracion(mostrar As Boolean)
		If mostrar Then
			splitContenidor.SplitterDistance = panelAltura
		Else
			' Collapsing leaves a strip for the toggle button plus 3 pixels; the SplitterMoved
			' handler uses the same expression as its threshold.
			splitContenidor.SplitterDistance = Me.Height - btnMinimitzarDepuracio.Height - 3
		End If
	End Sub

	''' <summary>
	''' The visual and page numbers are ignored, so the host only learns that the questionnaire
	''' changed.
	''' </summary>
	Private Sub OnFireChangeFormul(ByVal numVisual As Integer, ByVal numPag As Integer)
		If metodoCuestionarioModificado IsNot Nothing Then metodoCuestionarioModificado()
	End Sub

	''' <summary>
	''' For a clicked node whose text contains APARTADO in any letter case, the pages of its first
	''' two children are shown together and the default selection is cancelled.
	''' </summary>
	Private Sub netTramitVisor_NodoArbolSeleccionado1(ByVal nodeArbreNavegacio As NodeArbreNavegacio, e As System.ComponentModel.CancelEventArgs) Handles netTramitVisor.NodoArbolSeleccionado
		If nodeArbreNavegacio.Clicked AndAlso UCase(nodeArbreNavegacio.Text).Contains("APARTADO") Then
			Dim listaFills = nodeArbreNavegacio.Fills
			If listaFills.Count >= 2 Then
				Dim numPag1 As Integer = listaFills(0).NumeroPagina
				Dim numPag2 As Integer = listaFills(1).NumeroPagina
				netTramitVisor.SituarPaginas(numPag1, numPag2, True, True)
				e.Cancel = True
			Else
				' A node with fewer than two children, or any other selection, removes the split
				' view.
				netTramitVisor.EliminarDivision()
			End If
		Else
			netTramitVisor.EliminarDivision()
		End If
	End Sub

#End Region

End Class
