' Dialog for registering a new document against an entity record. The caller sets Path and
' RutaDestino, then calls AbrirAltaDocumento with the record's key table and entity name, which
' stores them and shows the form modally. The Load event then fills defaults: the entity's default
' document type, a description taken from the file name, the source and destination paths, and a
' property grid for the chosen type. Accepting sends the file through AddDocumentoServidor and,
' unless that step cancels, calls AddDocumentoDt with the form's values and offers to open the new
' document's maintenance form.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BusinessData
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class FrmAltaDocumento

    ''' <summary>
    ''' mdtPK and mstrEntidad are set by AbrirAltaDocumento before ShowDialog, so they are ready
    ''' when Load runs LoadERPData and when the accept button passes them to the new document.
    ''' </summary>
    Public mdtPK As DataTable
    Public mstrEntidad As String
    ''' <summary>
    ''' Filled through the Path property; when not empty it supplies both the source URL and the
    ''' default description.
    ''' </summary>
    Public mPath As String
    Public mRutaDestino As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Public WriteOnly Property Path() As String
        Set(ByVal Value As String)
            mPath = Value
        End Set
    End Property

    Public WriteOnly Property RutaDestino() As String
        Set(ByVal Value As String)
            mRutaDestino = Value
        End Set
    End Property

    ''' <summary>
    ''' AddNew runs before any control is filled, and the accept and open handlers later read row 0
    ''' of CurrentData.
    ''' </summary>
    Private Sub LoadERPData()

        AddNew()

        Dim dsData As BusinessData
        Dim lngIDTipoDoc As Integer
        Dim strDescDoc As String = String.Empty
        Dim oDocPredParams As New DcmTipoDocumentoLineaPred.DataGetTipoDocPred(mstrEntidad, mdtPK)
        dsData = ExpertisApp.ExecuteTask(Of DcmTipoDocumentoLineaPred.DataGetTipoDocPred, BusinessData)(AddressOf DcmTipoDocumentoLineaPred.GetTipoDocumentoPredeterminado, oDocPredParams)

        ' With no result, lngIDTipoDoc stays 0, which leads to the no-default-type message below.
        If Not IsNothing(dsData) Then
            strDescDoc = CStr(dsData("DescDocumento"))
            lngIDTipoDoc = CInt(dsData("IDTipoDocumento"))

        End If

        ' Removes the folder and the extension from the path. For "C:\Docs\Informe.pdf" the last
        ' dot is at 16 and the last backslash at 8, so Mid(…,1,15) gives "C:\Docs\Informe" and
        ' Mid(…,9) gives "Informe". A dot before the last backslash, as in "C:\v1.0\Informe", is
        ' not treated as an extension. With no backslash, i is 0 and Mid keeps the string from
        ' position 1.
        If Length(mPath) > 0 Then
            Dim i As Integer = InStrRev(mPath, ".", , CompareMethod.Text)
            If i > InStrRev(mPath, "\", , CompareMethod.Text) Then
                strDescDoc = Mid(mPath, 1, i - 1)
            Else
                strDescDoc = mPath
            End If
            i = InStrRev(mPath, "\", , CompareMethod.Text)
            strDescDoc = Mid(strDescDoc, i + 1, Len(strDescDoc))
        End If

        txtDescDocumento.Text = strDescDoc

        If lngIDTipoDoc = 0 Then
            ExpertisApp.GenerateMessage("No se ha establecido un Tipo de Documento Predeterminado para la Entidad: " & mstrEntidad, MessageBoxButtons.OK, MessageBoxIcon.Information)
            AdvIDTipoDocumento.Text = String.Empty
        Else
            ' A value of -1 leaves the type box as it is, but the validated handler still runs so
            ' the property grid matches whatever the box holds.
            If lngIDTipoDoc <> -1 Then AdvIDTipoDocumento.Text = lngIDTipoDoc
            AdvIDTipoDocumento_Validated(AdvIDTipoDocumento, New System.EventArgs)
        End If

        ' Length returns a number here, so any non-zero length counts as True.
        If Length(mPath) Then
            txtURL.Text = mPath
        End If


        If Length(mRutaDestino) > 0 Then
            txtURLDestino.Text = mRutaDestino
        End If

        ' Initial state text only; CrearDocumentoServidor later replaces it with the state
        ' returned by the server step.
        txtEstado.Text = CommonMembers.RecuperarDescripcionEnumerado("enumEstadoDoc", enumEstadoDoc.Activo)

        'Asignamos la fecha actual
        cbxFechaAlta.Value = DateTime.Today
    End Sub


    ''' <summary>
    ''' Copies the form's values into an infoAddDocumentoServidor, lets AddDocumentoServidor work on
    ''' it, then copies back the permission flag, both paths and the state description. The return
    ''' value is the Cancel flag, so True means the caller must stop. UpdateData(True) runs only
    ''' when the step was not cancelled.
    ''' </summary>
    Private Function CrearDocumentoServidor(ByRef blnTienePermiso As Boolean) As Boolean

        Dim infoAddDocumento As New ModGDProgramas.infoAddDocumentoServidor
        With infoAddDocumento
            .URL = txtURL.Text
            .URLDestino = txtURLDestino.Text
            .DescDocumento = txtDescDocumento.Text
            ' May be Nothing when no document type is selected, because the validated handler then
            ' clears the grid.
            .dtPropiedades = CType(GridPropiedades.DataSource, System.Data.DataTable)

            'Obtenemos estos parámetros de la pantalla
            .NombreComoDesc = chkDenominar.Checked
            .SoloLectura = chkSoloLectura.Checked
        End With

        'Añadimos un documento al servidor
        AddDocumentoServidor(infoAddDocumento)

        blnTienePermiso = infoAddDocumento.TienePermiso
        txtURL.Text = infoAddDocumento.URL
        txtURLDestino.Text = infoAddDocumento.URLDestino
        txtEstado.Text = infoAddDocumento.DescEstado


        If infoAddDocumento.Cancel = False Then
            UpdateData(True)
        End If
        Return infoAddDocumento.Cancel
    End Function

    ''' <summary>
    ''' Builds the value list for the current grid row. It returns Nothing when the row has no
    ''' IDPropiedad. For a row whose IDPropiedadMadre is 5, the value typed in the row with
    ''' IDPropiedad 5 (e.g. "Madrid") becomes the filter for the child's values.
    ''' </summary>
    Private Function ObtenerValorPropiedades() As DataTable
        Dim dt As DataTable = Nothing
        With GridPropiedades
            If Length(.GetValue("IDPropiedad")) > 0 Then
                ' Lo ordenamos para que únicamente nos cargue los valores correctos
                Dim blnTieneMadre As Boolean = (Length(.GetValue("IDPropiedadMadre")) > 0)
                Dim strValorMadre As String
                If blnTieneMadre Then
                    'Creamos el filtro y lo aplicamos
                    Dim dtMadres As DataTable
                    Dim dvMadres As DataView

                    Dim strMadresFilterExpression As String
                    strMadresFilterExpression = "IDPropiedad= " & .GetValue("IDPropiedadMadre")
                    ' Filtering a copy leaves the DefaultView of the table bound to the grid
                    ' unchanged, so the grid keeps showing all rows.
                    dtMadres = .DataSource.copy
                    dvMadres = dtMadres.DefaultView
                    dvMadres.RowFilter = strMadresFilterExpression

                    'Obtenemos el valor de la propiedad Madre.
                    If dvMadres.Count > 0 Then
                        ' Concatenating String.Empty turns a DBNull Valor into an empty string.
                        strValorMadre = dvMadres(0)("Valor") & String.Empty
                    Else
                        strValorMadre = String.Empty
                    End If
                Else
                    strValorMadre = String.Empty
                End If


                dt = ObtenerValoresPropiedad(.GetValue("IDPropiedad"), strValorMadre, blnTieneMadre)
            End If
        End With
        Return dt

    End Function
    ''' <summary>
    ''' Returns Nothing when the property does not exist, or when it has a parent whose value is
    ''' still empty, so a child property offers no choices until its parent is filled. Otherwise it
    ''' reads vMntoPropiedadValor by IDPropiedad and, when a parent value is given, also by
    ''' ValorMadre.
    ''' </summary>
    Public Function ObtenerValoresPropiedad(ByVal intIdPropiedad As Integer, ByVal strValorMadre As String, ByVal blnTieneMadre As Boolean) As DataTable
        Dim dt As DataTable = Nothing
        Dim dtPropiedad As DataTable = (New DcmPropiedad).SelOnPrimaryKey(intIdPropiedad)
        If dtPropiedad IsNot Nothing AndAlso dtPropiedad.Rows.Count > 0 Then

            If Not blnTieneMadre OrElse Length(strValorMadre) > 0 Then
                Dim objFilter As Filter = New Filter

                objFilter.Add("IDPropiedad", intIdPropiedad)
                If Length(strValorMadre) > 0 Then
                    objFilter.Add("ValorMadre", strValorMadre)
                End If

                dt = New DataEngine().Filter("vMntoPropiedadValor", objFilter, Nothing, Nothing, False, False)
            End If
        End If
        Return dt

    End Function

    ''' <summary>
    ''' Entry point for callers. The key table and entity must be stored before ShowDialog, because
    ''' showing the form raises Load.
    ''' </summary>
    Public Sub AbrirAltaDocumento(ByVal dtPK As DataTable, ByVal strEntidad As String)
        mdtPK = dtPK
        mstrEntidad = strEntidad
        Me.ShowDialog()
    End Sub

    Private Sub FrmAltaDocumento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadERPData()
    End Sub


    ''' <summary>
    ''' Also called directly from LoadERPData. It loads the properties defined for the typed
    ''' document type and clears every Valor, so a new document starts with no values. An empty box
    ''' empties the grid.
    ''' </summary>
    Private Sub AdvIDTipoDocumento_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDTipoDocumento.Validated
        If Length(AdvIDTipoDocumento.Text) > 0 Then
            Dim dt As DataTable
            dt = New DataEngine().Filter("vfrmAltaDocPropiedades", New FilterItem("IDTipoDocumento", FilterOperator.Equal, AdvIDTipoDocumento.Text), Nothing, Nothing, False, False)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dt.Rows
                    dr("Valor") = DBNull.Value
                Next
            End If
            GridPropiedades.DataSource = dt
        Else
            GridPropiedades.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Opens the file using the Estado held in the current row of CurrentData together with the two
    ''' paths.
    ''' </summary>
    Private Sub CmbScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbScan.Click
        '---------------------------------------------------
        'Definicion: Abre el Documento.
        '---------------------------------------------------
        AbrirDocumento(CType(CurrentData.Rows(0)("Estado"), enumaccEstado), txtURL.Text, txtURLDestino.Text)
    End Sub

    Private Sub cmbUrlOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUrlOrigen.Click
        '-------------------------------------------------------------------------------
        'Definicion: El ejecutable puede funcionar con cualquier archivo que queramos.
        'Todos los tratamientos se realizan en la pantalla de mantenimiento de Documentos.
        '-------------------------------------------------------------------------------
        Dim po_Dialog As OpenFileDialog

        po_Dialog = New OpenFileDialog()
        If po_Dialog.ShowDialog() = DialogResult.OK Then
            txtURL.Text = po_Dialog.FileName
        End If
        po_Dialog.Dispose()

    End Sub

    Private Sub cmbUrlDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUrlDestino.Click
        Dim po_Dialog As FolderBrowserDialog

        po_Dialog = New FolderBrowserDialog()
        If po_Dialog.ShowDialog() = DialogResult.OK Then
            txtURLDestino.Text = po_Dialog.SelectedPath
        End If
        po_Dialog.Dispose()

    End Sub
    ''' <summary>
    ''' Rebinds the drop-down each time a Valor cell is edited, so its list matches the row being
    ''' edited and its parent's current value.
    ''' </summary>
    Private Sub GridPropiedades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPropiedades.EditingCell
        If (e.Column.Key = "Valor") Then
            CType(GridPropiedades.Columns("Valor").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(ObtenerValorPropiedades, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: source URL required, then description required, then the document type
    ''' must exist. Only after all three pass is the file sent and the document created.
    ''' </summary>
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Length(txtURL.Text) = 0 Then
            ' The "|" in the message is replaced by the label text passed as the last argument.
            ExpertisApp.GenerateMessage("El campo | es obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning, lblURLOrigen.Text)
            Exit Sub
        End If


        If Length(txtDescDocumento.Text) > 0 Then
            Dim blnTienePermiso As Boolean
            Dim lFecha As DateTime
            ' The source file's last-modified date is the date stored with the new document.
            lFecha = FileDateTime(txtURL.Text)

            Dim dtTipoDoc As DataTable
            Dim dTipoDoc As New DcmTipoDocumento
            dtTipoDoc = dTipoDoc.SelOnPrimaryKey(AdvIDTipoDocumento.Text)
            If dtTipoDoc.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' The record is created only when the server step returns False, meaning it was
                ' not cancelled.
                If Not CrearDocumentoServidor(blnTienePermiso) Then
                    ' The state depends on the permission flag returned by CrearDocumentoServidor,
                    ' and the last argument is the IDDocumento of the form's current row.
                    Dim oParams As DcmMaestroDocumento.DataAddDocComplete
                    Dim dtPropiedades As DataTable
                    dtPropiedades = CType(GridPropiedades.DataSource, System.Data.DataTable)

                    'Iniciamos el estado a Pendiente de RFC o Activo según tenga permisos
                    oParams = New DcmMaestroDocumento.DataAddDocComplete(txtDescDocumento.Text, _
                                                                            txtURL.Text & String.Empty, _
                                                                            txtURLDestino.Text, _
                                                                            IIf(blnTienePermiso, enumEstadoDoc.Pendiente, enumEstadoDoc.Activo), _
                                                                            Nz(AdvIDTipoDocumento.Text, -1), _
                                                                            lFecha, _
                                                                            mdtPK, _
                                                                            mstrEntidad, dtPropiedades, CurrentData.Rows(0)("IDDocumento"))
                    Dim dt As DataTable
                    dt = ExpertisApp.ExecuteTask(Of DcmMaestroDocumento.DataAddDocComplete, DataTable)(AddressOf DcmMaestroDocumento.AddDocumentoDt, oParams)

                    ' Only when a document row comes back is the user offered its maintenance
                    ' form, filtered by the new IDDocumento. DialogResult OK then closes the modal
                    ' dialog. With no row returned, the form stays open.
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        If ExpertisApp.GenerateMessage("Se ha generado el Documento '|'. ¿Desea abrir su mantenimiento?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, dt.Rows(0)("NDocumento")) = DialogResult.Yes Then
                            ExpertisApp.OpenForm("GDDOCU", New NumberFilterItem("IDDocumento", dt.Rows(0)("IDDocumento")), Nothing, Nothing)
                        End If
                        Me.DialogResult = DialogResult.OK
                    End If
                End If
                ' Restores the cursor whether or not the document was created.
                Me.Cursor = Cursors.Default
            Else
                ExpertisApp.GenerateMessage("El Tipo de Documento introducido no es válido. Proceso Cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Else
            ExpertisApp.GenerateMessage("El Documento es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub
End Class
