' Shows article descriptions next to two search fields, one for the packaging article and one for
' the container article. Both fields offer only articles whose Embalaje flag is True. Each field's
' label is filled from the selection and cleared when the selection is empty or the field is left
' blank.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global

Public Class frmEmbalaje
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub fwiIDArticuloContenedor_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIDArticuloContenedor.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Reads DescArticulo from the first selected row. Nz turns a null value into an empty
            ' string before CStr, so the label never gets DBNull.
            Me.lblcfwiIDArticuloContenedor.Text = CStr(Nz(e.Selected.Rows(0)("DescArticulo"), String.Empty))
        Else
            Me.lblcfwiIDArticuloContenedor.Text = String.Empty
        End If
    End Sub

    Private Sub fwiIDArticuloEmbalaje_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIDArticuloEmbalaje.SelectionChanged
        If Not e.Selected Is Nothing Then
            Me.lblcfwiIDArticuloEmbalaje.Text = CStr(Nz(e.Selected.Rows(0)("DescArticulo"), String.Empty))
        Else
            Me.lblcfwiIDArticuloEmbalaje.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both fields, so any change to this filter restricts both searches.
    ''' </summary>
    Private Sub fwiIDArticulos_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiIDArticuloEmbalaje.SetPredefinedFilter, fwiIDArticuloContenedor.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Embalaje", FilterOperator.Equal, True))
    End Sub

    Private Sub fwiIDArticuloEmbalaje_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIDArticuloEmbalaje.Validated
        ' Clears the label when the field is left with empty text, so a blanked field shows no
        ' earlier description.
        If Length(Me.fwiIDArticuloEmbalaje.Text) = 0 Then
            Me.lblcfwiIDArticuloEmbalaje.Text = String.Empty
        End If
    End Sub

    Private Sub fwiIDArticuloContenedor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIDArticuloContenedor.Validated
        If Length(Me.fwiIDArticuloContenedor.Text) = 0 Then
            Me.lblcfwiIDArticuloContenedor.Text = String.Empty
        End If
    End Sub

End Class
