''' <summary>
''' The attributes panel of the calendar (its "Turnos" tab): the attributes of dsAttributes, each
''' with its colour. One is dragged from here onto the days selected in the months; a double click
''' changes its colour, and SaveAttributes then hands the attributes (an AttributesClass) to the
''' calendar, which writes them into the table and repaints the days.
''' </summary>
Public Class Attributes

    Public Event SaveAttributes(ByVal Sender As Object, ByVal e As System.EventArgs)

    Private mTable As DataTable
    Private mAttributes As AttributesClass
    Private mIDName As String
    Private mDescName As String
    Private mColorName As String
    Private mDragBox As Rectangle = Rectangle.Empty

    ''' <summary>
    ''' The table of attributes. The ID, description and colour column names must be set before
    ''' it, as the calendar's designer code and Calendar.dsAttributes do.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property AttributesTable() As DataTable
        Get
            Return mTable
        End Get
        Set(ByVal Value As DataTable)
            mTable = Value
            LoadAttributes()
        End Set
    End Property

    ''' <summary>
    ''' The attributes read from AttributesTable; Nothing while there is no table.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property dtAttributes() As AttributesClass
        Get
            Return mAttributes
        End Get
    End Property

    <System.ComponentModel.Category(General.AttributeCategory)> _
    Public Property IDName() As String
        Get
            Return mIDName
        End Get
        Set(ByVal Value As String)
            mIDName = Value
        End Set
    End Property

    <System.ComponentModel.Category(General.AttributeCategory)> _
    Public Property DescName() As String
        Get
            Return mDescName
        End Get
        Set(ByVal Value As String)
            mDescName = Value
        End Set
    End Property

    <System.ComponentModel.Category(General.AttributeCategory)> _
    Public Property ColorName() As String
        Get
            Return mColorName
        End Get
        Set(ByVal Value As String)
            mColorName = Value
        End Set
    End Property

    Private Sub LoadAttributes()
        lstAttributes.Items.Clear()
        If mTable Is Nothing Then
            mAttributes = Nothing
        Else
            mAttributes = New AttributesClass(mTable, mIDName, mDescName, mColorName)
            For Each objAttribute As AttributeClass In mAttributes
                lstAttributes.Items.Add(objAttribute)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each line shows the attribute's colour and its description.
    ''' </summary>
    Private Sub lstAttributes_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstAttributes.DrawItem
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < lstAttributes.Items.Count Then
            Dim objAttribute As AttributeClass = CType(lstAttributes.Items(e.Index), AttributeClass)
            Dim rectColor As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 24, e.Bounds.Height - 4)
            Using brush As New SolidBrush(objAttribute.Color)
                e.Graphics.FillRectangle(brush, rectColor)
            End Using
            e.Graphics.DrawRectangle(Pens.Gray, rectColor)
            Using brush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(objAttribute.Desc, e.Font, brush, rectColor.Right + 4, e.Bounds.Y + 1)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub

    Private Sub lstAttributes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAttributes.MouseDown
        If e.Button = MouseButtons.Left AndAlso lstAttributes.IndexFromPoint(e.Location) >= 0 Then
            Dim size As Size = SystemInformation.DragSize
            mDragBox = New Rectangle(e.X - size.Width \ 2, e.Y - size.Height \ 2, size.Width, size.Height)
        Else
            mDragBox = Rectangle.Empty
        End If
    End Sub

    ''' <summary>
    ''' Dragging an attribute out of the list carries the AttributeClass itself, which the months
    ''' accept over their selected days.
    ''' </summary>
    Private Sub lstAttributes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAttributes.MouseMove
        If e.Button = MouseButtons.Left AndAlso Not mDragBox.IsEmpty AndAlso Not mDragBox.Contains(e.Location) Then
            Dim index As Integer = lstAttributes.IndexFromPoint(mDragBox.X + mDragBox.Width \ 2, mDragBox.Y + mDragBox.Height \ 2)
            mDragBox = Rectangle.Empty
            If index >= 0 Then
                lstAttributes.DoDragDrop(lstAttributes.Items(index), DragDropEffects.Copy)
            End If
        End If
    End Sub

    Private Sub lstAttributes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAttributes.MouseUp
        mDragBox = Rectangle.Empty
    End Sub

    ''' <summary>
    ''' A double click lets the user pick another colour for the attribute; the change is handed
    ''' on through SaveAttributes.
    ''' </summary>
    Private Sub lstAttributes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAttributes.DoubleClick
        If lstAttributes.SelectedIndex >= 0 Then
            Dim objAttribute As AttributeClass = CType(lstAttributes.SelectedItem, AttributeClass)
            dlgColor.Color = objAttribute.Color
            If dlgColor.ShowDialog(Me) = DialogResult.OK Then
                objAttribute.Color = dlgColor.Color
                lstAttributes.Invalidate()
                RaiseEvent SaveAttributes(mAttributes, System.EventArgs.Empty)
            End If
        End If
    End Sub

End Class
