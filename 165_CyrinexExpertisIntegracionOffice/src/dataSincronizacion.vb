' Describes the scope of a synchronisation run. Each constructor takes one kind of scope (an
' IDEmpresa string, an IDActividad, an IDObra, or none) and sets the matching Origen. Only that
' scope's identifier is filled, and the others stay Nothing, so Origen shows which identifier
' holds a value.
Option Compare Text

Public Class dataSincronizacion

    Public IDEmpresa As String
    Public IDActividad As Integer?
    Public IDObra As Integer?

    Public Origen As enumOrigen
    Public Enum enumOrigen
        Actividad = 0
        ActividadesEmpresa = 1
        TareasObra = 2
        Ninguno = 3
        Todos = 4
    End Enum

    ''' <summary>
    ''' The IDObra constructor is the only one that leaves this at Ninguna, because it takes no
    ''' SincroPersonasContacto argument.
    ''' </summary>
    Public SincroPersonasContacto As enumTipoSincroPersonasContacto = enumTipoSincroPersonasContacto.Ninguna
    Public Enum enumTipoSincroPersonasContacto
        Cuenta = 0
        Todas = 1
        Ninguna = 2
    End Enum

    Public Sub New(ByVal IDEmpresa As String, ByVal SincroPersonasContacto As enumTipoSincroPersonasContacto)
        MyBase.New()
        Me.IDEmpresa = IDEmpresa
        Me.SincroPersonasContacto = SincroPersonasContacto
        Me.Origen = enumOrigen.ActividadesEmpresa
    End Sub
    Public Sub New(ByVal IDActividad As Integer, ByVal SincroPersonasContacto As enumTipoSincroPersonasContacto)
        MyBase.New()
        Me.IDActividad = IDActividad
        Me.SincroPersonasContacto = SincroPersonasContacto
        Me.Origen = enumOrigen.Actividad
    End Sub
    Public Sub New(ByVal SincroPersonasContacto As enumTipoSincroPersonasContacto, Optional ByVal BlnTodos As Boolean = False)
        MyBase.New()
        Me.SincroPersonasContacto = SincroPersonasContacto
        If BlnTodos Then
            Me.Origen = enumOrigen.Todos
        Else
            Me.Origen = enumOrigen.Ninguno
        End If
    End Sub
    Public Sub New(ByVal IDObra As Integer)
        MyBase.New()
        Me.IDObra = IDObra
        Me.Origen = enumOrigen.TareasObra
    End Sub
End Class
