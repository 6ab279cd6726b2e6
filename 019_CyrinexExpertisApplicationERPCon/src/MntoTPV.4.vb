Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Constantes "
    'BOTON PARA APARCAR
#End Region

#Region " Variables "
    'DATOS DE TPV
    'DESGLOSE DE LOTES
    Private mInTitleFont As New Font("Verdana", 24, FontStyle.Bold)
    Private mFontIva As New Font("Verdana", 7, FontStyle.Bold)
    Private mFontBI As New Font("Verdana", 7)
    Private mFontTxtCod As New Font("Verdana", 16)
#End Region

#Region " Controles "
    Public WithEvents FlowMainButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents SplHeaderGrid As System.Windows.Forms.SplitContainer
    Public WithEvents LblMainQuantity As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblUnits As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblBI As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FlowCategoriesButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents FlowArticleButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents PnlBack As Cyrinex.Expertis.Engine.UI.Panel
#End Region

#Region " Grid Botones "

    ''' <summary>
    ''' Configura los botones asociados a las categorias
    ''' </summary>
    Protected Overridable Sub ConfigureCategoriesButtons()
        DisposeButtons(Me.FlowArticleButtons)
        DisposeButtons(Me.FlowCategoriesButtons)
        Me.FlowArticleButtons.Controls.Clear()
        Me.FlowCategoriesButtons.Controls.Clear()

        If Me.MyDataTPV.MLstArtCateg Is Nothing Then
            ' The category tree is fetched only once and then kept in MyDataTPV, so later calls
            ' rebuild the buttons from the same list. Navigation depends on this list staying the
            ' root of the tree.
            Me.MyDataTPV.MLstArtCateg = ExpertisApp.ExecuteTask(Of String, List(Of DataArticleCategories))( _
                                                New Task(Of String, List(Of DataArticleCategories))(AddressOf ControlTPV.GetArticleCategories), _
                                                String.Empty)
        End If

        ' Cargar los botones en la pantalla
        If Not Me.MyDataTPV.MLstArtCateg Is Nothing AndAlso Me.MyDataTPV.MLstArtCateg.Count > 0 Then
            ' If the fetch returns Nothing or an empty list, both panels stay empty and no buttons
            ' are shown.
            LoadCategoriesButtons(Me.MyDataTPV.MLstArtCateg)
        End If

    End Sub

    ''' <summary>
    ''' Carga los botones asociados a las categorias
    ''' </summary>
    ''' <param name="categories">Categorias que se cargaran en los botones</param>
    Protected Overridable Sub LoadCategoriesButtons(ByVal categories As List(Of DataArticleCategories))
        If DesignMode Then Return

        Dim BtnImage As Cyrinex.Expertis.Engine.UI.Button

        For Each Item As DataArticleCategories In categories

            Dim templl As New ctrlButton
            ' INSERTAMOS EL COMPONENTE DE BOTON AL GRID DE BOTONES
            templl.Height = Me.FlowCategoriesButtons.Height - 6
            Dim tempUc As ctrlButton = templl

            ' A button with a picture shows the ID in the TxtButton label and the image on
            ' BtnImage. A button without a picture hides the label and prints the ID on BtnImage
            ' in bold Verdana 8.
            If Not Item.Image Is Nothing Then
                tempUc.Height = Me.FlowCategoriesButtons.Height - 6
                tempUc.Width = tempUc.Height
                tempUc.Controls("TxtButton").Text = Item.IDCategoria
                tempUc.Controls("TxtButton").Tag = Item.Image
                CType(tempUc.Controls("TxtButton"), Cyrinex.Expertis.Engine.UI.Label).BorderStyle = BorderStyle.None
                tempUc.Origen = 0
                BtnImage = CType(tempUc.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)
                BtnImage.Image = ResizePicture(BtnImage, Item.Image)
                BtnImage.ImageSize = New Size(BtnImage.Width - 10, BtnImage.Height - 10)
                BtnImage.Tag = Item.IDCategoria
            Else
                tempUc.Height = Me.FlowCategoriesButtons.Height - 6
                tempUc.Width = tempUc.Height
                tempUc.Controls("TxtButton").Visible = False
                tempUc.Tag = Item.IDCategoria
                tempUc.Origen = 0
                BtnImage = CType(tempUc.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)
                Dim fntButton As New Font("Verdana", 8, FontStyle.Bold)
                BtnImage.Image = Nothing
                BtnImage.Text = Item.IDCategoria
                BtnImage.Tag = Item.IDCategoria
                BtnImage.Font = fntButton
            End If

            ' Removing before adding keeps a single subscription, so one tap raises
            ' CategoriesButtonClick only once.
            RemoveHandler tempUc.CargarDatos, AddressOf Me.CategoriesButtonClick
            AddHandler tempUc.CargarDatos, AddressOf Me.CategoriesButtonClick

            Me.FlowCategoriesButtons.Controls.Add(tempUc)
        Next Item
    End Sub

    ''' <summary>
    ''' Evento de cambiar las lista de botones de categoria
    ''' </summary>
    ''' <param name="sender">Evento que desencadeno el metodo</param>
    ''' <param name="e">Argumentos del evento</param>
    Protected Overridable Sub CategoriesUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpCateg.Click, BtnDownCateg.Click

        ' Tag is compared without regard to case. Any other tag scrolls nothing, but
        ' PosicionarArticuloIntro still runs.
        Select Case sender.Tag
            Case "Up"
                'Mover de arriba hacia abajo
                If Me.FlowCategoriesButtons.VerticalScroll.Value - 60 > 0 Then
                    Me.FlowCategoriesButtons.VerticalScroll.Value -= 60
                Else
                    Me.FlowCategoriesButtons.VerticalScroll.Value = 0
                End If
            Case "Down"
                'Mover de abajo hacia arriba
                If Me.FlowCategoriesButtons.VerticalScroll.Value + 60 < Me.FlowCategoriesButtons.VerticalScroll.Maximum Then
                    Me.FlowCategoriesButtons.VerticalScroll.Value += 60
                Else
                    Me.FlowCategoriesButtons.VerticalScroll.Value = Me.FlowCategoriesButtons.VerticalScroll.Maximum
                End If
        End Select

        Me.PosicionarArticuloIntro()

    End Sub

    ''' <summary>
    ''' Evento de cambiar de categoria padre
    ''' </summary>
    ''' <param name="StrID">Identificador que se pasa por el control de botones</param>
    ''' <param name="IntOrigen">Origen</param>
    Protected Overridable Sub CategoriesButtonClick(ByVal StrID As String, ByVal IntOrigen As Integer)

        DisposeButtons(Me.FlowArticleButtons)
        DisposeButtons(Me.FlowCategoriesButtons)
        Me.FlowArticleButtons.Controls.Clear()
        Me.FlowCategoriesButtons.Controls.Clear()

        'Ocultar el boton de retroceso
        PnlBack.Visible = False

        Me.MyDataTPV.MActualCategID = StrID

        'Buscar la categoria del boton presionado
        If Me.MyDataTPV.MActualCateg Is Nothing Then
            ' MActualCategID must be set first, because FindCateg compares each category with it.
            ' The tapped ID has to exist at this level, or FindIndex returns -1 and the indexer
            ' throws.
            Me.MyDataTPV.MActualCateg = Me.MyDataTPV.MLstArtCateg(Me.MyDataTPV.MLstArtCateg.FindIndex(AddressOf FindCateg))
        ElseIf Me.MyDataTPV.MActualCateg.Hijos.Count > 0 Then
            Me.MyDataTPV.MActualCateg = Me.MyDataTPV.MActualCateg.Hijos.Item( _
                    Me.MyDataTPV.MActualCateg.Hijos.FindIndex(AddressOf FindCateg))
        End If

        'Si es padre desglosa los articulos
        If Not Me.MyDataTPV.MActualCateg.Articulos Is Nothing AndAlso Me.MyDataTPV.MActualCateg.Articulos.Count > 0 Then
            ' Cargar los botones de articulos en la pantalla
            LoadArticleButtons(Me.MyDataTPV.MActualCateg.Articulos)
        End If

        ' Si existen categorias hijas crear los botones
        If Not Me.MyDataTPV.MActualCateg.Hijos Is Nothing AndAlso Me.MyDataTPV.MActualCateg.Hijos.Count > 0 Then
            ' Cargar los botones de categorias hijas en la pantalla
            LoadCategoriesButtons(Me.MyDataTPV.MActualCateg.Hijos)

            PnlBack.Visible = True
        ElseIf Length(Me.MyDataTPV.MActualCateg.IDPadre) = 0 Then
            ' A root category with no sub-categories shows its articles beside the root buttons.
            ' Resetting MActualCateg makes the next tap search from the root list again.
            LoadCategoriesButtons(Me.MyDataTPV.MLstArtCateg)
            Me.MyDataTPV.MActualCateg = Nothing
        Else
            ' A child category with no sub-categories shows its parent's sub-categories plus its
            ' own articles. The parent is found by searching the whole tree from the root for
            ' IDPadre.
            Me.MyDataTPV.MActualCategID = Nz(Me.MyDataTPV.MActualCateg.IDPadre, String.Empty)
            Me.MyDataTPV.MActualCateg = Me.SearchBackCategory(Me.MyDataTPV.MLstArtCateg)
            PnlBack.Visible = True
            'Al agregar boton de regreso
            ' Si existen categorias hijas crear los botones
            If Not Me.MyDataTPV.MActualCateg.Hijos Is Nothing AndAlso Me.MyDataTPV.MActualCateg.Hijos.Count > 0 Then
                ' Cargar los botones de categorias hijas en la pantalla
                LoadCategoriesButtons(Me.MyDataTPV.MActualCateg.Hijos)
            End If
        End If

        Me.PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' Pasa a la categoria padre
    ''' </summary>
    ''' <param name="lstCateg">Lista de categorias</param>
    ''' <returns>Categoria padre</returns>
    Protected Overridable Function SearchBackCategory(ByVal lstCateg As List(Of DataArticleCategories)) As DataArticleCategories
        If lstCateg Is Nothing Then Return Nothing
        For Each dataCateg As DataArticleCategories In lstCateg
            ' Si se encuentra la categoria retornar la categoria
            If dataCateg.IDCategoria = Me.MyDataTPV.MActualCategID Then
                Return dataCateg
            End If
            ' This is a depth-first search that returns the first match in tree order, or Nothing
            ' if the ID is not found anywhere.
            Dim foundCateg As DataArticleCategories = SearchBackCategory(dataCateg.Hijos)
            If Not foundCateg Is Nothing Then
                Return foundCateg
            End If
        Next dataCateg

        Return Nothing
    End Function

    ''' <summary>
    ''' Carga los botones asociados de los articulos
    ''' </summary>
    ''' <param name="Articles">Lista de articulos</param>
    Protected Overridable Sub LoadArticleButtons(ByVal Articles As List(Of DataArticle))
        If DesignMode Then Return

        Dim BtnImage As Cyrinex.Expertis.Engine.UI.Button

        For Each Item As DataArticle In Articles
            ' INSERTAMOS EL COMPONENTE DE BOTON AL GRID DE BOTONES
            Dim tempUc As New ctrlButton
            ' Article buttons keep the ctrlButton default size. Text-only buttons use Verdana 12,
            ' larger than the category buttons.
            If Not Item.Image Is Nothing Then
                BtnImage = CType(tempUc.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)
                BtnImage.Image = ResizePicture(BtnImage, Item.Image)
                BtnImage.ImageSize = New Size(BtnImage.Width - 10, BtnImage.Height - 10)
                BtnImage.Tag = Item.IDArticulo
                tempUc.Controls("TxtButton").Text = Item.IDArticulo
                tempUc.Controls("TxtButton").Tag = Item.IDArticulo
                CType(tempUc.Controls("TxtButton"), Cyrinex.Expertis.Engine.UI.Label).BorderStyle = BorderStyle.None
                tempUc.Origen = 0
            Else
                BtnImage = CType(tempUc.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)
                Dim fntButton As New Font("Verdana", 12, FontStyle.Bold)
                BtnImage.Image = Nothing
                BtnImage.Text = Item.IDArticulo
                BtnImage.Tag = Item.IDArticulo
                BtnImage.Font = fntButton
                tempUc.Controls("TxtButton").Visible = False
                tempUc.Tag = Item.IDArticulo
                tempUc.Origen = 0
            End If

            ' Removing before adding keeps a single subscription, so one tap adds the article only
            ' once.
            RemoveHandler tempUc.CargarDatos, AddressOf Me.ArticlesButtonClick
            AddHandler tempUc.CargarDatos, AddressOf Me.ArticlesButtonClick

            Me.FlowArticleButtons.Controls.Add(tempUc)

        Next Item
    End Sub

    ''' <summary>
    ''' Evento para el despliegue de los articulos
    ''' </summary>
    ''' <param name="sender">Evento que desencadeno el metodo</param>
    ''' <param name="e">Argumentos del evento</param>
    Protected Overridable Sub ArticlesUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpArt.Click, BtnDownArt.Click

        Select Case sender.Tag
            Case "Up"
                'Mover de arriba hacia abajo
                If Me.FlowArticleButtons.VerticalScroll.Value - 60 > 0 Then
                    Me.FlowArticleButtons.VerticalScroll.Value -= 60
                Else
                    Me.FlowArticleButtons.VerticalScroll.Value = 0
                End If
            Case "Down"
                'Mover de abajo hacia arriba
                If Me.FlowArticleButtons.VerticalScroll.Value + 60 < Me.FlowArticleButtons.VerticalScroll.Maximum Then
                    Me.FlowArticleButtons.VerticalScroll.Value += 60
                Else
                    Me.FlowArticleButtons.VerticalScroll.Value = Me.FlowArticleButtons.VerticalScroll.Maximum
                End If
        End Select

        Me.PosicionarArticuloIntro()

    End Sub

    Protected Overridable Sub ArticlesButtonClick(ByVal StrID As String, ByVal IntOrigen As Integer)
        ' The ID is appended to whatever code is already typed, and TxtCodigo is filled before
        ' ArticuloIntro runs. The input box is cleared only after the article has been handled.
        Me.TxtCodigo.Text &= StrID
        Me.ArticuloIntro()
        Me.PosicionarArticuloIntro()
        InicializarArticuloIntro()
        Me.TxtInputData.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Presiona regresar y va a la categoria padre
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Eventos</param>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        'Ocultar el boton de retroceso
        PnlBack.Visible = False

        'Retroceder una categoria
        DisposeButtons(FlowCategoriesButtons)
        DisposeButtons(FlowArticleButtons)
        FlowCategoriesButtons.Controls.Clear()
        FlowArticleButtons.Controls.Clear()

        ' This handler is reachable only while PnlBack is visible. That happens only after
        ' MActualCateg has been set, so it is not Nothing here.
        If Length(Me.MyDataTPV.MActualCateg.IDPadre) = 0 Then
            LoadCategoriesButtons(Me.MyDataTPV.MLstArtCateg)
            Me.MyDataTPV.MActualCateg = Nothing
        Else
            Me.MyDataTPV.MActualCategID = Nz(MyDataTPV.MActualCateg.IDPadre, String.Empty)
            ' This step goes up exactly one level. MActualCateg becomes the parent, and
            ' MActualCategID keeps the parent's ID for the next search.
            Me.MyDataTPV.MActualCateg = Me.SearchBackCategory(Me.MyDataTPV.MLstArtCateg)
            PnlBack.Visible = True
            'Al agregar boton de regreso
            ' Si existen categorias hijas crear los botones
            If Not Me.MyDataTPV.MActualCateg.Hijos Is Nothing AndAlso Me.MyDataTPV.MActualCateg.Hijos.Count > 0 Then
                ' Cargar los botones de categorias hijas en la pantalla
                LoadCategoriesButtons(Me.MyDataTPV.MActualCateg.Hijos)
            End If
            'Si es padre desglosa los articulos
            If Not Me.MyDataTPV.MActualCateg.Articulos Is Nothing AndAlso Me.MyDataTPV.MActualCateg.Articulos.Count > 0 Then
                ' Cargar los botones de articulos en la pantalla
                LoadArticleButtons(Me.MyDataTPV.MActualCateg.Articulos)
            End If
        End If
    End Sub

#End Region

#Region " Otras funciones "

    ''' <summary>
    ''' Devuelve la categoria a mostrar
    ''' </summary>
    ''' <param name="Hijo">Categoria a evaluar</param>
    ''' <returns>True cuando es la categoria</returns>
    Protected Overridable Function FindCateg(ByVal Hijo As DataArticleCategories) As Boolean
        ' This is the predicate for FindIndex. It matches on MActualCategID, so that field must
        ' hold the wanted ID before the search, and a Nothing entry never matches.
        If Not Hijo Is Nothing Then
            If Hijo.IDCategoria = Me.MyDataTPV.MActualCategID Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Sub DisposeButtons(ByVal panel As System.Windows.Forms.FlowLayoutPanel)
        For i As Integer = panel.Controls.Count - 1 To 0 Step -1
            Dim ctl As Control = panel.Controls(i)
            Dim btn As Cyrinex.Expertis.Engine.UI.Button = TryCast(ctl.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)
            Dim img As Image = Nothing
            Dim fnt As Font = Nothing
            If Not btn Is Nothing Then
                img = btn.Image
                If Not btn.Font Is ctl.Font Then fnt = btn.Font
            End If
            ctl.Dispose()
            If Not img Is Nothing Then img.Dispose()
            If Not fnt Is Nothing Then fnt.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Redimensiona la imagen del Botón
    ''' </summary>
    ''' <param name="BtnImage">Boton Imagen</param>
    ''' <param name="ImgByte">Imagen</param>
    ''' <returns>Imagen cambiada de tamaño</returns>
    Protected Overridable Function ResizePicture(ByVal BtnImage As Cyrinex.Expertis.Engine.UI.Button, ByVal ImgByte() As Byte) As Image
        ' In the designer there are no picture bytes to load, so no image is built.
        If DesignMode Then Return Nothing

        ' Carga la imagen en memoria
        Dim mstr As New System.IO.MemoryStream(ImgByte)
        ' The bitmap returned below is a new drawing at the reduced size, not the decoded picture
        ' itself.
        Dim img As Image = Image.FromStream(mstr)
        Dim bmpAux As Bitmap
        Dim grAux As Graphics
        Dim intW As Integer
        Dim intH As Integer
        Dim intPorW As Integer
        Dim intPorH As Integer
        ' Calcular la anchura adecuada para la reducción
        intPorW = img.Width
        intPorH = img.Height
        ' The picture is first fitted to the button width, and then to the height. Example: a
        ' 400x200 picture on a 100x80 button becomes 100x50. A 100x300 picture becomes 27x80,
        ' because 100*80/300 rounds to 27.
        If intPorW > BtnImage.Width Then
            intW = BtnImage.Width
            intPorH = System.Convert.ToInt32(intPorH * (intW / intPorW))
        Else
            intW = intPorW
        End If
        ' Comprobar que la altura no supera el tamaño permitido, si es así, calculo de nuevo lo que debe medir la imagen
        If intPorH > BtnImage.Height Then
            intH = BtnImage.Height
            intW = System.Convert.ToInt32(intW * (intH / intPorH))
        Else
            intH = intPorH
        End If
        ' Crear una instancia de Bitmap con las dimensiones adecuadas
        bmpAux = New Bitmap(intW, intH)
        ' Obtener un objeto Graphics a partir del objeto Bitmap creado
        grAux = Graphics.FromImage(bmpAux)
        ' Dibujar la imagen original en el objeto Bitmap (y Graphics) cambiando su tamaño
        grAux.DrawImage(img, 0, 0, intW, intH)
        ' Liberar objeto Graphics que ya no se usa (se obtiene desde la imagen Bitmap)
        grAux.Dispose()
        grAux = Nothing
        img.Dispose()
        mstr.Dispose()
        Return bmpAux
    End Function

    ''' <summary>
    ''' Configura los tipos de fuente
    ''' </summary>
    Protected Overridable Sub ConfigureFonts()
        LblMainQuantity.Font = mInTitleFont
        LblIVA.Font = mFontIva
        LblBI.Font = mFontBI
        lblImpRE.Font = mFontBI
        LblUnits.Font = mFontBI
        cboTarifa.Font = mFontBI
        TxtCodigo.Font = mFontTxtCod
    End Sub

    ''' <summary>
    ''' Colocando el control activo
    ''' </summary>
    Protected Overridable Sub ActiveForm()

        'Ocultamos las barras de botones y sus comandos
        UiCommandManager1.CommandBars(0).Visible = False
        ' CommandManager1 must have at least two command bars. Each command is hidden as well as
        ' the bar.
        For Each objE As Janus.Windows.UI.CommandBars.UICommand In UiCommandManager1.CommandBars(0).Commands
            objE.IsVisible = False
        Next

        UiCommandManager1.CommandBars(1).Visible = False
        For Each objE As Janus.Windows.UI.CommandBars.UICommand In UiCommandManager1.CommandBars(1).Commands
            objE.IsVisible = False
        Next
    End Sub

    ''' <summary>
    ''' Cambiar el formulario dependiendo de la opcion seleccionada 
    ''' </summary>
    Protected Overridable Sub ConfigureForm()
        Select Case MyDataTPV.StatusForm
            ' Normal checkout shows the grid panel and loads the category buttons. Customer-card
            ' mode collapses that panel and resets navigation, so the next normal checkout starts
            ' at the root.
            Case DataTPV.EnumStatusForm.CobroNormal
                Me.SplHeaderGrid.Panel2Collapsed = False
                ConfigureCategoriesButtons()
            Case DataTPV.EnumStatusForm.TarjetaCliente
                Me.SplHeaderGrid.Panel2Collapsed = True
                MyDataTPV.MActualCateg = Nothing
                MyDataTPV.MActualCategID = String.Empty
        End Select
    End Sub

    ''' <summary>
    ''' Revisar cambio del formulario
    ''' </summary>
    Protected Overridable Sub CheckNavigateForm()
        mBlnDesgloseLotes = False
        'Ciera el panel addicional de las tarifas
        AdditionalPanel.Closed = True
        ' IDAlbaran, NAlbaran and Estado are read without an Nz default, so the current row must
        ' contain them. Only IDCliente falls back to an empty string.
        Me.MyDataTPV.IDAlbaran = CurrentRow("IDAlbaran")
        Me.MyDataTPV.NAlbaran = CurrentRow("NAlbaran")
        Me.MyDataTPV.Estado = CInt(CurrentRow("Estado"))
        Me.MyDataTPV.IDCliente = CStr(Nz(CurrentRow("IDCliente"), String.Empty))
    End Sub

    ''' <summary>
    ''' Configuraciones del formulario para el estado cobrado 
    ''' </summary>
    Protected Overridable Sub SettingFormCobrado()
        'Cambiar los botones 
        cboTarifa.Enabled = (Me.MyDataTPV.MFormasPagoTPV Is Nothing OrElse Me.MyDataTPV.MFormasPagoTPV.Rows.Count = 0)
    End Sub

    ''' <summary>
    ''' Cambia el texto del boton aparcar segun el estado aparcado del registro actual
    ''' </summary>
    Protected Overridable Sub CheckAparcarButton()
        For Each con As Control In FlowMainButtons.Controls
            If TypeOf con Is Cyrinex.Expertis.Engine.UI.Button Then
                ' The name is compared without regard to case. Only the first button with that
                ' name is updated.
                If CType(con, Cyrinex.Expertis.Engine.UI.Button).Name = cnBOTON_NAME_APARCAR Then
                    Select Case Nz(CurrentRow("Aparcado"), False)
                        Case True
                            CType(con, Cyrinex.Expertis.Engine.UI.Button).Text = "Aparcar"
                        Case False
                            ' "Ver Aparcados" is shown only when the form is at EOF and the grid
                            ' has no rows.
                            If Me.RecordsState = Engine.UI.RecordsState.EOF AndAlso _
                                Me.GrdTPV.RowCount = 0 Then
                                CType(con, Cyrinex.Expertis.Engine.UI.Button).Text = "Ver Aparcados"
                            Else
                                CType(con, Cyrinex.Expertis.Engine.UI.Button).Text = "Aparcar"
                            End If
                    End Select
                    Exit For
                End If
            End If
        Next
    End Sub

    Protected Overridable Sub LoadFormasPagoTPV()
        MyDataTPV.MFormasPagoTPV = _
            New AlbaranVentaFormaPago().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran")), Nothing, Nothing)

        ' If the sale has no payment lines, PagoTotal, PagoEntregado and PagoCambio keep their
        ' previous values.
        If Not MyDataTPV.MFormasPagoTPV Is Nothing AndAlso MyDataTPV.MFormasPagoTPV.Rows.Count > 0 Then
            MyDataTPV.PagoTotal = CDbl(CurrentRow("ImpTotal"))
            ' Rows with no delivered amount are left out of the sum. The result falls back to 0
            ' when nothing is summed.
            MyDataTPV.PagoEntregado = CDbl(Nz(MyDataTPV.MFormasPagoTPV.Compute("SUM(Entregado)", "NOT Entregado IS NULL"), 0))
            ' Change is worked out only when there is a single payment method that is not a card.
            ' For example, a total of 23.50 with 30.00 delivered gives 6.50 in change. A card
            ' payment, or more than one payment method, always gives 0.
            If MyDataTPV.MFormasPagoTPV.Rows.Count = 1 Then
                'Solamente existe una forma de pago
                If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf FormaPago.EsTarjeta, CStr(MyDataTPV.MFormasPagoTPV.Rows(0)("IDFormaPago"))) Then
                    MyDataTPV.PagoCambio = 0
                Else
                    MyDataTPV.PagoCambio = Math.Abs(MyDataTPV.PagoTotal - MyDataTPV.PagoEntregado)
                End If
            Else
                'Mas de una forma de pago
                MyDataTPV.PagoCambio = 0
            End If
        End If

        ' This runs even when no payments are found, so the tariff combo is enabled again for a
        ' sale that has not been paid.
        SettingFormCobrado()
    End Sub

#End Region

End Class
