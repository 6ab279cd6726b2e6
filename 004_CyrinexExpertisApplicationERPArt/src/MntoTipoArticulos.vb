' Maintains article types and their family grid. On load, outside the designer, it reads the
' company parameters once into fields and then uses them to bind sources, add a toolbar action and
' hide controls and columns. On each navigation it paints the colour box, reloads the type's image
' through the shared Data object and syncs the warehouse checkbox. Before a modified record saves,
' it fills missing valuation fields and offers to push changed criteria to every article of the
' type. Option Compare Text makes string comparisons here case-insensitive, including the Select
' Case on column keys.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoTipoArticulos

    ''' <summary>
    ''' Single image settings object reused across navigations; its MPoint is refreshed by
    ''' Activated, FraDatos MouseMove and Resize, and NavigatedImage before being handed to
    ''' CtrlImage1.
    ''' </summary>
    Protected Data As New DatosConfigFotoInfo
    ''' <summary>
    ''' The param fields below are filled only by LoadERPData, so they must be loaded before any
    ''' other Load step reads them.
    ''' </summary>
    Protected paramContabilidad As Boolean
    Protected paramExpertisSAAS As Boolean
    Protected paramGestionBodega As Boolean
    ''' <summary>
    ''' Default written into RecalcularValoracion when a modified record leaves it empty.
    ''' </summary>
    Protected paramRecalcularValoracion As Integer
    Protected Const CN_PrecintasKey As String = "Precinta"

    ''' <summary>
    ''' Called first in Load because LoadToolbarActions, LoadFormSettings, LoadBodegaConfig and the
    ''' Navigated and RecordUpdating handlers all read these flags.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim par As New Cyrinex.Expertis.Business.General.Parametro
        Me.paramContabilidad = par.Contabilidad
        Me.paramExpertisSAAS = par.ExpertisSAAS
        Me.paramGestionBodega = par.GestionBodegas
        Me.paramRecalcularValoracion = par.RecalcularValoracion
    End Sub

    Protected Overridable Sub LoadEnums()
        Me.fwiCriterioValoracion.DataSource = New EnumData("enumtaValoracion")
        Me.fwiRecalcularValoracion.DataSource = New EnumData("enumtaValoracionSalidas")
    End Sub

    Protected Overridable Sub LoadDropDowns()
        ' The IDCodigo dropdown lists the rows returned by Filter() called with no arguments.
        Me.jngFamilia.Columns("IDCodigo").DropDown.SetDataBinding(New Cyrinex.Expertis.Business.Negocio.CodificacionCabecera().Filter(), Nothing)
    End Sub

    Protected Overridable Sub LoadToolbarActions()
        ' The accounts listing action exists only with accounting enabled, matching the removal of
        ' the CContables column in LoadFormSettings.
        If Me.paramContabilidad Then
            Me.FormActions.Add("Cuentas Contables del Tipo", AddressOf Me.AccionListadoCContables)
        End If
    End Sub

    Protected Overridable Sub LoadFormSettings()
        If Me.paramExpertisSAAS Then
            Me.fwiFabrica.Visible = False
            Me.fwiUtillaje.Visible = False
            Me.fwiFantasma.Visible = False
            Me.fwiSubproducto.Visible = False
        End If
        If Not Me.paramContabilidad Then
            ' Removing the column also means the CContables case in jngFamilia_Click cannot be
            ' reached.
            Me.jngFamilia.Columns.Remove("CContables")
        End If
    End Sub

    Protected Overridable Sub LoadBodegaConfig()
        ' The checkbox and the four warehouse grid columns follow the same parameter.
        Me.ChkBodega.Visible = Me.paramGestionBodega

        ConfigureGridColumnsBodega(Me.paramGestionBodega)
    End Sub

    Protected Overridable Sub ConfigureGridColumnsBodega(ByVal show As Boolean)
        Me.jngFamilia.Columns(CN_PrecintasKey).Visible = show
        Me.jngFamilia.Columns("PorcMermaMaxima").Visible = show
        Me.jngFamilia.Columns("ConsejoRegulador").Visible = show
        Me.jngFamilia.Columns("SeguimientoPrecinta").Visible = show
    End Sub

    Protected Overridable Sub AbrirCContables()
        ' Does nothing unless a family row with a non-empty IDFamilia is selected; a null
        ' description is passed as an empty string.
        If Length(Me.jngFamilia.GetValue("IDFamilia")) > 0 Then
            Dim frm As New FrmFamiliaCContables
            frm.AbrirCContables(Me.jngFamilia.GetValue("IDFamilia"), Nz(Me.jngFamilia.GetValue("DescFamilia"), String.Empty), fwiIDTipo.Text)
        End If
    End Sub

    Protected Overridable Sub AbrirSubfamilia()
        If Length(jngFamilia.Value("IDFamilia")) > 0 Then
            Dim frm As New frmMntoSubfamilias
            frm.AbrirSubFamilias(fwiIDTipo.Text, jngFamilia.Value("IDFamilia"), jngFamilia.Value("DescFamilia") & String.Empty)
        End If
    End Sub

    Protected Overridable Sub AbrirCaracteristica()
        ' Same guard and arguments as AbrirSubfamilia, but the call goes to frmMntoCaracteristica.
        If Length(jngFamilia.Value("IDFamilia")) > 0 Then
            Dim frm As New frmMntoCaracteristica
            frm.AbrirSubFamilias(fwiIDTipo.Text, jngFamilia.Value("IDFamilia"), jngFamilia.Value("DescFamilia") & String.Empty)
        End If
    End Sub

    Protected Overridable Sub AbrirDescuentos()
        If Length(jngFamilia.Value("IDFamilia")) > 0 Then
            Dim frm As New FrmFamiliaDescuento
            frm.AbrirFamiliaDtos(fwiIDTipo.Text, jngFamilia.Value("IDFamilia"), Nz(jngFamilia.Value("DescFamilia"), String.Empty))
        End If
    End Sub

    Protected Overridable Sub AccionListadoCContables()
        Dim frm As New FrmListadoCContporTipo
        ' Lists accounts for the type of the current record, labelled with the description text
        ' box.
        frm.AbrirListadoContables(Me.CurrentRow("IDTipo"), fwiDescTipo.Text)
    End Sub

    Protected Overridable Sub MntoTipoArticulos_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Records the image control's current position so image repositioning starts from where
        ' the control now sits.
        Data.MPoint = CtrlImage1.Location
    End Sub

    Protected Overridable Sub MntoTipoArticulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In the designer the parameter and business reads are skipped.
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadEnums()
            Me.LoadDropDowns()
            Me.LoadToolbarActions()
            Me.LoadFormSettings()

            Me.LoadBodegaConfig()
        End If
    End Sub

    Protected Overridable Sub MntoTipoArticulos_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' Color holds the Win32 integer written by BtnColor_Click, so pure red is stored as 255
        ' (0x00BBGGRR order); an empty value shows white.
        If Length(Me.CurrentRow("Color")) > 0 Then
            Me.TxtColor.BackColor = System.Drawing.ColorTranslator.FromWin32(Me.CurrentRow("Color"))
        Else
            Me.TxtColor.BackColor = Color.White
        End If

        NavigatedImage()

        ' The checkbox is only synced when warehouse management is on, since it is hidden
        ' otherwise.
        If Me.paramGestionBodega Then
            CheckBodega()
        End If

    End Sub

    Protected Overridable Sub MntoTipoArticulos_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        ' Applies only when RecordsState is ModificationState, where the Original row version is
        ' compared against.
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ModificationState Then
            ' Defaults are written before the comparison below, so the compared current value is
            ' the defaulted one.
            If Length(Me.CurrentRow("RecalcularValoracion")) = 0 Then
                Me.CurrentRow("RecalcularValoracion") = Me.paramRecalcularValoracion
            End If
            If Length(Me.CurrentRow("CriterioValoracion")) = 0 Then
                Me.CurrentRow("CriterioValoracion") = Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.Inventario
            End If
            If AreDifferents(Me.CurrentRow("RecalcularValoracion"), Me.CurrentRow("RecalcularValoracion", DataRowVersion.Original)) OrElse _
               AreDifferents(Me.CurrentRow("CriterioValoracion"), Me.CurrentRow("CriterioValoracion", DataRowVersion.Original)) Then
                ' Starts with recalculation Ninguno and the current criterion; only changed fields
                ' are overwritten below, so if only the criterion changed the recalculation stays
                ' Ninguno.
                Dim dataCriterios As New Cyrinex.Expertis.Business.Negocio.TipoArticulo.DataActualizarTipoCriterios(Me.CurrentRow("IDTipo"), enumtaValoracionSalidas.Ninguno, CType(CInt(Me.CurrentRow("CriterioValoracion")), enumtaValoracion))
                ' Builds the changed-field phrase, e.g. both changes give "el Recalculo de
                ' Valoración y  el Criterio de Valoracion".
                Dim campo As String = String.Empty
                If AreDifferents(Me.CurrentRow("RecalcularValoracion"), Me.CurrentRow("RecalcularValoracion", DataRowVersion.Original)) Then
                    campo &= "el Recalculo de Valoración"
                    dataCriterios.recalcularValoracion = CInt(Nz(Me.CurrentRow("RecalcularValoracion"), Me.paramRecalcularValoracion))
                End If
                If AreDifferents(Me.CurrentRow("CriterioValoracion"), Me.CurrentRow("CriterioValoracion", DataRowVersion.Original)) Then
                    If Length(campo) > 0 Then campo &= " y "
                    campo &= " el Criterio de Valoracion"
                    dataCriterios.criterioValoracion = CInt(Nz(Me.CurrentRow("CriterioValoracion"), enumtaValoracion.Inventario))
                End If
                ' The message text has two | markers and two arguments are passed: the
                ' changed-field phrase and a line break.
                Dim msg As String = ParseFormatString("Se ha modificado en el Tipo |.|¿Desea actualizar todos los articulos del mismo Tipo?", campo, Environment.NewLine)
                If ExpertisApp.GenerateMessage(msg, Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The article update runs only on Yes; e.Cancel is never set, so the type
                    ' record saves whether the answer is Yes or No.
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.TipoArticulo.DataActualizarTipoCriterios)(AddressOf Cyrinex.Expertis.Business.Negocio.TipoArticulo.ActualizarTipoCriterios, dataCriterios)
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub jngFamilia_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngFamilia.EditingCell
        With Me.jngFamilia
            Select Case e.Column.Key
                Case "IDFamilia"
                    ' Blocks editing the key of a row that already has an IDFamilia; when Row is
                    ' -1 or the ID is empty editing goes ahead. And evaluates both sides.
                    If Not (.Row = -1) And Length(.Value("IDFamilia")) > 0 Then
                        e.Cancel = True
                    End If
            End Select
        End With
    End Sub

    Protected Overridable Sub jngFamilia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngFamilia.Click
        ' Column clicks open child windows only in RowEditState; the hit test limits this to cells
        ' and rows, ignoring headers and other areas.
        If Me.RecordsState = Expertis.Engine.UI.RecordsState.RowEditState Then
            With Me.jngFamilia
                Select Case .HitTest
                    Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Row
                        Dim column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint

                        If Not column Is Nothing Then
                            Select Case column.Key
                                Case "SubFamilia"
                                    Me.AbrirSubfamilia()
                                Case "Caracteristica"
                                    Me.AbrirCaracteristica()
                                Case "Descuentos"
                                    Me.AbrirDescuentos()
                                Case "CContables"
                                    Me.AbrirCContables()
                                Case "FamiliaFoto"
                                    Me.NavigatedImageFamilia()
                            End Select
                        End If
                End Select
            End With
        End If
    End Sub

    Protected Overridable Sub BtnColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnColor.Click
        ' The colour is saved as a Win32 integer so the Navigated handler can read it back with
        ' FromWin32.
        If Me.ColorDiagTipo.ShowDialog = DialogResult.OK Then
            Me.TxtColor.BackColor = ColorDiagTipo.Color
            Me.CurrentRow("Color") = System.Drawing.ColorTranslator.ToWin32(ColorDiagTipo.Color)
        End If
    End Sub

    ''' <summary>
    ''' Checked writes the stock assembly and class names; unchecked clears both to DBNull.
    ''' CheckBodega reads the box as checked only when both are non-empty.
    ''' </summary>
    Private Sub ChkBodega_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ChkBodega.Validated
        If Me.ChkBodega.Checked Then
            Me.CurrentRow("EnsambladoStock") = "Expertis.Business.Bodega.dll"
            Me.CurrentRow("ClaseStock") = "Cyrinex.Expertis.Business.Bodega.BdgStock"
        Else
            Me.CurrentRow("EnsambladoStock") = DBNull.Value
            Me.CurrentRow("ClaseStock") = DBNull.Value
        End If
    End Sub

    Protected Overridable Sub NavigatedImage()
        ' Without an IDTipo, the current record has no key to load an image for, so nothing is
        ' refreshed.
        If Length(Me.CurrentRow("IDTipo")) > 0 Then

            ' Keeps the control's current size as the original and caps the displayed image at 150
            ' by 150.
            Data.OriginalHeight = Me.CtrlImage1.Height
            Data.MaxHeight = 150
            Data.OriginalWidth = Me.CtrlImage1.Width
            Data.MaxWidth = 150

            ' Both error and initial images fall back to the program icon when one exists.
            If ExpertisApp.GetIcon(Me.ProgramInfo.Icon) IsNot Nothing Then
                Data.ErrorImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon).ToBitmap
            End If

            If ExpertisApp.GetIcon(Me.ProgramInfo.Icon) IsNot Nothing Then
                Data.InitialImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon).ToBitmap
            End If

            Data.PosicionReposicionamiento = Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage.EnumPosicion.MPoint
            Data.Reposicionamiento = True
            ' Data is assigned twice; the second assignment happens after the entity key and
            ' MPoint are set, before LoadImage and LoadData run.
            Me.CtrlImage1.DatosFotoInfo = Data
            Data.DatosEntidad = New EntidadFotoInfo
            Data.DatosEntidad.Clave = Me.CurrentRow("IDTipo")
            Data.DatosEntidad.Entidad = "TipoArticulo"
            Data.MPoint = Me.CtrlImage1.Location
            Me.CtrlImage1.DatosFotoInfo = Data
            Me.CtrlImage1.ReEstablecerPosicion = True
            Me.CtrlImage1.LoadImage()
            Me.CtrlImage1.LoadData()

        End If
    End Sub

    Protected Overridable Sub CheckBodega()
        Me.ChkBodega.Checked = (Length(Me.CurrentRow("EnsambladoStock")) > 0 AndAlso Length(Me.CurrentRow("ClaseStock")) > 0)
    End Sub

    Private Sub NavigatedImageFamilia()
        ' Needs both a current type and a selected family, since the image key combines them.
        If Length(Me.CurrentRow("IDTipo")) > 0 AndAlso Length(Me.jngFamilia.GetValue("IDFamilia")) > 0 Then

            Dim frm As New frmImagen
            Dim Datos As New DatosConfigFotoInfo
            Datos.DatosEntidad = New EntidadFotoInfo
            Datos.DatosEntidad.Entidad = "Familia"
            ' Composite key of type and family, e.g. type T1 and family F02 give "T1, F02".
            Datos.DatosEntidad.Clave = Me.CurrentRow("IDTipo") & ", " & Me.jngFamilia.GetValue("IDFamilia")

            frm.DatosFoto = Datos
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Keeps MPoint in step with the image control while the pointer moves over the frame.
    ''' </summary>
    Private Sub FraDatos_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FraDatos.MouseMove
        Data.MPoint = Me.CtrlImage1.Location
    End Sub

    ''' <summary>
    ''' A frame resize may move the image control, so its location is recaptured.
    ''' </summary>
    Private Sub FraDatos_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraDatos.Resize
        Data.MPoint = Me.CtrlImage1.Location
    End Sub

End Class
