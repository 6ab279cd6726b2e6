Option Compare Text

''' <summary>
''' A reader of the EDI order files of a format (a row of tbEDIFormatoLineas): the format, the entity
''' it reads into, the folder (or file) it reads and the folder where the files read are kept.
''' Borrar clears the EDI orders read before, Leer reads the files into the EDI orders (True when
''' they were read without errors), BorrarLeer does both.
''' </summary>
Public MustInherit Class GestionEDI
    Protected Formato As Integer
    Protected Entidad As String
    Protected DirectorioFichero As String
    Protected DirectorioCopia As String

    Protected Sub New(ByVal Formato As Integer, ByVal Entidad As String, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String)
        Me.Formato = Formato
        Me.Entidad = Entidad
        Me.DirectorioFichero = DirectorioFichero
        Me.DirectorioCopia = DirectorioCopia
    End Sub

    Public MustOverride Function BorrarLeer() As Boolean
    Public MustOverride Function Borrar() As Boolean
    Public MustOverride Function Leer() As Boolean
End Class

''' <summary>
''' The reader of the text files of the program's own layout (cabped, linped, obsped and obslped in
''' the format's folder): the headers and lines are parsed, checked and stored as EDI orders, and
''' the files moved to the copies' folder once read without errors.
''' </summary>
Public Class GestionEDIExpertis
    Inherits GestionEDI

    Public Sub New(ByVal Formato As enumFormatosEDI, ByVal Entidad As String, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String)
        MyBase.New(Formato, Entidad, DirectorioFichero, DirectorioCopia)
    End Sub

    ''' <summary>Reads only once the EDI orders read before were cleared.</summary>
    Public Overrides Function BorrarLeer() As Boolean
        If Not Borrar() Then Return False
        Return Leer()
    End Function

    Public Overrides Function Borrar() As Boolean
        Return General.BorrarAnterior(CType(Formato, enumFormatosEDI))
    End Function

    Public Overrides Function Leer() As Boolean
        Return General.LeerFichero(CType(Formato, enumFormatosEDI), DirectorioFichero, DirectorioCopia)
    End Function
End Class

''' <summary>
''' The reader of the text files of an external layout: the same files read the same way, the
''' format telling the parsers the external positions of the fields.
''' </summary>
Public Class GestionEDIExterno
    Inherits GestionEDIExpertis

    Public Sub New(ByVal Formato As enumFormatosEDI, ByVal Entidad As String, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String)
        MyBase.New(Formato, Entidad, DirectorioFichero, DirectorioCopia)
    End Sub
End Class
