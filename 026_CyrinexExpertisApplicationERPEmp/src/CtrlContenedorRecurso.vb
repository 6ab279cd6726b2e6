' Shows the materials stored in one container resource as clickable thumbnails and, for the chosen
' material, a scheduler of its booked activities on a filter date. On Load the scheduler is
' configured, all resource activities for the date are cached in one table, and then one picture
' box is built per material. Clicking a thumbnail enlarges it, filters the cached table to that
' material and shows the scheduler panel, while clicking it again hides the panel. The add, modify
' and delete commands open dialogs or delete records, then reload the cache and re-filter it.
' FechaFiltro and Recurso must be set before Load because only the Load steps read them.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.CRM

Public Class CtrlContenedorRecurso

    ''' <summary>
    ''' Read only by LoadSchdRecursosOptions and LoadActividadesRecurso, so a value set after Load
    ''' does not change the scheduler.
    ''' </summary>
    Public WriteOnly Property FechaFiltro() As Date
        Set(ByVal value As Date)
            MFechaFiltro = value
        End Set
    End Property


    ''' <summary>
    ''' True only while an add, modify or delete handler is running, and reset to False when it
    ''' ends.
    ''' </summary>
    Public ReadOnly Property AccionForm() As Boolean
        Get
            Return MAccionForm
        End Get
    End Property

    ''' <summary>
    ''' Container id, matched against the AlmacenContenedor column when materials are loaded.
    ''' </summary>
    Public WriteOnly Property Recurso() As String
        Set(ByVal value As String)
            MIDRecursoMain = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the context-menu popup when exactly one appointment is selected, and read by the
    ''' modify and delete commands.
    ''' </summary>
    Private DrRecurso As DataRowView
    ''' <summary>
    ''' Id of the material selected by a thumbnail click, empty until the first click; collapsing a
    ''' thumbnail does not clear it.
    ''' </summary>
    Private MIDRecurso As String
    ''' <summary>
    ''' Activities of every resource on the filter date, kept in memory so that switching thumbnails
    ''' filters locally instead of querying again.
    ''' </summary>
    Private MDtActRecursos As DataTable
    Private FrmTool As New FrmQuickInfoRecurso
    Private MFechaFiltro As Date
    Private MAccionForm As Boolean
    Private MIDRecursoMain As String

    ''' <summary>
    ''' Skipped in the designer; it loads resources flagged as Material whose AlmacenContenedor is
    ''' the container id.
    ''' </summary>
    Private Sub LoadMateriales()
        If Not Me.DesignMode() Then
            ' Obtener filtro
            Dim Filtro As Filter

            Filtro = New Filter
            Filtro.Add("Material", FilterOperator.Equal, True)
            Filtro.Add("AlmacenContenedor", FilterOperator.Equal, MIDRecursoMain)
            Dim dt As DataTable = New Recurso().Filter(Filtro)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim i As Integer = 0
                For Each DrMaterial As DataRow In dt.Select
                    Dim Foto As New PictureBox
                    Foto.Height = 80
                    Foto.Width = 80
                    ' Names run PicMat0, PicMat1 and so on, in the order of the returned rows.
                    Foto.Name = "PicMat" & i.ToString

                    Foto.SizeMode = PictureBoxSizeMode.StretchImage
                    Foto.BorderStyle = BorderStyle.FixedSingle
                    ' The Tag carries the id and description that ClickMat reads back.
                    Dim Datos As New Hashtable()
                    Datos.Add("IDRecurso", DrMaterial.Item("IDRecurso"))
                    Datos.Add("DescRecurso", DrMaterial.Item("DescRecurso"))
                    Foto.Tag = Datos


                    Dim Entidad As New EntidadFotoInfo
                    Entidad.Entidad = "Recurso"
                    Entidad.Clave = CStr(DrMaterial.Item("IDRecurso"))

                    ' One photo query per material; only the first returned row is used, and a
                    ' material without photos shows an empty box.
                    Dim MFotos As DataTable = ExpertisApp.ExecuteTask(Of EntidadFotoInfo, DataTable)(AddressOf EntidadFoto.ObtenerFotosEntidad, Entidad)
                    If MFotos Is Nothing OrElse MFotos.Rows.Count = 0 Then
                        Foto.Image = Nothing
                    Else
                        Dim datosImagen As New IO.MemoryStream(CType(MFotos.Rows(0).Item("Foto"), Byte()))
                        Foto.Image = Image.FromStream(datosImagen)
                    End If
                    AddHandler Foto.Click, AddressOf ClickMat

                    FlwMateriales.Controls.Add(Foto)
                    i += 1
                Next
                ' The scheduler stays hidden until a thumbnail is chosen; with no materials the
                ' panel state is left as designed.
                SplContenedor.Panel2Collapsed = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Toggles a thumbnail: FixedSingle at 80 px marks unselected, Fixed3D at 120 px marks
    ''' selected, so at most one box is selected and the loop stops at the first enlarged one.
    ''' </summary>
    Private Sub ClickMat(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Foto As PictureBox = CType(sender, PictureBox)

        If Foto.BorderStyle = BorderStyle.FixedSingle Then
            ' Layout is suspended so that shrinking the old box and growing the new one reflow the
            ' panel once.
            FlwMateriales.SuspendLayout()
            For Each Item As PictureBox In FlwMateriales.Controls
                If Item.BorderStyle = BorderStyle.Fixed3D Then
                    Item.BorderStyle = BorderStyle.FixedSingle
                    Item.Width = 80
                    Item.Height = 80
                    Exit For
                End If
            Next

            Foto.BorderStyle = BorderStyle.Fixed3D
            Foto.Width = 120
            Foto.Height = 120

            FlwMateriales.ResumeLayout()

            FrmSchdRecursos.Text = "Horas Reservadas Recurso: " & CType(Foto.Tag, Hashtable).Item("DescRecurso")

            MIDRecurso = CType(Foto.Tag, Hashtable).Item("IDRecurso")
            ' Reuses the cached activities rather than reloading them.
            FiltrarActividadesRecursos(MIDRecurso)

            SplContenedor.Panel2Collapsed = False

        ElseIf Foto.BorderStyle = BorderStyle.Fixed3D Then
            Foto.BorderStyle = BorderStyle.FixedSingle
            Foto.Width = 80
            Foto.Height = 80
            SplContenedor.Panel2Collapsed = True
        End If

    End Sub

    ''' <summary>
    ''' Binds the scheduler to the columns of the vFrmCalendarioRecurso view.
    ''' </summary>
    Private Sub LoadSchdRecursosOptions()
        SchdRecursos.Date = MFechaFiltro
        SchdRecursos.StartTimeMember = "FechaCalendario"
        SchdRecursos.EndTimeMember = "FechaCalendarioFin"
        SchdRecursos.TextMember = "TextMember"
        SchdRecursos.DescriptionMember = "Texto"
    End Sub

    Private Sub LoadActividadesRecurso()
        Dim Filtro2 As New Filter
        Filtro2.Add(New DateFilterItem("Fecha", MFechaFiltro))
        ' Replaces the whole cache, which is why each command calls this before re-filtering.
        MDtActRecursos = CType(New DataEngine().Filter("vFrmCalendarioRecurso", Filtro2), DataTable)
    End Sub

    ''' <summary>
    ''' Clones the schema and copies the matching rows; single quotes are doubled so that an id such
    ''' as A'B becomes 'A''B' in the Select expression.
    ''' </summary>
    Private Sub FiltrarActividadesRecursos(Optional ByVal IDRecurso As String = "")
        Dim MDtAct As DataTable = MDtActRecursos.Clone
        For Each DrAct As DataRow In MDtActRecursos.Select("IDRecurso = '" & Replace(IDRecurso, "'", "''") & "'")
            MDtAct.Rows.Add(DrAct.ItemArray)
        Next
        ' Marks the copied rows as Unchanged before they are bound.
        MDtAct.AcceptChanges()
        SchdRecursos.DataSource = MDtAct
        SchdRecursos.Refresh()
    End Sub

    ''' <summary>
    ''' Activities must be cached before any thumbnail exists, because ClickMat filters
    ''' MDtActRecursos.
    ''' </summary>
    Private Sub CtrlContenedorRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSchdRecursosOptions()
        LoadActividadesRecurso()
        LoadMateriales()
    End Sub

    ''' <summary>
    ''' With no material selected all three commands are disabled; otherwise modify and delete are
    ''' enabled only for a single selected appointment whose row has an IDRecurso.
    ''' </summary>
    Private Sub CTxtCalendario_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CTxtCalendario.Popup
        If [Global].Length(MIDRecurso) > 0 Then
            If SchdRecursos.SelectedAppointments.Count = 1 Then
                DrRecurso = CType(SchdRecursos.SelectedAppointments(0).DataRow, DataRowView)
                If [Global].Length(DrRecurso.Row.Item("IDRecurso")) > 0 Then
                    CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
                    CmdEliminarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Else
                    CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
                    CmdEliminarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
                End If
            Else
                CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
                CmdEliminarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        Else
            CmdAltaRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            CmdEliminarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected material; the start of the selected days presets both the date and the hour
    ''' of the dialog.
    ''' </summary>
    Private Sub CmdAltaRecurso_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdAltaRecurso.Click
        If [Global].Length(MIDRecurso) > 0 Then
            MAccionForm = True
            Dim FrmAlta As New frmAltaRecurso
            FrmAlta.Modo = CIGestionRecursos.EnumModo.Alta
            FrmAlta.Recurso = MIDRecurso
            If [Global].Length(SchdRecursos.SelectedDays.Start) > 0 AndAlso SchdRecursos.SelectedDays.Start <> Nothing Then
                FrmAlta.Fecha = SchdRecursos.SelectedDays.Start
                FrmAlta.Hora = SchdRecursos.SelectedDays.Start
            End If
            If FrmAlta.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LoadActividadesRecurso()
                FiltrarActividadesRecursos(MIDRecurso)
            End If

            MAccionForm = False
        Else
            ExpertisApp.GenerateMessage("Antes de poder dar de Alta debe filtrar por Recurso la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub CmdModificarRecurso_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdModificarRecurso.Click
        If Not DrRecurso.Row Is Nothing Then
            MAccionForm = True
            Dim FrmModif As New frmAltaRecurso
            FrmModif.Modo = CIGestionRecursos.EnumModo.Modif
            FrmModif.DatosRecurso = DrRecurso.Row
            ' The cache is rebuilt only when the dialog returns OK.
            If FrmModif.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LoadActividadesRecurso()
                FiltrarActividadesRecursos(MIDRecurso)
            End If

            MAccionForm = False
        End If
    End Sub

    Private Sub CmdEliminarRecurso_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdEliminarRecurso.Click
        If Not DrRecurso.Row Is Nothing Then
            MAccionForm = True
            ' Deletes the resource-activity record by IDActividadRecurso first and then the
            ' activity by IDActividad, but only after the user answers Yes.
            If ExpertisApp.GenerateMessage("¿Desea borrar la solicitud seleccionada?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim BO As New EmpresaRecursoActividad
                Dim BOact As New EmpresaActividad
                Dim DT As DataTable = BO.SelOnPrimaryKey(DrRecurso.Row.Item("IDActividadRecurso"))
                Dim DTact As DataTable = BOact.SelOnPrimaryKey(DrRecurso.Row.Item("IDActividad"))
                BO.Delete(DT)
                BOact.Delete(DTact)

                LoadActividadesRecurso()
                FiltrarActividadesRecursos(MIDRecurso)
            End If
            ' Reset whether or not the deletion was confirmed.
            MAccionForm = False
        End If
    End Sub

    ''' <summary>
    ''' Two modes, for adding and for modifying.
    ''' </summary>
    Public Enum EnumModo
        Alta
        Modif
    End Enum
End Class
