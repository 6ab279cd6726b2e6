' Declares CIAjustarPagos, a CIMnto subclass whose only addition is a constructor.
Option Compare Text
Option Strict On
Option Explicit On 

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business


Public Class CIAjustarPagos

    Inherits CIMnto

    Public Sub New()
        ' Visual Basic requires MyBase.New as the constructor's first statement.
        MyBase.New()
        InitializeComponent()
    End Sub
End Class
