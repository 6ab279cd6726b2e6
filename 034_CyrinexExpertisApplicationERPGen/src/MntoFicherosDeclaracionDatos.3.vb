' Option Compare Text makes every string comparison here case-insensitive, including the command
' keys and control names checked below. This partial class part sets up a data-declaration form
' from its parameter object: LoadParams stores it in MStDataForm, and ConfigForm, CheckExistsData,
' FormatNumbers, LoadFormActions and AbrirFicheroInfo all dereference MStDataForm, so they depend
' on LoadParams having returned True first. Control walks over the tab pages either disable
' numeric fields in view mode or rescale the values they show, guarded by the shared
' BlnAplicarFormat flag. The actions menu is built from the model's program list, and the model's
' stored information file can be written to disk and opened.
Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Janus.Windows.UI.CommandBars

Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Métodos"

    ''' <summary>
    ''' Carga los parámetros
    ''' </summary>
    Private Function LoadParams() As Boolean
        Dim blnOK As Boolean = False

        ' The result is True only when Params holds a DataFrmDeclaDatos. A non-null Params of any
        ' other type returns False and hides nothing, unlike the Nothing case.
        If Me.Params IsNot Nothing Then
            'Formulario hijo, lo pintamos
            If TypeOf (Me.Params) Is DataFrmDeclaDatos Then
                ' The callers' later reads of MStDataForm depend on this assignment.
                MStDataForm = Me.Params
                Text = MStDataForm.FormTitle
                blnOK = True
            End If
        Else
            ' Without parameters there is nothing to edit, so every command on the first bar and
            ' the whole tab control are hidden.
            Dim cmd As UICommand
            For Each cmd In UiCommandManager1.CommandBars.Item(0).Commands
                cmd.IsVisible = False
            Next
            TbMain.Visible = False
        End If
        Return blnOK
    End Function

    ''' <summary>
    ''' In edit mode OK, Cancel and FrmActions stay visible. In view mode only FrmActions stays.
    ''' Commands are only hidden here, never shown again.
    ''' </summary>
    Private Sub ConfigForm()

        Dim cmd As UICommand
        For Each cmd In UiCommandManager1.CommandBars.Item(0).Commands
            If Not MStDataForm.ModoVisualizar Then
                If cmd.Key <> "OK" AndAlso cmd.Key <> "Cancel" AndAlso cmd.Key <> "FrmActions" Then cmd.IsVisible = False
            Else
                If cmd.Key <> "FrmActions" Then cmd.IsVisible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' The walk reaches NumericTextBox controls at exactly two depths: direct children of a
    ''' FlowLayoutPanel, or children of a Panel or Frame inside one. Numeric boxes placed directly
    ''' on a tab page, or nested deeper, stay enabled.
    ''' </summary>
    Private Sub CheckExistsData()
        If MStDataForm.ModoVisualizar Then
            ' Deshabilitamos todos los campos si es de visualizar
            For Each cpage As Janus.Windows.UI.Tab.UITabPage In TbMain.TabPages
                For Each ctrl As System.Windows.Forms.Control In cpage.Controls
                    If TypeOf (ctrl) Is FlowLayoutPanel Then
                        For Each cpnl As System.Windows.Forms.Control In ctrl.Controls
                            If TypeOf (cpnl) Is Cyrinex.Expertis.Engine.UI.Panel OrElse TypeOf (cpnl) Is Cyrinex.Expertis.Engine.UI.Frame Then
                                For Each cnt As System.Windows.Forms.Control In cpnl.Controls
                                    If TypeOf (cnt) Is NumericTextBox Then
                                        CType(cnt, NumericTextBox).Enabled = False
                                    End If
                                Next
                            Else
                                If TypeOf (cpnl) Is NumericTextBox Then
                                    CType(cpnl, NumericTextBox).Enabled = False
                                End If
                            End If
                        Next
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' OperadorDividir True scales stored integers down for display. False multiplies them back up.
    ''' It uses the same control walk as CheckExistsData.
    ''' </summary>
    Private Sub FormatNumbers(Optional ByVal OperadorDividir As Boolean = True)
        ' The flag makes the scaling apply at most once until something sets it True again. A
        ' second pass would divide the values again.
        If BlnAplicarFormat Then
            For Each cpage As Janus.Windows.UI.Tab.UITabPage In TbMain.TabPages
                For Each ctrl As System.Windows.Forms.Control In cpage.Controls
                    If TypeOf (ctrl) Is FlowLayoutPanel Then
                        For Each cpnl As System.Windows.Forms.Control In ctrl.Controls
                            If TypeOf (cpnl) Is Cyrinex.Expertis.Engine.UI.Panel OrElse TypeOf (cpnl) Is Cyrinex.Expertis.Engine.UI.Frame Then
                                For Each cnt As System.Windows.Forms.Control In cpnl.Controls
                                    'CELDAS NumericTextBox
                                    If TypeOf (cnt) Is NumericTextBox Then
                                        If OperadorDividir Then
                                            ' The Text string is converted implicitly for the
                                            ' arithmetic. For example, "12345" / 100 displays
                                            ' 123.45, and multiplying gives back 12345.
                                            CType(cnt, NumericTextBox).Text = CType(cnt, NumericTextBox).Text / 100
                                        Else
                                            CType(cnt, NumericTextBox).Text = CType(cnt, NumericTextBox).Text * 100
                                        End If

                                        'CELDAS TextBox
                                    ElseIf TypeOf (cnt) Is TextBox Then
                                        ' Only these two named text boxes are scaled. Other
                                        ' TextBox controls keep their text.
                                        If cnt.Name = "txtPorcentajeEst" Then
                                            If OperadorDividir Then
                                                ' For example, 250000 becomes 0.25, and multiplying
                                                ' by 1000000 restores 250000.
                                                CType(cnt, TextBox).Text = CType(Nz(CType(cnt, TextBox).Text, 0), Double) / 1000000
                                            Else
                                                CType(cnt, TextBox).Text = CType(Nz(CType(cnt, TextBox).Text, 0), Double) * 1000000
                                            End If
                                        ElseIf cnt.Name = "txtPorcentajeGi" Then
                                            If OperadorDividir Then
                                                ' For example, 1500 becomes 0.15, and multiplying by
                                                ' 10000 restores 1500.
                                                CType(cnt, TextBox).Text = CType(Nz(CType(cnt, TextBox).Text, 0), Double) / 10000
                                            Else
                                                CType(cnt, TextBox).Text = CType(Nz(CType(cnt, TextBox).Text, 0), Double) * 10000
                                            End If
                                        End If

                                    End If
                                Next
                            Else
                                ' This is the same per-type scaling for controls placed straight
                                ' in the FlowLayoutPanel, without an enclosing Panel or Frame.
                                If TypeOf (cpnl) Is NumericTextBox Then
                                    If OperadorDividir Then
                                        CType(cpnl, NumericTextBox).Text = CType(cpnl, NumericTextBox).Text / 100
                                    Else
                                        CType(cpnl, NumericTextBox).Text = CType(cpnl, NumericTextBox).Text * 100
                                    End If

                                ElseIf TypeOf (cpnl) Is TextBox Then
                                    If cpnl.Name = "txtPorcentajeEst" Then
                                        If OperadorDividir Then
                                            CType(cpnl, TextBox).Text = CType(Nz(CType(cpnl, TextBox).Text, 0), Double) / 1000000
                                        Else
                                            CType(cpnl, TextBox).Text = CType(Nz(CType(cpnl, TextBox).Text, 0), Double) * 1000000
                                        End If

                                    ElseIf cpnl.Name = "txtPorcentajeGi" Then
                                        If OperadorDividir Then
                                            CType(cpnl, TextBox).Text = CType(Nz(CType(cpnl, TextBox).Text, 0), Double) / 10000
                                        Else
                                            CType(cpnl, TextBox).Text = CType(Nz(CType(cpnl, TextBox).Text, 0), Double) * 10000
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Next
        End If

        ' The label styling and the record state below run on every call, even when the flag
        ' skipped the scaling.
        LblInfoMainAnual.Font = New Drawing.Font("Verdana", 12, FontStyle.Bold)
        LblInfoMainAnual.ForeColor = Drawing.Color.Red
        ' Clearing the flag here, after the loop, prevents repeat rescaling on later calls.
        BlnAplicarFormat = False

        ' View mode opens the records read-only. Otherwise they open in Edit state.
        If Me.MStDataForm.ModoVisualizar Then
            RecordsState = RecordsState.Visualizar
        Else
            RecordsState = RecordsState.Edit
        End If
    End Sub

    ''' <summary>
    ''' Carga los parámetros almacenados en tabla de parámetros
    ''' </summary>
    Private Sub LoadFichParametros()
        ' The filter argument and the other two arguments are all Nothing. The result is kept in
        ' DtFichParams for other members of the class.
        DtFichParams = New FicheroParametros().Filter(CType(Nothing, IFilter), Nothing, Nothing)
    End Sub

    Private Sub LoadFormActions()
        'OBTENER LA LISTA DE PROGRAMAS INFORMATICOS SEGUN EL MODELO 
        Me.mProgramasModelo = ExpertisApp.ExecuteTask(Of String, List(Of DataFicherosModeloInfo))(AddressOf FicherosModeloInfo.GetProgramasModelo, Me.MStDataForm.DataFich.IDModelo)
        ' When the program list is Nothing, nothing is added to the menu, including the separator
        ' and the OpenInfo entry.
        If mProgramasModelo IsNot Nothing Then
            For Each programaPerteneceModelo As DataFicherosModeloInfo In mProgramasModelo
                ' A fresh GUID replaces each item's ID so that every command key added under
                ' FrmActions is distinct. The text shown is the translated Descripcion, or
                ' AliasPrograma when Descripcion is Nothing.
                programaPerteneceModelo.ID = Guid.NewGuid.ToString
                Dim cmdAction As New UICommand(programaPerteneceModelo.ID, _
                                                ExpertisApp.Traslate(Nz(programaPerteneceModelo.Descripcion, programaPerteneceModelo.AliasPrograma)))
                ' Action_Click can read the program's data back from Tag, because all dynamic
                ' commands share that one handler.
                cmdAction.Tag = programaPerteneceModelo
                cmdAction.Image = ExpertisApp.GetPicture("view_next.ico", ExpertisApp.DefaultImagePath)
                AddHandler cmdAction.Click, AddressOf Action_Click
                UiCommandManager1.CommandBars.Item(0).Commands("FrmActions").Commands.Add(cmdAction)
            Next

            'FICHERO INFORMACION
            Dim cmdSeparator As New UICommand("Separator1", "")
            ' The separator visually splits the program entries from the information-file entry.
            cmdSeparator.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
            UiCommandManager1.CommandBars.Item(0).Commands("FrmActions").Commands.Add(cmdSeparator)
            ' OpenInfo is also routed to Action_Click, which tells it apart by its fixed key
            ' rather than by a Tag.
            Dim cmdOpenInfo As New UICommand("OpenInfo", "Abrir Fichero Información")
            cmdOpenInfo.Image = ExpertisApp.GetIcon("Folder_View.ico", Nothing).ToBitmap
            AddHandler cmdOpenInfo.Click, AddressOf Action_Click
            UiCommandManager1.CommandBars.Item(0).Commands("FrmActions").Commands.Add(cmdOpenInfo)
        End If
    End Sub

    Private Sub AbrirFicheroInfo()
        ' The file is always written to the same path in the application folder, and any earlier
        ' copy is deleted first. The FicheroInfo bytes come from the first row returned for the
        ' model's IDModelo; with no matching row, Rows(0) raises an exception before anything is
        ' written. Process.Start then opens the .htm file with the system's default handler.
        Dim Path As String = My.Application.Info.DirectoryPath & "\FicheroInfo.htm"
        If IO.File.Exists(Path) Then IO.File.Delete(Path)
        '1- CONSULTAR EL FICHERO
        Dim bArrayFileInfo() As Byte = CType(New FicherosModelo().SelOnPrimaryKey(Me.MStDataForm.DataFich.IDModelo).Rows(0)("FicheroInfo"), Byte())

        'EXTRAER EL FICHERO INFORMACION DE LA BBDD A DISCO DURO
        IO.File.WriteAllBytes(Path, bArrayFileInfo)

        'LANZAR FICHERO INFORMACION
        Process.Start(Path)

    End Sub

#End Region

End Class
