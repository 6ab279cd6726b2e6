Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Reflection
Imports System.IO
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Manejadores de eventos"

    ''' <summary>Confirma la operación planificada indicada y trata la operación generada</summary>
    ''' <param name="NOperacionPlan">Operación planificada a confirmar</param>
    Public Overridable Sub AccionConfirmarPlanificadas(ByVal NOperacionPlan As String, ByVal AbrirFormulario As Boolean, ByVal MensajeOpGenerada As Boolean)
        ' An empty operation number returns silently.
        If Length(NOperacionPlan) = 0 Then Exit Sub

        ' The origin/destination difference is only offered for spreading when the type is not
        ' Produccion, Descarga or Consumo.
        If MDblTotalPendienteReal <> 0 AndAlso Not AdvIDTipoOperacion.SelectedRow Is Nothing _
            AndAlso AdvIDTipoOperacion.SelectedRow!TipoMovimiento <> TipoMovimiento.Produccion _
            AndAlso AdvIDTipoOperacion.SelectedRow!TipoMovimiento <> TipoMovimiento.Descarga _
            AndAlso AdvIDTipoOperacion.SelectedRow!TipoMovimiento <> TipoMovimiento.Consumo Then

            If ExpertisApp.GenerateMessage( _
                        "No coinciden las cantidades Origen y Destino ({0}).{1} ¿Desea que el sistema reparta automáticamente la cantidad pendiente en las mermas.?" _
                        , MessageBoxButtons.YesNo, MessageBoxIcon.Question, ExpertisApp.Traslate("Diferencia: ") & MDblTotalPendienteReal, vbCrLf) = DialogResult.Yes Then

                RepartirMerma()

                ' The spread losses are saved, through the parent form when there is one, before
                ' the confirmation process runs.
                If Not Me.mFormularioPadre Is Nothing Then
                    Me.mFormularioPadre.UpdateData(True)
                Else
                    Me.GuardarDatos()
                End If
            End If

        End If

        Dim lstNOperacion As New List(Of String)
        lstNOperacion.Add(NOperacionPlan)

        Dim oParams As New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Todos, OrigenOperacion.TareaProduccion, lstNOperacion, True, True)

        'Establecer cursor en espera
        Me.Cursor = Cursors.WaitCursor

        'Confirmamos la operación
        Dim oDataEngine As New DataEngine

        Dim oDatalSplit As DataPrcPropuestaOperacionResultLog = oDataEngine.RunProcess(GetType(PrcPropuestaOperacion), oParams)

        'Restaurar cursor
        Me.Cursor = Cursors.Default

        If Not oDatalSplit Is Nothing Then
            If Not oDatalSplit.logPropuesta Is Nothing AndAlso Not oDatalSplit.logPropuesta.Errors Is Nothing AndAlso oDatalSplit.logPropuesta.Errors.Count > 0 Then
                Dim frm As New frmMostrarErrores
                frm.Abrir(oDatalSplit.logPropuesta.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores al confirmar."), False)

                ' Even when errors were shown, an operation that was still created is reported or
                ' opened.
                If Not oDatalSplit.logPropuesta.CreatedElements Is Nothing AndAlso oDatalSplit.logPropuesta.CreatedElements.Count > 0 Then
                    'Si se ha generado alguna operación abrimos el formulario de ella.
                    AbrirOperacionGenerada(oDatalSplit, AbrirFormulario, MensajeOpGenerada)
                End If

            ElseIf Not oDatalSplit.logPropuesta Is Nothing AndAlso Not oDatalSplit.logPropuesta.CreatedElements Is Nothing AndAlso oDatalSplit.logPropuesta.CreatedElements.Count > 0 Then
                'Si se ha generado alguna operación abrimos el formulario de ella.
                AbrirOperacionGenerada(oDatalSplit, AbrirFormulario, MensajeOpGenerada)
            End If
        Else
            ' A Nothing result from the process means nothing was confirmed, so only this message
            ' is shown.
            ExpertisApp.GenerateMessage("Ha ocurrido algún problema al confirmar la Operación. No ha generado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Protected Overridable Sub AbrirOperacionGenerada(ByVal rslt As DataPrcPropuestaOperacionResultLog, ByVal AbrirFormulario As Boolean, ByVal MensajeOpGenerada As Boolean)

        Dim strNOperacion As String
        Dim IdPrograma As String = "BDGOPERCN"
        Dim strMsg As String = ExpertisApp.Traslate("Se ha generado la Operación {0}")

        If AbrirFormulario Then strMsg &= ExpertisApp.Traslate("¿Desea abrir la Operación de Bodega generada?.")

        'Si se ha generado alguna operación abrimos el formulario de ella.
        strNOperacion = rslt.logPropuesta.CreatedElements(0).NElement

        If MensajeOpGenerada AndAlso AbrirFormulario AndAlso ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, strNOperacion) = DialogResult.Yes Then

            ' An already open operations form is closed so that it reopens filtered to the new
            ' operation.
            If ExpertisApp.IsFormOpen(IdPrograma) Then
                ExpertisApp.CloseForm(IdPrograma)
            End If

            'Se pasa un filtro para evitar el crear una búsqueda avanzada
            ExpertisApp.OpenForm(IdPrograma, New FilterItem("NOperacion", FilterOperator.Equal, strNOperacion), Nothing, Nothing)
        Else
            ' This branch also runs when the user answers No, so the refresh happens in that case
            ' too.
            If Not AbrirFormulario AndAlso MensajeOpGenerada Then ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Information, strNOperacion)

            ' Appending String.Empty turns a null operation number into an empty string; a control that
            ' shows no operation (confirmed from a query's row) passes an empty one.
            RaiseEvent RefrescarFormulario(If(CurrentRow Is Nothing, String.Empty, CurrentRow(FieldNOperacion) & String.Empty))
        End If

    End Sub

    Protected Overridable Sub GrdOperacionVinoMaterial_UpdatingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdOperacionVinoMaterial.UpdatingRecord, GrdOperacionMaterial.UpdatingRecord

        ' Late-bound access to sender; the row commit is cancelled when the component article
        ' fails validation, in both grids.
        If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloComponente, CStr(sender.GetValue("IDArticulo"))) Then
            e.Cancel = True
        End If

    End Sub

    Protected Overridable Sub mFormularioPadre_RecordStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mFormularioPadre.RecordStateChanged
        ' The flag is True only while the parent is in the Modified state; any other state clears
        ' it.
        mblnRegistroGuardado = mFormularioPadre.RecordsState = RecordsState.Modified
    End Sub

    Public Overridable Function VerOcultarImputacionesGlobales() As Icon
        ' Each call flips the panel, and the returned icon matches the new state.
        Me.SplitDatosOperacion.Panel2Collapsed = Not Me.SplitDatosOperacion.Panel2Collapsed

        If Me.SplitDatosOperacion.Panel2Collapsed Then
            Return ExpertisApp.GetIcon("window_split_hor.ico", Nothing)
        Else
            Return ExpertisApp.GetIcon("window.ico", Nothing)
        End If
    End Function

