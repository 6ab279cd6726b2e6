' Stand-in for Galvelor.ETramit.NetTramitNet (the ETramit form viewer control). A plain stand-in:
' the pages are not drawn; the control shows a navigation tree, a menu and a toolbar, keeps the
' page, zoom, division and active field, raises the field events when a field is entered or written,
' and prints to a text summary of the form's values (UltimaImpresion).

Namespace Galvelor.ETramit.NetTramitNet

    Public Class NetTramitNet
        Inherits System.Windows.Forms.UserControl

        Public Enum eEspacioSeparacionTexto
            NORMAL
            FITAVINIL
        End Enum

        Public Delegate Sub CampoCambiadoFinHandler(ByVal codigoCampo As String, ByVal valor As String, ByRef cambiarDeCampo As Boolean)
        Public Delegate Sub CampoCambiadoInicioHandler(ByVal codigoCampo As String, ByVal valorNuevo As String, ByRef cancel As Boolean)
        Public Delegate Sub CampoEnterFocusHandler(ByVal codigoVisual As Long, ByVal codigoCampo As String)
        Public Delegate Sub NodoArbolSeleccionadoHandler(ByVal nodo As NodeArbreNavegacio, ByVal e As System.ComponentModel.CancelEventArgs)

        Public Event CampoCambiadoFin As CampoCambiadoFinHandler
        Public Event CampoCambiadoInicio As CampoCambiadoInicioHandler
        Public Event CampoEnterFocus As CampoEnterFocusHandler
        Public Event NodoArbolSeleccionado As NodoArbolSeleccionadoHandler

        Private ReadOnly arbol As New TreeView
        Private ReadOnly menu As New MenuStrip
        Private ReadOnly barra As New ToolStrip
        Private _formulario As Formul
        Private paginaActual As Integer = 1
        Private paginasDivididas As Integer() = Nothing
        Private _zoom As Single = 1.0F
        Private campoActivoFormul As IIdFormul
        Private campoActivo As String = String.Empty

        Public Sub New()
            arbol.Dock = DockStyle.Left
            arbol.Width = 200
            menu.Items.Add(New ToolStripMenuItem("Formulario"))
            menu.Visible = False
            Me.Controls.Add(arbol)
            Me.Controls.Add(barra)
            Me.Controls.Add(menu)
            AddHandler arbol.BeforeSelect, AddressOf Arbol_BeforeSelect
        End Sub

        Public Property RecordarUltimoCampoPagina As Boolean
        Public Property EspacioSeparacionTexto As eEspacioSeparacionTexto
        Public Property MostrarAjudaEpigrafEnArbre As Boolean
        Public Property Modificable As Boolean = True
        Public Property MarcarCamposVacios As Boolean
        Public Property MostrarTextoToolbar As Boolean
        Public Property MostrarTooltipsCampos As Boolean
        Public Property TipImp As Integer = -1
        Public Property validarCampoActivo As Boolean = True

        ''' <summary>Text of the last print (the stand-in prints to text).</summary>
        Public Property UltimaImpresion As String

        Public Property Formulario As Formul
            Get
                Return _formulario
            End Get
            Set(value As Formul)
                _formulario = value
            End Set
        End Property

        Public Property MostrarMenu As Boolean
            Get
                Return menu.Visible
            End Get
            Set(value As Boolean)
                menu.Visible = value
            End Set
        End Property

        Public ReadOnly Property BarresDMenu As ToolStripMenuItem()
            Get
                Dim items As New List(Of ToolStripMenuItem)
                For Each i As ToolStripItem In menu.Items
                    If TypeOf i Is ToolStripMenuItem Then items.Add(CType(i, ToolStripMenuItem))
                Next
                Return items.ToArray()
            End Get
        End Property

        Public Property MostrarToolbar As Boolean
            Get
                Return barra.Visible
            End Get
            Set(value As Boolean)
                barra.Visible = value
            End Set
        End Property

        Public ReadOnly Property BarraDEines As ToolStrip
            Get
                Return barra
            End Get
        End Property

        Public Property MostrarPanelesLaterales As Boolean
            Get
                Return arbol.Visible
            End Get
            Set(value As Boolean)
                arbol.Visible = value
            End Set
        End Property

        Public ReadOnly Property Zoom As Single
            Get
                Return _zoom
            End Get
        End Property

        ''' <summary>Opens the assigned form at its first page.</summary>
        Public Sub Open()
            paginaActual = 1
            paginasDivididas = Nothing
            campoActivoFormul = Nothing
            campoActivo = String.Empty
        End Sub

        Public Function ObtenerPaginaActual() As Integer
            Return paginaActual
        End Function

        Public Sub SituarPagina(ByVal pagina As Integer)
            paginaActual = pagina
        End Sub

        ''' <summary>Shows two pages side by side.</summary>
        Public Sub SituarPaginas(ByVal pagina1 As Integer, ByVal pagina2 As Integer, ByVal ajustar1 As Boolean, ByVal ajustar2 As Boolean)
            paginasDivididas = New Integer() {pagina1, pagina2}
            paginaActual = pagina1
        End Sub

        Public Sub EliminarDivision()
            paginasDivididas = Nothing
        End Sub

        Public ReadOnly Property PaginasDivision As Integer()
            Get
                Return paginasDivididas
            End Get
        End Property

        Public Sub ZoomAcercar()
            _zoom *= 1.25F
        End Sub

        Public Sub ZoomAlejar()
            _zoom /= 1.25F
        End Sub

        Public Sub ZoomAnchura()
            _zoom = 1.0F
        End Sub

        ''' <summary>Makes a field the active one, raising CampoEnterFocus.</summary>
        Public Sub SituarCampo(ByVal idFormul As IIdFormul, ByVal codigoCampo As String)
            campoActivoFormul = idFormul
            campoActivo = codigoCampo
            RaiseEvent CampoEnterFocus(0, codigoCampo)
        End Sub

        Public Sub ObtenerCampoActivo(ByRef idFormul As IIdFormul, ByRef codigoCampo As String)
            idFormul = campoActivoFormul
            codigoCampo = campoActivo
        End Sub

        ''' <summary>
        ''' Writes a value into the active field as the user does: CampoCambiadoInicio may cancel it.
        ''' Returns whether it was written.
        ''' </summary>
        Public Function EscribirCampoActivo(ByVal valor As String) As Boolean
            Dim vc As IValorCampExpr = ValorCampoActivo()
            If vc Is Nothing OrElse Not Modificable Then Return False
            Dim cancel As Boolean = False
            RaiseEvent CampoCambiadoInicio(campoActivo, valor, cancel)
            If cancel Then Return False
            vc.ValStr = valor
            Return True
        End Function

        ''' <summary>
        ''' Validates the active field's value (CampoCambiadoFin); False when the handler keeps the
        ''' user in the field.
        ''' </summary>
        Public Function GuardaValorCampoActivo(ByVal validar As Boolean) As Boolean
            Dim vc As IValorCampExpr = ValorCampoActivo()
            If vc Is Nothing OrElse Not (validar AndAlso validarCampoActivo) Then Return True
            Dim cambiar As Boolean = True
            RaiseEvent CampoCambiadoFin(campoActivo, vc.ValStr, cambiar)
            Return cambiar
        End Function

        Private Function ValorCampoActivo() As IValorCampExpr
            If _formulario Is Nothing OrElse campoActivoFormul Is Nothing Then Return Nothing
            Dim fv As FormulValor = _formulario.GetFormulValor(_formulario.GetIndexFV(campoActivoFormul))
            If fv Is Nothing Then Return Nothing
            Return fv.GetCamp(campoActivo)
        End Function

        ''' <summary>Prints the form's values as text (UltimaImpresion).</summary>
        Public Sub Imprimir(ByVal tipoImpresion As Integer, ByVal marcaAgua As Boolean)
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Impresión tipo " & tipoImpresion.ToString() & If(marcaAgua, " (borrador)", ""))
            If _formulario IsNot Nothing Then
                For i As Integer = 0 To _formulario.NumFormulValor - 1
                    Dim fv As FormulValor = _formulario.GetFormulValor(i)
                    sb.AppendLine("[" & fv.IdFormul.Codigo & "]")
                    For Each c As ValorCamp In fv.Campos
                        sb.AppendLine(c.Codigo & " " & c.Descripcion & ": " & c.ValStr)
                    Next
                Next
            End If
            UltimaImpresion = sb.ToString()
        End Sub

        ''' <summary>Adds a node to the navigation tree.</summary>
        Public Sub AgregarNodo(ByVal nodo As NodeArbreNavegacio)
            arbol.Nodes.Add(CrearNodo(nodo))
        End Sub

        Private Function CrearNodo(ByVal nodo As NodeArbreNavegacio) As TreeNode
            Dim tn As New TreeNode(nodo.Text)
            tn.Tag = nodo
            For Each hijo As NodeArbreNavegacio In nodo.Fills
                tn.Nodes.Add(CrearNodo(hijo))
            Next
            Return tn
        End Function

        Private Sub Arbol_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs)
            Dim nodo As NodeArbreNavegacio = TryCast(e.Node.Tag, NodeArbreNavegacio)
            If nodo Is Nothing Then Exit Sub
            nodo.Clicked = (e.Action = TreeViewAction.ByMouse OrElse e.Action = TreeViewAction.ByKeyboard)
            Dim ce As New System.ComponentModel.CancelEventArgs
            RaiseEvent NodoArbolSeleccionado(nodo, ce)
            If ce.Cancel Then
                e.Cancel = True
            Else
                SituarPagina(nodo.NumeroPagina)
            End If
        End Sub

    End Class

