' Lets the user choose container labels, box labels or both for one delivery note, and pick the
' starting position on the label sheet for each. It can also open the packing list editor. The
' choices go into the shared FuncionesEtiqueta.MUDTDocumentos structure, which the caller reads
' after the form closes. The caller must set IDAlbaran, IDCliente and DtGrid before Load, because
' Load at once reads the note's packing rows and the client's label types. The chosen position
' waits in each position button's Tag and the report name in each type label's Tag until OK copies
' them out. OK also builds and saves a packing list from the grid when none exists, while Cancel
' only clears the print flag.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class frmImprimirSoloEti

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mlngIDAlbaran As Int64
    Private mstrIDCliente As String
    Private mstrTipo As String
    ''' <summary>
    ''' Prefix texts captured at Load from the controls' initial text, so rebuilding a caption never
    ''' stacks a prefix on an earlier value.
    ''' </summary>
    Private mstrPosicion As String
    ''' <summary>
    ''' Packing rows already stored for the note; reloaded after the packing editor closes so
    ''' HayPacking sees what was saved there.
    ''' </summary>
    Private MDtPacking As DataTable
    Private MDtEtiquetas As DataTable
    Private MDtGrid As DataTable

#Region "Propiedades"

    Public WriteOnly Property IDAlbaran() As Int64
        Set(ByVal value As Int64)
            mlngIDAlbaran = value
        End Set
    End Property

    Public WriteOnly Property IDCliente() As String
        Set(ByVal value As String)
            mstrIDCliente = value
        End Set
    End Property

    Public WriteOnly Property DtGrid() As DataTable
        Set(ByVal value As DataTable)
            MDtGrid = value
        End Set
    End Property

#End Region