#End Region

#Region "Interrelación de controles del formulario"

    ''' <summary>
    ''' Indica si se deben visualizar los grids de imputaciones Globales
    ''' </summary>
    Protected Overridable Sub PredeterminarVisualizacionGlobales(ByVal strVisualizarGlobales As String)

        ' The value comes from the first line of the layout file; text that CBool rejects throws,
        ' and the catch in GetSizeSplits ignores the error.
        If Length(strVisualizarGlobales) > 0 AndAlso CBool(strVisualizarGlobales) Then
            Dim Icono As Icon = VerOcultarImputacionesGlobales()
            RaiseEvent CambiarIconoImputacionesGlobales(Icono)
        End If
    End Sub

#End Region

#Region "Método para salvar el tamaño de los splits"

    Public Overridable Sub GetSizeSplits()
        Try

            If Not mblnSizeConfigured Then
                ' Si no se han configurado los tamaños del splitter, los recuperamos del fichero

                ' --- BEGIN OBTENCIÓN AUTOMÁTICA DE TODOS LOS SPLITTER
                Dim arrFields As List(Of FieldInfo)
                ' Obtenemos todos los campos que existen en esta clase
                arrFields = GetType(BdgCtrlOperacion).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).ToList()
                Dim arrSplitFields As List(Of FieldInfo)
                ' Nos filtramos con los campos que son de tipo SPLITCONTAINER
                arrSplitFields = arrFields.Where(Function(f) Object.ReferenceEquals(f.FieldType, GetType(SplitContainer))).Select(Function(f) f).ToList()
                ' --- END OBTENCIÓN AUTOMÁTICA DE TODOS LOS SPLITTER

                Dim strFormId As String = String.Empty
                Dim strFileName As String
                Dim strFilePath As String

                ' Asignamos la ruta del PRG, si aún no tiene
                If Not mFormularioPadre Is Nothing Then strFormId = mFormularioPadre.ProgramInfo.FullName & "."

                If (Length(mstrRuta) = 0) Then
                    mstrRuta = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cnSPLIT_SIZE_FOLDER)
                End If

                Select Case ClaseOperacion
                    Case BdgClaseOperacion.Planificadas
                        strFileName = cnSPLIT_SIZE_FILENAME_OP_PLAN
                    Case BdgClaseOperacion.Reales
                        strFileName = cnSPLIT_SIZE_FILENAME_OP_REAL
                End Select

                ' The parent program's full name plus "." prefixes the file name, so each program
                ' keeps its own file, such as "Prog.BdgSizeSplitsOpR.txt".
                strFilePath = Path.Combine(mstrRuta, strFormId & strFileName)

                If File.Exists(strFilePath) Then
                    Dim objReader As StreamReader
                    Dim strSplitSizes As String
                    objReader = New StreamReader(strFilePath)

                    Dim arrSplittersSizesLine As String = objReader.ReadLine()
                    PredeterminarVisualizacionGlobales(arrSplittersSizesLine)

                    strSplitSizes = objReader.ReadLine()

                    objReader.Close()

                    ' An empty second line exits before the flag is set, so the file is read again
                    ' on the next call.
                    If Length(strSplitSizes) = 0 Then Exit Sub

                    Dim arrSplitSizes() As String = strSplitSizes.Split(";"c)
                End If
                ' Once set, later calls do nothing until the flag is cleared.
                mblnSizeConfigured = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The file is rewritten on every save: line one holds Panel2Collapsed as "True" or "False",
    ''' and line two holds the name=distance pairs.
    ''' </summary>
    Protected Overridable Sub SaveSizeSplits()
        Dim strFileName As String
        Dim strFilePath As String
        Dim strSplitSizes As String

        Dim strFormId As String = String.Empty

        ' Asignamos la ruta del PRG, si aún no tiene
        If Not Me.mFormularioPadre Is Nothing Then strFormId = Me.mFormularioPadre.ProgramInfo.FullName & "."

        ' Comprobamos si existe el la carpeta.  Si no la creamos.

        If (Length(Me.mstrRuta) = 0) Then
            Me.mstrRuta = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cnSPLIT_SIZE_FOLDER)
        End If

        If Not Directory.Exists(Me.mstrRuta) Then
            Directory.CreateDirectory(Me.mstrRuta)
        End If

        Select Case ClaseOperacion
            Case BdgClaseOperacion.Planificadas
                strFileName = cnSPLIT_SIZE_FILENAME_OP_PLAN
            Case BdgClaseOperacion.Reales
                strFileName = cnSPLIT_SIZE_FILENAME_OP_REAL
        End Select

        strFilePath = Path.Combine(Me.mstrRuta, strFormId & strFileName)

        ' REALIZAMOS EL VOLCADO
        Dim fs As StreamWriter = File.CreateText(strFilePath)

        Dim strVisualizarGlobales As String = CStr(Me.SplitDatosOperacion.Panel2Collapsed)

        ' --- BEGIN OBTENCIÓN AUTOMÁTICA DE TODOS LOS SPLITTER
        Dim arrFields As List(Of FieldInfo)
        ' Obtenemos todos los campos que existen en esta clase
        arrFields = GetType(BdgCtrlOperacion).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).ToList()
        Dim arrSplitFields As List(Of FieldInfo)
        ' Nos filtramos con los campos que son de tipo SPLITCONTAINER
        arrSplitFields = arrFields.Where(Function(f) Object.ReferenceEquals(f.FieldType, GetType(SplitContainer))).Select(Function(f) f).ToList()
        ' --- END OBTENCIÓN AUTOMÁTICA DE TODOS LOS SPLITTER


        ' Escribimos en el fichero el tamaño de TODOS los splitter encontrados
        If Not arrSplitFields Is Nothing AndAlso arrSplitFields.Count > 0 Then
            Dim iSizeSplit As Integer
            Dim ctlSplit As SplitContainer

            For Each fiTemp As FieldInfo In arrSplitFields

                ctlSplit = fiTemp.GetValue(Me)   ' Obtenemos el SPLITCONTAINER
                iSizeSplit = ctlSplit.SplitterDistance
                ' Each pair is written as name=distance followed by ';', for example
                ' "SplitA=250;SplitB=120;", so splitting the line on ';' leaves an empty last
                ' element.
                strSplitSizes &= fiTemp.Name & "=" & iSizeSplit & (";")
            Next
        End If

        ' OJO, los que añadimos NOMBRE=VALOR deben acabar con PUNTO Y COMA.

        fs.WriteLine(strVisualizarGlobales)

        If Length(strSplitSizes) > 0 Then fs.Write(strSplitSizes)

        fs.Close()
    End Sub

#End Region

#Region "Interrelación de controles del formulario"

#End Region

#Region " Interface de usuario"
    Protected Overridable Sub FraGeneradoDesdeAV_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraGeneradoDesdeAV.VisibleChanged
        ' A new bold Font is built from the current one each time visibility changes.
        lblGeneradoDesdeAV.Font = New Font(lblGeneradoDesdeAV.Font, FontStyle.Bold)
    End Sub

#End Region

#Region "Validaciones campos de control"

    Protected Overridable Sub ClbFecha_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFecha.Validating

        ' An empty date cancels validation, so the user cannot leave the field blank.
        If Length(ClbFecha.Value) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Protected Overridable Sub ClbFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFecha.ValueChanged

        'Actualizar la fechacaducidad de las líneas del material al cambiar la fecha de inicio de la operación  
        'desde el formulario padre o la línea de selección, no en el caso de pantallas de consulta
        Dim bEsEdicion As Boolean = False

        If Not mFormularioPadre Is Nothing Then
            ' In the parent form, only the Insert and Modification states count as editing;
            ' without a parent form, a current row is enough.
            If mFormularioPadre.RecordsState = RecordsState.Insert OrElse mFormularioPadre.RecordsState = RecordsState.Modification Then bEsEdicion = True
        ElseIf Not mCurrentRow Is Nothing Then
            ' Este es el caso del bascula, que la parte derecha de enfrente puede tener los datos
            bEsEdicion = True
        End If

        ' The date returned by CambioFecha replaces the one just entered.
        If bEsEdicion Then ClbFecha.Value = ExpertisApp.ExecuteTask(Of DateTime, DateTime)(AddressOf BdgGeneral.CambioFecha, CDate(ClbFecha.Value))

    End Sub

#End Region
End Class
