' Subclasses Engine.UI.CIMnto, running base construction before its own component setup; string
' comparisons in this file ignore case.
Option Compare Text

Public Class CIOfertaComercialAno
    Inherits Engine.UI.CIMnto

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
#End Region

End Class
