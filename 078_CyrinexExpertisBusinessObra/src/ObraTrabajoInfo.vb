' Holds one project work item as public fields. The fields are loaded either from a given data row
' or by primary key, in which case the matching record is read through ObraTrabajo and its first
' row is copied.
Imports Cyrinex.Expertis.Engine

Public Class ObraTrabajoInfo
    Inherits Cyrinex.Expertis.Business.General.ClassEntityInfo

    Public IDTrabajo As Integer
    Public CodTrabajo As String
    Public DescTrabajo As String
    Public IDObra As Integer
    Public Facturable As Boolean
    Public CContable As String
    Public TipoFacturacion As Integer
    Public IDTipoObra As String
    Public IDTipoTrabajo As String
    Public IDSubTipoTrabajo As String
    Public QPrev As Double
    Public QUnidad As Double
    Public ImpPrevTrabajoA As Double
    Public ImpPrevTrabajoVentaA As Double

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal data As System.Data.DataRow)
        MyBase.New(data)
    End Sub

    Public Sub New(ByVal IDTrabajo As String)
        Me.Fill(IDTrabajo)
    End Sub

    ''' <summary>
    ''' Only the first key value is used. With no key, an empty first value or no matching record,
    ''' nothing is filled and the fields keep their current values.
    ''' </summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dtAux As DataTable = Nothing
        If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 AndAlso Length(PrimaryKey(0)) > 0 Then
            dtAux = (New ObraTrabajo).SelOnPrimaryKey(PrimaryKey(0))
        End If
        If Not IsNothing(dtAux) AndAlso dtAux.Rows.Count > 0 Then Fill(dtAux.Rows(0))
    End Sub
End Class
