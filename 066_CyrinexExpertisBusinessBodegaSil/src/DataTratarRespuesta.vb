' Carries the outcome of a submission for later handling: the IdControlEnvio Guid, the name of the
' response file, a result object and, optionally, the Guids of the entries concerned. Two
' constructors fill it, and both set the first three values. Only the four-argument constructor
' sets the entry Guids, so callers that need them must use that overload.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

#Region "DataTratarRespuesta"
<Serializable()> _
Public Class DataTratarRespuesta
    Private _idControlEnvio As Guid
    Private _nombreFicheroRespuesta As String
    Private _resultadoEnvio As Object
    Private _idAsientos() As Guid

    ''' <summary>
    ''' This overload takes no entry Guids, so IdAsientos stays Nothing after construction.
    ''' </summary>
    Public Sub New(ByVal idControlEnvio As Guid, ByVal nombreFicheroRespuesta As String, ByVal resultadoEnvio As Object)
        Me.IdControlEnvio = idControlEnvio
        Me.NombreFicheroRespuesta = nombreFicheroRespuesta
        Me.ResultadoEnvio = resultadoEnvio
        Me.IdAsientos = Me.IdAsientos
    End Sub

    ''' <summary>
    ''' The Guid array is stored by reference, so later changes made by the caller show through.
    ''' </summary>
    Public Sub New(ByVal idControlEnvio As Guid, ByVal nombreFicheroRespuesta As String, ByVal resultadoEnvio As Object, ByVal idAsientos() As Guid)
        Me.IdControlEnvio = idControlEnvio
        Me.NombreFicheroRespuesta = nombreFicheroRespuesta
        Me.ResultadoEnvio = resultadoEnvio
        Me.IdAsientos = idAsientos
    End Sub

#Region "Propiedades"
    Public Property IdControlEnvio() As Guid
        Get
            Return Me._idControlEnvio
        End Get
        Set(ByVal value As Guid)
            Me._idControlEnvio = value
        End Set
    End Property

    Public Property NombreFicheroRespuesta() As String
        Get
            Return Me._nombreFicheroRespuesta
        End Get
        Set(ByVal value As String)
            Me._nombreFicheroRespuesta = value
        End Set
    End Property

    ''' <summary>
    ''' The property is typed Object, so no type is enforced; readers must cast it to whatever the
    ''' sender stored.
    ''' </summary>
    Public Property ResultadoEnvio() As Object
        Get
            Return Me._resultadoEnvio
        End Get
        Set(ByVal value As Object)
            Me._resultadoEnvio = value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return Me._idAsientos
        End Get
        Set(ByVal value As Guid())
            Me._idAsientos = value
        End Set
    End Property

#End Region
End Class
#End Region
