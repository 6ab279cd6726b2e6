' Drives the touch point-of-sale form for a sales ticket. It shows totals taken from the lines
' grid and builds tap buttons from a cached category tree, where each category may hold child
' categories and articles. Tapping a category moves one level down and Back moves one level up.
' Tapping an article writes its code into TxtCodigo and runs the same entry action as typing it.
' Changing the tariff recalculates every line through the order-line business rules. Option
' Compare Text makes every string comparison here case-insensitive, including category IDs, button
' tags and button names.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Text
Imports Microsoft.PointOfService
Imports System.IO

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business

Partial Public Class MntoTPVPV
    Inherits SimpleMnto

#Region "Atributos"

    'Variable donde almacenamos el Datarow de la TPV en la que estamos. Se carga cuando inicializa el formulario.

    'Lista con las categorías

    'Categoria Actual


#End Region '-------------------------------------------------------------------------------

#Region "Atributos-Controles"

#End Region '-------------------------------------------------------------------------------

#Region " Windows Form Designer generated code "

#End Region '-------------------------------------------------------------------------------

#Region "Metodos"

    Protected Overridable Sub RefreshQuanityAmounts()
        ' Each total is the GridEX column sum rounded to 2 decimals. A null sum becomes "0.00"
        ' through Nz before formatting.
        Me.LblMainQuantity.Text = Format(Nz(Math.Round(Me.GrdTPV.GetTotal(Me.GrdTPV.Columns("ImportePVP"), Janus.Windows.GridEX.AggregateFunction.Sum), 2), "0.00"), "#0.00")
        Me.LblUnits.Text = Format(Nz(Math.Round(Me.GrdTPV.GetTotal(Me.GrdTPV.Columns("QPedida"), Janus.Windows.GridEX.AggregateFunction.Sum), 2), "0.00"), "#0.00")
        Me.LblBI.Text = Format(Nz(Math.Round(Me.GrdTPV.GetTotal(Me.GrdTPV.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum), 2), "0.00"), "#0.00")
        ' The tax figure is read back from the two labels just written, so it must run after the
        ' ImportePVP and Importe lines. Example: ImportePVP totals 121.00 and Importe totals
        ' 100.00, so |100.00 - 121.00| shows 21.00.
        Me.LblIVA.Text = Format(Nz(Math.Abs(Math.Round(Me.LblBI.Text - Me.LblMainQuantity.Text, 2)), "0.00"), "#0.00")
    End Sub

