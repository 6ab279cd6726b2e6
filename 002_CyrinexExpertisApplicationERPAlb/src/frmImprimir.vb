' Lets the user choose which delivery-note documents to print, which container and box label
' positions to use, and how many copies to make; on OK the choices go into the shared
' FuncionesEtiqueta.MUDTDocumentos structure. The caller sets the write-only inputs and
' NumeroCopias before showing the form, because Load reads them to fetch the packing rows and
' label types. The label option handlers keep the chosen report name in each type label's Tag and
' the sheet position in each position button's Tag, and cmdOk_Click reads those Tags back. If no
' packing is stored when OK is pressed, one is generated from the grid rows and saved. Option
' Compare Text makes the Select Case matches on control names case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General


Public Class frmImprimir

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Propiedades"

    ''' <summary>
    ''' Both flags arrive through the write-only properties; the valued flag picks optDoc0's
    ''' caption, and the certificate flag sets optDoc1's start state and is copied unchanged into
    ''' MUDTDocumentos on OK.
    ''' </summary>
    Dim MBlnAlbaranValorado As Boolean
    Dim MBlnCertificadoCalidad As Boolean

    Dim MIntIDAlbaran As Integer
    Dim MStrIDCliente As String
    Dim MStrTipo As String
    ''' <summary>
    ''' Both prefixes are captured in Load from the captions set there or at design time, and they
    ''' rebuild the label and button captions later, so Load must run before any label option
    ''' changes.
    ''' </summary>
    Dim MStrPosicion As String

    ''' <summary>
    ''' MDtPacking holds the stored packages for MIntIDAlbaran and is reloaded after the packing
    ''' dialog closes. MDtEtiquetas holds the client's label types, read through the
    ''' PredeterminadaContenedor, PredeterminadaCaja, Informe, DescTipoEtiqueta, filas and columnas
    ''' columns.
    ''' </summary>
    Dim MDtPacking As DataTable
    Dim MDtEtiquetas As DataTable
    Dim MDtGrid As DataTable

    ''' <summary>
    ''' Works in both directions: the caller's value seeds the copies spinner, and OK writes the
    ''' spinner back, while Cancel leaves it as it was.
    ''' </summary>
    Dim MIntNumCopias As Integer

    ''' <summary>
    ''' Must be set before the form is shown, since Load queries the packing by this id and the
    ''' label types by IDCliente.
    ''' </summary>
    Public WriteOnly Property IDAlbaran() As Integer
        Set(ByVal Value As Integer)
            MIntIDAlbaran = Value
        End Set
    End Property

    Public WriteOnly Property AlbaranValorado() As Boolean
        Set(ByVal Value As Boolean)
            MBlnAlbaranValorado = Value
        End Set
    End Property

    Public WriteOnly Property CertificadoCalidad() As Boolean
        Set(ByVal Value As Boolean)
            MBlnCertificadoCalidad = Value
        End Set
    End Property

    Public WriteOnly Property IDCliente() As String
        Set(ByVal Value As String)
            MStrIDCliente = Value
        End Set
    End Property

    Public WriteOnly Property DtGrid() As DataTable
        Set(ByVal Value As DataTable)
            MDtGrid = Value
        End Set
    End Property

#End Region

