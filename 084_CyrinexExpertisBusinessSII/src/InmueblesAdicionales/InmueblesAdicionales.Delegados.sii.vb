Option Strict Off
Option Explicit On

' Completion handlers of the asynchronous calls of this namespace's SOAP proxy (siiService).
Namespace InmueblesAdicionales

    Public Delegate Sub SuministroLRInmueblesAdicionalesCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRInmueblesAdicionalesCompletedEventArgs)

    Public Class SuministroLRInmueblesAdicionalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRInmueblesType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRInmueblesType)
            End Get
        End Property
    End Class

    Public Delegate Sub ConsultaLRInmueblesAdicionalesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRInmueblesAdicionalesCompletedEventArgs)

End Namespace