#Region "Categories / Articles"

    Protected Overridable Sub FlowCategoriesButtons_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowCategoriesButtons.SizeChanged
        ResizeCategoriesButtons()
    End Sub

    Protected Overridable Sub ConfigureCategoriesButtons()

        Me.FlowArticleButtons.Controls.Clear()
        Me.FlowCategoriesButtons.Controls.Clear()

        ' The category tree is fetched only while the cache is Nothing. Later calls reuse the same
        ' list, and the navigation methods below read it as the root of the tree.
        If Me.mLstArtCateg Is Nothing Then Me.mLstArtCateg = ExpertisApp.ExecuteTask(Of String, List(Of DataArticleCategories))(AddressOf ControlTPV.GetArticleCategories, String.Empty)

        ' A null or empty result leaves both panels empty.
        If Not Me.mLstArtCateg Is Nothing AndAlso Me.mLstArtCateg.Count > 0 Then LoadCategoriesButtons(Me.mLstArtCateg)

    End Sub

    'Carga los botones de las categorias.
    Protected Overridable Sub LoadCategoriesButtons(ByVal categories As List(Of DataArticleCategories))


        ' Every button is a square whose side is the panel height minus 6. With an image, the
        ' category ID goes in the label text and the raw image bytes go in the label Tag, so
        ' ResizeCategoriesButtons can redraw from the original bytes. Without an image, the label
        ' is hidden and the ID is shown as bold text on the inner button.
        For Each objCat As DataArticleCategories In categories

            Dim CatButton As ctrlButton = New ctrlButton

            CatButton.Height = FlowCategoriesButtons.Height - 6

            With CatButton

                If Not objCat.Image Is Nothing Then

                    .Height = FlowCategoriesButtons.Height - 6
                    .Width = .Height
                    .Controls("TxtButton").Text = objCat.IDCategoria
                    .Controls("TxtButton").Tag = objCat.Image

                    CType(.Controls("TxtButton"), UI.Label).BorderStyle = BorderStyle.None
                    .Origen = 0

                    Dim BtnImage As UI.Button = CType(.Controls("BtnImage"), UI.Button)
                    With BtnImage
                        .Image = ResizePicture(BtnImage, objCat.Image)
                        .ImageSize = New Size(.Width - CnImageSizeMinus, .Height - CnImageSizeMinus)
                        .Tag = objCat.IDCategoria
                    End With

                Else

                    .Height = FlowCategoriesButtons.Height - 6
                    .Width = CatButton.Height
                    .Controls("TxtButton").Visible = False
                    .Tag = objCat.IDCategoria
                    .Origen = 0

                    With CType(.Controls("BtnImage"), UI.Button)

                        Dim fuente As New Drawing.Font("Verdana", 8, FontStyle.Bold)
                        .Image = Nothing
                        .Text = objCat.IDCategoria
                        .Tag = objCat.IDCategoria
                        .Font = fuente

                    End With

                End If
                ' The handler is removed before it is added, so it ends up attached once.
                RemoveHandler .CargarDatos, (New ctrlButton.CargarDatosEventHandler(AddressOf Me.CategoriesButtonClick))
                AddHandler .CargarDatos, (New ctrlButton.CargarDatosEventHandler(AddressOf Me.CategoriesButtonClick))
                Me.FlowCategoriesButtons.Controls.Add(CatButton)

            End With

        Next

    End Sub

    'Al pinchar sobre las Categorias los Botones Up y Down
    Protected Overridable Sub CategoriesUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpCateg.Click, BtnDownCateg.Click

        ' EL Tag es el HasValue del Botón... no hay Indice
        Select Case sender.Tag
            ' Scrolling moves in steps of 60 and is clamped at 0 and at Maximum. Example: at Value
            ' 40, Up gives 40 - 60 = -20, which is not above 0, so Value becomes 0.
            Case "Up"
                If Me.FlowCategoriesButtons.VerticalScroll.Value - 60 > 0 Then
                    Me.FlowCategoriesButtons.VerticalScroll.Value -= 60
                Else
                    Me.FlowCategoriesButtons.VerticalScroll.Value = 0
                End If
            Case "Down"
                ' Example: with Maximum 200 and Value 170, Down gives 230, which is not below 200,
                ' so Value is set to 200.
                If Me.FlowCategoriesButtons.VerticalScroll.Value + 60 < Me.FlowCategoriesButtons.VerticalScroll.Maximum Then
                    Me.FlowCategoriesButtons.VerticalScroll.Value += 60
                Else
                    Me.FlowCategoriesButtons.VerticalScroll.Value = Me.FlowCategoriesButtons.VerticalScroll.Maximum
                End If
        End Select

        PosicionarArticuloIntro()

    End Sub

    Protected Overridable Sub CategoriesButtonClick(ByVal StrID As String, ByVal IntOrigen As Integer)

        Me.FlowArticleButtons.Controls.Clear()
        Me.FlowCategoriesButtons.Controls.Clear()
        Me.PnlBack.Visible = False
        ' The ID must be stored before FindIndex runs, because the FindCateg predicate compares
        ' each item against mActualCategID.
        Me.mActualCategID = StrID

        ' With no current category, the tapped button belongs to the root list. Otherwise it is
        ' one of the current category's children, so the search is limited to that level.
        If Me.mActualCateg Is Nothing Then
            Me.mActualCateg = Me.mLstArtCateg(Me.mLstArtCateg.FindIndex(AddressOf Me.FindCateg))
        Else
            Me.mActualCateg = Me.mActualCateg.Hijos(Me.mActualCateg.Hijos.FindIndex(AddressOf Me.FindCateg))
        End If

        Me.PnlBack.Visible = True

        ' A category can show child categories and articles at the same time. Each panel is filled
        ' only when its list is non-empty.
        If Not Me.mActualCateg.Hijos Is Nothing AndAlso Me.mActualCateg.Hijos.Count > 0 Then
            LoadCategoriesButtons(Me.mActualCateg.Hijos)
        End If

        If Not Me.mActualCateg.Articulos Is Nothing AndAlso Me.mActualCateg.Articulos.Count > 0 Then
            LoadArticleButtons(Me.mActualCateg.Articulos)
        End If

        PosicionarArticuloIntro()

    End Sub

    ''' <summary>
    ''' Does a depth-first search of the whole tree for mActualCategID and returns the first match
    ''' in pre-order. It returns Nothing for a null list or when nothing matches, because falling
    ''' off the end of the function yields Nothing. Example: for root A with child B, searching for
    ''' B checks A, then recurses into A.Hijos and returns B.
    ''' </summary>
    Protected Overridable Function SearchBackCategory(ByVal lstCateg As List(Of DataArticleCategories)) As DataArticleCategories

        If lstCateg Is Nothing Then Return Nothing

        For Each cat As DataArticleCategories In lstCateg

            If cat.IDCategoria = Me.mActualCategID Then

                Return cat

            Else

                Dim objDACateg As DataArticleCategories = Me.SearchBackCategory(cat.Hijos)

                If Not objDACateg Is Nothing Then Return objDACateg

            End If

        Next

    End Function

    'Rellena los botones de los artículos 
    Protected Overridable Sub LoadArticleButtons(ByVal Articles As List(Of DataArticle))

        ' Works like the category buttons, but buttons with images keep the ctrlButton default
        ' size instead of becoming squares. Text-only buttons use a larger font (12 against 8).
        For Each DatosArticulo As DataArticle In Articles

            Dim ArtButton As ctrlButton = New ctrlButton()

            If Not DatosArticulo.Image Is Nothing Then

                Dim BtnImage As UI.Button = CType(ArtButton.Controls("BtnImage"), UI.Button)
                With BtnImage
                    .Image = ResizePicture(BtnImage, DatosArticulo.Image)
                    .ImageSize = New Size(.Width - CnImageSizeMinus, .Height - CnImageSizeMinus)
                    .Tag = DatosArticulo.IDArticulo
                End With

                ArtButton.Controls("TxtButton").Text = DatosArticulo.IDArticulo
                ArtButton.Controls("TxtButton").Tag = DatosArticulo.IDArticulo
                CType(ArtButton.Controls("TxtButton"), Engine.UI.Label).BorderStyle = BorderStyle.None
                ArtButton.Origen = 0

            Else

                With CType(ArtButton.Controls("BtnImage"), UI.Button)

                    Dim fuente As New Drawing.Font("Verdana", 12, FontStyle.Bold)
                    .Image = Nothing
                    .Text = DatosArticulo.IDArticulo
                    .Tag = DatosArticulo.IDArticulo
                    .Font = fuente

                End With
                ArtButton.Controls("TxtButton").Visible = False
                ArtButton.Tag = DatosArticulo.IDArticulo

                ArtButton.Origen = 0

            End If

            ' The handler is removed before it is added, so each article button raises
            ' ArticlesButtonClick only once.
            RemoveHandler ArtButton.CargarDatos, (New ctrlButton.CargarDatosEventHandler(AddressOf Me.ArticlesButtonClick))
            AddHandler ArtButton.CargarDatos, (New ctrlButton.CargarDatosEventHandler(AddressOf Me.ArticlesButtonClick))
            Me.FlowArticleButtons.Controls.Add(ArtButton)

        Next

    End Sub

    'Actualiza la lista de artículos de la categoria al hacer clic en los botones Arriba y Abajo
    Protected Overridable Sub ArticlesUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpArt.Click, BtnDownArt.Click

        ' EL Tag es el HasValue del Botón... no hay Indice y el array se carga con los hijos ordenados por Descripcion asc
        Select Case sender.Tag
            Case "Up"
                If Me.FlowArticleButtons.VerticalScroll.Value - 60 > 0 Then
                    Me.FlowArticleButtons.VerticalScroll.Value -= 60
                Else
                    Me.FlowArticleButtons.VerticalScroll.Value = 0
                End If
            Case "Down"
                If Me.FlowArticleButtons.VerticalScroll.Value + 60 < Me.FlowArticleButtons.VerticalScroll.Maximum Then
                    Me.FlowArticleButtons.VerticalScroll.Value += 60
                Else
                    Me.FlowArticleButtons.VerticalScroll.Value = Me.FlowArticleButtons.VerticalScroll.Maximum
                End If
        End Select

        PosicionarArticuloIntro()

    End Sub

    'Al hacer Click en uno de los botones de los artículos se pasa el código del artículo al textbox de artículo
    Protected Overridable Sub ArticlesButtonClick(ByVal StrID As String, ByVal IntOrigen As Integer)

        ' The code is written to the text box before ArticuloIntro runs, so the entry action sees
        ' the tapped article. The two follow-up calls then run in the same order as after that
        ' action.
        Me.TxtCodigo.Text = StrID

        'Ejecutamos la acción que se realiza al hacer Intro en el TxtCodigo
        ArticuloIntro()
        PosicionarArticuloIntro()
        InicializarArticuloIntro()

    End Sub


    'Volver Atras
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click

        Me.PnlBack.Visible = False

        Me.FlowCategoriesButtons.Controls.Clear()
        Me.FlowArticleButtons.Controls.Clear()

        ' An empty parent ID means the current category sits at the root. The root list is shown
        ' again, and mActualCateg is reset so the next category tap searches the top level.
        If Length(Me.mActualCateg.IDPadre) = 0 Then

            Me.LoadCategoriesButtons(Me.mLstArtCateg)
            Me.mActualCateg = Nothing

        Else
            ' The parent is located by ID through a search of the whole tree, starting from the
            ' cached root list. The Back panel stays visible because the view is still below the
            ' root.
            Me.mActualCategID = CStr(Nz(Me.mActualCateg.IDPadre, String.Empty))

            Me.mActualCateg = Me.SearchBackCategory(Me.mLstArtCateg)

            Me.PnlBack.Visible = True

            If Not Me.mActualCateg.Hijos Is Nothing AndAlso Me.mActualCateg.Hijos.Count > 0 Then Me.LoadCategoriesButtons(Me.mActualCateg.Hijos)


            If Not Me.mActualCateg.Articulos Is Nothing AndAlso Me.mActualCateg.Articulos.Count > 0 Then Me.LoadArticleButtons(Me.mActualCateg.Articulos)

        End If

    End Sub

    'Metodo para buscar la ctagegoria en la categoria padre
    Protected Overridable Function FindCateg(ByVal Hijo As DataArticleCategories) As Boolean

        ' Predicate for List.FindIndex. It matches on ID against mActualCategID, and Nothing
        ' entries never match.
        If Not Hijo Is Nothing Then

            If Hijo.IDCategoria = Me.mActualCategID Then

                Return True

            Else
                Return False

            End If

        Else
            Return False
        End If

    End Function

    'Función para el redimensionado de las imagenes de los artículos y de las categorias.
    Protected Overridable Function ResizePicture(ByVal BtnImage As UI.Button, ByVal ImgByte As Byte()) As Drawing.Image

        ' Scales the image to fit the button while keeping its aspect ratio, and never enlarges
        ' it. Example: a 200x100 image on an 80x80 button is wider, so width becomes 80 and height
        ' 100*(80/200) = 40. That is within 80, giving 80x40.
        Dim MaxAlto As Integer, MaxAncho As Integer
        Dim NewAlto As Integer, NewAncho As Integer

        ' Mi objeto que almacena la imagen grande
        Dim MyBigImage As Drawing.Image
        Dim MySmallImage As Drawing.Bitmap
        Dim MyGraphics As Drawing.Graphics

        Dim MyMemoryStream As New MemoryStream(ImgByte)

        'Seteamos las variables para redimencionar
        MyBigImage = Drawing.Image.FromStream(MyMemoryStream)
        MaxAncho = MyBigImage.Width
        MaxAlto = MyBigImage.Height

        'Si es mas ancho que el ancho maximo, lo redimensiono
        If MaxAncho > BtnImage.Width Then
            NewAncho = BtnImage.Width
            MaxAlto = Convert.ToInt32(MaxAlto * (NewAncho / MaxAncho))
        Else
            NewAncho = MaxAncho
        End If

        'Si es mas alto que el alto maximo, lo redimensiono
        If MaxAlto > BtnImage.Height Then
            NewAlto = BtnImage.Height
            NewAncho = Convert.ToInt32(NewAncho * (NewAlto / MaxAlto))
        Else
            NewAlto = MaxAlto
        End If

        'Creo una imagen del tamaño que quiero, original
        MySmallImage = New Drawing.Bitmap(NewAncho, NewAlto)

        'Creo objeto Graphics, que es en donde se va a insertar
        'la imagen para redimensionarla
        MyGraphics = Drawing.Graphics.FromImage(MySmallImage)

        'Inserto la imagen con el método Draw
        MyGraphics.DrawImage(MyBigImage, 0, 0, NewAncho, NewAlto)

        'Libero la memoria del objeto Graphics
        MyGraphics.Dispose()
        ' The drawn Bitmap does not depend on the source image or its stream, so both are disposed
        ' here. The new bitmap is returned to the caller, which owns it.
        MyGraphics = Nothing
        MyBigImage.Dispose()
        MyMemoryStream.Dispose()

        'Devolvemos la imagen
        Return MySmallImage

    End Function

    Protected Overridable Sub ResizeCategoriesButtons()

        Dim objControl As System.Windows.Forms.Control
        Dim BtnImage As UI.Button
        Dim SizeImagen As Size

        ' Skipped in the designer, where no category data is loaded.
        If Me.DesignMode Then Exit Sub

        If Me.FlowCategoriesButtons.Controls.Count > 0 Then

            For Each objControl In Me.FlowCategoriesButtons.Controls

                If TypeOf objControl Is ctrlButton Then

                    ' Buttons stay square at the panel height minus 6 whenever the panel size
                    ' changes.
                    CType(objControl, ctrlButton).Height = Me.FlowCategoriesButtons.Height - 6
                    CType(objControl, ctrlButton).Width = CType(objControl, ctrlButton).Height

                    BtnImage = CType(CType(objControl, ctrlButton).Controls("BtnImage"), UI.Button)
                    ' Only buttons that already show an image are redrawn. They are redrawn from
                    ' the original bytes kept in the label Tag, not from the bitmap that was
                    ' already shrunk.
                    If Not BtnImage.Image Is Nothing Then
                        BtnImage.Image = ResizePicture(BtnImage, CType(CType(objControl, ctrlButton).Controls("TxtButton").Tag, Byte()))
                        SizeImagen = New Size(BtnImage.Width - CnImageSizeMinus, BtnImage.Height - CnImageSizeMinus)
                        BtnImage.ImageSize = SizeImagen
                    End If

                ElseIf TypeOf objControl Is System.Windows.Forms.Button Then

                    CType(objControl, System.Windows.Forms.Button).Height = Me.FlowCategoriesButtons.Height - 6
                    CType(objControl, System.Windows.Forms.Button).Width = CType(objControl, System.Windows.Forms.Button).Height

                End If

            Next

        End If

    End Sub


    'Metodo que hace la impresión por la IMPRESORA
    Protected Overridable Sub EnviarImpresora()

        ' este Try sirve para evitar los errores que pueda dar el cerrar la BD. ya que la impresión se realiza antes de guardar en disco el ticket.

        Try

            ' The printer is opened with 1000 and the ticket text is printed, then cut with 90.
            ' The inner Finally closes the printer even if printing or cutting throws.
            Dim Impresora As Impresora = New Impresora()

            Impresora.Open(1000)

            Try
                Impresora.Imprimir(Me.Ticket.ToString, "")

                Impresora.Cortar(90)
            Finally
                Impresora.close()
            End Try

        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

