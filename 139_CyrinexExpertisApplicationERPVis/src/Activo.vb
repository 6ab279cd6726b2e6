''' <summary>
''' An asset of the viewer's tree: the tag of each asset node and the data dragged from the tree
''' onto the plan, where a drop makes a shape keyed by IdActivo and labelled with DescActivo.
''' </summary>
Public Class Activo
    Public IdActivo As String
    Public DescActivo As String

    ''' <summary>
    ''' Takes the asset from a row of vfrmVisual.
    ''' </summary>
    Public Sub New(ByVal dttRow As DataRow)
        IdActivo = CStr(dttRow("IDActivo"))
        If Not dttRow.IsNull("DescActivo") Then DescActivo = CStr(dttRow("DescActivo"))
    End Sub
End Class
