' Shows a modal grid of the tooling rows attached to one route operation, working with either the
' standard entity or an alternative one. A caller sets the operation's identifiers, description,
' read-only flag and alternative flag through the properties before calling LoadMain, because
' LoadMain reads the backing fields once to configure the grid. LoadMain then blocks in ShowDialog
' until one of the buttons sets DialogResult. The OK button saves any pending grid changes before
' closing with OK. With Option Compare Text, string comparisons such as column keys ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.[Global]

Public Class frmRutaUtillaje
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' When True, LoadMain turns off adding, editing and deleting in the grid.
    ''' </summary>
    Protected mBlnReadOnly As Boolean
    ''' <summary>
    ''' Chooses the alternative entity and view, and adds the extra filter on ID.
    ''' </summary>
    Protected mBlnAlternativa As Boolean

#Region " Propiedades heredadas "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        jsRutaUtillaje.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Off

    End Sub

    Public Property SoloLectura() As Boolean
        Get
            Return mBlnReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mBlnReadOnly = Value
        End Set
    End Property

    Public Property Alternativo() As Boolean
        Get
            Return mBlnAlternativa
        End Get
        Set(ByVal Value As Boolean)
            mBlnAlternativa = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return mintID
        End Get
        Set(ByVal Value As Integer)
            mintID = Value
        End Set
    End Property

    ''' <summary>
    ''' CInt narrows the Long to Integer, so a value outside the Integer range throws
    ''' OverflowException.
    ''' </summary>
    Public Property IDRutaOp() As Long
        Get
            Return mintIDRutaOp
        End Get
        Set(ByVal Value As Long)
            mintIDRutaOp = CInt(Value)
        End Set
    End Property

    Public Property IDOperacion() As String
        Get
            Return mStrIDOperacion
        End Get
        Set(ByVal Value As String)
            mStrIDOperacion = Value
        End Set
    End Property

    Public Property DescOperacion() As String
        Get
            Return mStrDescOperacion
        End Get
        Set(ByVal Value As String)
            mStrDescOperacion = Value
        End Set
    End Property

    ''' <summary>
    ''' Tells the base form not to requery the records.
    ''' </summary>
    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return Engine.RequeryMode.No
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Filter and default value for ID, used only in alternative mode.
    ''' </summary>
    Protected mintID As Integer
    ''' <summary>
    ''' Filter and default value for IDRutaOp in both modes.
    ''' </summary>
    Protected mintIDRutaOp As Integer
    Protected mStrIDOperacion As String
    Protected mStrDescOperacion As String

    ' ----------------------------------------------------------------------
    Public Overridable Function LoadMain() As DialogResult
        ' ----------------------------------------------------------------------

        LblIdOperacion.Text = mStrIDOperacion
        LblOperacion.Text = mStrDescOperacion

        With jsRutaUtillaje

            Dim inhPermisos As New Janus.Windows.UI.InheritableBoolean

            ' Sets one permission value for add, edit and delete: True unless read-only.
            inhPermisos = CType(IIf(Not mBlnReadOnly, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)

            ' New rows get the current operation's IDRutaOp, so they stay linked to it and within
            ' the filter.
            .Columns("IDRutaOp").DefaultValue = mintIDRutaOp

            Dim Filtro As New Filter

            ' In alternative mode, rows are filtered by both ID and IDRutaOp, and new rows also
            ' default to ID. In standard mode, only IDRutaOp filters the rows.
            If mBlnAlternativa Then
                .EntityName = "RutaUtillajeAlternativo"
                .ViewName = "vFrmMntoRutaUtillajeAlternativo"
                .Columns("ID").DefaultValue = mintID
                Filtro.Add("ID", FilterOperator.Equal, mintID)
            Else
                .EntityName = "RutaUtillaje"
                .ViewName = "vFrmMntoRutaUtillaje"
            End If

            .AllowAddNew = inhPermisos
            .AllowEdit = inhPermisos
            .AllowDelete = inhPermisos

            Filtro.Add("IDRutaOp", FilterOperator.Equal, mintIDRutaOp)
            .Filter = Filtro

        End With

        ' Blocks until a button sets DialogResult. The caller receives that result.
        Me.ShowDialog()

        Return Me.DialogResult

    End Function

    Protected Overridable Sub jsRutaUtillaje_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles jsRutaUtillaje.AdvSearchSetPredefinedFilter
        ' Limits advanced searches to records whose Utillaje flag is True.
        e.Filter.Add(New BooleanFilterItem("Utillaje", FilterOperator.Equal, True))
    End Sub


    Protected Overridable Sub jsRutaUtillaje_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsRutaUtillaje.EditingCell

        With jsRutaUtillaje

            If e.Column.Key = "IDUtillaje" Then
                ' A tooling cell that already has a value can only be edited when Row is -1. For
                ' example, a filled cell on row 3 cancels the edit.
                If Length(.Value(e.Column.Key)) > 0 Then
                    e.Cancel = Not (.Row = -1)
                End If
                ' Shows the image button only when the edit goes ahead, and removes it otherwise.
                If Not e.Cancel Then
                    .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                Else
                    .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            End If

        End With

    End Sub

    Protected Overridable Sub CmOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmOK.Click

        If Not Me.jsRutaUtillaje.DataSource Is Nothing Then

            ' GetChanges returns Nothing when nothing was added, edited or deleted, so saving is
            ' skipped.
            Dim dtblGridCambios As DataTable = CType(Me.jsRutaUtillaje.DataSource, DataTable).GetChanges

            If Not dtblGridCambios Is Nothing AndAlso dtblGridCambios.Rows.Count > 0 Then

                If mBlnAlternativa Then
                    Dim oRutaUtillaje As New RutaUtillajeAlternativo
                    Me.UpdateData(True)
                Else
                    Dim oRutaUtillaje As New RutaUtillaje
                    Me.UpdateData(True)
                End If

            End If

            ' Closes with OK even when there was nothing to save.
            Me.DialogResult = DialogResult.OK

        Else

            ' With no data source bound, the dialog closes as Cancel.
            Me.DialogResult = DialogResult.Cancel

        End If

    End Sub
   
    Protected Overridable Sub CmbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCancel.Click

        ' Closes the modal dialog without calling UpdateData.
        Me.DialogResult = DialogResult.Cancel

    End Sub

End Class
