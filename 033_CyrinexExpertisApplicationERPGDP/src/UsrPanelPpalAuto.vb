' Scans a chosen folder, and its subfolders when cbSubDir is checked, into an in-memory table that
' the grid shows with one row per file, plus a second table of property rows for each file's
' document type. LeerFicheros must run first: it recreates both tables and fills the entity list
' before RecorrerDirectorios and ListarFicheros add rows. CrearPropiedades links each property row
' to its file row through the numeric IdDocumento. Grid events keep the two tables in step:
' selecting a row previews the file, clicking cells opens the property dialog or the file, and
' editing the type rebuilds that file's properties and rechecks whether it exists in document
' management. Option Compare Text makes the tab-key and column-key string tests below
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class UsrPanelPpalAuto

    ''' <summary>
    ''' One row per scanned file; every column is added without a type and so holds strings, which
    ''' is why Marca stores the text "True" or "False".
    ''' </summary>
    Public dtFicheros As DataTable
    ''' <summary>
    ''' Property rows for all files at once, tied to dtFicheros through IdDocumento stored as text;
    ''' the properties dialog receives this same table.
    ''' </summary>
    Public dtPropiedadesFicheros As DataTable

    Private Sub UsrPanelPpal_Load(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' Keeps the designer from calling the business layer when the control is drawn at design
        ' time.
        If Not Me.DesignMode Then
            Dim dtEntidades As DataTable
            ' The combo's selected Value is later stamped onto every file row that ListarFicheros
            ' creates.
            dtEntidades = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEntitys, New Object)
            Me.cbEntidad.SetDataBinding(dtEntidades, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' The preview only follows the selection while the preview tab is active; on other tabs,
    ''' moving between rows does nothing here.
    ''' </summary>
    Private Sub Grid_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        Dim strTabKey As String = Me.TabFiltros.SelectedTab.Key

        If strTabKey = "VistaPrevia" Then
            VistaPreviaDocumento()
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strTabKey As String = Me.TabFiltros.SelectedTab.Key
        If strTabKey = "VistaPrevia" Then
            VistaPreviaDocumento()
        End If
    End Sub

    Private Sub VistaPreviaDocumento()
        ' Concatenating String.Empty turns a null cell into an empty string, so a row without a
        ' file path shows a blank page instead of failing.
        Dim strPath As String = CStr(Grid.GetValue("Fichero") & String.Empty)
        If Length(strPath) = 0 Then
            strPath = "about:blank"
        End If
        VistaPrevia.Navigate(strPath)
    End Sub

    Public Sub LeerFicheros(ByVal path As String)
        Dim l_entitys As DataTable
        Dim column As Janus.Windows.GridEX.GridEXColumn

        ' Both tables are rebuilt from scratch, so a new scan discards earlier rows and any
        ' property values already typed, and IDs restart at 1.
        dtFicheros = New DataTable
        dtFicheros.Columns.Add("IDDocumento")
        dtFicheros.Columns.Add("Marca")
        dtFicheros.Columns.Add("Fichero")
        dtFicheros.Columns.Add("NDocumento")
        dtFicheros.Columns.Add("IDTipoDocumento")
        dtFicheros.Columns.Add("DescTipoDocumento")
        dtFicheros.Columns.Add("PropAux")
        dtFicheros.Columns.Add("Entidad")
        dtFicheros.Columns.Add("Existe")

        ' The Entidad grid column gets a dropdown built from the same entity list used by
        ' cbEntidad, with Entidad as both value and display text.
        l_entitys = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEntitys, New Object)
        column = Grid.Columns("Entidad")
        column.ValueList.PopulateValueList(l_entitys.DefaultView, "Entidad", "Entidad")


        dtPropiedadesFicheros = New DataTable
        dtPropiedadesFicheros.Columns.Add("IdDocumento")
        dtPropiedadesFicheros.Columns.Add("IdPropiedad")
        dtPropiedadesFicheros.Columns.Add("DescPropiedad")
        dtPropiedadesFicheros.Columns.Add("Valor")
        dtPropiedadesFicheros.Columns.Add("URL")

        RecorrerDirectorios(path)

    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, listing each folder's files before recursing into its
    ''' subfolders. Every recursive call has its own Try, so an error in one subfolder only abandons
    ''' that branch, and sibling folders are still scanned.
    ''' </summary>
    Public Sub RecorrerDirectorios(ByVal path As String)
        Dim strDirectorios() As String
        Dim strDirectorio As String

        Try
            Grid.DataSource = dtFicheros
            ListarFicheros(path)

            If cbSubDir.Checked Then

                strDirectorios = System.IO.Directory.GetDirectories(path)

                For Each strDirectorio In strDirectorios

                    RecorrerDirectorios(strDirectorio.ToString)

                Next


            End If

        Catch ex As Exception

            ExpertisApp.GenerateMessage("ERROR:" & ex.Message)
        End Try


    End Sub

    Private Sub ListarFicheros(ByVal pathdirectorio As String)
        Dim strFiles() As String
        Dim strFile As String
        Dim drFich As DataRow
        ' IDs continue from the current row count, which keeps them unique across recursive calls:
        ' three files in the root get 1 to 3, and two files in the first subfolder then get 4 and
        ' 5.
        Dim intId As Integer = dtFicheros.Rows.Count
        Dim strNDoc As String


        strFiles = System.IO.Directory.GetFiles(pathdirectorio)

        If strFiles.Length > 0 Then


            For Each strFile In strFiles

                ' The bare file name serves both as the document number shown in the grid and as
                ' the key for the existence check.
                strNDoc = ObtenerNombreDoc(strFile.ToString)

                intId = intId + 1

                drFich = dtFicheros.NewRow
                drFich("IdDocumento") = intId
                drFich("Marca") = "False"
                drFich("Fichero") = Trim(strFile.ToString)
                drFich("NDocumento") = Trim(strNDoc)
                ' Every file gets the type entered in AdvIDTipoDocumento at scan time; a single
                ' row can be changed afterwards through Grid_CellEdited.
                drFich("IDTipoDocumento") = AdvIDTipoDocumento.Text
                drFich("DescTipoDocumento") = ObtenerDescTipoDocumento(AdvIDTipoDocumento.Text)
                drFich("Entidad") = cbEntidad.Value
                drFich("Existe") = ExisteDocumentoenGD(Trim(strNDoc), AdvIDTipoDocumento.Text)

                dtFicheros.Rows.Add(drFich)

                ' Properties are created after the file row is added and reuse its ID as a string,
                ' which is what Grid_CellEdited and the dialog match on.
                CrearPropiedades(CStr(intId), AdvIDTipoDocumento.Text)

            Next

            Grid.DataSource = dtFicheros

        End If

    End Sub

    Private Sub CrearPropiedades(ByVal iddoc As String, ByVal idtipodoc As String)
        Dim drPropfich As DataRow
        Dim dtPropiedades As DataTable
        Dim drPropiedad As DataRow
        Dim oFil As Filter


        ' With no document type, a file gets no property rows. Otherwise each property defined for
        ' the type is copied once, with an empty Valor for the user to fill in.
        If Length(idtipodoc) > 0 Then
            oFil = New Filter
            oFil.Add("IDTipoDocumento", FilterOperator.Equal, idtipodoc)
            dtPropiedades = (New Business.GD.DcmPropiedad).Filter(oFil)

            For Each drPropiedad In dtPropiedades.Rows
                drPropfich = dtPropiedadesFicheros.NewRow
                drPropfich("IdDocumento") = iddoc
                drPropfich("IdPropiedad") = drPropiedad("IDPropiedad")
                drPropfich("DescPropiedad") = drPropiedad("DescPropiedad")
                drPropfich("Valor") = ""
                drPropfich("URL") = drPropiedad("URL")
                dtPropiedadesFicheros.Rows.Add(drPropfich)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns "Si" only when a stored document matches both the type and the description exactly;
    ''' an empty argument is still compared for equality rather than skipped.
    ''' </summary>
    Public Function ExisteDocumentoenGD(ByVal nomdoc As String, ByVal idtipodoc As String) As String
        Dim dtDocuemtosGD As DataTable
        Dim oFil As New Filter

        oFil.Add("IDTipoDocumento", FilterOperator.Equal, idtipodoc, FilterType.String)
        oFil.Add("DescDocumento", FilterOperator.Equal, nomdoc, FilterType.String)

        dtDocuemtosGD = (New Business.GD.DcmMaestroDocumento).Filter(oFil)

        If Not dtDocuemtosGD Is Nothing AndAlso dtDocuemtosGD.Rows.Count > 0 Then
            Return "Si"
        Else
            Return "No"
        End If
    End Function

    ''' <summary>
    ''' Takes the description from the first matching type row, or returns an empty string when the
    ''' type is unknown.
    ''' </summary>
    Public Function ObtenerDescTipoDocumento(ByVal tipodoc As String) As String
        Dim dtTipoDocumento As DataTable
        Dim oFil As New Filter

        oFil.Add("IdTipoDocumento", FilterOperator.Equal, tipodoc, FilterType.String)
        dtTipoDocumento = (New Business.GD.DcmTipoDocumento).Filter(oFil)

        If dtTipoDocumento.Rows.Count > 0 Then
            Return dtTipoDocumento.Rows(0)("DescTipoDocuemnto")
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Same lookup as ObtenerDescTipoDocumento, returning the type's destination URL instead.
    ''' </summary>
    Public Function ObtenerURLDestino(ByVal tipodoc As String) As String
        Dim dtTipoDocumento As DataTable
        Dim oFil As New Filter

        oFil.Add("IdTipoDocumento", FilterOperator.Equal, tipodoc, FilterType.String)
        dtTipoDocumento = (New Business.GD.DcmTipoDocumento).Filter(oFil)

        If dtTipoDocumento.Rows.Count > 0 Then
            Return dtTipoDocumento.Rows(0)("URLDestino")
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Strips the folder at the last backslash or platform separator, then the extension at the
    ''' last dot: "C:\Docs\Acta.v2.pdf" gives "Acta.v2", and a name without a dot is returned whole.
    ''' </summary>
    Private Function ObtenerNombreDoc(ByVal path As String) As String
        Dim intPosicion As String

        intPosicion = path.LastIndexOfAny(New Char() {"\"c, IO.Path.DirectorySeparatorChar})
        Dim nombre As String = path.Substring(intPosicion + 1)
        intPosicion = nombre.LastIndexOf(".")
        If CInt(intPosicion) >= 0 Then
            nombre = nombre.Substring(0, intPosicion)
        End If

        Return nombre

    End Function

    Public Sub AbrirPropiedadesFichero()

        ' Needs a current row with a non-empty ID. The dialog receives the whole property table
        ' together with that row's ID.
        If Me.Grid.Row <> -1 AndAlso Len(Me.Grid.GetValue("IDDocumento") & String.Empty) <> 0 Then
            Dim frmProp As New FrmPropiedadesFichero
            frmProp.dtpropiedadesfichero = dtPropiedadesFicheros
            frmProp.NumDocumento = Grid.GetValue("IdDocumento")
            frmProp.ShowDialog()
            ' Modal forms are not disposed when closed, so the form is disposed explicitly.
            frmProp.Dispose()
        End If

    End Sub

    Private Sub Grid_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        Try

            Dim strKeyCol As String
            With Me.Grid
                ' Only clicks on a cell or a group row are handled; clicks on headers and empty
                ' space fall through.
                Select Case .HitTest
                    Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.GroupRow
                        Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                        If Not IsNothing(col) Then
                            strKeyCol = col.Key
                            If strKeyCol = "PropAux" Then
                                AbrirPropiedadesFichero()
                            ElseIf strKeyCol = "BtnVer" Then
                                If Length(Grid.GetValue("Fichero")) > 0 Then
                                    Dim strFichero As String
                                    strFichero = Grid.GetValue("Fichero")
                                    ' The path can be stale if the file was moved or deleted after
                                    ' the scan, so it is checked on disk before opening.
                                    If ExisteFichero(strFichero) Then
                                        AbrirDocumento(strFichero)
                                    Else
                                        ExpertisApp.GenerateMessage("No existe '|'.", _
                                                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                                                                    strFichero)
                                    End If
                                End If
                            End If
                        End If
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellValueChanged

        ' Mirrors the Selectable check column into the Marca text column of the current row.
        Select Case e.Column.Key
            Case "Selectable"
                If Grid.GetValue("Selectable") = True Then
                    Grid.SetValue("Marca", "True")
                Else
                    Grid.SetValue("Marca", "False")
                End If
        End Select

    End Sub

    Private Sub Grid_ColumnHeaderClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnHeaderClick
        Dim Fila As DataRow
        Dim drF() As DataRow


        Select Case e.Column.Key
            Case "Selectable"
                ' The header click toggles selection: if not every row is marked, all rows are
                ' marked; if all are marked, all are cleared. With five rows and three marked, the
                ' click marks all five.
                drF = dtFicheros.Select("Marca='True'")
                If drF.Length <> Grid.RowCount Then
                    For Each Fila In Me.dtFicheros.Rows
                        Fila.Item("Marca") = True
                    Next
                Else
                    For Each Fila In Me.dtFicheros.Rows
                        Fila.Item("Marca") = False
                    Next
                End If
        End Select

    End Sub

    Private Sub Grid_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellEdited

        Dim Fila As DataRow
        Dim drF() As DataRow
        Select Case e.Column.Key
            Case "IDTipoDocumento"

                ' The file's old property rows are removed before properties are rebuilt for the
                ' new type, so no properties from the previous type remain.
                drF = dtPropiedadesFicheros.Select("IdDocumento='" & Grid.GetValue("IdDocumento") & "'")

                For Each Fila In drF
                    dtPropiedadesFicheros.Rows.Remove(Fila)
                Next
                dtPropiedadesFicheros.AcceptChanges()

                If Length(Grid.GetValue("IDTipoDocumento")) > 0 Then
                    CrearPropiedades(Grid.GetValue("IdDocumento"), Grid.GetValue("IDTipoDocumento"))
                Else
                    Grid.SetValue("DescTipoDocumento", String.Empty)
                End If

                ' Existe is recomputed from whichever of type and document number are present,
                ' passing an empty string for the one that is missing.
                If Length(Grid.GetValue("IDTipoDocumento")) > 0 AndAlso Length(Grid.GetValue("NDocumento")) > 0 Then
                    Grid.SetValue("Existe", ExisteDocumentoenGD(Grid.GetValue("NDocumento"), Grid.GetValue("IDTipoDocumento")))
                ElseIf Length(Grid.GetValue("IDTipoDocumento")) > 0 Then
                    Grid.SetValue("Existe", ExisteDocumentoenGD("", Grid.GetValue("IDTipoDocumento")))
                Else
                    Grid.SetValue("Existe", ExisteDocumentoenGD(Grid.GetValue("NDocumento"), ""))
                End If

                dtPropiedadesFicheros.AcceptChanges()

        End Select

    End Sub

    Private Sub BDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDir.Click
        Dim ofdNewFolder As New System.Windows.Forms.FolderBrowserDialog

        ' The dialog starts at the root of C:. The chosen folder only fills txtDir and does not
        ' start a scan.
        ofdNewFolder.SelectedPath = "C:\"


        If ofdNewFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDir.Text = ofdNewFolder.SelectedPath
        End If
    End Sub


End Class
