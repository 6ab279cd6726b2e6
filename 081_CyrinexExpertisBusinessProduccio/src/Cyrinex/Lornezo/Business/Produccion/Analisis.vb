' Serializable containers for cost figures. CosteAnalisis holds four cost parts (Mat, Ope, Ext,
' Var) and a total, each with a matching percentage field. CostesAnalisis and Analisis group
' several such records under different labels. Nothing is calculated here.
Option Compare Text

Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.DAL
Imports Cyrinex.Lornezo.Business.General
Imports Cyrinex.Lornezo.Engine.DAO
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace Global.Cyrinex.Lornezo.Business.Produccion
<Serializable()> _
Public Class CosteAnalisis
    Public CosteMat As Double
    Public CosteOpe As Double
    Public CosteExt As Double
    Public CosteVar As Double
    Public CosteTotal As Double
    Public PorcentajeMat As Double
    Public PorcentajeOpe As Double
    Public PorcentajeExt As Double
    Public PorcentajeVar As Double
    Public PorcentajeTotal As Double
End Class

<Serializable()> _
Public Class CostesAnalisis
    ''' <summary>
    ''' Each nested record is created along with its owner, so callers can write its fields at once
    ''' without checking for Nothing.
    ''' </summary>
    Public CosteStd As New CosteAnalisis
    Public CosteUltimo As New CosteAnalisis
    Public CosteReal As New CosteAnalisis
End Class

<Serializable()> _
Public Class Analisis
    Public Std As New CosteAnalisis
    Public Ultimo As New CosteAnalisis
    Public Real As New CosteAnalisis
    Public DesviacionRealStd As New CosteAnalisis
    Public DesviacionRealUltimo As New CosteAnalisis
End Class
End Namespace
