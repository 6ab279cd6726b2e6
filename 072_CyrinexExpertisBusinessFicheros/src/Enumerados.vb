Namespace Enumerados

    ''' <summary>
    ''' The layout rows' types as 034's model structure tree (FrmEstructuraModelo) groups them: the
    ''' values are the ones the rows store (enumtbTipoDeclaracion).
    ''' </summary>
    Public Enum enumConfiguracionTipoDeclaracion
        Texto = enumtbTipoDeclaracion.Texto
        DatosTablas = enumtbTipoDeclaracion.DatosTablaGen
        Bucle = enumtbTipoDeclaracion.Bucle
        Definicion = enumtbTipoDeclaracion.Definicion
        EncabezadoXML = enumtbTipoDeclaracion.EncabezadoXML
        SubBucleFichero = enumtbTipoDeclaracion.BucleVista
        BucleFichero = enumtbTipoDeclaracion.SubBucle
        SubBucleFicheroMedioRegistro = enumtbTipoDeclaracion.SubBucleVista
    End Enum

End Namespace
