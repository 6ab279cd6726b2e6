''' <summary>
''' Holds one migration's settings: target table, its data, the import kind, and error and
''' unmigrated-row flags. ConfigDatosTemporales bundles these with import and template tables. Both
''' are Serializable.
''' </summary>
<Serializable()> Public Class ConfigDatosMigracion

    Public Tabla As String
    Public dtDatos As DataTable
    Public blnErrores As Boolean
    Public blnRegistrosNoMigrados As Boolean

    Public Tipo As TipoImportacion
    Public Enum TipoImportacion
        NuevosDatos
        ActualizarDatosExistentes
        ' The import screen's names (181) of the same kinds.
        Insert = NuevosDatos
        Update = ActualizarDatosExistentes
    End Enum

    Friend dtColumnas As DataTable

    Public Sub New(ByVal Tabla As String, ByVal dtDatos As DataTable, ByVal Tipo As TipoImportacion)
        Me.Tabla = Tabla
        Me.dtDatos = dtDatos
        Me.Tipo = Tipo
        ' Only updates set dtColumnas, to the same DataTable object as dtDatos; otherwise it stays
        ' Nothing.
        If Tipo = TipoImportacion.ActualizarDatosExistentes Then dtColumnas = dtDatos
    End Sub

End Class

<Serializable()> Public Class ConfigDatosTemporales
    Public dtDatosImportacion As DataTable
    Public dtPlantilla As DataTable
    Public ConfigDatos As ConfigDatosMigracion
End Class
