' Holds one send header, a NIFEs value (Nifes) paired with a SYNOLOREs value (Caees), as built by
' GetCabecerasEnvio from grouped entry rows.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE


Public Class DataCabecerasAsientos

    Private _nifes As String
    Public Property Nifes() As String
        Get
            Return Me._nifes
        End Get
        Set(value As String)
            Me._nifes = value
        End Set
    End Property

    Private _caees As String
    ''' <summary>
    ''' Filled from the SYNOLOREs column, not from a column named Caees.
    ''' </summary>
    Public Property Caees() As String
        Get
            Return Me._caees
        End Get
        Set(value As String)
            Me._caees = value
        End Set
    End Property
End Class
