''' <summary>
''' The work order screen's enumeration lists: the values of an enumeration (the session's
''' xEnumerate rows, Value and Text) for a combo's data source, and on a grid column as its
''' drop-down value list.
''' </summary>
Friend Module Enumerados

    Friend Function EnumValues(ByVal enumType As Type) As DataView
        Return EnumData.EnumView(enumType)
    End Function

    Friend Sub EnumOnGrid(ByVal column As Janus.Windows.GridEX.GridEXColumn, ByVal values As DataView)
        column.HasValueList = True
        If column.EditType <> Janus.Windows.GridEX.EditType.NoEdit AndAlso column.EditType <> Janus.Windows.GridEX.EditType.DropDownList Then
            column.EditType = Janus.Windows.GridEX.EditType.DropDownList
        End If
        column.ValueList.PopulateValueList(values, EnumData.ValueFieldKey, EnumData.TextFieldKey)
    End Sub

End Module
