' Binds the generic commercial document to the sales-program entities, so the base class loads and
' saves header and line rows from ProgramaCabecera and ProgramaLinea, keyed by IDPrograma and
' IDLineaPrograma. The document date reads and writes the header's FechaPrograma column. No
' analytic or representative entity is attached, and no grandchild entities are loaded.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class DocumentoProgramaVenta
    Inherits DocumentoComercial

    ''' <summary>
    ''' Used by CrearDocumentoProgramaVenta when the EDI header has no IDPrograma, so a new document
    ''' is built from the EDI data.
    ''' </summary>
    Public Sub New(ByVal Cabecera As ProgramaCabEDI, _
                   ByVal services As ServiceProvider)
        MyBase.New(Cabecera, services)
    End Sub

    Public Sub New(ByVal UpdtCtx As Engine.BE.UpdatePackage)
        MyBase.New(UpdtCtx)
    End Sub

    ''' <summary>
    ''' Loads an existing program by its key values; the creation process passes the single
    ''' IDPrograma.
    ''' </summary>
    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
    End Sub

    Public Overrides Function EntidadCabecera() As String
        Return GetType(ProgramaCabecera).Name
    End Function

    Public Overrides Function EntidadLineas() As String
        Return GetType(ProgramaLinea).Name
    End Function

    Public Overrides Function EntidadAnalitica() As String
        Return String.Empty
    End Function

    Public Overrides Function EntidadRepresentantes() As String
        Return String.Empty
    End Function

    ''' <summary>
    ''' OriginalValue selects the row version to read, so passing Original returns the date as it
    ''' was before unsaved edits.
    ''' </summary>
    Public Overrides Property Fecha(Optional ByVal OriginalValue As System.Data.DataRowVersion = System.Data.DataRowVersion.Current) As Date

        Get
            Return HeaderRow("FechaPrograma", OriginalValue)
        End Get
        Set(ByVal value As Date)
            HeaderRow("FechaPrograma") = value
        End Set
    End Property

    Public Overrides Function PrimaryKeyCab() As String()
        Return New String() {"IDPrograma"}
    End Function

    Public Overrides Function PrimaryKeyLin() As String()
        Return New String() {"IDLineaPrograma"}
    End Function

    Protected Overrides Sub LoadEntitiesGrandChilds(ByVal AddNew As Boolean)
    End Sub

End Class
