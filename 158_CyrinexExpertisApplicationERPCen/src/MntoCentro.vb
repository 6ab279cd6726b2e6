' Maintains a record in a data-bound form whose FwiTipoCentro value chooses which of two grids the
' user edits: jngSub when it is the subcontractor type, jngTasa otherwise, or both when it is
' unset. After each navigation, save and rate-grid change, the form sums three value columns of
' jngTasa into total fields, counting only rows whose IDEstado is True. A CtrlImage1 control shows
' the picture for the current record. It is fed through the shared Data settings object, which
' NavigatedImage fills and reloads after navigation and after a save.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCentro
    ''' <summary>
    ''' Settings object shared with CtrlImage1; MPoint is refreshed from the control's location on
    ''' activation, resize and mouse move so the control can reposition itself.
    ''' </summary>
    Dim Data As Cyrinex.Expertis.Application.ERP.CommonClasses.DatosConfigFotoInfo

    Public Sub New()
        MyBase.new()

        Data = New Cyrinex.Expertis.Application.ERP.CommonClasses.DatosConfigFotoInfo()

        InitializeComponent()

    End Sub

#Region " Eventos "

    ''' <summary>
    ''' Keeps Data.MPoint in step with where CtrlImage1 now sits whenever the form regains focus.
    ''' </summary>
    Private Sub MntoCentro_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Data.MPoint = Me.CtrlImage1.Location


    End Sub

    ''' <summary>
    ''' Runs after moving to another record: sets child-grid defaults, shows the tabs that fit the
    ''' type, recomputes totals, then reloads the picture.
    ''' </summary>
    Private Sub MntoCentro_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        With Me.jngSub
            ' New rows in both grids inherit the IDCentro of the first row of CurrentData, tying
            ' child lines to the record on screen.
            .Columns("IDCentro").DefaultValue = Me.CurrentData.Rows(0)("IDCentro")
            .Columns("Principal").DefaultValue = False
        End With
        With Me.jngTasa
            .Columns("IDCentro").DefaultValue = Me.CurrentData.Rows(0)("IDCentro")
            .Columns("EjecucionValorA").DefaultValue = 0
            .Columns("PreparacionValorA").DefaultValue = 0
            .Columns("ManoObraValorA").DefaultValue = 0
        End With
        ' Concatenating with Nothing turns the value into a string, so a zero length means no type
        ' is selected and both tabs stay visible.
        If Len((Me.FwiTipoCentro.Value & Nothing)) > 0 Then
            If Me.FwiTipoCentro.Value = enumcentroTipoCentro.cenenuTCSubcontratista Then

                Me.TabPagePicSubcontratistas.TabVisible = True
                Me.TabPagePicTasas.TabVisible = False
                Me.TabLineas.SelectedTab = Me.TabPagePicSubcontratistas
            Else

                Me.TabPagePicSubcontratistas.TabVisible = False
                Me.TabPagePicTasas.TabVisible = True
                Me.TabLineas.SelectedTab = Me.TabPagePicTasas
            End If
        Else
            Me.TabPagePicSubcontratistas.TabVisible = True
            Me.TabPagePicTasas.TabVisible = True
        End If
        ' The filter keeps only rows with IDEstado = True, so a rate whose date range excludes
        ' today adds nothing to the totals.
        Dim f As New Janus.Windows.GridEX.GridEXFilterCondition(Me.jngTasa.Columns("IDEstado"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
        Me.FwiTotalEjecucion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("EjecucionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        Me.FwiTotalPreparacion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("PreparacionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        Me.fwiTotalMOD.Value = Me.jngTasa.GetTotal(jngTasa.Columns("ManoObraValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        NavigatedImage()
    End Sub
    ''' <summary>
    ''' Fills Data with size limits, fallback images and the record key, then asks CtrlImage1 to
    ''' load the picture and its data.
    ''' </summary>
    Private Sub NavigatedImage()
        Data.OriginalHeight = Me.CtrlImage1.Height
        Data.MaxHeight = 150
        Data.OriginalWidth = Me.CtrlImage1.Width
        Data.MaxWidth = 150
        ' The program's icon, when one exists, serves as both the error and the initial image;
        ' otherwise those properties keep their previous values.
        If Not ExpertisApp.GetIcon(Me.ProgramInfo.Icon, Nothing) Is Nothing Then Data.ErrorImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon, Nothing).ToBitmap
        If Not ExpertisApp.GetIcon(Me.ProgramInfo.Icon, Nothing) Is Nothing Then Data.InitialImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon, Nothing).ToBitmap
        Data.PosicionReposicionamiento = CommonClasses.CtrlImage.EnumPosicion.InicioSupIzq
        Data.Reposicionamiento = True
        Me.CtrlImage1.DatosFotoInfo = Data
        Data.DatosEntidad = New EntidadFotoInfo()
        Data.DatosEntidad.Entidad = "Centro"
        ' Appending String.Empty makes a DBNull key an empty string rather than raising an error.
        Data.DatosEntidad.Clave = Me.CurrentRow("IDCentro") & String.Empty
        Data.MPoint = Me.CtrlImage1.Location
        ' Data is assigned again after DatosEntidad and MPoint are filled, so the control receives
        ' the completed settings before LoadImage and LoadData run.
        Me.CtrlImage1.DatosFotoInfo = Data
        Me.CtrlImage1.ReEstablecerPosicion = True
        Me.CtrlImage1.LoadImage()
        Me.CtrlImage1.LoadData()
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so enum lists and form actions are only built at run time.
        If Not Me.DesignMode Then
            Me.UDTiempo.DataSource = New EnumData(GetType(enumstdUdTiempo))
            Dim enumtcfv As New EnumData("enumtcfvTipoCoste")
            Dim enumtcdi As New EnumData("enumtcdiTipoCoste")
            EnumData.PopulateValueList("enumtcfvTipoCoste", Me.jngTasa.Columns("TipoCosteFV"))
            EnumData.PopulateValueList("enumtcdiTipoCoste", Me.jngTasa.Columns("TipoCosteDI"))
            ' Adds a form action that runs VercalendarioCentro.
            Me.FormActions.Add("Ver Calendario del Centro", New ActionProcedure(AddressOf Me.VercalendarioCentro))
            FwiTipoCentro.DataSource = EnumData.EnumView("enumCentroTipoCentro")
        End If
    End Sub

    ''' <summary>
    ''' Before saving, if the subcontractor tab is shown, at least one jngSub row must have
    ''' Principal = True; otherwise a message is shown and the save is cancelled, and the totals are
    ''' left as they were.
    ''' </summary>
    Private Sub MntoCentro_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If Length(Me.FwiTipoCentro.Value) > 0 Then
            If Me.TabPagePicSubcontratistas.TabVisible Then
                Dim pr As Integer = 0
                For Each Drv As DataRow In Me.jngSub.DataSource.select()
                    ' The loop stops at the first Principal row, so pr ends as either 0 or 1.
                    If Drv("principal") = True Then pr += 1 : Exit For
                Next
                If pr = 0 Then
                    ExpertisApp.GenerateMessage("Debe de existir un proveedor principal.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
                    e.Cancel = True
                Else
                    Dim f As New Janus.Windows.GridEX.GridEXFilterCondition(Me.jngTasa.Columns("IDEstado"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
                    Me.FwiTotalEjecucion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("EjecucionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
                    Me.FwiTotalPreparacion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("PreparacionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
                    Me.fwiTotalMOD.Value = Me.jngTasa.GetTotal(jngTasa.Columns("ManoObraValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
                End If
            Else
                Dim f As New Janus.Windows.GridEX.GridEXFilterCondition(Me.jngTasa.Columns("IDEstado"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
                Me.FwiTotalEjecucion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("EjecucionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
                Me.FwiTotalPreparacion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("PreparacionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
                Me.fwiTotalMOD.Value = Me.jngTasa.GetTotal(jngTasa.Columns("ManoObraValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)

            End If
        Else
            Dim f As New Janus.Windows.GridEX.GridEXFilterCondition(Me.jngTasa.Columns("IDEstado"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
            Me.FwiTotalEjecucion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("EjecucionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
            Me.FwiTotalPreparacion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("PreparacionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
            Me.fwiTotalMOD.Value = Me.jngTasa.GetTotal(jngTasa.Columns("ManoObraValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        End If
    End Sub

#Region "Eventos Subcontratistas "
    Private Sub jngSub_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngSub.UpdatingRecord
        ' On the new-item row (Row = -1), Principal is True only when the grid has no rows yet;
        ' for example the first supplier entered gets True and the second gets False.
        If Me.jngSub.Row = -1 Then Me.jngSub.Value("Principal") = (Me.jngSub.RowCount = 0)
    End Sub
    ''' <summary>
    ''' Handles two columns: editing Principal clears the flag on the other suppliers, and
    ''' IDProveedor may only be entered on the new-item row.
    ''' </summary>
    Private Sub jngSub_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngSub.EditingCell
        With Me.jngSub
            Select Case e.Column.Key
                Case "Principal"
                    ' The cell is read before the edit, so False here means the box is being
                    ' switched on; every row with a different IDProveedor then has Principal set
                    ' to False.
                    If Me.jngSub.Value("Principal") = False Then
                        For Each Drv As DataRow In CType(Me.jngSub.DataSource, DataTable).select()
                            If Drv("IDProveedor") <> Me.jngSub.Value("IdProveedor") Then Drv("Principal") = False
                        Next
                    End If
                Case "IDProveedor"
                    If Me.jngSub.Row = -1 Then
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                    ' Existing rows lose the ellipsis button and the edit is cancelled, so a saved
                    ' supplier cannot be swapped for another.
                    e.Cancel = (Me.jngSub.Row <> -1)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Cancels the add when the entered IDProveedor already appears in any row of the grid's table,
    ''' which rules out duplicate suppliers.
    ''' </summary>
    Private Sub jngsub_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngSub.AddingRecord
        Dim Cuantos As Integer = 0
        Dim Dt As DataTable = CType(Me.jngSub.DataSource, DataTable)
        If Not Dt Is Nothing Then
            For Each Drv As DataRow In Dt.select
                If Me.jngSub.Value("IDProveedor") = Drv("IDProveedor") Then
                    e.Cancel = True
                End If
            Next
            ' Same first-row rule as in jngSub_UpdatingRecord, applied when the row is added.
            If Me.jngSub.Row = -1 Then Me.jngSub.Value("Principal") = (Me.jngSub.RowCount = 0)
        End If
    End Sub
#End Region
#Region "Eventos Tasas"
    ''' <summary>
    ''' Same rule as IDProveedor in jngSub: IDTasa is set only on a new row and is locked once the
    ''' row exists.
    ''' </summary>
    Private Sub jngTasa_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngTasa.EditingCell
        With Me.jngTasa
            Select Case e.Column.Key
                Case "IDTasa"
                    If Me.jngTasa.Row = -1 Then
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                    e.Cancel = (Me.jngTasa.Row <> -1)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Derives IDEstado from the date range whenever FechaDesde or FechaHasta changes. An empty
    ''' FechaDesde leaves IDEstado untouched, and an empty FechaHasta means no end date.
    ''' </summary>
    Private Sub jngTasa_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngTasa.CellUpdated
        With Me.jngTasa
            Select Case e.Column.Index
                Case .Columns("FechaDesde").Index, .Columns("FechaHasta").Index
                    Dim flagF As Boolean
                    If Len(.Value(.Columns("FechaDesde").Index) & Nothing) > 0 Then
                        flagF = (.Value(.Columns("FechaDesde").Index) <= Date.Today)
                        ' Example: if FechaDesde is yesterday, IDEstado becomes True with
                        ' FechaHasta empty or tomorrow, and False with FechaHasta also yesterday.
                        If Len(.Value(.Columns("FechaHasta").Index) & Nothing) > 0 Then flagF = (flagF And (.Value(.Columns("FechaHasta").Index) >= Date.Today))
                        .Value(.Columns("IDEstado").Index) = flagF
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Runs after delete, update and add, so the totals follow every change to the rate grid.
    ''' </summary>
    Private Sub jngTasa_Record(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTasa.RecordsDeleted, jngTasa.RecordUpdated, jngTasa.RecordAdded
        Dim f As New Janus.Windows.GridEX.GridEXFilterCondition(Me.jngTasa.Columns("IDEstado"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
        Me.FwiTotalEjecucion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("EjecucionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        Me.FwiTotalPreparacion.Value = Me.jngTasa.GetTotal(jngTasa.Columns("PreparacionValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
        Me.fwiTotalMOD.Value = Me.jngTasa.GetTotal(jngTasa.Columns("ManoObraValorA"), Janus.Windows.GridEX.AggregateFunction.Sum, f)
    End Sub
#End Region
    ''' <summary>
    ''' Applies the same tab rules as the Navigated handler when the user changes the type, and
    ''' shows the value's description in the label.
    ''' </summary>
    Private Sub FwiTipoCentro_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiTipoCentro.ValueChanged
        If Len(Me.FwiTipoCentro.Value & Nothing) > 0 Then
            If Me.FwiTipoCentro.Value = enumcentroTipoCentro.cenenuTCSubcontratista Then
                Me.TabPagePicSubcontratistas.TabVisible = True
                Me.TabPagePicTasas.TabVisible = False
                Me.TabLineas.SelectedTab = Me.TabPagePicSubcontratistas
            Else
                Me.TabPagePicSubcontratistas.TabVisible = False
                Me.TabPagePicTasas.TabVisible = True
                Me.TabLineas.SelectedTab = Me.TabPagePicTasas
            End If
        Else
            Me.TabPagePicSubcontratistas.TabVisible = True
            Me.TabPagePicTasas.TabVisible = True
        End If
        ' CType to Integer needs a non-null value, which is why DBNull is skipped here.
        If Not IsDBNull(Me.FwiTipoCentro.Value) Then Me.lblcFwiTipoCentro.Text = CommonClasses.CommonMembers.RecuperarDescripcionEnumerado("enumCentroTipoCentro", CType(Me.FwiTipoCentro.Value, Integer))

    End Sub
    Private Sub VercalendarioCentro()
        ' Opens the CALCENTRO form filtered to the IDCentro of the current row.
        ExpertisApp.OpenForm("CALCENTRO", New FilterItem("IDCentro", Me.CurrentRow("IDCentro")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The picture control is disabled while a new record is being added, and RecordUpdated turns
    ''' it back on.
    ''' </summary>
    Private Sub MntoCentro_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordAdding
        Me.CtrlImage1.Enabled = False
    End Sub
    Private Sub MntoCentro_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        Me.CtrlImage1.Enabled = True
        ' After a save the picture is reloaded so it uses the saved IDCentro as its key.
        NavigatedImage()
    End Sub
    Private Sub PicCabecera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicCabecera.MouseMove

        Data.MPoint = Me.CtrlImage1.Location
    End Sub


    Private Sub MntoCentro_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Data.MPoint = Me.CtrlImage1.Location
    End Sub
    Private Sub PicCabecera_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCabecera.Resize
        Data.MPoint = Me.CtrlImage1.Location
    End Sub
#End Region

End Class