#Region "Controles"

    Protected Overridable Sub PicLogo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLogo.SizeChanged

        Me.ConfigureLogo()

    End Sub

    Protected Overridable Sub MntoTPVPV_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        ' Searches are limited to tickets whose IDTPV equals this machine's ID, but only when
        ' start-up data with a non-empty machine ID exists. Otherwise no filter is added.
        If (Me.mDatosInicio IsNot Nothing AndAlso Length(Me.mDatosInicio.IDMaquina) > 0) Then e.Filter.Add(New StringFilterItem("IDTPV", Me.mDatosInicio.IDMaquina))
    End Sub

    Protected Overridable Sub MntoTPVPV_Navigated(sender As Object, e As NavigatedEventArgs) Handles Me.Navigated
        ' Editing is disabled on a new record, or on the navigation right after a delete. The
        ' delete flag is then cleared, so it affects only that one navigation.
        Me.RefreshQuanityAmounts()
        'Desactivamos control en estado de insercion 
        Me.HabilitarControles(Not (Me.RecordsState = Engine.UI.RecordsState.NewRecord OrElse Me.mblnDeleting))
        Me.mblnDeleting = False
    End Sub

    Protected Overridable Sub HabilitarControles(ByVal blnEnabled As Boolean)
        ' Solo Habilitamos los controles cuando añadimos o editamos un registro
        Me.TxtCodigo.Enabled = blnEnabled
        Me.cboTarifa.Enabled = blnEnabled
        If blnEnabled Then
            Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            Me.GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Else
            Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            Me.GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        End If
        ' Botones
        For Each btn As UI.Button In Me.MainButtons
            ' The five buttons named here are never toggled by this method and keep whatever state
            ' they already have.
            If btn.Name <> "BtnNuevaVenta" AndAlso btn.Name <> "BtnBuscar" AndAlso btn.Name <> "BtnBorrar" AndAlso btn.Name <> "BtnImprimir" AndAlso btn.Name <> "BtnSalir" Then
                btn.Enabled = blnEnabled
            End If
        Next
        Me.SplHeaderGrid.Panel2.Enabled = blnEnabled
    End Sub

