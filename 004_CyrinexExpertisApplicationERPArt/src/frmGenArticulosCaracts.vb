' Builds every combination of the characteristic values enabled for an article's type and family,
' previews the resulting new article codes in a checkable grid, and creates the checked ones as
' copies of the source article. The caller sets the article, description, type and family through
' the write-only properties before the form is shown, because the Load handler reads them. On
' load, LoadData reads the family settings and shows one check list per enabled characteristic,
' then LoadDtFinal builds the grid's table. Regenerate runs GenerarCombinatoria, which fills
' MDtFinal through InsertData, and Accept runs SaveData, which copies each checked row. MDtFinal
' is shared by the grid, the generation and the save, and NtbCaracteristicas carries the count of
' enabled characteristics that drives the generation. Option Compare Text makes string comparisons
' in the file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.GenDoc
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Public Class frmGenArticulosCaracts

    ''' <summary>
    ''' Source article code: the prefix of every generated code, and both the copy source and the
    ''' parent of each new article in SaveData.
    ''' </summary>
    Private MIDArticulo As String
    ''' <summary>
    ''' Source description, used as the prefix of every generated description.
    ''' </summary>
    Private MDescArticulo As String
    ''' <summary>
    ''' Type and family must both be non-empty, or LoadData warns the user and closes the form.
    ''' </summary>
    Private MIDTipo As String
    Private MIDFamilia As String

    ''' <summary>
    ''' Preview table bound to GrdGenArticulos; InsertData adds its rows, SaveData reads the checked
    ''' ones, and it is cleared on each regeneration and by BtnBorrar.
    ''' </summary>
    Private MDtFinal As DataTable
    ''' <summary>
    ''' Family settings for the current type and family; only the first row is ever read.
    ''' </summary>
    Private DtTipoFam As DataTable

    ''' <summary>
    ''' Stored only; the value takes effect when the Load handler runs, so it must be set before the
    ''' form is shown.
    ''' </summary>
    Public WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            MIDArticulo = Value
        End Set
    End Property

    Public WriteOnly Property DescArticulo() As String
        Set(ByVal Value As String)
            MDescArticulo = Value
        End Set
    End Property


    Public WriteOnly Property IDTipo() As String
        Set(ByVal Value As String)
            MIDTipo = Value
        End Set
    End Property

    Public WriteOnly Property IDFamilia() As String
        Set(ByVal Value As String)
            MIDFamilia = Value
        End Set
    End Property


#Region " Inicialización Cargar Datos "

    ''' <summary>
    ''' Validates type and family, loads that family's characteristic flags, and fills the read-only
    ''' header text boxes.
    ''' </summary>
    Private Sub LoadData()
        If Length(MIDTipo) > 0 AndAlso Length(MIDFamilia) > 0 Then
            Dim Fil As New Filter
            With Fil
                .Add("IDTipo", FilterOperator.Equal, MIDTipo)
                .Add("IDFamilia", FilterOperator.Equal, MIDFamilia)
            End With
            Dim BDat As New Familia
            DtTipoFam = BDat.Filter(Fil)
            If Not DtTipoFam Is Nothing AndAlso DtTipoFam.Rows.Count > 0 Then
                ' The check lists are only set up when the family row has at least one of the five
                ' characteristic flags set.
                Dim Rows() As DataRow = DtTipoFam.Select("CaracteristicaArticulo1 = 1 OR CaracteristicaArticulo2 = 1 OR CaracteristicaArticulo3 = 1 OR CaracteristicaArticulo4 = 1 OR CaracteristicaArticulo5 = 1")
                If Rows.Length > 0 Then
                    LoadCaracteristicas()
                End If
            End If
            ' The header boxes are filled whenever type and family are present, even if no
            ' characteristic is enabled.
            TxtArtículo.Text = MIDArticulo
            TxtTipo.Text = MIDTipo
            TxtFamilia.Text = MIDFamilia
        Else
            ExpertisApp.GenerateMessage("No se ha configurado un tipo o una familia para esta Artículo." & _
                                         "| Para asignar y generar artículos características asigne estos datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' For each of the five flags in the family row that is true, shows the matching check list
    ''' with all values of that characteristic and counts it. For example, with flags 1 and 3 set,
    ''' lists 1 and 3 become visible and the count is 2.
    ''' </summary>
    Private Sub LoadCaracteristicas()
        Dim Contador As Integer = 0
        If CBool(DtTipoFam.Rows(0).Item("CaracteristicaArticulo1")) = True Then
            Contador += 1
            CtrlCheckList1.Visible = True
            CtrlCheckList1.DataSource = New CaracteristicaArticulo1().Filter
        End If
        If CBool(DtTipoFam.Rows(0).Item("CaracteristicaArticulo2")) = True Then
            Contador += 1
            CtrlCheckList2.Visible = True
            CtrlCheckList2.DataSource = New CaracteristicaArticulo2().Filter

        End If
        If CBool(DtTipoFam.Rows(0).Item("CaracteristicaArticulo3")) = True Then
            Contador += 1
            CtrlCheckList3.Visible = True
            CtrlCheckList3.DataSource = New CaracteristicaArticulo3().Filter

        End If
        If CBool(DtTipoFam.Rows(0).Item("CaracteristicaArticulo4")) = True Then
            Contador += 1
            CtrlCheckList4.Visible = True
            CtrlCheckList4.DataSource = New CaracteristicaArticulo4().Filter

        End If
        If CBool(DtTipoFam.Rows(0).Item("CaracteristicaArticulo5")) = True Then
            Contador += 1
            CtrlCheckList5.Visible = True
            CtrlCheckList5.DataSource = New CaracteristicaArticulo5().Filter
        End If
        ' GenerarCombinatoria uses this count both as the number of lists that need a selection
        ' and as the nesting depth of its loops.
        NtbCaracteristicas.Value = Contador
    End Sub

