' Keeps a local XML file of production records that have been started but not yet finished, and
' creates that file the first time it is needed. FilePath builds the file's path in the
' application's base directory. When Dir finds no file there, FilePath calls GenerarFichero to
' write a schema-only file shaped like the OFControl new-record table. GuardarInicio and
' GuardarFin call FilePath before reading or writing, so the table definition is in place before
' any row is read. Each string constant's value is the same as its own name, and the constants
' serve as column names.
Imports Cyrinex.Expertis.Business.Produccion

Public Class General
    Public Enum enumInicioFin
        Inicio
        Fin
    End Enum

    Public Const IDOFControl As String = "IDOFControl"
    Public Const IDOrden As String = "IDOrden"
    Public Const NOrden As String = "NOrden"

    Public Const FechaInicio As String = "FechaInicio"
    Public Const HoraInicio As String = "HoraInicio"

    Public Const FechaFin As String = "FechaFin"
    Public Const HoraFin As String = "HoraFin"

    Public Const IDArticulo As String = "IDArticulo"
    Public Const QBuena As String = "QBuena"
    Public Const QRechazada As String = "QRechazada"
    Public Const QDudosa As String = "QDudosa"

    Public Const IDCentro As String = "IDCentro"
    Public Const Secuencia As String = "Secuencia"
    Public Const IDOperacion As String = "IDOperacion"
    Public Const DescOperacion As String = "DescOperacion"
    Public Const IDOperario As String = "IDOperario"
    Public Const IDRutaOp As String = "IDRutaOp"

    Public Const NSalida As String = "NSalida"
    Public Const NEntrada As String = "NEntrada"
    Public Const IDIncidencia As String = "IDIncidencia"
    Public Const IDUdProduccion As String = "IDUdProduccion"
    Public Const FactorProduccion As String = "FactorProduccion"
    Public Const QBuenaUdProduccion As String = "QBuenaUdProduccion"
    Public Const QRechazadaUdProduccion As String = "QRechazadaUdProduccion"
    Public Const QDudosaUdProduccion As String = "QDudosaUdProduccion"
    Public Const IDHora As String = "IDHora"

    Public Const IdOrdenRuta As String = "IdOrdenRuta"
    Public Const Flag As String = "Flag"
    Public Const DescArticulo As String = "DescArticulo"
    Public Const FactorHombre As String = "FactorHombre"
    Public Const TMaquina As String = "TMaquina"
    Public Const THombre As String = "THombre"
    Public Const ControlOFCompleta As String = "ControlOFCompleta"

    Public Const IDOFControlRechazo As String = "IDOFControlRechazo"
    Public Const IDCausaRechazo As String = "IDCausaRechazo"
    Public Const DescCausaRechazo As String = "DescCausaRechazo"


#Region " Funciones "

    ''' <summary>
    ''' Bare file name, resolved against the application's base directory in FilePath.
    ''' </summary>
    Private Const cstrFileName As String = "Fichaje.rcs"

    Public Structure udtOrden
        Public intIDOrden As Integer
        Public strNOrden As String
        Public strIDArticulo As String
        Public strDescArticulo As String
        Public intSecuencia As Integer
        Public strIdUDProduccion As String
        Public intIDOrdenRuta As Integer
        Public intFactorProduccion As Integer
        Public strIdOperacion As String
        Public intFactorHombre As Integer
    End Structure

    Public Function FilePath() As String
        Dim strPath As String

        strPath = AppDomain.CurrentDomain.BaseDirectory & cstrFileName

        ' Dir returns an empty string when no file matches, so a zero length means the file has to
        ' be generated first.
        If Len(Dir(strPath)) = 0 Then
            GenerarFichero(strPath)
        End If

        ' The file is checked again because GenerarFichero returns nothing. If the file is still
        ' missing, the user is told and String.Empty is returned in place of a path.
        If Len(Dir(strPath)) <> 0 Then
            Return strPath
        Else
            Global.Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se pudo generar el fichero de fichajes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Writes only the schema of a one-table DataSet built from the OFControl new-record table. The
    ''' file therefore holds column definitions and no rows until GuardarInicio adds one.
    ''' </summary>
    Public Sub GenerarFichero(ByVal strFilePath As String)
        Dim dsFichero As New DataSet
        Dim dtOFControl As DataTable
        Dim oOFControl As New OFControl

        dtOFControl = oOFControl.AddNewForm
        dsFichero.Tables.Add(dtOFControl)

        dsFichero.WriteXmlSchema(strFilePath)
    End Sub

#End Region


    ''' <summary>
    ''' Margin in pixels that frmSelRechazo uses as the top offset of its grid of cause buttons.
    ''' </summary>
    Public Const cBorde As Integer = 4
End Class
