''' <summary>
''' Defines a form that adds no members and inherits everything from FormBase.
''' </summary>
Public Class frmCalenPlan
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

End Class