End Namespace

Namespace Galvelor.EDN.Utiles

    ''' <summary>Spanish tax identifiers: NIF (DNI), NIE and CIF.</summary>
    Public NotInheritable Class NIF

        Private Const LetrasDNI As String = "TRWAGMYFPDXBNJZSQVHLCKE"

        Public Shared Function Comprobar_NIF(ByVal valor As String) As Boolean
            Dim v As String = Normalizar(valor)
            If Not System.Text.RegularExpressions.Regex.IsMatch(v, "^[0-9]{8}[A-Z]$") Then Return False
            Return LetrasDNI(CInt(Long.Parse(v.Substring(0, 8)) Mod 23)) = v(8)
        End Function

        Public Shared Function Comprobar_NIE(ByVal valor As String) As Boolean
            Dim v As String = Normalizar(valor)
            If Not System.Text.RegularExpressions.Regex.IsMatch(v, "^[XYZ][0-9]{7}[A-Z]$") Then Return False
            Dim num As String = CStr("XYZ".IndexOf(v(0))) & v.Substring(1, 7)
            Return LetrasDNI(CInt(Long.Parse(num) Mod 23)) = v(8)
        End Function

        Public Shared Function Comprobar_CIF(ByVal valor As String) As Boolean
            Dim v As String = Normalizar(valor)
            If Not System.Text.RegularExpressions.Regex.IsMatch(v, "^[ABCDEFGHJNPQRSUVW][0-9]{7}[0-9A-J]$") Then Return False
            Dim suma As Integer = 0
            For i As Integer = 1 To 7
                Dim d As Integer = AscW(v(i)) - 48
                If i Mod 2 = 0 Then
                    suma += d
                Else
                    Dim doble As Integer = d * 2
                    suma += doble \ 10 + doble Mod 10
                End If
            Next
            Dim control As Integer = (10 - suma Mod 10) Mod 10
            Dim ultimo As Char = v(8)
            Return ultimo = ChrW(48 + control) OrElse ultimo = "JABCDEFGHI"(control)
        End Function

        Public Shared Function Comprobar_CIF_NIF_NIE(ByVal valor As String) As Boolean
            Return Comprobar_NIF(valor) OrElse Comprobar_NIE(valor) OrElse Comprobar_CIF(valor)
        End Function

        Private Shared Function Normalizar(ByVal valor As String) As String
            Return If(valor, String.Empty).Replace("-", "").Replace(" ", "").ToUpperInvariant()
        End Function

    End Class

End Namespace
