' Declares a form class that inherits the engine's FormBase and adds no members of its own.
#Region " Options "
Option Compare Text
Option Explicit On
Option Strict On
#End Region

Public Class frmInformeEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

End Class
