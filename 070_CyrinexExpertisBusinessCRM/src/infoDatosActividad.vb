''' <summary>
''' Carries one set of activity values (campaign, product, type, situation, operator, date, time,
''' text) together with the targets they apply to: companies, existing activities or persons. Each
''' constructor fills only its own id array and leaves the other two Nothing. Fecha and Hora are
''' Object so they can hold either a Date or DBNull.Value.
''' </summary>
<Serializable()> _
Public Class infoDatosActividad
    Public IDEmpresa() As String
    Public IDActividad() As Integer
    Public IDPersona() As Integer
    Public IDCampaña As String
    Public IDProducto As String
    Public IDTipoActividad As String
    Public IDSituacionActividad As String
    Public IDOperario As String
    Public Fecha As Object
    Public Hora As Object
    Public Texto As String
    Public Segmentacion As String
    ''' <summary>
    ''' Set to the length of the target array by the company and person constructors. The activity
    ''' constructor leaves it at 0.
    ''' </summary>
    Public Destinatarios As Integer

    ''' <summary>
    ''' IDEmpresa must not be Nothing, because its Length sets Destinatarios. Its String() type
    ''' separates this overload from the two Integer() ones. Fecha and Hora are stored as given,
    ''' even when they are Date.MinValue.
    ''' </summary>
    Public Sub New(ByVal IDEmpresa() As String, ByVal IDCampaña As String, ByVal IDProducto As String, ByVal IDTipoActividad As String, _
                   ByVal IDSituacionActividad As String, ByVal IDOperario As String, ByVal Fecha As Date, ByVal Hora As Date, _
                   ByVal Texto As String, ByVal Segmentacion As String)
        Me.IDEmpresa = IDEmpresa
        Me.IDCampaña = IDCampaña
        Me.IDProducto = IDProducto
        Me.IDTipoActividad = IDTipoActividad
        Me.IDSituacionActividad = IDSituacionActividad
        Me.IDOperario = IDOperario
        Me.Fecha = Fecha
        Me.Hora = Hora
        Me.Texto = Texto
        Me.Segmentacion = Segmentacion
        Destinatarios = IDEmpresa.Length
    End Sub

    ''' <summary>
    ''' Shares the Integer() first parameter with the person constructor, so the argument count
    ''' picks between them. Nine arguments reach this one, and ten arguments (with Segmentacion)
    ''' reach the person one. Segmentacion stays Nothing here.
    ''' </summary>
    Public Sub New(ByVal IDActividad() As Integer, ByVal IDCampaña As String, ByVal IDProducto As String, ByVal IDTipoActividad As String, _
                   ByVal IDSituacionActividad As String, ByVal IDOperario As String, ByVal Fecha As Date, ByVal Hora As Date, _
                   ByVal Texto As String)
        Me.IDActividad = IDActividad
        Me.IDCampaña = IDCampaña
        Me.IDProducto = IDProducto
        Me.IDTipoActividad = IDTipoActividad
        Me.IDSituacionActividad = IDSituacionActividad
        Me.IDOperario = IDOperario
        ' Only this constructor maps Date.MinValue to DBNull.Value, for both Fecha and Hora. A
        ' caller can pass MinValue to mean "no date", and the value is then stored as
        ' DBNull.Value.
        If Fecha <> Date.MinValue Then
            Me.Fecha = Fecha
        Else
            Me.Fecha = DBNull.Value
        End If
        If Hora <> Date.MinValue Then
            Me.Hora = Hora
        Else
            Me.Hora = DBNull.Value
        End If
        Me.Texto = Texto
    End Sub

    Public Sub New(ByVal IDPersona() As Integer, ByVal IDCampaña As String, ByVal IDProducto As String, ByVal IDTipoActividad As String, _
                   ByVal IDSituacionActividad As String, ByVal IDOperario As String, ByVal Fecha As Date, ByVal Hora As Date, _
                   ByVal Texto As String, ByVal Segmentacion As String)
        Me.IDPersona = IDPersona
        Me.IDCampaña = IDCampaña
        Me.IDProducto = IDProducto
        Me.IDTipoActividad = IDTipoActividad
        Me.IDSituacionActividad = IDSituacionActividad
        Me.IDOperario = IDOperario
        Me.Fecha = Fecha
        Me.Hora = Hora
        Me.Texto = Texto
        Me.Segmentacion = Segmentacion
        ' IDPersona must not be Nothing, because its Length becomes the recipient count. Example:
        ' three person ids give Destinatarios = 3.
        Destinatarios = IDPersona.Length
    End Sub
End Class
