' Sets up and tears down a maintenance form based on SimpleMnto that exposes a tree view and a
' context menu with events. The constructor creates an empty hashtable before designer setup, and
' Dispose releases the designer components before base cleanup.
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.GridBase
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Janus.Windows.GridEX

Partial Public Class BdgFinca
    Inherits SimpleMnto

    Public WithEvents tvwEstructura As System.Windows.Forms.TreeView
    Public WithEvents MenuEstructura As Janus.Windows.UI.CommandBars.UIContextMenu

    Public Sub New()
        MyBase.New()

        ' Created first, so it already exists while InitializeComponent runs.
        htElementos = New Hashtable()

        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components can be Nothing when the designer created none, so it is checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
