' Lazily loads and caches production default parameters, so each value is fetched at most once per
' instance once it has been read successfully. Most properties create a new General.Parametro on
' first read and store the result in their backing field. CentroGestionDefecto instead prefers the
' current user's management centre and falls back to a general parameter.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ParametroProduccion

    ''' <summary>
    ''' Every backing field starts as Nothing, meaning "not loaded yet"; each getter fills its own
    ''' field on first access.
    ''' </summary>
    Private mInfoUbicacion As General.Parametro.infoUbicacion
    Private mLocalizacionPorDefecto As String
    Private mOperacionRecuperacionPorDefecto As String
    Private mCentroRecuperacionPorDefecto As String
    Private mLoteMinimoPredeterminado As Boolean?
    Private mCentroGestionDefecto As String

    Public ReadOnly Property LocalizacionPorDefecto() As String
        Get
            ' If the parameter lookup itself returns Nothing, this check stays true and the lookup
            ' runs again on every read.
            If mLocalizacionPorDefecto Is Nothing Then
                mLocalizacionPorDefecto = New General.Parametro().CalidadLocalizacionPorDefecto()
            End If
            Return mLocalizacionPorDefecto
        End Get
    End Property
    Public ReadOnly Property UbicacionNoDefinida() As General.Parametro.infoUbicacion
        Get
            ' The same infoUbicacion object is returned on every later read, so a change one
            ' caller makes to it is seen by all others using this instance.
            If mInfoUbicacion Is Nothing Then
                mInfoUbicacion = New General.Parametro.infoUbicacion
                mInfoUbicacion.IDUbicacion = New General.Parametro().UbicacionNoDefinida()
            End If
            Return mInfoUbicacion
        End Get
    End Property
    Public ReadOnly Property OperacionRecuperacionPorDefecto() As String
        Get
            If mOperacionRecuperacionPorDefecto Is Nothing Then
                mOperacionRecuperacionPorDefecto = New General.Parametro().OperacionRecuperacionPorDefecto()
            End If
            Return mOperacionRecuperacionPorDefecto
        End Get
    End Property
    Public ReadOnly Property CentroRecuperacionPorDefecto() As String
        Get
            If mCentroRecuperacionPorDefecto Is Nothing Then
                mCentroRecuperacionPorDefecto = New General.Parametro().CentroRecuperacionPorDefecto()
            End If
            Return mCentroRecuperacionPorDefecto
        End Get
    End Property
    Public ReadOnly Property LoteMinimoPredeterminado() As Boolean
        Get
            ' A nullable Boolean lets a False result be cached too, which a plain Boolean could
            ' not tell apart from "not loaded".
            If mLoteMinimoPredeterminado Is Nothing Then
                mLoteMinimoPredeterminado = CType(New General.Parametro().LoteMinimoPredeterminado(), Boolean)
            End If
            Return mLoteMinimoPredeterminado
        End Get
    End Property
    Public ReadOnly Property CentroGestionDefecto() As String
        Get
            If mCentroGestionDefecto Is Nothing Then
                Dim oUserCentro As New Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo
                ' Runs the user lookup as a process task, starting from an empty info object.
                oUserCentro = ProcessServer.ExecuteTask(Of Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo, Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oUserCentro, New ServiceProvider)
                ' Len gives 0 for both Nothing and an empty string, so either case falls back to
                ' CGestionPredet.
                If Len(oUserCentro.IDCentroGestion) > 0 Then
                    mCentroGestionDefecto = oUserCentro.IDCentroGestion
                Else
                    mCentroGestionDefecto = New General.Parametro().CGestionPredet()
                End If
            End If
            Return mCentroGestionDefecto
        End Get
    End Property


End Class