#Region "Eventos Controles"

    ''' <summary>
    ''' Readable so the caller can take the chosen copy count after the form closes.
    ''' </summary>
    Public Property NumeroCopias() As Integer
        Get
            Return MIntNumCopias
        End Get
        Set(ByVal Value As Integer)
            MIntNumCopias = Value
        End Set
    End Property

    ''' <summary>
    ''' The caption is always rebuilt as prefix, space and number, so position 3 shows
    ''' "&lt;prefix&gt; 3". Enabling stores the position in the button Tag and the report name in
    ''' the label Tag. Disabling resets them to 0 and Nothing, which cmdOk_Click then passes on.
    ''' </summary>
    Private Sub EstadoControlesEtiquetaCaja(ByVal BlnEnable As Boolean, ByVal IntPosicion As Integer, ByVal StrInforme As String, ByVal StrDescTipo As String)

        Me.cmdPosicionCaja.Text = MStrPosicion & " " & IntPosicion

        Me.lblTipoCaja.Text = MStrTipo & " " & StrDescTipo

        If BlnEnable = True Then
            Me.cmdPosicionCaja.Visible = True
            Me.cmdPosicionCaja.Tag = IntPosicion
            Me.lblTipoCaja.Visible = True
            Me.lblTipoCaja.ForeColor = Color.BlueViolet
            Me.lblTipoCaja.Tag = StrInforme
        Else
            Me.cmdPosicionCaja.Visible = False
            Me.cmdPosicionCaja.Tag = 0
            Me.lblTipoCaja.Visible = False
            Me.lblTipoCaja.ForeColor = Color.Gray
            Me.lblTipoCaja.Tag = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Same contract as EstadoControlesEtiquetaCaja for the container controls, except the position
    ''' arrives as a Long before it is stored in the Tag.
    ''' </summary>
    Private Sub EstadoControlesEtiquetaContenedor(ByVal BlnEnable As Boolean, ByVal IntPosicion As Long, ByVal StrInforme As String, ByVal StrDescTipo As String)

        Me.cmdPosicionContenedor.Text = MStrPosicion & " " & IntPosicion

        Me.lblTipoContenedor.Text = MStrTipo & " " & StrDescTipo

        If BlnEnable = True Then
            Me.cmdPosicionContenedor.Visible = True
            Me.cmdPosicionContenedor.Tag = IntPosicion
            Me.lblTipoContenedor.Visible = True
            Me.lblTipoContenedor.ForeColor = Color.BlueViolet
            Me.lblTipoContenedor.Tag = StrInforme
        Else
            Me.cmdPosicionContenedor.Visible = False
            Me.cmdPosicionContenedor.Tag = 0
            Me.lblTipoContenedor.Visible = False
            Me.lblTipoContenedor.ForeColor = Color.Gray
            Me.lblTipoContenedor.Tag = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Shows the rows-by-columns sheet dialog modally, seeded with the current position, and
    ''' returns the dialog's Posicion only when it is positive. A result of 0 or below comes back as
    ''' 0, so the caller's Tag then holds 0.
    ''' </summary>
    Private Function PosicionEtiqueta(ByVal IntFilas As Integer, ByVal IntColumnas As Integer, ByVal IntPosicionActual As Integer) As Integer

        Dim StFrmPosicion As New frmPosicionEtiqueta(IntFilas, IntColumnas)

        StFrmPosicion.Posicion = IntPosicionActual

        StFrmPosicion.ShowDialog()

        PosicionEtiqueta = IIf(StFrmPosicion.Posicion > 0, StFrmPosicion.Posicion, 0)

    End Function

    Private Function PosicionEtiquetaCaja(ByVal IntPosicionActual As Integer) As Integer

        Dim StFrmPosicion As New frmPosicionEtiqueta8

        StFrmPosicion.Posicion = IntPosicionActual

        StFrmPosicion.ShowDialog()

        PosicionEtiquetaCaja = IIf(StFrmPosicion.Posicion > 0, StFrmPosicion.Posicion, 0)

    End Function

    Private Function PosicionEtiquetaContenedor(ByVal IntPosicionActual As Integer) As Integer

        Dim StFrmPosicion As New frmPosicionEtiqueta2

        StFrmPosicion.Posicion = IntPosicionActual

        StFrmPosicion.ShowDialog(Me)

        PosicionEtiquetaContenedor = IIf(StFrmPosicion.Posicion > 0, StFrmPosicion.Posicion, 0)

    End Function

    ''' <summary>
    ''' The sender's name selects which option changed. When an option is checked, the first label
    ''' type flagged as default for that kind enables its controls at position 0. When no type is
    ''' flagged, the controls are disabled and a warning is shown. Unchecking always disables. If
    ''' MDtEtiquetas is Nothing, checking changes nothing.
    ''' </summary>
    Private Sub optEti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEti0.CheckedChanged, optEti1.CheckedChanged


        Dim StrSelect As String
        Dim DtRow() As DataRow

        StrSelect = CType(sender, Control).Name

        Select Case StrSelect
            Case optEti0.Name
                If optEti0.Checked = True Then
                    If Not MDtEtiquetas Is Nothing Then

                        ' If several rows carry the flag, only the first returned by Select is
                        ' used.
                        DtRow = MDtEtiquetas.Select("PredeterminadaContenedor=1")
                        If DtRow.Length > 0 Then
                            EstadoControlesEtiquetaContenedor(True, 0, DtRow(0).Item("Informe"), DtRow(0).Item("DescTipoEtiqueta"))
                        Else
                            EstadoControlesEtiquetaContenedor(False, 0, String.Empty, String.Empty)
                            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El tipo de etiqueta de contendor no está definido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    End If
                Else
                    EstadoControlesEtiquetaContenedor(False, 0, String.Empty, String.Empty)
                End If
            Case optEti1.Name

                If optEti1.Checked = True Then

                    If Not MDtEtiquetas Is Nothing Then

                        DtRow = MDtEtiquetas.Select("PredeterminadaCaja=1")
                        If DtRow.Length > 0 Then
                            EstadoControlesEtiquetaCaja(True, 0, DtRow(0).Item("Informe"), DtRow(0).Item("DescTipoEtiqueta"))
                        Else
                            EstadoControlesEtiquetaCaja(False, 0, String.Empty, String.Empty)
                            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El tipo de etiqueta de embalaje no está definido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    End If

                Else
                    EstadoControlesEtiquetaCaja(False, 0, String.Empty, String.Empty)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Returns False both when no packing table was loaded, through the function's default value,
    ''' and when it has no rows.
    ''' </summary>
    Private Function HayPacking() As Boolean

        If Not MDtPacking Is Nothing Then
            Return MDtPacking.Rows.Count > 0
        End If

    End Function

    Private Function ObtenerTiposDeEtiqueta() As DataTable

        ObtenerTiposDeEtiqueta = FuncionesEtiqueta.TiposDeEtiqueta(MStrIDCliente)

    End Function

    Private Function ObtenerPacking() As DataTable

        Dim bulto As AlbaranVentaBulto = New AlbaranVentaBulto()
        ObtenerPacking = bulto.SelOnIDAlbaran(MIntIDAlbaran)

    End Function

    ''' <summary>
    ''' Runs only with a non-empty client id. The reload after the modal dialog makes HayPacking in
    ''' cmdOk_Click reflect whatever is stored once the dialog closes.
    ''' </summary>
    Private Sub PackingList()
        If Len(MStrIDCliente) > 0 Then


            Dim StFrmPacking As New frmPackingList

            StFrmPacking.IDAlbaran = MIntIDAlbaran
            StFrmPacking.IDCliente = MStrIDCliente
            StFrmPacking.DBPacking = MDtPacking
            StFrmPacking.DtGrid = MDtGrid
            StFrmPacking.ShowDialog()

            MDtPacking = ObtenerPacking()

        End If

    End Sub

    ''' <summary>
    ''' Setting Checked to False on an option that was checked fires optEti_CheckedChanged, which
    ''' hides that option's controls and clears their Tags. Enabling only shows the options and
    ''' leaves them unchecked.
    ''' </summary>
    Private Sub EstadoControlesEtiquetas(ByVal BlnEnable As Boolean)


        optEti0.Visible = BlnEnable
        optEti1.Visible = BlnEnable

        If BlnEnable = False Then
            optEti0.Checked = BlnEnable
            optEti1.Checked = BlnEnable
        End If

        cmdPacking.Enabled = BlnEnable

    End Sub

    ''' <summary>
    ''' Both queries depend on the inputs set before Load, the albarán id for packing and the client
    ''' id for label types.
    ''' </summary>
    Private Sub InicializarDatos()

        MDtPacking = ObtenerPacking()

        MDtEtiquetas = ObtenerTiposDeEtiqueta()

    End Sub


    ''' <summary>
    ''' optDoc0 always starts checked, optDoc1 follows the certificate flag passed in, and the
    ''' spinner starts at the caller's copy count.
    ''' </summary>
    Private Sub InicializarValores()

        Dim StrDefault As String

        If MBlnAlbaranValorado = True Then
            StrDefault = "Albarán Valorado"
        Else
            StrDefault = "Albarán Sin Valorar"
        End If

        optDoc0.Checked = True
        optDoc0.Text = StrDefault
        optDoc1.Checked = IIf(MBlnCertificadoCalidad = True, True, False)
        NtbNumCopias.Value = MIntNumCopias
    End Sub