#Region "Botones Principales. Acciones"

    Protected Overrides Function ProcessDialogKey(keyData As System.Windows.Forms.Keys) As Boolean
        ' Each main button's Tag holds a Keys value, and the first button whose Tag equals the
        ' pressed key is clicked. Both paths return False (falling off the end yields the Boolean
        ' default), and the base ProcessDialogKey is not called.
        For Each btnControl As System.Windows.Forms.Control In Me.FlowMainButtons.Controls
            If CType(btnControl, UI.Button).Tag = keyData Then
                CType(btnControl, UI.Button).PerformClick()
                Return False
            End If
        Next
    End Function

    Protected Overridable Sub cboTarifa_ValueChanged(sender As System.Object, e As System.EventArgs) Handles cboTarifa.ValueChanged
        Dim blnActualizarTarifa As Boolean
        ' Changes are ignored while the form is loading or when no record is current. Otherwise
        ' the totals are refreshed even if the tariff is unchanged.
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Not Me.mblnLoading Then
            ' Actualizar tarifa para clientes con tarifa especificado
            blnActualizarTarifa = (Me.CurrentRow("IDTarifa") & String.Empty <> Me.cboTarifa.Value & String.Empty)
            ' An empty combo value skips both the recalculation and the ticket-flag update, so
            ' mblnTicket keeps its previous value.
            If Length(Me.cboTarifa.Value) > 0 Then
                If blnActualizarTarifa Then Me.ActualizarTarifa(Me.CurrentRow("IDCliente") & String.Empty, Me.cboTarifa.Value)
                ' La tarifa debe de ser tambien comprobado que es TPV
                If Not Me.cboTarifa.SelectedItem Is Nothing AndAlso Nz(Me.cboTarifa.SelectedItem("TarifaPVP"), False) Then
                    Me.mblnTicket = True
                Else
                    Me.mblnTicket = False
                End If
            End If
            Me.RefreshQuanityAmounts()
        End If
        PosicionarArticuloIntro()
    End Sub

    Private Sub cboTarifa_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles cboTarifa.DropDownHide
        PosicionarArticuloIntro()
    End Sub


    Protected Overridable Sub ActualizarTarifa(ByVal IDCliente As String, ByVal IDTarifa As String)
        ' Nothing is done when either ID is empty or when the grid has no lines.
        If Length(IDCliente) = 0 OrElse Length(IDTarifa) = 0 Then Exit Sub
        If Not Me.GrdTPV.DataSource Is Nothing AndAlso Me.GrdTPV.DataSource.Rows.Count > 0 Then
            Dim objPVL As New PedidoVentaLinea
            Dim objBns As BusinessData
            Dim objTmpBns As BusinessData
            Dim objRowDir As DataColumn

            ' Creamos una copia del businessdata que representa la cabecera del pedido
            objBns = New BusinessData(CurrentRow)
            objBns("IDCliente") = IDCliente
            objBns("IDTarifa") = IDTarifa
            objBns("Fecha") = Today
            objBns("Ticket") = True

            ' Select() returns an array of the rows, which is iterated while each row is
            ' rewritten. Each line runs the "IDTarifa" business rule against the header context.
            ' Every column of the row is then overwritten with the value of the same name from the
            ' returned BusinessData.
            For Each objDr As DataRow In Me.GrdTPV.DataSource.Select()
                ' Creamos un businessdata que representa linea a linea el pedido
                objTmpBns = New BusinessData(objDr)
                ' Aplicamos las reglas de negocio para recalcular importes de linea
                objTmpBns = objPVL.ApplyBusinessRule("IDTarifa", IDTarifa, objTmpBns, objBns)

                ' Transladamos el businessdata al datarow
                For Each objRowDir In objDr.Table.Columns
                    objDr(objRowDir.ColumnName) = objTmpBns(objRowDir.ColumnName)
                Next
            Next
        End If
    End Sub

#End Region

    Protected Overridable Sub BtnAlmacenes_Click(sender As Object, e As System.EventArgs) Handles BtnAlmacenes.Click
        ' After the warehouse action runs, PosicionarArticuloIntro is called, as in most handlers
        ' here.
        Me.Action_Almacenes()
        Me.PosicionarArticuloIntro()
    End Sub

#End Region

End Class
