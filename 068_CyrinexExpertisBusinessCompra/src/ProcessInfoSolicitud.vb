' Extends ProcessInfo so a process also carries an operator identifier and an optional
' IDCentroGestion.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Public Class ProcessInfoSolicitud
    Inherits ProcessInfo
    Public IDCentroGestion As String
    Public IDOperario As String
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IDContador goes only to the base class; IDCentroGestion stays Nothing when omitted.
    ''' </summary>
    Public Sub New(ByVal IDContador As String, ByVal IDOperario As String, Optional ByVal IDCentroGestion As String = Nothing)
        MyBase.New(IDContador)
        Me.IDCentroGestion = IDCentroGestion
        Me.IDOperario = IDOperario
    End Sub

End Class