#End Region

#Region "Eventos Formulario"

    ''' <summary>
    ''' The Tags start as String.Empty, so OK passes an empty report name for any label kind never
    ''' enabled. The prefixes are captured before EstadoControlesEtiquetas(False), whose unchecking
    ''' can fire the label handlers that use them.
    ''' </summary>
    Private Sub optDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.lblTipoContenedor.Tag = String.Empty
        Me.lblTipoCaja.Tag = String.Empty

        Me.lblTipoContenedor.Text = "Tipo: "
        Me.lblTipoCaja.Text = "Tipo : "

        ' Both label captions reuse the container label's "Tipo: " text as their prefix, and both
        ' buttons reuse the container button's caption.
        MStrTipo = Me.lblTipoContenedor.Text
        MStrPosicion = Me.cmdPosicionContenedor.Text

        FuncionesEtiqueta.InicializarDocumentosDeImpresion()

        InicializarValores()

        InicializarDatos()

        EstadoControlesEtiquetas(False)

    End Sub

    ''' <summary>
    ''' Only optDoc0 and optDoc3 react. optDoc3 shows or hides the label options and the packing
    ''' button.
    ''' </summary>
    Private Sub optDoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDoc0.CheckedChanged, optDoc1.CheckedChanged, optDoc2.CheckedChanged, optDoc3.CheckedChanged

        Dim StrSelect As String = CType(sender, Control).Name

        Select Case StrSelect
            Case optDoc0.Name

                If MBlnAlbaranValorado = True Then
                    optDoc0.Text = "Albarán Valorado"
                Else
                    optDoc0.Text = "Albarán Sin Valorar"
                End If

            Case optDoc3.Name

                EstadoControlesEtiquetas(optDoc3.Checked)


        End Select


    End Sub

    ''' <summary>
    ''' Needs a default container label type with positive filas and columnas. The dialog opens at
    ''' the Tag position, or at 1 when the Tag is empty. With filas 4 and columnas 2, picking cell 5
    ''' sets the caption to "&lt;prefix&gt; 5" and the Tag to 5.
    ''' </summary>
    Private Sub cmdPosicionContenedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPosicionContenedor.Click

        Dim DtRow() As DataRow
        Dim IntPosIni As Integer

        If Not MDtEtiquetas Is Nothing Then
            DtRow = MDtEtiquetas.Select("PredeterminadaContenedor=1")
            If DtRow.Length > 0 Then

                If DtRow(0).Item("filas") > 0 AndAlso DtRow(0).Item("columnas") > 0 Then

                    IntPosIni = 1
                    If Cyrinex.Expertis.Engine.Global.Length(cmdPosicionContenedor.Tag) > 0 Then IntPosIni = cmdPosicionContenedor.Tag

                    IntPosIni = PosicionEtiqueta(DtRow(0).Item("filas"), DtRow(0).Item("columnas"), IntPosIni)

                    cmdPosicionContenedor.Text = MStrPosicion & " " & IntPosIni
                    cmdPosicionContenedor.Tag = IntPosIni

                Else

                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El valor de filas y/o de columnas es cero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the container button, using the label type flagged PredeterminadaCaja.
    ''' </summary>
    Private Sub cmdPosicionCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPosicionCaja.Click
        Dim DtRow() As DataRow


        If Not MDtEtiquetas Is Nothing Then
            DtRow = MDtEtiquetas.Select("PredeterminadaCaja=1")
            If DtRow.Length > 0 Then

                If DtRow(0).Item("filas") > 0 AndAlso DtRow(0).Item("columnas") > 0 Then

                    Dim IntPosIni As Integer

                    IntPosIni = 1
                    If Cyrinex.Expertis.Engine.Global.Length(cmdPosicionCaja.Tag) > 0 Then IntPosIni = cmdPosicionCaja.Tag

                    IntPosIni = PosicionEtiqueta(DtRow(0).Item("filas"), DtRow(0).Item("columnas"), IntPosIni)

                    cmdPosicionCaja.Text = MStrPosicion & " " & IntPosIni
                    cmdPosicionCaja.Tag = IntPosIni

                Else
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El valor de filas y/o de columnas es cero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only while the labels document is checked; EstadoControlesEtiquetas also disables the
    ''' button otherwise.
    ''' </summary>
    Private Sub cmdPacking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPacking.Click

        If optDoc3.Checked = True Then PackingList()

    End Sub

    ''' <summary>
    ''' Sets BlnImprimir to True and maps each option to its flag. The certificate flag comes from
    ''' the value passed in, not from optDoc1.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        FuncionesEtiqueta.MUDTDocumentos.BlnImprimir = True

        FuncionesEtiqueta.MUDTDocumentos.BlnAlbaranValorado = optDoc0.Checked
        FuncionesEtiqueta.MUDTDocumentos.BlnCertificadoCalidad = MBlnCertificadoCalidad
        FuncionesEtiqueta.MUDTDocumentos.BlnNotaTransportista = optDoc2.Checked
        FuncionesEtiqueta.MUDTDocumentos.BlnEtiquetas = optDoc3.Checked

        ' Generar packing list
        If Not Me.HayPacking Then
            ' With no stored packing and a grid available, the copied grid rows go through
            ' DatosPacking, are grouped by article id in GenerarPacking, and both tables are saved
            ' for this albarán through ExecuteTask.
            If Not MDtGrid Is Nothing Then
                ' Copy takes the columns and the rows, so DatosPacking receives the grid's delivery
                ' lines.
                Dim dtPacking As DataTable = MDtGrid.Copy()

                dtPacking = FuncionesEtiqueta.DatosPacking(MStrIDCliente, dtPacking)
                Dim dtGruped As DataTable = FuncionesEtiqueta.GenerarPacking(dtPacking, FuncionesEtiqueta.PackingOrdenGeneracionEnum.PacIDArticulo)

                Dim dataGuardar As New AlbaranVentaBulto.DataGuardarPackingList(Me.MIntIDAlbaran, dtGruped, dtPacking)
                ExpertisApp.ExecuteTask(Of AlbaranVentaBulto.DataGuardarPackingList)(AddressOf AlbaranVentaBulto.GuardarPackingList, dataGuardar)
            End If
        End If
        FuncionesEtiqueta.MUDTDocumentos.BlnContenedor = optEti0.Checked


        ' The shared position is overwritten only when the button Tag has content; otherwise it
        ' keeps its earlier value.
        If Cyrinex.Expertis.Engine.Global.Length(cmdPosicionContenedor.Tag) > 0 Then
            FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.IntPosicion = cmdPosicionContenedor.Tag
        End If

        ' The Tag holds String.Empty from Load, Nothing after the label option was disabled, or
        ' the report name of the chosen label type.
        FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.StrInforme = Me.lblTipoContenedor.Tag

        FuncionesEtiqueta.MUDTDocumentos.BlnCajas = optEti1.Checked


        If Cyrinex.Expertis.Engine.Global.Length(cmdPosicionCaja.Tag) > 0 Then
            FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.IntPosicion = cmdPosicionCaja.Tag
        End If

        FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.StrInforme = Me.lblTipoCaja.Tag

        ' Read back so NumeroCopias returns the user's value to the caller.
        MIntNumCopias = NtbNumCopias.Value

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only BlnImprimir is reset; the other MUDTDocumentos fields and the copy count stay as they
    ''' were.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        FuncionesEtiqueta.MUDTDocumentos.BlnImprimir = False
        Me.Close()

    End Sub

#End Region

End Class
