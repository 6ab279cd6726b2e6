' Sets up and tears down a form derived from SimpleMnto: field defaults are assigned before the
' designer controls are built, and designer components are released on disposal.
Imports Cyrinex.Expertis.Business.Obras
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports System.ComponentModel

Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class BdgObraFinca
    Inherits SimpleMnto

    Public Sub New()
        MyBase.New()
        ' Assigned before InitializeComponent, so these values are already in place while designer
        ' code runs.
        mblnRefresh = True
        mIDObra = -1
        InitializeComponent()
    End Sub

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in every case, while designer components are released only when disposing is True.
        MyBase.Dispose(disposing)
    End Sub

#End Region
End Class
