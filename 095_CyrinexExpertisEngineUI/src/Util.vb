' Exports tabular data to a new Excel workbook and opens existing workbooks, driving Excel through
' late-bound COM automation. The DataTable overload forwards its DefaultView, so the view's sort
' and filter decide which rows go out and in what order. The view overload takes columns from an
' ExportColumns list or from the whole table, skipping Guid columns either way, writes a header
' row, then assigns all cells below it in one range write. The view exporter and the opener both
' show a message and stop when Excel cannot be started.
Imports System.Data
Imports System.Reflection
Imports System.Runtime.InteropServices

' ReSharper disable once CheckNamespace
Public Module Util
    Public Sub DataTableToExcel(ByVal data As DataTable, Optional ByVal columns As ExportColumns = Nothing)
        If Not (data Is Nothing) Then
            DataTableToExcel(data.DefaultView, columns)
        End If
    End Sub

    Public Sub DataTableToExcel(ByVal view As DataView, Optional ByVal columns As ExportColumns = Nothing)
        Dim m_Apl As Object = Nothing
        Dim m_Exc As Exception = Nothing
        Try
            m_Apl = CreateObject("Excel.Application")
        Catch m_Exc
            MsgBox(m_Exc.Message)
        End Try
        If Not (m_Exc Is Nothing) Then Exit Sub

        Dim bk As Object = m_Apl.Workbooks.Add

        Dim m_Columns() As DataColumn = {}
        Dim titleRange As Object

        If Not (columns Is Nothing) Then
            titleRange = bk.Worksheets(1) ' La primera fila es la de titulos

            Dim k As Integer = 0
            For Each column As ExportColumn In columns
                ' Entries whose DataMember is not a table column, or names a Guid column, are
                ' skipped, and k counts only kept columns so Excel columns stay contiguous: with
                ' entries Id (Guid), Name, Date, Name goes to column 1 and Date to column 2.
                If view.Table.Columns.Contains(column.DataMember) AndAlso view.Table.Columns(column.DataMember).DataType IsNot GetType(System.Guid) Then
                    ' Grows the array by one slot per kept column, preserving earlier entries.
                    ReDim Preserve m_Columns(m_Columns.Length)
                    m_Columns(m_Columns.Length - 1) = view.Table.Columns(column.DataMember)

                    With m_Columns(m_Columns.Length - 1)
                        titleRange.Cells(1, k + 1).Value = column.Caption
                        ' Text format is set on the whole Excel column before data arrives, so
                        ' string values such as codes with leading zeros stay text.
                        If .DataType Is GetType(String) Then titleRange.Columns(k + 1).NumberFormat = "@"
                        k += 1
                    End With
                End If
            Next
        Else
            ' Primero, los nombres de las propiedades
            With view.Table
                For Each col As DataColumn In view.Table.Columns
                    If col.DataType IsNot GetType(System.Guid) Then
                        ReDim Preserve m_Columns(m_Columns.Length)
                        m_Columns(m_Columns.Length - 1) = col
                    End If
                Next
            End With

            titleRange = bk.Worksheets(1) ' La primera fila es la de titulos

            For i As Integer = 0 To m_Columns.Length - 1
                Dim columna As DataColumn = m_Columns(i)
                With columna
                    titleRange.Cells(1, i + 1).Value = .ColumnName
                    If .DataType Is GetType(String) Then titleRange.Columns(i + 1).NumberFormat = "@"
                End With
            Next
        End If

        ' Copiamos los datos:
        Dim m_Valores(view.Count - 1, m_Columns.Length - 1) As Object
        For i As Integer = 0 To view.Count - 1
            Dim row As DataRow = view(i).Row
            For j As Integer = 0 To m_Columns.Length - 1
                ' Indexing by DataColumn rather than position keeps values aligned with the header
                ' order chosen above.
                m_Valores(i, j) = row(m_Columns(j))
            Next
        Next
        ' Y ahora, a volcarlos al Excel:
        titleRange.Range("A2").Resize(m_Valores.GetLength(0), m_Valores.GetLength(1)).Value = m_Valores
        ' y, hala, Excel.
        m_Apl.Visible = True
        ' Handing control to the user keeps Excel open after this code drops its references.
        m_Apl.UserControl = True
        titleRange = Nothing
        bk = Nothing
        ' ReSharper disable once RedundantAssignment
        m_Apl = Nothing
        ' Collecting after nulling the locals lets the runtime release its COM wrappers for Excel.
        GC.Collect()
    End Sub

    Public Sub OpenExcelFile(ByVal file As String)
        Dim m_Apl As Object = Nothing
        Dim m_Exc As Exception = Nothing
        Try
            m_Apl = CreateObject("Excel.Application")
        Catch m_Exc
            MsgBox(m_Exc.Message)
        End Try
        If Not (m_Exc Is Nothing) Then Exit Sub

        ' Missing.Value fills every optional argument of Workbooks.Open so Excel applies its own
        ' defaults.
        m_Apl.Workbooks.Open(file, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
        m_Apl.Visible = True
        m_Apl.UserControl = True
        ' ReSharper disable once RedundantAssignment
        m_Apl = Nothing
        GC.Collect()
    End Sub

End Module
