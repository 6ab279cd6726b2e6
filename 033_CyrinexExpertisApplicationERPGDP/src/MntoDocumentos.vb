' Maintains document records and moves each document's file between a local path (txtURL) and a
' repository path (txtURLDestino), with the state combo deciding which direction is allowed. On
' load the form fills its lookups and registers two toolbar actions. Sending packs the form fields
' into infoAddDocumentoServidor, hands it to AddDocumentoServidor, reads URLs and state back from
' the same object and saves. Fetching copies the repository bytes to the local path and sets the
' state back to SolicitadoCreacion. After navigation, saves, sends and fetches,
' ActivaDesactivaBotones and ActiveExecuteActions recompute which fields and actions are enabled.
' Option Compare Text makes every string comparison here case-insensitive, including the path
' comparison and the tab key match.
Option Compare Text
Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.GD

Public Class MntoDocumentos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub LoadERPData()
        LoadEntidades()

        ' The user combo gets whatever DevuelveUsuariosBD returns for an empty Filter.
        cbxIDUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf DatosSistema.DevuelveUsuariosBD, New Filter)
    End Sub
    Private Sub LoadEntidades()
        Dim dtEntitys As DataTable = _
               ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetEntitys, New Object)

        ' Only the Entidad dropdown is bound here; the Campo dropdowns are bound later in
        ' GridEntidades_EditingCell, once an entity is chosen.
        GridEntidades.Columns("Entidad").DropDown.SetDataBinding(dtEntitys, String.Empty)
    End Sub
    Private Sub LoadEnums()
        Me.cmbEstado.DataSource = New EnumData("EnumEstadoDoc")
    End Sub
    Private Sub LoadToolbarActions()
        ' The captions are also the keys ActiveExecuteActions uses in ExecuteActions.Commands, so
        ' renaming an action means changing both places.
        FormActions.Add("Enviar a Directorio", AddressOf CrearDocumentoServidor, ExpertisApp.GetIcon("arrow_right_blue.ico", Nothing))
        FormActions.Add("Traer de Directorio", AddressOf TraerDeDirectorio, ExpertisApp.GetIcon("arrow_left_blue.ico", Nothing))
    End Sub
    Private Sub CrearDocumentoServidor()
        ' In the Generado state nothing is sent; the cursor and enabling refresh below still run.
        If cmbEstado.Value <> enumEstadoDoc.Generado Then
            Dim infoParam As New infoAddDocumentoServidor
            infoParam.URL = Me.txtURL.Text
            infoParam.URLDestino = Me.txtURLDestino.Text
            infoParam.DescDocumento = Me.txtDescDocumento.Text
            infoParam.dtPropiedades = Me.GridPropiedades.DataSource
            infoParam.NombreComoDesc = chkDenominar.Checked
            ' A null SoloLectura on the current row is passed as False.
            infoParam.SoloLectura = Nz(Me.CurrentRow("SoloLectura"), False)

            ' URL, URLDestino and Estado are read back from infoParam after this call, so the form
            ' shows the values the call left in the object.
            AddDocumentoServidor(infoParam)
            Me.txtURL.Text = infoParam.URL
            Me.txtURLDestino.Text = infoParam.URLDestino

            Me.cmbEstado.Value = infoParam.Estado

            ' Saves the record with the new paths and state.
            UpdateData(True)
        End If
        ' Runs whether or not a send happened, so the buttons always match the current state.
        Cursor = Cursors.Default
        ActivaDesactivaBotones()
        ActiveExecuteActions()


    End Sub
    Private Sub TraerDeDirectorio()
        ' Fetching applies only to documents in the Generado state; other states fall through to
        ' the refresh below.
        If cmbEstado.Value = enumEstadoDoc.Generado Then
            Dim strURL As String
            Dim strURLDestino As String
            Dim strNombre As String
            Dim strNombreDesc As String
            Dim strDirectorio As String

            ' Commits pending property grid edits before the record is saved further down.
            GridPropiedades.UpdateData()

            If ExisteEnRepositorio(txtURLDestino.Text) = True Then
                If CanMoveFile() = True Then
                    strURLDestino = txtURLDestino.Text
                    strURL = txtURL.Text
                    ' For a repository path D:\Repo\a.pdf, strNombre is "a.pdf" and strNombreDesc
                    ' is "D:\Repo". strDirectorio is the folder of the local path, created below
                    ' if needed.
                    strNombre = System.IO.Path.GetFileName(strURLDestino) 'Nombre con extension
                    strNombreDesc = System.IO.Path.GetDirectoryName(strURLDestino)

                    strDirectorio = System.IO.Path.GetDirectoryName(strURL)
                    Me.Cursor = Cursors.WaitCursor

                    GridPropiedades.Refresh()

                    If ExpertisApp.GenerateMessage("Se copiará el documento '|' en '|'.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, strNombre, strURL) = Windows.Forms.DialogResult.Yes Then
                        ' CrearDirectorio must return True before anything is written; a False
                        ' result shows the error message instead.
                        If CrearDirectorio(strDirectorio, False) = True Then
                            ' Under Option Compare Text, paths that differ only in letter case
                            ' count as the same file and no copy is made.
                            If strURLDestino <> strURL Then
                                ' The whole repository file is loaded into memory and written to
                                ' the local path, replacing any file already there.
                                IO.File.WriteAllBytes(strURL, GetDocumentoServidor(strURLDestino))
                                ' SetAttr replaces all attributes with Archive alone, so a
                                ' read-only flag from an earlier copy is cleared.
                                SetAttr(strURL, vbArchive)
                            End If
                            ' The destination falls back to the document type's default
                            ' URLDestino. If the type has none, it uses the folder of the old
                            ' repository path.
                            txtURLDestino.Text = ObtenerURLDestinoTipoDoc()
                            If Length(txtURLDestino.Text) = 0 Then
                                txtURLDestino.Text = strNombreDesc
                            End If

                            'Recupero la fecha
                            cmbEstado.Value = enumEstadoDoc.SolicitadoCreacion
                            ' The date shown is read from the newly written local file.
                            GetFechaDocumento()
                            ActiveExecuteActions()

                            ' Persists the new state, paths and date together.
                            UpdateData(True)
                            ExpertisApp.GenerateMessage("Copia finalizada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ExpertisApp.GenerateMessage("Se crearon errores al copiar el documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    Else
                        ExpertisApp.GenerateMessage("Copia cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ' Reached when CanMoveFile returns anything but True for the current user.
                    ExpertisApp.GenerateMessage("El Usuario '|' no tiene permisos para traer el documento del servidor.", MessageBoxButtons.OK, MessageBoxIcon.Warning, ExpertisApp.UserName())
                End If
            Else
                ' Appending String.Empty keeps the message argument a string even when the text is
                ' Nothing.
                ExpertisApp.GenerateMessage("No existe el fichero |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, txtURLDestino.Text & String.Empty)
            End If
        End If
        ' Restores the cursor set to WaitCursor during the copy, including on cancel or failure
        ' paths.
        Cursor = Cursors.Default
        ActivaDesactivaBotones()
        ActiveExecuteActions()

    End Sub
    ''' <summary>
    ''' With state Generado only "Traer de Directorio" is enabled. Any other state, or an empty
    ''' state on a new record, enables only "Enviar a Directorio".
    ''' </summary>
    Private Sub ActiveExecuteActions()
        If Length(cmbEstado.Value) > 0 Then
            If cmbEstado.Value = enumEstadoDoc.Generado Then
                ExecuteActions.Commands("Enviar a Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.False
                ExecuteActions.Commands("Traer de Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                ExecuteActions.Commands("Enviar a Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.True
                ExecuteActions.Commands("Traer de Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        Else
            ExecuteActions.Commands("Enviar a Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.True
            ExecuteActions.Commands("Traer de Directorio").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub
    ''' <summary>
    ''' The path, type and naming fields are editable only in the SolicitadoCreacion state; an empty
    ''' state leaves them disabled.
    ''' </summary>
    Private Sub ActivaDesactivaBotones()

        Dim blnActivar As Boolean

        blnActivar = False

        If Length(cmbEstado.Value) > 0 Then
            If cmbEstado.Value = enumEstadoDoc.SolicitadoCreacion Then blnActivar = True
        End If

        txtURL.Enabled = blnActivar
        cmbUrlOrigen.Enabled = blnActivar
        txtURLDestino.Enabled = blnActivar
        cmbUrlDestino.Enabled = blnActivar
        AdvTipoDocumento.Enabled = blnActivar
        chkDenominar.Enabled = blnActivar

    End Sub
    ''' <summary>
    ''' Returns the URLDestino of the selected document type. It returns an empty string when no
    ''' type is chosen, no row is found or the column is null.
    ''' </summary>
    Private Function ObtenerURLDestinoTipoDoc() As String
        Dim dtTmp As DataTable
        Dim objBusiness As DcmTipoDocumento
        Dim strURLdestino As String

        strURLdestino = String.Empty
        If Length(AdvTipoDocumento.Value) > 0 Then
            objBusiness = New DcmTipoDocumento
            dtTmp = objBusiness.SelOnPrimaryKey(AdvTipoDocumento.Value)
            If Not dtTmp Is Nothing AndAlso dtTmp.Rows.Count > 0 Then
                If Not IsDBNull(dtTmp.Rows(0)("URLDestino")) Then
                    strURLdestino = dtTmp.Rows(0)("URLDestino")
                End If
            End If
        End If

        Return strURLdestino
    End Function
    ''' <summary>
    ''' Shows the local file's last-modified time from FileDateTime, or clears the label when the
    ''' path is blank or the file does not exist.
    ''' </summary>
    Private Sub GetFechaDocumento()
        If Length(Me.txtURL.Text) > 0 AndAlso FileExists(txtURL.Text) = True Then
            Me.ulFechaDocumento.Text = FileDateTime(txtURL.Text)
        Else
            Me.ulFechaDocumento.Text = String.Empty
        End If
    End Sub

    Private Function LoadCampos(ByVal strEntity As String) As DataTable
        Return ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf DatosSistema.GetCampos, strEntity)
    End Function
    ''' <summary>
    ''' Every Campo column is bound to the same field list of the row's entity.
    ''' </summary>
    Private Sub LoadDropCampos(ByVal dtxCampos As DataTable, ByVal strNomCol As String)
        With Me.GridEntidades
            .Columns(strNomCol).DropDown.SetDataBinding(dtxCampos, String.Empty)
        End With
    End Sub
    ''' <summary>
    ''' Builds the value list for the current property row and returns Nothing when the row has no
    ''' IDPropiedad. Example: a row with IDPropiedad 7 and IDPropiedadMadre 3 filters for
    ''' "IDPropiedad= 3". If that parent row's Valor is "X", the call becomes
    ''' ObtenerValoresPropiedad(7, "X", True).
    ''' </summary>
    Private Function ObtenerValorPropiedades() As DataTable
        Dim strIDPropiedad As String
        Dim strILikeMadre As String
        Dim strWhere As String
        Dim dtPropiedades As DataTable = Nothing

        With Me.GridPropiedades
            If Length(.GetValue("IDPropiedad")) > 0 Then
                If Length(.GetValue("IDPropiedadMadre")) > 0 Then
                    strWhere = "IDPropiedad= " & .GetValue("IDPropiedadMadre")
                    ' Filtering a copy leaves the grid's own view untouched, so the type filter
                    ' from TabDocumento_Click stays in place.
                    With CType(.DataSource.copy, DataTable)
                        With .DefaultView
                            .RowFilter = strWhere
                            If .Count > 0 Then
                                strILikeMadre = .Item(0).Item("Valor") & String.Empty
                            Else
                                strILikeMadre = String.Empty
                            End If
                        End With
                    End With
                Else
                    strILikeMadre = String.Empty
                End If
                dtPropiedades = ObtenerValoresPropiedad(.GetValue("IDPropiedad"), strILikeMadre, Length(.GetValue("IDPropiedadMadre")) > 0)
            End If
        End With

        Return dtPropiedades
    End Function
    ''' <summary>
    ''' Returns Nothing when the property does not exist, or when it has a parent whose value is
    ''' still empty, so a child dropdown stays empty until the parent is set. Otherwise it returns
    ''' the vMntoPropiedadValor rows for the property, narrowed by ValorMadre when one is given.
    ''' </summary>
    Public Function ObtenerValoresPropiedad(ByVal intIdPropiedad As Integer, ByVal strValorMadre As String, ByVal blnTieneMadre As Boolean) As DataTable
        Dim dt As DataTable = Nothing
        Dim BPropiedad As New DcmPropiedad
        Dim dtm As DataTable
        Dim de As DataEngine
        Dim f As Filter

        dtm = BPropiedad.SelOnPrimaryKey(intIdPropiedad)
        If Not dtm Is Nothing AndAlso dtm.Rows.Count > 0 Then
            ' The only case skipped is a property that has a parent but no parent value.
            If Not (blnTieneMadre = True AndAlso Length(strValorMadre) <= 0) Then
                f = New Filter
                f.Add("IDPropiedad", intIdPropiedad)

                If Length(strValorMadre) > 0 Then
                    f.Add("ValorMadre", strValorMadre)
                End If
                de = New DataEngine
                dt = de.Filter("vMntoPropiedadValor", f, Nothing, Nothing, False, False)
            End If
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Lookups and enums are loaded before the toolbar actions that ActiveExecuteActions later
    ''' enables by key.
    ''' </summary>
    Private Sub MntoTipoDocumento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadERPData()
        LoadEnums()
        LoadToolbarActions()
    End Sub
    Private Sub MntoDocumentos_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ActivaDesactivaBotones()
        ActiveExecuteActions()
        ' Reapplies the property filter for the newly shown record; this only has an effect when
        ' the Propiedades tab is selected.
        Me.TabDocumento_Click(Me.TabDocumento, New System.EventArgs)
    End Sub
    Private Sub MntoDocumentos_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated, MyBase.RecordAdded
        ' The state may have changed on save, so field enabling is recomputed.
        ActivaDesactivaBotones()
    End Sub

    ''' <summary>
    ''' Each Campo dropdown is bound only after the previous Campo has a value, forming a chain from
    ''' Campo1 to Campo5. The entity's field list is fetched again on every cell edit.
    ''' </summary>
    Private Sub GridEntidades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEntidades.EditingCell
        Dim dt As DataTable

        With Me.GridEntidades
            If Length(.GetValue("Entidad")) > 0 Then
                dt = LoadCampos(.GetValue("Entidad"))
                If Not dt Is Nothing Then
                    LoadDropCampos(dt, "Campo1")
                    If Length(.GetValue("Campo1")) > 0 Then
                        LoadDropCampos(dt, "Campo2")
                        If Length(.GetValue("Campo2")) > 0 Then
                            LoadDropCampos(dt, "Campo3")
                            If Length(.GetValue("Campo3")) > 0 Then
                                LoadDropCampos(dt, "Campo4")
                                If Length(.GetValue("Campo4")) > 0 Then
                                    LoadDropCampos(dt, "Campo5")
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub GridPropiedades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPropiedades.EditingCell
        With Me.GridPropiedades
            Select Case e.Column.Index
                Case .Columns("Valor").Index
                    ' The dropdown is rebuilt on each edit of Valor, so it always reflects the
                    ' current row and its parent's value.
                    .Columns("Valor").DropDown.SetDataBinding(ObtenerValorPropiedades, String.Empty)
            End Select
        End With
    End Sub

    Private Sub AdvTipoDocumento_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipoDocumento.Validated
        ' Changing the document type refreshes the property filter the same way a tab click does.
        Me.TabDocumento_Click(Me.TabDocumento, New System.EventArgs)
    End Sub

    Private Sub cmbUrlOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUrlOrigen.Click
        Dim dlgOrigen As OpenFileDialog = New OpenFileDialog


        If dlgOrigen.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtURL.Text = dlgOrigen.FileName
        End If
        dlgOrigen.Dispose()
        ' Runs even when the dialog is cancelled, so the date label is rechecked against the
        ' existing path.
        GetFechaDocumento()
    End Sub

    Private Sub cmdScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbScan.Click
        ' Passes the current state and both paths, letting AbrirDocumento choose which copy to
        ' open.
        AbrirDocumento(cmbEstado.Value, Me.txtURL.Text, Me.txtURLDestino.Text)
    End Sub

    Private Sub cmbUrlDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUrlDestino.Click
        Dim dlgOrigen As FolderBrowserDialog = New FolderBrowserDialog
        If dlgOrigen.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only a folder is chosen here, while sending and fetching read txtURLDestino as a
            ' full path.
            txtURLDestino.Text = dlgOrigen.SelectedPath
        End If
        dlgOrigen.Dispose()
    End Sub

    Private Sub TabDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabDocumento.Click
        Dim tbp As Janus.Windows.UI.Tab.UITabPage
        Dim f As Filter


        tbp = TabDocumento.SelectedTab
        ' Only the Propiedades tab has handling; other tabs leave the grid as it is.
        Select Case tbp.Key
            Case "Propiedades"
                ' Clears the old filter first, so a blank type never leaves the previous type's
                ' filter in place.
                If Not GridPropiedades.DataSource Is Nothing Then CType(GridPropiedades.DataSource, DataTable).DefaultView.RowFilter = ""
                If Length(AdvTipoDocumento.Text) > 0 Then
                    f = New Filter
                    f.Add("IDTipoDocumento", FilterOperator.Equal, AdvTipoDocumento.Text)
                    If Not GridPropiedades.DataSource Is Nothing Then CType(GridPropiedades.DataSource, DataTable).DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
                Else
                    ' With no document type the grid is unbound entirely, not just filtered to
                    ' nothing.
                    GridPropiedades.DataSource = Nothing
                End If
        End Select
    End Sub
End Class
