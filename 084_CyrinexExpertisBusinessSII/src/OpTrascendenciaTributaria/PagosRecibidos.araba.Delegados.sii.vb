Option Strict Off
Option Explicit On

' Completion handlers of the Araba payments proxy that OpTrascendenciaTributaria/Reference.vb holds.
Namespace PagosRecibidos.araba

    Public Delegate Sub SuministroLRPagosRecibidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRPagosRecibidasCompletedEventArgs)

    Public Class SuministroLRPagosRecibidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRPagosRecibidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRPagosRecibidasType)
            End Get
        End Property
    End Class

    Public Delegate Sub ConsultaLRPagosRecibidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRPagosRecibidasCompletedEventArgs)

    Public Class ConsultaLRPagosRecibidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaPagosType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaPagosType)
            End Get
        End Property
    End Class

End Namespace
