' Dialog that collects the filter for exporting calendars. The caller sets the year through
' AñoCalendario, then shows the form. The user picks one of three mutually exclusive filters: an
' oficio, a categoría, or a range of operarios. On load, both combos are filled with the distinct
' values found in Operario records, each paired with its description. The Validated handlers
' disable and clear the competing controls so only one filter stays active. Accepting stores that
' one filter and blanks the other three, and the caller reads the result through the read-only
' properties once DialogResult is OK. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmExportarAOperarios

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Filled only by BtnAceptar_Click, and only on a branch that also sets DialogResult.OK. Until
    ''' then these fields are Nothing.
    ''' </summary>
    Private MStrIDOperarioDesde As String
    Private MStrIDOperarioHasta As String
    Private MStrIDCategoria As String
    Private MStrIDOficio As String
    Private MIntAño As Short

    ''' <summary>
    ''' Must be set before the form loads, because Load copies it into TxtAñoCalendario. If it is
    ''' never set, the box shows 0.
    ''' </summary>
    Public WriteOnly Property AñoCalendario() As Short
        Set(ByVal Value As Short)
            Me.MIntAño = Value
        End Set
    End Property

    Public ReadOnly Property OperarioDesde() As String
        Get
            Return Me.MStrIDOperarioDesde
        End Get
    End Property

    Public ReadOnly Property OperarioHasta() As String
        Get
            Return Me.MStrIDOperarioHasta
        End Get
    End Property

    Public ReadOnly Property Categoria() As String
        Get
            Return Me.MStrIDCategoria
        End Get
    End Property

    Public ReadOnly Property Oficio() As String
        Get
            Return Me.MStrIDOficio
        End Get
    End Property

    ''' <summary>
    ''' Builds an IDCategoria/DescCategoria table for CmbCategoria from the categories used by
    ''' operarios. Each ID gets one Categoria lookup for its description. If the Filter call returns
    ''' no rows, the combo's DataSource is left untouched.
    ''' </summary>
    Private Sub CargarCategorias()
        Dim tbMaestro As New Operario
        Dim dt As DataTable

        dt = tbMaestro.Filter(New IsNullFilterItem("IDCategoria", False), "IDCategoria", Nothing)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim dtNew As DataTable
            Dim StrCacheCat As String
            Dim StrCacheCatDesc As String

            dtNew = New DataTable
            With dtNew
                .Columns.Add("IDCategoria", GetType(String))
                .Columns.Add("DescCategoria", GetType(String))
            End With
            Dim tbCategoria As Categoria
            Dim dtCat As DataTable
            Dim dr As DataRow
            Dim drNew As DataRow

            tbCategoria = New Categoria
            For Each dr In dt.Select()
                ' Duplicates are removed only when they are consecutive, so this depends on rows
                ' arriving grouped by IDCategoria. For example, A, A, B gives two rows, but A, B,
                ' A gives three. StrCacheCat starts as Nothing, which VB compares as an empty
                ' string. The comparison ignores case because of Option Compare Text.
                If StrCacheCat <> dr("IDCategoria") Then
                    StrCacheCat = dr("IDCategoria")
                    drNew = dtNew.NewRow
                    drNew("IDCategoria") = dr("IDCategoria")
                    StrCacheCatDesc = String.Empty
                    ' If no Categoria row exists for the ID, the entry is still added, with an
                    ' empty description.
                    dtCat = tbCategoria.SelOnPrimaryKey(dr("IDCategoria"))
                    If Not dtCat Is Nothing AndAlso dtCat.Rows.Count > 0 Then _
                        StrCacheCatDesc = dtCat.Rows(0)("DescCategoria") & String.Empty
                    drNew("DescCategoria") = StrCacheCatDesc & String.Empty
                    dtNew.Rows.Add(drNew)
                End If
            Next
            Me.CmbCategoria.DataSource = dtNew
        End If
    End Sub

    ''' <summary>
    ''' Same procedure as CargarCategorias, applied to IDOficio and the Oficio table, and it feeds
    ''' CmbOficio.
    ''' </summary>
    Private Sub CargarOficios()
        Dim tbMaestro As New Operario
        Dim dt As DataTable

        dt = tbMaestro.Filter(New IsNullFilterItem("IDOficio", False), "IDOficio", Nothing)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim dtNew As DataTable
            Dim StrCacheOf As String
            Dim StrCacheOfDesc As String

            dtNew = New DataTable
            With dtNew
                .Columns.Add("IDOficio", GetType(String))
                .Columns.Add("DescOficio", GetType(String))
            End With

            Dim tbOficio As Oficio
            Dim dtOf As DataTable
            Dim dr As DataRow
            Dim drNew As DataRow

            tbOficio = New Oficio
            For Each dr In dt.Select()
                ' The same consecutive-only, case-insensitive duplicate check as for categories.
                If StrCacheOf <> dr("IDOficio") Then
                    StrCacheOf = dr("IDOficio")
                    drNew = dtNew.NewRow
                    drNew("IDOficio") = dr("IDOficio")
                    StrCacheOfDesc = String.Empty
                    dtOf = tbOficio.SelOnPrimaryKey(dr("IDOficio"))
                    If Not dtOf Is Nothing AndAlso dtOf.Rows.Count > 0 Then _
                        StrCacheOfDesc = dtOf.Rows(0)("DescOficio") & String.Empty
                    drNew("DescOficio") = StrCacheOfDesc & String.Empty
                    dtNew.Rows.Add(drNew)
                End If
            Next
            Me.CmbOficio.DataSource = dtNew
        End If
    End Sub

    ''' <summary>
    ''' The year must be shown first, and the combos are filled before the user can interact with
    ''' them.
    ''' </summary>
    Private Sub frmExportarAOperarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TxtAñoCalendario.Text = Me.MIntAño
        CargarCategorias()
        CargarOficios()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Filters are checked in a fixed order: oficio, then categoría, then the operario range.
        ' The first one with a value wins, and the fields for the other filters are blanked. This
        ' way the caller can tell which filter applies just from which properties are non-empty.
        If Length(Me.CmbOficio.Value & String.Empty) > 0 Then
            Me.MStrIDOperarioDesde = String.Empty
            Me.MStrIDOperarioHasta = String.Empty
            Me.MStrIDCategoria = String.Empty
            Me.MStrIDOficio = Me.CmbOficio.Value
            Me.DialogResult = DialogResult.OK
        ElseIf Length(Me.CmbCategoria.Value & String.Empty) > 0 Then
            Me.MStrIDOperarioDesde = String.Empty
            Me.MStrIDOperarioHasta = String.Empty
            Me.MStrIDOficio = String.Empty
            Me.MStrIDCategoria = Me.CmbCategoria.Value
            Me.DialogResult = DialogResult.OK
        ElseIf Length(Me.AdvOperarioDesde.Text) > 0 OrElse Length(Me.AdvOperarioHasta.Text) > 0 Then
            Me.MStrIDOperarioDesde = Me.AdvOperarioDesde.Text
            Me.MStrIDOperarioHasta = Me.AdvOperarioHasta.Text
            Me.MStrIDOficio = String.Empty
            Me.MStrIDCategoria = String.Empty
            Me.DialogResult = DialogResult.OK
        Else
            ' DialogResult is not set here, so the form stays open for the user to pick a filter.
            ExpertisApp.GenerateMessage("Debe establecer algún parámetro para exportar calendarios", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Entering a start operario copies it into the end field, so by default the range covers a
    ''' single operario. For example, choosing 0042 gives the range 0042 to 0042. Clearing the start
    ''' re-enables the combos only if the end field is also empty.
    ''' </summary>
    Private Sub AdvOperarioDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperarioDesde.Validated
        If Length(Me.AdvOperarioDesde.Value & String.Empty) > 0 Then
            Me.AdvOperarioHasta.Value = Me.AdvOperarioDesde.Value
            Me.CmbCategoria.Enabled = False
            Me.CmbCategoria.Text = String.Empty
            Me.CmbCategoria.Value = Nothing
            Me.CmbOficio.Enabled = False
            Me.CmbOficio.Text = String.Empty
            Me.CmbOficio.Value = Nothing
        ElseIf Length(Me.AdvOperarioHasta.Value & String.Empty) = 0 Then
            Me.CmbCategoria.Enabled = True
            Me.CmbOficio.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the start handler but does not copy its value back into the start field. The combos
    ''' come back only when both ends are empty.
    ''' </summary>
    Private Sub AdvOperarioHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperarioHasta.Validated
        If Length(Me.AdvOperarioHasta.Value & String.Empty) > 0 Then
            Me.CmbCategoria.Enabled = False
            Me.CmbCategoria.Text = String.Empty
            Me.CmbCategoria.Value = Nothing
            Me.CmbOficio.Enabled = False
            Me.CmbOficio.Text = String.Empty
            Me.CmbOficio.Value = Nothing
        ElseIf Length(Me.AdvOperarioDesde.Value & String.Empty) = 0 Then
            Me.CmbCategoria.Enabled = True
            Me.CmbOficio.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing a categoría clears and locks both operario fields and the oficio combo. Emptying it
    ''' unlocks all three without restoring their earlier values.
    ''' </summary>
    Private Sub CmbCategoria_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategoria.Validated
        If Length(Me.CmbCategoria.Value & String.Empty) > 0 Then
            Me.AdvOperarioDesde.Enabled = False
            Me.AdvOperarioDesde.Value = Nothing
            Me.AdvOperarioDesde.Text = String.Empty
            Me.AdvOperarioHasta.Enabled = False
            Me.AdvOperarioHasta.Text = String.Empty
            Me.AdvOperarioHasta.Value = Nothing
            Me.CmbOficio.Enabled = False
            Me.CmbOficio.Text = String.Empty
            Me.CmbOficio.Value = Nothing
        Else
            Me.AdvOperarioDesde.Enabled = True
            Me.AdvOperarioHasta.Enabled = True
            Me.CmbOficio.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CmbCategoria_Validated, with the roles of the two combos swapped.
    ''' </summary>
    Private Sub CmbOficio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOficio.Validated
        If Length(Me.CmbOficio.Value & String.Empty) > 0 Then
            Me.AdvOperarioDesde.Enabled = False
            Me.AdvOperarioDesde.Text = String.Empty
            Me.AdvOperarioDesde.Value = Nothing
            Me.AdvOperarioHasta.Enabled = False
            Me.AdvOperarioHasta.Text = String.Empty
            Me.AdvOperarioHasta.Value = Nothing
            Me.CmbCategoria.Enabled = False
            Me.CmbCategoria.Value = Nothing
            Me.CmbCategoria.Text = String.Empty
        Else
            Me.AdvOperarioDesde.Enabled = True
            Me.AdvOperarioHasta.Enabled = True
            Me.CmbCategoria.Enabled = True
        End If
    End Sub
End Class
