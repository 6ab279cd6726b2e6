''' <summary>
''' A list of the values of one characteristic with a tick box each (frmGenArticulosCaracts): the
''' rows of DataSource shown as "ID-Description" (its first and second columns); CheckedItems are
''' the texts ticked. The characteristic's number (1 to 5) is kept in Tag.
''' </summary>
Public Class CtrlCheckList

    Private mDataSource As DataTable

    ''' <summary>The values listed (IDCaracteristicaN, DescCaracteristicaN); Nothing empties the list.</summary>
    Public Property DataSource() As DataTable
        Get
            Return mDataSource
        End Get
        Set(ByVal value As DataTable)
            mDataSource = value
            Me.lstValores.Items.Clear()
            If value Is Nothing OrElse value.Columns.Count = 0 Then Exit Property
            Dim colDesc As Integer = IIf(value.Columns.Count > 1, 1, 0)
            For Each dr As DataRow In value.Rows
                Me.lstValores.Items.Add(dr(0) & "-" & dr(colDesc))
            Next
        End Set
    End Property

    ''' <summary>The texts ticked, in list order.</summary>
    Public ReadOnly Property CheckedItems() As CheckedListBox.CheckedItemCollection
        Get
            Return Me.lstValores.CheckedItems
        End Get
    End Property

    Private Sub chkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTodos.CheckedChanged
        For i As Integer = 0 To Me.lstValores.Items.Count - 1
            Me.lstValores.SetItemChecked(i, Me.chkTodos.Checked)
        Next
    End Sub

End Class
