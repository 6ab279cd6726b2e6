' Runs a bank reconciliation form and loads bank statement files into it. On load it sets up the
' commands, the enum-backed combos and the form and grid actions, then reads the CSB43 folders and
' tolerance days from parameters. Finally it applies any incoming bank and account parameters by
' calling the account-validation and tab-change handlers directly. Loading a statement checks the
' folders and bank, then CrearDtFichero lets the user pick a file and reads its non-blank lines
' into a table. The file is moved to a dated name in the destination folder, then the table goes
' to CSB43Cabecera.TratarFichero and the form refreshes.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Financiero
Imports Janus.Windows.UI.Dock

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' F5 reuses the refresh button handler. F6 only resets the filter controls and does not
    ''' requery, so the user must refresh afterwards.
    ''' </summary>
    Private Sub MntoConciliacionBancaria_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            cmdRefresh_Click(cmdRefresh, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            LoadInitFilterCriteria()
        End If
    End Sub

    ''' <summary>
    ''' Processed state is reset to SinFiltro here, while LoadEnums starts the form on Pendientes. A
    ''' reset therefore widens the filter compared with the initial load.
    ''' </summary>
    Private Sub LoadInitFilterCriteria()
        cboProcesados.Value = enumProcesados.SinFiltro
        cboConciliados.Value = enumBoolean.SinFiltro

        nbxImporteDesde.Value = 0
        nbxImporteHasta.Value = 0

        txtDescripcion.Text = String.Empty
        cbxFechaDesdeOp.Value = DBNull.Value
        cbxFechaHastaOp.Value = DBNull.Value

        cbxFechaDesdeValor.Value = DBNull.Value
        cbxFechaHastaValor.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' The order matters: combos and parameters must be ready before LoadInitialData fires the
    ''' account and tab handlers. The DesignMode exit keeps this data access out of the designer.
    ''' </summary>
    Private Sub MntoConciliacionBancaria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub

        SettingForm()
        LoadEnums()
        LoadFormActions()
        LoadGridActions()
        LoadERPData()

        SplitContainer1.Panel2Collapsed = True

        LoadInitialData()
    End Sub

    Private Sub SettingForm()
        UiCommandManager1.Commands("ExecuteQuery").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("ClearFilter").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False

        ' Indexes Groups(0), so the movements grid layout must define at least one group or this
        ' line throws.
        GridMovimientos.RootTable.Groups(0).GroupPrefix = ""
    End Sub

    Private Sub LoadEnums()
        ' The remittance-type view is kept in mTiposRemesas for later use, not bound here.
        mTiposRemesas = Engine.UI.EnumData.EnumView("enumTipoRemesa")

        ' Fills the CodigoSaldo column's value list so stored codes display as their enum text.
        Engine.UI.EnumData.PopulateValueList("enumCodigoSaldo", GridMovimientos.Columns.Item("CodigoSaldo"))

        cboProcesados.DataSource = Engine.UI.EnumData.EnumView("enumProcesados")
        cboProcesados.Value = enumProcesados.Pendientes
        cboConciliados.DataSource = EnumData.EnumView("enumBoolean")
        cboConciliados.Value = enumBoolean.SinFiltro


    End Sub

    Private Sub LoadFormActions()
        ' Actions are registered under the cn constants, which act as their keys and captions in
        ' FormActions.
        Me.FormActions.Add(cnCARGAR_FICHERO_EXTRACTO_BANCARIO, New Engine.UI.ActionProcedure(AddressOf Me.AccionCargarFicheroExtractoBancario))
        Me.FormActions.Add(cnCONCILIACION_AUTOMATICA, New ActionProcedure(AddressOf AccionConciliacionAutomatica))

        AddSeparator()

        Me.FormActions.Add(cnBORRAR_LINEAS, New ActionProcedure(AddressOf AccionBorrarLineas))


    End Sub

    ''' <summary>
    ''' Each grid gets its own context actions, with separators splitting viewing from posting and
    ''' unposting.
    ''' </summary>
    Private Sub LoadGridActions()
        ' Grid Cobros
        GridCobros.Actions.Add("Ver Cobro", New ActionProcedure(AddressOf AccionAbrirCobro), ExpertisApp.GetIcon("xCobros.ico"))
        GridCobros.AddSeparator()
        GridCobros.Actions.Add("Contabilizar Cobro", New Engine.UI.ActionProcedure(AddressOf AccionContabilizarCobro), ExpertisApp.GetIcon("Add.ico"))
        GridCobros.Actions.Add("Descontabilizar Cobro", New Engine.UI.ActionProcedure(AddressOf AccionDescontabilizarCobro), ExpertisApp.GetIcon("Delete.ico"))

        ' Grid Pagos
        GridPagos.Actions.Add("Ver Pago", New ActionProcedure(AddressOf AccionAbrirPago), ExpertisApp.GetIcon("xPagos.ico"))
        GridPagos.AddSeparator()
        GridPagos.Actions.Add("Contabilizar Pago", New Engine.UI.ActionProcedure(AddressOf AccionContabilizarPago), ExpertisApp.GetIcon("Add.ico"))
        GridPagos.Actions.Add("Descontabilizar Pago", New Engine.UI.ActionProcedure(AddressOf AccionDescontabilizarPago), ExpertisApp.GetIcon("Delete.ico"))

        '  Grid Movimientos
        GridMovimientos.Actions.Add("Contabilizar Movimiento", New Engine.UI.ActionProcedure(AddressOf AccionContabilizarMovimiento), ExpertisApp.GetIcon("check.ico"))
        GridMovimientos.Actions.Add("Deshacer Conciliación", New Engine.UI.ActionProcedure(AddressOf AccionDeshacerConciliacion), ExpertisApp.GetIcon("forbidden.ico"))

        GridMovimientos.Actions.Add("Marcar Como Procesado ", New Engine.UI.ActionProcedure(AddressOf AccionMarcarProcesado), ExpertisApp.GetIcon("check.ico"))

        GridApuntesDudosos.Actions.Add("Conciliar", New ActionProcedure(AddressOf AccionConciliarApunte), ExpertisApp.GetIcon("check.ico"))

        GridCobrosRemesas.Actions.Add("Ver Remesa", New ActionProcedure(AddressOf AccionAbrirRemesa), ExpertisApp.GetIcon("xRemesaCobro.ico"))

    End Sub

    Private Sub LoadERPData()
        Dim oParametro = New Parametro
        mPathOrigen = oParametro.CSB43PathFicheroOrigen()
        mPathDestino = oParametro.CSB43PathFicheroDestino()
        ' A folder is only created when its parameter is non-empty, so an unset path does not
        ' break loading. AccionCargarFicheroExtractoBancario refuses to run in that case.
        If Length(mPathOrigen) > 0 AndAlso Not IO.Directory.Exists(mPathOrigen) Then IO.Directory.CreateDirectory(mPathOrigen)
        If Length(mPathDestino) > 0 AndAlso Not IO.Directory.Exists(mPathDestino) Then IO.Directory.CreateDirectory(mPathDestino)
        ' The tolerance starts from the parameter but stays editable on the form.
        Me.dudDiasTolerancia.Value = oParametro.CSB43DiasTolerancia

    End Sub

    Private Sub LoadInitialData()
        If Me.Params IsNot Nothing Then
            Me.AdvIDBanco.Value = Me.Params("IDBanco")
            ' The account key is built as IDBanco.IDOficina.DigitoControl.Cuenta. The result
            ' always has at least its three dots, so the AdvIDBanco length is what actually
            ' decides the check below.
            Me.cboCuentaBancaria.Value = Me.Params("IDBanco") & "." & _
                                            Me.Params("IDOficina") & "." & _
                                            Me.Params("DigitoControl") & "." & _
                                            Me.Params("Cuenta")
            mIDCSB43 = Nz(Me.Params("IDCSB43"), -1)
            If Length(Me.AdvIDBanco.Value) > 0 AndAlso _
                Length(Me.cboCuentaBancaria.Value) > 0 Then
                ' The handlers are called with Nothing event args to replay what a user selection
                ' would trigger.
                cboCuentaBancaria_Validated(cboCuentaBancaria, Nothing)
                TabProcesados_SelectedTabChanged(TabProcesados, Nothing)
            End If
        End If
    End Sub

#Region " Cargar Fichero/ Conciliacion Automatica "

    Private Sub AccionCargarFicheroExtractoBancario()
        ' Both folders are checked before the bank because CrearDtFichero needs the origin for the
        ' dialog and the destination for the move.
        If Length(mPathDestino) = 0 OrElse Length(mPathOrigen) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar las Rutas de Origen y Destino de los Ficheros CSB43.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
        If Length(AdvIDBanco.Value) > 0 Then
            Me.FraUbicacionFicheros.Visible = True
            ' Returns Nothing when reading fails or header validation rejects the file, and an
            ' empty table when the dialog is cancelled. Either way nothing is processed.
            Dim dt As DataTable = CrearDtFichero(AdvIDBanco.Value)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf CSB43Cabecera.TratarFichero, dt)
                ExpertisApp.GenerateMessage("Fichero Cargado.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                ' The flag is raised only for the duration of this refresh, so the refresh handler
                ' can tell it follows a file load.
                mblnCargandoFichero = True
                cmdRefresh_Click(cmdRefresh, Nothing)
                mblnCargandoFichero = False
            Else
                Exit Sub
            End If
        Else
            ExpertisApp.GenerateMessage("Para cargar el Fichero debe seleccionar un Banco.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            AdvIDBanco.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Only sizes the initial buffer; the first LineInput replaces it.
    ''' </summary>
    Private Const mcnLineasFormatoCSB43 As Integer = 80
    ''' <summary>
    ''' Builds a table of Linea and NumLinea, where NumLinea counts only non-blank lines starting at
    ''' 1. After closing the file it moves it to the destination.
    ''' </summary>
    Private Function CrearDtFichero(ByVal IDBanco As String) As DataTable

        Dim filenumber As Integer
        Dim blnLeido As Boolean
        Try
            Dim dtCSB43 As New DataTable
            dtCSB43.Columns.Add("Linea", GetType(String))
            dtCSB43.Columns.Add("NumLinea", GetType(Integer))

            OpenFileDialog1.InitialDirectory = mPathOrigen

            Dim dResultado As DialogResult = OpenFileDialog1.ShowDialog()
            If dResultado = Windows.Forms.DialogResult.OK Then
                Dim nombreArchivo As String = OpenFileDialog1.FileName
                If Not nombreArchivo = String.Empty Then
                    Dim pos1, pos2 As Integer
                    Dim path As String
                    Dim fileName As String
                    pos1 = 1
                    pos2 = InStr(pos1, nombreArchivo, "\")

                    Do While pos2 <> 0
                        pos1 = pos2 + 1
                        pos2 = InStr(pos1, nombreArchivo, "\")
                    Loop
                    path = Strings.Left(nombreArchivo, pos1 - 2)
                    ' Dir with the Directory attribute returns an empty string when the folder is
                    ' not found, which sends control to the error message.
                    fileName = Dir(path, FileAttribute.Directory)

                    If Not fileName = String.Empty Then
                        mPathFicheroOrigen = nombreArchivo
                        txtPathOrigen.Text = mPathFicheroOrigen
                        filenumber = FreeFile()
                        ' The file is opened in Binary mode, so LineInput may leave CR or LF
                        ' characters; the two Replace calls strip them.
                        FileOpen(filenumber, nombreArchivo, OpenMode.Binary, OpenAccess.Read)
                        Dim LineCount As Integer = 1
                        Dim TextLine As String = New String(" "c, mcnLineasFormatoCSB43)
                        Do While Not EOF(filenumber)
                            TextLine = LineInput(filenumber)
                            TextLine = Replace(TextLine, vbCr, String.Empty) 'se le eliminan caracteres del final de la cadena
                            TextLine = Replace(TextLine, vbLf, String.Empty)
                            ' Blank lines are dropped and take no line number.
                            If Length(TextLine) > 0 Then
                                ' Lines starting with 11 are padded to 81 characters and then have
                                ' the origin path appended, so the path starts at position 82. An
                                ' 80-character line gets one space.
                                If Strings.Left(TextLine, 2) = "11" Then
                                    Dim tamaniopath As Integer = 81
                                    TextLine &= Space(tamaniopath - (Length(TextLine)))
                                    TextLine &= txtPathOrigen.Text
                                    Dim actfecha As Date
                                    ' actfecha is expected to be filled by the validation and is
                                    ' used for the destination name. On rejection the function
                                    ' returns Nothing, and Finally closes the file without moving
                                    ' it.
                                    If Not ValidarFicheroIntroducido(IDBanco, TextLine, actfecha) Then
                                        Exit Function
                                    End If
                                    ' Takes the file name after the last backslash of the origin
                                    ' path.
                                    Dim varstr As Integer = InStrRev(txtPathOrigen.Text, "\")
                                    Dim nombreficherorigen As String = Mid(txtPathOrigen.Text, varstr + 1, Length(txtPathOrigen.Text) - varstr)
                                    mPathFicheroDestino = mPathDestino
                                    If Strings.Right(mPathFicheroDestino, 1) <> "\" Then
                                        mPathFicheroDestino = mPathFicheroDestino & "\"
                                    End If
                                    ' The file name is joined to the destination folder after
                                    ' ensuring a trailing backslash.
                                    mPathFicheroDestino = mPathFicheroDestino & nombreficherorigen
                                    Dim extension As String = IO.Path.GetExtension(mPathFicheroDestino)
                                    If Length(extension) = 0 Then
                                        mPathFicheroDestino = mPathFicheroDestino & "_" & Format(actfecha, "yyyyMMdd")
                                    Else
                                        ' The date goes before the extension, so ext.txt becomes
                                        ' ext_yyyyMMdd.txt. A name without an extension just gets
                                        ' _yyyyMMdd appended.
                                        mPathFicheroDestino = Strings.Left(mPathFicheroDestino, Length(mPathFicheroDestino) - Length(extension)) & "_" & Format(actfecha, "yyyyMMdd") & extension
                                    End If

                                    ' The textbox holds the target that Finally moves to. With
                                    ' several 11 lines, the last one's date wins.
                                    txtPathDestino.Text = mPathFicheroDestino
                                End If
                                Dim dr As DataRow = dtCSB43.NewRow
                                dr("Linea") = TextLine
                                dr("NumLinea") = LineCount
                                LineCount = LineCount + 1
                                dtCSB43.Rows.Add(dr)
                            End If
                        Loop
                    Else
                        ExpertisApp.GenerateMessage("La ruta | no existe. Debe crear la ruta para generar el fichero.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End If

                End If
            End If
            ' Set only after the loop completes, so a read error leaves it False and the file
            ' stays in place.
            blnLeido = True
            Return dtCSB43
        Catch ex As System.Exception
            ExpertisApp.GenerateMessage(ex.Message, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            ' filenumber is non-zero only if a file was opened. The handle is closed before the
            ' move, which needs the file released.
            If filenumber <> 0 Then
                FileClose(filenumber)
                If blnLeido AndAlso Length(txtPathOrigen.Text) > 0 AndAlso Length(txtPathDestino.Text) > 0 Then
                    Try
                        ' A failed move is only reported; the table is still returned and
                        ' processed.
                        IO.File.Move(txtPathOrigen.Text, txtPathDestino.Text)
                    Catch ex As System.Exception
                        ExpertisApp.GenerateMessage(ex.Message, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                End If
            End If
        End Try
    End Function

#End Region


End Class
End Namespace
