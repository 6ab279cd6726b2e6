' Carries either an Outlook AppointmentItem or a dictionary of integer pairs; each constructor
' fills only one, leaving the other and IDEmpresa, IDActividad and IDObra as Nothing.
Option Compare Text

Public Class dataSincroAppointment

    Public App As Microsoft.Office.Interop.Outlook.AppointmentItem
    Public IDEmpresa As String
    Public IDActividad As Integer?
    Public IDObra As Integer?

    Public IDsTratados As Dictionary(Of Integer, Integer)

    Public Sub New(ByVal App As Microsoft.Office.Interop.Outlook.AppointmentItem)
        MyBase.New()
        Me.App = App
    End Sub

    Public Sub New(ByVal IDsTratados As Dictionary(Of Integer, Integer))
        MyBase.New()
        Me.IDsTratados = IDsTratados
    End Sub
End Class
