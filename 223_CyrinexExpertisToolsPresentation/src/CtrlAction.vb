' Edits one step of a sequence in a user control: its resource type, file path, seconds and
' activated flag. The host assigns the step through InfoAction before Load, because LoadData
' copies it into the fields only at that point. After that, changes to the combo update the step's
' type and show only the fields that type uses. The Config buttons hand the same step to an
' options dialog, and reading InfoAction writes the fields back into that step. Delete asks for
' confirmation and raises BorrarControl so the host can remove the control.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Entidades
Imports Cyrinex.Expertis.Engine.BE

Public Class CtrlAction

    ''' <summary>
    ''' The index sent is this control's Tag, so the host must set Tag to a value that converts to
    ''' Integer.
    ''' </summary>
    Public Event BorrarControl(ByVal Index As Integer)
    ''' <summary>
    ''' Set only by ConfigCita, after which it refers to the same object as MStAction.
    ''' </summary>
    Public MStCita As StActions = New StActions()
    ''' <summary>
    ''' The step being edited. The property setter, ConfigImage (on OK) and ConfigCita replace it.
    ''' </summary>
    Private MStAction As StActions = New StActions()

    ''' <summary>
    ''' The getter writes the current field values into the stored step and returns that same
    ''' object, so each read changes it. For PowerPoint it adds 3 seconds: 10 shown is stored as 13.
    ''' The setter only swaps the reference and does not refresh the fields after Load.
    ''' </summary>
    Public Property InfoAction() As StActions
        Get
            MStAction.Path = TxtPath.Text
            ' The type checked is MStAction.Type, which CmbRecurso_ValueChanged keeps matched to
            ' the combo.
            If MStAction.Type <> General.ActionType.PowerPoint Then
                MStAction.Secs = NtbTiempo.Value
            Else
                MStAction.Secs = NtbTiempo.Value + 3
            End If
            MStAction.Activated = ChkActivated.Checked
            Return MStAction
        End Get
        Set(ByVal value As StActions)
            MStAction = value
        End Set
    End Property

    Private Sub LoadActionTypes()

        ' Must run before LoadData so the combo has items when LoadData sets its value.
        CmbRecurso.DataSource = General.GetActionTypesDatatable

    End Sub
    Private Sub LoadData()
        If Not MStAction Is Nothing Then
            If Length(MStAction.Type) > 0 Then
                CmbRecurso.Value = MStAction.Type
            Else
                ' A step without a type is shown as an image.
                CmbRecurso.Value = General.ActionType.Image
            End If

            If Length(MStAction.Path) > 0 Then TxtPath.Text = MStAction.Path
            If Length(MStAction.Secs) > 0 Then
                ' Reverses the 3 seconds added by the getter, so a stored 13 shows as 10 and
                ' reading the property again gives 13.
                If MStAction.Type = General.ActionType.PowerPoint Then
                    NtbTiempo.Value = MStAction.Secs - 3
                Else
                    NtbTiempo.Value = MStAction.Secs
                End If
            End If
            ChkActivated.Checked = MStAction.Activated
        Else
            ' With no action assigned, the step starts as an image and active, but the combo value
            ' is not set here.
            MStAction = New StActions()
            MStAction.Type = General.ActionType.Image
            MStAction.Activated = True
        End If

        ' Only the colour is set here; CmbRecurso_ValueChanged decides whether the warning is
        ' visible.
        LblWarningPPSX.ForeColor = Color.Red

    End Sub

    Private Sub ConfigCita()
        Dim objfrm As FrmOptions = New FrmOptions()
        objfrm.Options = MStAction
        objfrm.ShowDialog()

        ' The options are taken however the dialog closes. MStCita and MStAction then refer to the
        ' same object, and its type is forced to Citas.
        MStCita = objfrm.Options
        objfrm.Dispose()
        MStAction = MStCita
        MStAction.Type = General.ActionType.Citas
    End Sub

    Private Sub ConfigImage()
        Dim objFrm As FrmOptionsImage = New FrmOptionsImage()
        ' Copies unsaved path and seconds into the step so the dialog sees them. They stay copied
        ' even if the dialog is cancelled.
        MStAction.Path = TxtPath.Text
        MStAction.Secs = NtbTiempo.Value
        objFrm.Options = MStAction
        If objFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MStAction = objFrm.Options
            ' Whatever the dialog returns is forced back to Image.
            MStAction.Type = General.ActionType.Image
        End If
        objFrm.Dispose()
    End Sub

    Private Sub CtrlAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is loaded before the data so the assigned type can be selected.
        LoadActionTypes()
        LoadData()
    End Sub


    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        Dim Title As String = String.Empty
        Dim Filters As String = String.Empty
        ' The file filter depends on the action type. Citas has no case here, so the dialog
        ' opens with an empty title and filter.
        Select Case MStAction.Type
            Case General.ActionType.Image
                Title = "Seleccione Imagen para Mostrar"
                Filters = "Ficheros JPG (*.jpg)|*.jpg" + "|Ficheros JPEG (*.jpeg)|*.jpeg" + "|Ficheros BMP (*.bmp)|*.bmp"
            Case General.ActionType.Video
                Title = "Seleccione Fichero de Vídeo para Mostrar"
                Filters = "Ficheros MP4 (*.mp4)|*.mp4" + "|Ficheros AVI (*.avi)|*.avi" + "|Ficheros WMV (*.wmv)|*.wmv"
            Case General.ActionType.Flash
                Title = "Seleccione Fichero de tipo Flash para Mostrar"
                Filters = "Ficheros Flash (*.swf)|*.swf"
            Case General.ActionType.PowerPoint
                Title = "Seleccione Fichero Office Powerpoint para Mostrar"
                Filters = "Ficheros Powerpoint 2007 - 2010 (*.ppsx)|*.ppsx"
        End Select

        OpenDlg.Title = Title
        OpenDlg.Filter = Filters

        ' The path is replaced only on OK. Cancelling keeps the previous text.
        If OpenDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtPath.Text = OpenDlg.FileName
        End If
    End Sub

    Private Sub BtnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfig.Click

        ' Only Image and Citas have options dialogs. The combo handler hides BtnConfig for the
        ' other types.
        Select Case MStAction.Type
            Case General.ActionType.Image
                ConfigImage()

            Case General.ActionType.Citas
                ConfigCita()

        End Select

    End Sub

    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        If ExpertisApp.GenerateMessage("¿Desea borrar la acción actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The control does not remove itself. The BorrarControl handler does that.
            RaiseEvent BorrarControl(Me.Tag)
        End If
    End Sub


    Private Sub CmbRecurso_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRecurso.ValueChanged
        ' Each case sets the step's type to the chosen value, then shows only the fields it uses.
        ' Video hides the seconds, Citas hides the path and file button, and only PowerPoint shows
        ' the warning. A value with no case changes neither the type nor the layout.
        Select Case CmbRecurso.Value
            Case General.ActionType.Image
                MStAction.Type = General.ActionType.Image
                LblConfig.Visible = False
                BtnConfig.Visible = True
                LblTiempo.Visible = True
                NtbTiempo.Visible = True
                LblPath.Visible = True
                TxtPath.Visible = True
                BtnExaminar.Visible = True
                LblWarningPPSX.Visible = False
            Case General.ActionType.Video
                MStAction.Type = General.ActionType.Video
                LblConfig.Visible = False
                BtnConfig.Visible = False
                LblTiempo.Visible = False
                NtbTiempo.Visible = False
                LblPath.Visible = True
                TxtPath.Visible = True
                BtnExaminar.Visible = True
                LblWarningPPSX.Visible = False
            Case General.ActionType.Citas
                MStAction.Type = General.ActionType.Citas
                LblConfig.Visible = True
                BtnConfig.Visible = True
                LblPath.Visible = False
                TxtPath.Visible = False
                BtnExaminar.Visible = False
                LblTiempo.Visible = True
                NtbTiempo.Visible = True
                LblWarningPPSX.Visible = False
            Case General.ActionType.PowerPoint
                MStAction.Type = General.ActionType.PowerPoint
                LblConfig.Visible = False
                BtnConfig.Visible = False
                LblTiempo.Visible = True
                NtbTiempo.Visible = True
                LblPath.Visible = True
                TxtPath.Visible = True
                BtnExaminar.Visible = True
                LblWarningPPSX.Visible = True
            Case General.ActionType.Flash
                MStAction.Type = General.ActionType.Flash
                LblConfig.Visible = False
                BtnConfig.Visible = False
                LblTiempo.Visible = True
                NtbTiempo.Visible = True
                LblPath.Visible = True
                TxtPath.Visible = True
                BtnExaminar.Visible = True
                LblWarningPPSX.Visible = False
        End Select
    End Sub
End Class
