' Specialises the process log for EDI: the log can hand back only its EDI entries, and each entry
' exposes the base ID as a string.
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class LogProcessEDI
    Inherits LogProcess

    Public Function LogProcessEDIItems() As List(Of LogProcessEDIItem)
        ' OfType skips items of any other type.
        Return CType(MyBase.LogProcessItems.OfType(Of LogProcessEDIItem).ToList(), List(Of LogProcessEDIItem))
    End Function

End Class

Public Class LogProcessEDIItem
    Inherits LogProcessItem

    Public Property IDElement() As String
        Get
            Return CType(MyBase.ID, String)
        End Get
        Set(value As String)
            MyBase.ID = value
        End Set
    End Property

End Class
