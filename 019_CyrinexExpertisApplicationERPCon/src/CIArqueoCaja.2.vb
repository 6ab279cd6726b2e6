Partial Public Class CIArqueoCaja
    Inherits Engine.UI.CIMntoBase

#Region " Windows Form Designer generated code "

#End Region

End Class