#Region "Funciones complementarias"

    ''' <summary>
    ''' The caption is rewritten even when disabling. When enabled, the button Tag holds the
    ''' position and the label Tag holds the report name that cmdOk_Click copies out. When disabled,
    ''' they are reset to 0 and Nothing.
    ''' </summary>
    Private Sub EstadoControlesEtiquetaCaja(ByVal Enable As Boolean, ByVal lngPosicion As Int64, ByVal strInforme As String, ByVal strDescTipo As String)

        Me.cmdPosicionCaja.Text = mstrPosicion & " " & lngPosicion
        Me.lblTipoCaja.Text = mstrTipo & " " & strDescTipo

        If Enable Then
            Me.cmdPosicionCaja.Visible = True
            Me.cmdPosicionCaja.Tag = lngPosicion
            Me.lblTipoCaja.Visible = True
            Me.lblTipoCaja.ForeColor = Color.BlueViolet
            Me.lblTipoCaja.Tag = strInforme
        Else
            Me.cmdPosicionCaja.Visible = False
            Me.cmdPosicionCaja.Tag = 0
            Me.lblTipoCaja.Visible = False
            Me.lblTipoCaja.ForeColor = Color.Gray
            Me.lblTipoCaja.Tag = Nothing
        End If

    End Sub

    Private Sub EstadoControlesEtiquetaContenedor(ByVal Enable As Boolean, ByVal lngPosicion As Int64, ByVal strInforme As String, ByVal strDescTipo As String)

        Me.cmdPosicionContenedor.Text = mstrPosicion & " " & lngPosicion
        Me.lblTipoContenedor.Text = mstrTipo & " " & strDescTipo

        If Enable Then
            Me.cmdPosicionContenedor.Visible = True
            Me.cmdPosicionContenedor.Tag = lngPosicion
            Me.lblTipoContenedor.Visible = True
            Me.lblTipoContenedor.ForeColor = Color.BlueViolet
            Me.lblTipoContenedor.Tag = strInforme
        Else
            Me.cmdPosicionContenedor.Visible = False
            Me.cmdPosicionContenedor.Tag = 0
            Me.lblTipoContenedor.Visible = False
            Me.lblTipoContenedor.ForeColor = Color.Gray
            Me.lblTipoContenedor.Tag = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Opens the position picker for a sheet of lngFilas by lngColumnas labels, starting at the
    ''' current position.
    ''' </summary>
    Private Function PosicionEtiqueta(ByVal lngFilas As Int64, ByVal lngColumnas As Int64, ByVal lngPosicionActual As Int64) As Int64

        Dim frmEtiquetas As New frmPosicionEtiqueta(lngFilas, lngColumnas)
        frmEtiquetas.Posicion = lngPosicionActual
        frmEtiquetas.ShowDialog(Me)
        ' Any non-positive result becomes 0, so a picker left at -1 yields 0.
        Return (IIf(frmEtiquetas.Posicion > 0, frmEtiquetas.Posicion, 0))

    End Function

    ''' <summary>
    ''' Shared by both options and told apart by the sender's Name: optEti0 drives the container
    ''' controls, optEti1 the box controls.
    ''' </summary>
    Private Sub optEti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEti0.CheckedChanged, optEti1.CheckedChanged
        Select Case CType(sender, Control).Name
            Case Me.optEti0.Name
                If Me.optEti0.Checked Then
                    If MDtEtiquetas IsNot Nothing Then
                        ' The first label type flagged as default for containers is used. With no
                        ' such type the controls stay hidden and a warning is shown. If the types
                        ' table is Nothing, checking the option changes nothing.
                        Dim dRow() As DataRow = MDtEtiquetas.Select("PredeterminadaContenedor=1")
                        If dRow.Length > 0 Then
                            EstadoControlesEtiquetaContenedor(True, 0, dRow(0)("Informe"), dRow(0)("DescTipoEtiqueta"))
                        Else
                            EstadoControlesEtiquetaContenedor(False, 0, String.Empty, String.Empty)
                            ExpertisApp.GenerateMessage("El tipo de etiqueta de contendor no está definido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) 'Inicio 23263
                        End If
                    End If
                Else
                    EstadoControlesEtiquetaContenedor(False, 0, String.Empty, String.Empty)
                End If

            Case Me.optEti1.Name
                If Me.optEti1.Checked Then
                    If MDtEtiquetas IsNot Nothing Then
                        Dim dRow() As DataRow = MDtEtiquetas.Select("PredeterminadaCaja=1")
                        If dRow.Length > 0 Then
                            EstadoControlesEtiquetaCaja(True, 0, dRow(0)("Informe"), dRow(0)("DescTipoEtiqueta"))
                        Else
                            EstadoControlesEtiquetaCaja(False, 0, String.Empty, String.Empty)
                            'Inicio 23258
                            ExpertisApp.GenerateMessage("El tipo de etiqueta de embalaje no está definido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            'Fin 23258
                        End If
                    End If
                Else
                    EstadoControlesEtiquetaCaja(False, 0, String.Empty, String.Empty)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns False both when the table is Nothing (the function ends without Return) and when it
    ''' has no rows.
    ''' </summary>
    Private Function HayPacking() As Boolean
        If MDtPacking IsNot Nothing Then
            Return (MDtPacking.Rows.Count > 0)
        End If
    End Function

    Private Function ObtenerTiposDeEtiqueta() As DataTable
        Return FuncionesEtiqueta.TiposDeEtiqueta(mstrIDCliente)
    End Function

#End Region

    Private Function ObtenerPacking() As DataTable

        Dim objEntidad As New AlbaranVentaBulto
        Return objEntidad.SelOnIDAlbaran(mlngIDAlbaran)

    End Function

    ''' <summary>
    ''' Runs only when a client id is set, since Len of an empty or Nothing string is 0.
    ''' </summary>
    Private Sub PackingList()

        If Len(mstrIDCliente) > 0 Then
            Dim frmList As New frmPackingList
            frmList.IDAlbaran = mlngIDAlbaran
            frmList.IDCliente = mstrIDCliente
            frmList.DBPacking = MDtPacking
            frmList.DtGrid = MDtGrid
            frmList.ShowDialog(Me)
            ' Rereads from the database rather than keeping the table passed in, so later checks
            ' reflect what the editor saved.
            MDtPacking = ObtenerPacking()
        End If

    End Sub

    Private Sub InicializarDatos()
        MDtPacking = ObtenerPacking()
        MDtEtiquetas = ObtenerTiposDeEtiqueta()
    End Sub
#Region "Inicialización de Datos"
    ''' <summary>
    ''' Position and type captions are translated and stored as prefixes before the print documents
    ''' are initialised and the data loaded.
    ''' </summary>
    Private Sub optEti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblTipoContenedor.Tag = ""
        Me.lblTipoCaja.Tag = ""
        Me.lblTipoContenedor.Text = ExpertisApp.Traslate("Tipo:")
        Me.lblTipoCaja.Text = ExpertisApp.Traslate("Tipo:")
        Me.mstrTipo = Me.lblTipoContenedor.Text
        Me.mstrPosicion = Me.cmdPosicionContenedor.Text
        FuncionesEtiqueta.InicializarDocumentosDeImpresion()
        InicializarDatos()
    End Sub