#End Region

#Region " Inicialización Grid "

    ''' <summary>
    ''' Creates the preview table with the code, the description and five characteristic ID columns,
    ''' and binds it to the grid with a check column.
    ''' </summary>
    Private Sub LoadDtFinal()
        MDtFinal = New DataTable
        MDtFinal.Columns.Add("IDArticuloFinal", GetType(String))
        MDtFinal.Columns.Add("DescArticuloFinal", GetType(String))
        MDtFinal.Columns.Add("IDCaracteristicaArticulo1", GetType(String))
        MDtFinal.Columns.Add("IDCaracteristicaArticulo2", GetType(String))
        MDtFinal.Columns.Add("IDCaracteristicaArticulo3", GetType(String))
        MDtFinal.Columns.Add("IDCaracteristicaArticulo4", GetType(String))
        MDtFinal.Columns.Add("IDCaracteristicaArticulo5", GetType(String))
        ' The check column added here is the one SaveData filters on with
        ' "Expertis.CheckValue=true".
        GrdGenArticulos.AddCheckColumnToDataSource(MDtFinal)

        GrdGenArticulos.Columns("IDArticuloFinal").MaxLength = 25
        GrdGenArticulos.Columns("DescArticuloFinal").MaxLength = 100
        ' A characteristic ID is at most two characters because SearchID never returns more than
        ' two.
        GrdGenArticulos.Columns("IDCaracteristicaArticulo1").MaxLength = 2
        GrdGenArticulos.Columns("IDCaracteristicaArticulo2").MaxLength = 2
        GrdGenArticulos.Columns("IDCaracteristicaArticulo3").MaxLength = 2
        GrdGenArticulos.Columns("IDCaracteristicaArticulo4").MaxLength = 2
        GrdGenArticulos.Columns("IDCaracteristicaArticulo5").MaxLength = 2
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the preview table from the Cartesian product of the checked values in the lists
    ''' that have a selection.
    ''' </summary>
    Private Sub GenerarCombinatoria()
        GrdGenArticulos.DataSource = Nothing
        MDtFinal.Rows.Clear()
        Dim StrIDArticulo As String = String.Empty
        Dim StrDescArticulo As String = String.Empty
        ' A VB array bound is an upper index, so this has NtbCaracteristicas.Value + 1 slots, and
        ' only the first Value of them are filled.
        Dim Listas(NtbCaracteristicas.Value) As CtrlCheckList

        Dim Contador As Integer = 0
        ' Every control in the panel is cast to CtrlCheckList. Lists with no checked items, hidden
        ' ones included, are skipped, so Listas is packed in panel order. Each list's Tag, not its
        ' position, says which characteristic it holds.
        For Each Control As Control In FlowPnlCaracteristicas.Controls
            If CType(Control, CtrlCheckList).CheckedItems.Count > 0 Then
                Listas(Contador) = CType(Control, CtrlCheckList)
                Contador += 1
            End If
        Next Control
        ' If fewer lists have a selection than there are enabled characteristics, the user is
        ' warned, the now-empty table is rebound, and nothing is generated.
        If Contador < NtbCaracteristicas.Value Then
            ExpertisApp.GenerateMessage("Seleccione al menos un valor en cada característica.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GrdGenArticulos.DataSource = MDtFinal
            Exit Sub
        End If
        ' The nesting depth follows NtbCaracteristicas, and each innermost step builds one code
        ' and description. For article A1, with RO-Rojo and AZ-Azul checked in the first list and
        ' three values checked in the second, InsertData is called 2×3 = 6 times with codes such
        ' as A1_RO_xx.
        For Each Value1 As String In Listas(0).CheckedItems
            Dim Car1Id As String = SearchID(Value1.ToString)
            If NtbCaracteristicas.Value > 1 Then
                For Each Value2 As String In Listas(1).CheckedItems
                    Dim Car2Id As String = SearchID(Value2.ToString)
                    If NtbCaracteristicas.Value > 2 Then
                        For Each Value3 As String In Listas(2).CheckedItems
                            Dim Car3Id As String = SearchID(Value3.ToString)
                            If NtbCaracteristicas.Value > 3 Then
                                For Each Value4 As String In Listas(3).CheckedItems
                                    Dim Car4Id As String = SearchID(Value4.ToString)
                                    If NtbCaracteristicas.Value > 4 Then
                                        For Each Value5 As String In Listas(4).CheckedItems
                                            Dim Car5Id As String = SearchID(Value5.ToString)
                                            StrIDArticulo = MIDArticulo & "_" & Car1Id & "_" & Car2Id & "_" & Car3Id & "_" & Car4Id & "_" & Car5Id
                                            StrDescArticulo = MDescArticulo & "_" & SearchDesc(Car1Id, CInt(Listas(0).Tag), Listas(0).DataSource) & "_" & _
                                                               SearchDesc(Car2Id, CInt(Listas(1).Tag), Listas(1).DataSource) & "_" & _
                                                               SearchDesc(Car3Id, CInt(Listas(2).Tag), Listas(2).DataSource) & "_" & _
                                                               SearchDesc(Car4Id, CInt(Listas(3).Tag), Listas(3).DataSource) & "_" & _
                                                               SearchDesc(Car5Id, CInt(Listas(4).Tag), Listas(4).DataSource)
                                            ' Each list's Tag picks the description column in
                                            ' SearchDesc and the target ID column in InsertData.
                                            InsertData(StrIDArticulo, StrDescArticulo, CInt(Listas(0).Tag), Car1Id, CInt(Listas(1).Tag), Car2Id, CInt(Listas(2).Tag), Car3Id, CInt(Listas(3).Tag), Car4Id, CInt(Listas(4).Tag), Car5Id)
                                        Next Value5
                                    Else
                                        StrIDArticulo = MIDArticulo & "_" & Car1Id & "_" & Car2Id & "_" & Car3Id & "_" & Car4Id
                                        StrDescArticulo = MDescArticulo & "_" & SearchDesc(Car1Id, CInt(Listas(0).Tag), Listas(0).DataSource) & "_" & _
                                                           SearchDesc(Car2Id, CInt(Listas(1).Tag), Listas(1).DataSource) & "_" & _
                                                           SearchDesc(Car3Id, CInt(Listas(2).Tag), Listas(2).DataSource) & "_" & _
                                                           SearchDesc(Car4Id, CInt(Listas(3).Tag), Listas(3).DataSource)
                                        ' Unused characteristic slots are passed as -1 and "" so
                                        ' that InsertData skips them.
                                        InsertData(StrIDArticulo, StrDescArticulo, CInt(Listas(0).Tag), Car1Id, CInt(Listas(1).Tag), Car2Id, CInt(Listas(2).Tag), Car3Id, CInt(Listas(3).Tag), Car4Id, -1, "")
                                    End If
                                Next Value4
                            Else
                                StrIDArticulo = MIDArticulo & "_" & Car1Id & "_" & Car2Id & "_" & Car3Id
                                StrDescArticulo = MDescArticulo & "_" & SearchDesc(Car1Id, CInt(Listas(0).Tag), Listas(0).DataSource) & "_" & _
                                                   SearchDesc(Car2Id, CInt(Listas(1).Tag), Listas(1).DataSource) & "_" & _
                                                   SearchDesc(Car3Id, CInt(Listas(2).Tag), Listas(2).DataSource)
                                InsertData(StrIDArticulo, StrDescArticulo, CInt(Listas(0).Tag), Car1Id, CInt(Listas(1).Tag), Car2Id, CInt(Listas(2).Tag), Car3Id, -1, "", -1, "")
                            End If
                        Next Value3
                    Else
                        StrIDArticulo = MIDArticulo & "_" & Car1Id & "_" & Car2Id
                        StrDescArticulo = MDescArticulo & "_" & SearchDesc(Car1Id, CInt(Listas(0).Tag), Listas(0).DataSource) & "_" & _
                                           SearchDesc(Car2Id, CInt(Listas(1).Tag), Listas(1).DataSource)
                        InsertData(StrIDArticulo, StrDescArticulo, CInt(Listas(0).Tag), Car1Id, CInt(Listas(1).Tag), Car2Id, -1, "", -1, "", -1, "")
                    End If
                Next Value2
            Else
                StrIDArticulo = MIDArticulo & "_" & Car1Id
                StrDescArticulo = MDescArticulo & "_" & SearchDesc(Car1Id, CInt(Listas(0).Tag), Listas(0).DataSource)
                InsertData(StrIDArticulo, StrDescArticulo, CInt(Listas(0).Tag), Car1Id, -1, "", -1, "", -1, "", -1, "")
            End If
        Next Value1
        ' The new rows are rebound and all checked by default.
        GrdGenArticulos.DataSource = MDtFinal
        GrdGenArticulos.CheckAllRecords()

        ' Select-all, clear-all and delete are enabled only when at least one combination was
        ' generated.
        BtnMarcar.Enabled = IIf(MDtFinal.Rows.Count > 0, True, False)
        BtnDesMarcar.Enabled = IIf(MDtFinal.Rows.Count > 0, True, False)
        BtnBorrar.Enabled = IIf(MDtFinal.Rows.Count > 0, True, False)
    End Sub

    ''' <summary>
    ''' Adds a preview row only if no article with that code already exists in the Articulo table
    ''' and the code is not already in MDtFinal. Combinations whose codes collide, for example two
    ''' values that reduce to the same ID in SearchID, are therefore dropped without a message.
    ''' </summary>
    Private Sub InsertData(ByVal StrIDArticulo As String, ByVal StrDescArticulo As String, Optional ByVal IDTag1 As Integer = -1, Optional ByVal IDCaracteristica1 As String = "", _
                           Optional ByVal IDTag2 As Integer = -1, Optional ByVal IDCaracteristica2 As String = "", _
                           Optional ByVal IDTag3 As Integer = -1, Optional ByVal IDCaracteristica3 As String = "", _
                           Optional ByVal IDTag4 As Integer = -1, Optional ByVal IDCaracteristica4 As String = "", _
                           Optional ByVal IDTag5 As Integer = -1, Optional ByVal IDCaracteristica5 As String = "")


        Dim DtComprobacionArt As DataTable = New Articulo().SelOnPrimaryKey(StrIDArticulo)
        If DtComprobacionArt Is Nothing OrElse DtComprobacionArt.Rows.Count = 0 Then
            ' no existe
            Dim Rows() As DataRow = MDtFinal.Select("IDArticuloFinal = '" & Replace(StrIDArticulo, "'", "''") & "'")
            If Rows.Length <= 0 Then
                Dim NewRow As DataRow = MDtFinal.NewRow
                NewRow.Item("IDArticuloFinal") = StrIDArticulo
                NewRow.Item("DescArticuloFinal") = StrDescArticulo
                ' Empty IDs are skipped, leaving DBNull in the column, which SaveData's Length
                ' checks also skip. The Tag number becomes the column suffix, so Tag 3 writes
                ' IDCaracteristicaArticulo3.
                If Length(IDCaracteristica1) > 0 Then NewRow.Item("IDCaracteristicaArticulo" & IDTag1) = IDCaracteristica1
                If Length(IDCaracteristica2) > 0 Then NewRow.Item("IDCaracteristicaArticulo" & IDTag2) = IDCaracteristica2
                If Length(IDCaracteristica3) > 0 Then NewRow.Item("IDCaracteristicaArticulo" & IDTag3) = IDCaracteristica3
                If Length(IDCaracteristica4) > 0 Then NewRow.Item("IDCaracteristicaArticulo" & IDTag4) = IDCaracteristica4
                If Length(IDCaracteristica5) > 0 Then NewRow.Item("IDCaracteristicaArticulo" & IDTag5) = IDCaracteristica5
                MDtFinal.Rows.Add(NewRow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the ID in a list's data source, using the level to build both column names. It
    ''' returns the first match's description, or an empty string if there is none. For example,
    ''' level 2 and key AZ filter on "IDCaracteristica2 = 'AZ'" and read DescCaracteristica2.
    ''' </summary>
    Private Function SearchDesc(ByVal IDKey As String, ByVal IntLevel As Integer, ByVal Data As DataTable) As String
        Dim Rows() As DataRow = Data.Select("IDCaracteristica" & IntLevel & " = '" & Replace(IDKey, "'", "''") & "'")
        If Rows.Length > 0 Then
            Return CStr(Rows(0).Item("DescCaracteristica" & IntLevel))
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Takes the first two characters of a checked item's text and removes any hyphens from them.
    ''' "RO-Rojo" gives "RO", and "A-Azul" gives "A-" and then "A". Text shorter than two characters
    ''' gives an empty ID, which InsertData treats as having no value.
    ''' </summary>
    Private Function SearchID(ByVal IDKey As String) As String
        Dim Str As String = IDKey
        If Length(Str) > 1 Then
            Str = Strings.Left(IDKey, 2)
            Str = Strings.Replace(Str, "-", "", 1, 2, CompareMethod.Text)
            Return Str
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Asks which data to copy, then creates one new article per checked preview row.
    ''' </summary>
    Private Sub SaveData()
        ' FrmCopiaArticulo supplies DatosACopiar, and closing it with anything other than OK
        ' generates nothing.
        Dim F As New FrmCopiaArticulo
        F.CopiaCaract = True
        F.Text = "Generar Artículos Nuevos"
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            ' Only rows whose grid check column is true are copied.
            For Each row As DataRow In MDtFinal.Select("Expertis.CheckValue=true")
                Dim datosArtCopia As New Articulo.DatosArtCopia
                datosArtCopia.IDArticulo = MIDArticulo
                datosArtCopia.DescArticulo = CStr(row.Item("DescArticuloFinal"))
                datosArtCopia.InfoCopiar = F.DatosACopiar
                datosArtCopia.IDArticuloNew = CStr(row.Item("IDArticuloFinal"))
                datosArtCopia.IDArticuloPadre = MIDArticulo
                If Length(row.Item("IDCaracteristicaArticulo1")) > 0 Then datosArtCopia.IDCaracteristicaArticulo1 = CStr(row.Item("IDCaracteristicaArticulo1"))
                If Length(row.Item("IDCaracteristicaArticulo2")) > 0 Then datosArtCopia.IDCaracteristicaArticulo2 = CStr(row.Item("IDCaracteristicaArticulo2"))
                If Length(row.Item("IDCaracteristicaArticulo3")) > 0 Then datosArtCopia.IDCaracteristicaArticulo3 = CStr(row.Item("IDCaracteristicaArticulo3"))
                If Length(row.Item("IDCaracteristicaArticulo4")) > 0 Then datosArtCopia.IDCaracteristicaArticulo4 = CStr(row.Item("IDCaracteristicaArticulo4"))
                If Length(row.Item("IDCaracteristicaArticulo5")) > 0 Then datosArtCopia.IDCaracteristicaArticulo5 = CStr(row.Item("IDCaracteristicaArticulo5"))

                ' Each row is copied through its own ExecuteTask call to Articulo.CopiaArticulo,
                ' with the source article and the row's non-empty characteristic IDs.
                ExpertisApp.ExecuteTask(Of Articulo.DatosArtCopia, String)(AddressOf Articulo.CopiaArticulo, datosArtCopia)
            Next
            Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Se han generado los artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#Region " Botones del Frame "

    ''' <summary>
    ''' The DesignMode guard keeps the designer from running the data loading. LoadData runs before
    ''' LoadDtFinal.
    ''' </summary>
    Private Sub frmGenArticulosCaracts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadData()
            LoadDtFinal()
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' CheckedRecordsCount is read from the grid, so at least one row must be checked before
        ' the confirmation is shown.
        If GrdGenArticulos.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea generar los artículos seleccionados?", MessageBoxButtons.YesNo, _
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                SaveData()
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado artículos para generar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

#End Region

    Private Sub BtnRegenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRegenerar.Click
        ' Each run discards the previous preview and any check marks in it.
        GenerarCombinatoria()
    End Sub

    Private Sub BtnMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMarcar.Click
        GrdGenArticulos.CheckAllRecords()
    End Sub

    Private Sub BtnDesMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesMarcar.Click
        GrdGenArticulos.UnCheckAllRecords()
    End Sub

    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        ' Clears the preview and disables the buttons that need rows; the grid stays unbound until
        ' the next regeneration.
        GrdGenArticulos.DataSource = Nothing
        MDtFinal.Rows.Clear()
        BtnBorrar.Enabled = False
        BtnMarcar.Enabled = False
        BtnDesMarcar.Enabled = False
    End Sub
End Class
