' Maintains a variable record and keeps a colour preview in step with the current row. Load binds
' the type list and records grid column positions. Navigation, toggling the list check, validating
' the type and adding a record all go through RowSettings, which enables the controls, refreshes
' the colour buttons and redraws the preview through BuildTest. Colours are stored in the row as
' ARGB integers, and DBNull means no colour is set.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgVariable
    Inherits SimpleMnto

    ''' <summary>
    ''' Both indexes stay 0 when the column is absent, so ValoresGrid_FormattingRow would then read
    ''' and style column 0.
    ''' </summary>
    Private lngColorIdx As Integer
    Private lngColorViewIdx As Integer

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TipoVariable.DataSource = New EnumData("BdgTipoVariable")

        If ValoresGrid.Columns.Contains("Color") Then lngColorIdx = ValoresGrid.Columns("Color").Index
        If ValoresGrid.Columns.Contains("ViewColor") Then lngColorViewIdx = ValoresGrid.Columns("ViewColor").Index

    End Sub

    Private Sub RowSettings()

        ' Only the PorValor type enables the min/max range and colour controls and shows the
        ' numeric value column; any other type shows the text Valor column instead.
        Dim blnToggle As Boolean = (TipoVariable.Value = BdgTipoVariable.PorValor)

        Minimo.Enabled = blnToggle
        Maximo.Enabled = blnToggle
        ColorMinimoBtn.Enabled = blnToggle
        ColorMaximoBtn.Enabled = blnToggle

        ValoresGrid.Enabled = Lista.Checked
        ' Errors are swallowed if either column is missing, so the colour buttons and preview
        ' below are still refreshed.
        Try
            ValoresGrid.Columns("Valor").Visible = Not blnToggle
            ValoresGrid.Columns("ValorNumerico").Visible = blnToggle
        Catch ex As Exception
        End Try

        SetColor("ColorMaximo", ColorMaximoBtn)
        SetColor("ColorMinimo", ColorMinimoBtn)

        BuildTest()

    End Sub

    Private Sub BuildTest()

        ' With no current row (for example an empty data set) there is nothing to read colours
        ' from.
        If CurrentRow Is Nothing Then Exit Sub

        ' Drawing happens outside a paint cycle, so the next repaint erases it; TestPanel_Paint
        ' calls BuildTest again for that reason.
        Dim gfx As Graphics = TestPanel.CreateGraphics

        ' Calculamos los colores
        Dim MinColor, MaxColor As Color

        ' An unset colour falls back to the form's own background for the preview.
        If CurrentRow.IsNull("ColorMinimo") Then
            MinColor = BackColor
        Else
            MinColor = Color.FromArgb(CurrentRow("ColorMinimo"))
        End If

        If CurrentRow.IsNull("ColorMaximo") Then
            MaxColor = BackColor
        Else
            MaxColor = Color.FromArgb(CurrentRow("ColorMaximo"))
        End If

        ' Pintamos el rectángulo
        Using GradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(gfx.VisibleClipBounds, MinColor, MaxColor, Drawing2D.LinearGradientMode.Horizontal)
            gfx.FillRectangle(GradientBrush, gfx.ClipBounds)
        End Using
        gfx.Dispose()

        ' Los actualizamos
        Dim Blue As Integer = MinColor.B
        Dim TargetBlue As Integer = MaxColor.B
        Dim Green As Integer = MinColor.G
        Dim TargetGreen As Integer = MaxColor.G
        Dim Red As Integer = MinColor.R
        Dim TargetRed As Integer = MaxColor.R

        ' T0 and T9 get the exact end colours, so T1 to T8 hold steps 2 to 9 of ten. For example,
        ' with red going from 0 to 200, T1 gets 0 + 200/10*2 = 40, T8 gets 180 and T9 gets 200;
        ' the step computed for i = 0 is not shown.
        For i As Integer = 0 To 9
            Dim newColor As Color = Color.FromArgb(255, Red + (TargetRed - Red) / 10 * (i + 1), Green + (TargetGreen - Green) / 10 * (i + 1), Blue + (TargetBlue - Blue) / 10 * (i + 1))

            Select Case i
                Case 0 : T0.BackColor = MinColor
                Case 1 : T1.BackColor = newColor
                Case 2 : T2.BackColor = newColor
                Case 3 : T3.BackColor = newColor
                Case 4 : T4.BackColor = newColor
                Case 5 : T5.BackColor = newColor
                Case 6 : T6.BackColor = newColor
                Case 7 : T7.BackColor = newColor
                Case 8 : T8.BackColor = newColor
                Case 9 : T9.BackColor = MaxColor
            End Select
        Next

    End Sub

    Private Sub BdgVariable_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        RowSettings()

    End Sub

    Private Sub Lista_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lista.CheckedChanged

        RowSettings()

    End Sub

    Private Sub TipoVariable_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoVariable.Validated

        RowSettings()

    End Sub

    ' Como leches no lo dibuja encima de la maldita brocha, se tiene que pintar la tapa por otro lado
    Private Sub ColorMinimoBtn_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ColorMinimoBtn.Paint

        ' Draws a one-pixel border just inside the button's bounds, in the flat border colour from
        ' Settings.
        Using BorderPen As New Pen(Settings.FlatBorderColor)
            e.Graphics.DrawRectangle(BorderPen, 0, 0, ColorMinimoBtn.Width - 1, ColorMinimoBtn.Height - 1)
        End Using

    End Sub

    Private Sub ColorMaximoBtn_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ColorMaximoBtn.Paint

        Using BorderPen As New Pen(Settings.FlatBorderColor)
            e.Graphics.DrawRectangle(BorderPen, 0, 0, ColorMaximoBtn.Width - 1, ColorMaximoBtn.Height - 1)
        End Using

    End Sub

    Private Sub ColorMinimoBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorMinimoBtn.Click

        GetColor("ColorMinimo", CType(sender, Control))

    End Sub

    Private Sub ColorMaximoBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorMaximoBtn.Click

        GetColor("ColorMaximo", CType(sender, Control))

    End Sub

    Private Sub ResetColorMinimoBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetColorMinimoBtn.Click

        ResetColor("ColorMinimo", ColorMinimoBtn)

    End Sub

    Private Sub ResetColorMaximoBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetColorMaximoBtn.Click

        ResetColor("ColorMaximo", ColorMaximoBtn)

    End Sub


    Private Sub GetColor(ByVal FieldName As String, ByVal mControl As Control)

        Dim ColorDlg As New ColorDialog

        ' Cancelling the dialog leaves both the row and the button unchanged.
        If ColorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            mControl.BackColor = ColorDlg.Color
            ' Stored as an ARGB integer, the same form that SetColor and BuildTest read back with
            ' Color.FromArgb.
            CurrentRow(FieldName) = ColorDlg.Color.ToArgb
        End If

    End Sub

    Private Sub SetColor(ByVal FieldName As String, ByVal mControl As Control)

        ' On the buttons, Transparent marks an unset colour, whereas the preview uses the form
        ' background.
        If CurrentRow.IsNull(FieldName) Then
            mControl.BackColor = Color.Transparent
        Else
            mControl.BackColor = Color.FromArgb(CurrentRow(FieldName))
        End If

    End Sub

    Private Sub ResetColor(ByVal FieldName As String, ByVal mControl As Control)

        ' Clearing the field to DBNull makes SetColor and BuildTest treat the colour as unset.
        CurrentRow(FieldName) = DBNull.Value
        mControl.BackColor = Color.Transparent
        BuildTest()

    End Sub

    Private Sub ValoresGrid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles ValoresGrid.FormattingRow

        Dim StyleVar As Janus.Windows.GridEX.GridEXFormatStyle

        ' A new FormatStyle is added to the grid only the first time a cell is formatted; later
        ' passes reuse the style already on the cell.
        If e.Row.Cells(lngColorViewIdx).FormatStyle Is Nothing Then
            StyleVar = ValoresGrid.FormatStyles.Add
            e.Row.Cells(lngColorViewIdx).FormatStyle = StyleVar
        Else
            StyleVar = e.Row.Cells(lngColorViewIdx).FormatStyle
        End If

        ' A null colour leaves the style's previous background in place.
        If IsDBNull(e.Row.Cells(lngColorIdx).Value) = False Then StyleVar.BackColor = System.Drawing.Color.FromArgb(CType(e.Row.Cells(lngColorIdx).Value, System.Int32))

    End Sub

    Private Sub ValoresGrid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles ValoresGrid.ColumnButtonClick

        ' Se está accediendo al color
        Dim ColorDlg As New System.Windows.Forms.ColorDialog

        If ColorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The value is written into the Color cell of the grid's current row, and the
            ' ViewColor cell shows it when FormattingRow next runs.
            ValoresGrid.SetValue(lngColorIdx, ColorDlg.Color.ToArgb)
        End If

    End Sub

    Private Sub TestPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TestPanel.Paint

        BuildTest()

    End Sub

    Private Sub BdgVariable_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordAdded

        ' New records default to the by-value type before the controls are set up.
        TipoVariable.Value = BdgTipoVariable.PorValor
        RowSettings()

    End Sub

End Class
