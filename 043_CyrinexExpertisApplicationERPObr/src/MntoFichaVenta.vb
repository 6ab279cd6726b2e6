' Defines a SimpleMnto-based form whose constructor builds its designer components and whose
' Dispose releases them; Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.CommonClasses
Imports Cyrinex.Expertis.Engine.UI

#End Region

Partial Public Class MntoFichaVenta
    Inherits SimpleMnto

#Region "Methods"

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components can be Nothing when no designer components were created, so it is checked
            ' before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is disposed last, on both the explicit and the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Windows Form Designer generated code"

#End Region

End Class