#End Region
#Region "Métodos de los botones"
    Private Sub cmdPosicionContenedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPosicionContenedor.Click

        If (MDtEtiquetas IsNot Nothing) Then
            Dim dRow() As DataRow = MDtEtiquetas.Select("PredeterminadaContenedor=1")
            If dRow.Length > 0 Then
                ' Both dimensions must be above zero for the picker to build a sheet; otherwise
                ' only a warning is shown.
                If dRow(0)("filas") > 0 AndAlso dRow(0)("columnas") > 0 Then
                    ' Starts at 1 and takes the stored Tag when it has a value. The picker's
                    ' result, possibly 0, then replaces both caption and Tag.
                    Dim lngPosicionActual As Integer = 1
                    If Length(cmdPosicionContenedor.Tag) > 0 Then
                        lngPosicionActual = cmdPosicionContenedor.Tag
                    End If
                    lngPosicionActual = PosicionEtiqueta(dRow(0)("filas"), dRow(0)("columnas"), lngPosicionActual)
                    Me.cmdPosicionContenedor.Text = mstrPosicion & " " & lngPosicionActual
                    Me.cmdPosicionContenedor.Tag = lngPosicionActual
                Else
                    ExpertisApp.GenerateMessage("El valor de filas y/o de columnas es cero.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) 'Inicio 23258
                End If
            End If
        End If
    End Sub

    Private Sub cmdPosicionCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPosicionCaja.Click

        If (MDtEtiquetas IsNot Nothing) Then
            Dim dRow() As DataRow = MDtEtiquetas.Select("PredeterminadaCaja=1")
            If dRow.Length > 0 Then
                If dRow(0)("filas") > 0 AndAlso dRow(0)("columnas") > 0 Then
                    Dim lngPosicionActual As Integer = 1
                    ' Here the Tag is used only when it is numeric. A Tag of 0 set when the option
                    ' was enabled therefore opens the picker at 0.
                    If IsNumeric(cmdPosicionCaja.Tag) Then
                        lngPosicionActual = cmdPosicionCaja.Tag
                    End If
                    lngPosicionActual = PosicionEtiqueta(dRow(0)("filas"), dRow(0)("columnas"), lngPosicionActual)
                    Me.cmdPosicionCaja.Text = mstrPosicion & " " & lngPosicionActual
                    Me.cmdPosicionCaja.Tag = lngPosicionActual
                Else
                    ExpertisApp.GenerateMessage("El valor de filas y/o de columnas es cero.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) 'Inicio 23258
                End If
            End If
        End If
    End Sub

    Private Sub cmdPacking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPacking.Click
        PackingList()
    End Sub

    ''' <summary>
    ''' Printing is requested when either option is checked, and BlnEtiquetas mirrors that flag.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        FuncionesEtiqueta.MUDTDocumentos.BlnContenedor = optEti0.Checked
        FuncionesEtiqueta.MUDTDocumentos.BlnCajas = optEti1.Checked
        FuncionesEtiqueta.MUDTDocumentos.BlnImprimir = FuncionesEtiqueta.MUDTDocumentos.BlnContenedor Or FuncionesEtiqueta.MUDTDocumentos.BlnCajas

        FuncionesEtiqueta.MUDTDocumentos.BlnEtiquetas = FuncionesEtiqueta.MUDTDocumentos.BlnImprimir

        If FuncionesEtiqueta.MUDTDocumentos.BlnImprimir Then
            ' Only when the note has no stored packing and a grid was supplied is a packing built
            ' from the grid. It is ordered by article and saved through a background task.
            If Not HayPacking() Then
                If MDtGrid IsNot Nothing Then
                    Dim dt As DataTable = FuncionesEtiqueta.DatosPacking(mstrIDCliente, MDtGrid)
                    Dim dtPRAutoGenerado As DataTable = FuncionesEtiqueta.GenerarPacking(dt, FuncionesEtiqueta.PackingOrdenGeneracionEnum.PacIDArticulo)
                    Dim udtPackingAGuardar As New AlbaranVentaBulto.DataGuardarPackingList(mlngIDAlbaran, dtPRAutoGenerado, dt)
                    ExpertisApp.ExecuteTask(New Task(Of AlbaranVentaBulto.DataGuardarPackingList)(AddressOf AlbaranVentaBulto.GuardarPackingList), udtPackingAGuardar)
                End If
            End If

            ' Positions are copied only when the Tag is numeric, so a field keeps its earlier
            ' value otherwise. Report names are always copied and may be "" (from Load) or Nothing
            ' (after disabling).
            If IsNumeric(cmdPosicionContenedor.Tag) Then
                FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.IntPosicion = cmdPosicionContenedor.Tag
            End If
            FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.StrInforme = lblTipoContenedor.Tag
            If IsNumeric(cmdPosicionCaja.Tag) Then
                FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.IntPosicion = cmdPosicionCaja.Tag
            End If
            FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.StrInforme = lblTipoCaja.Tag

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only the print flag is cleared; the other shared document settings keep whatever values they
    ''' had.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        FuncionesEtiqueta.MUDTDocumentos.BlnImprimir = False
        Me.Close()
    End Sub
#End Region
End Class
