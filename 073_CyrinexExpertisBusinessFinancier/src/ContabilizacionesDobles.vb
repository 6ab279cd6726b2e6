Option Compare Text
#If Not PocketPC Then
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Collections

''' <summary>
''' Set of (document, entry type) pairs recorded during one posting run. With multiple
''' accounting, a line already posted in this run is not reported again as already posted.
''' </summary>
Public Class ContabilizacionesDobles

    Private mLista As New System.Collections.Hashtable

    ''' <summary>
    ''' Añade un elemento a la lista
    ''' </summary>
    ''' <param name="IDDocumento">Identificador externo del documento</param>
    ''' <param name="TipoApunte">Tipo de Apunte</param>
    Public Sub AddElement(ByVal IDDocumento As Object, ByVal TipoApunte As BusinessEnum.enumDiarioTipoApunte)
        ' The key is the document ID and the numeric value of the type, joined by "/_" and
        ' uppercased. For example, document 15 with type value 3 gives "15/_3".
        Dim strKey As String = UCase(CStr(IDDocumento) & "/_" & CStr(TipoApunte))
        ' Assigning by key replaces any existing entry, so adding the same pair twice does not
        ' throw.
        mLista(strKey) = strKey
    End Sub

    ''' <summary>
    ''' Comprueba si existe un elemento en la lista de contabilizaciones dobles
    ''' </summary>
    ''' <param name="IDDocumento">Identificador externo del documento</param>
    ''' <param name="TipoApunte">Tipo de Apunte</param>
    ''' <returns>Devuelve TRUE si existe en la lista, en c.c. devuelve FALSE</returns>
    Public Function ExistElement(ByVal IDDocumento As Object, ByVal TipoApunte As BusinessEnum.enumDiarioTipoApunte) As Boolean
        ' Must build the key exactly as AddElement does, or lookups will miss.
        Dim strKey As String = UCase(CStr(IDDocumento) & "/_" & CStr(TipoApunte))
        Return mLista.ContainsKey(strKey)
    End Function

End Class
#End If
