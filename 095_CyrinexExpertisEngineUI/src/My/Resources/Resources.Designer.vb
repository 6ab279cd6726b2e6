Namespace My.Resources

    ' Strongly typed entries of this part's resources; the module's ResourceManager is in Recipient.vb.
    Partial Friend Module Resources

        Friend ReadOnly Property AdvSearchIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AdvSearchIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property FiltersSavedIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("FiltersSavedIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PropertiesIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ProductName() As String
            Get
                Return ResourceManager.GetString("ProductName", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
