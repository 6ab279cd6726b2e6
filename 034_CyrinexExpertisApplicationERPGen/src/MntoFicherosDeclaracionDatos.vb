' Declares the fields of a Windows Forms maintenance form built on SimpleMnto: labels and numeric
' text boxes kept as Friend WithEvents, a list of model programs, a parameter table, a form data
' object and a result flag. Option Compare Text makes string comparisons with = and Like in this
' file ignore case, using the text sort order of the current culture. No field has an initializer,
' so each starts as Nothing or False until other members of the class assign it.
Option Compare Text

#Region " Imports "

Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.Extensiones
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
#End Region

#Region "Imports"

Imports Cyrinex.Expertis.Business.Negocio

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. WithEvents lets methods
    ''' with a Handles clause receive their events, and assigning a new control to one of these
    ''' fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents LblAdministracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDevolDFB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIngresosDFB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCuotasCompAnt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCuotaAtribBizkaia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox29 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox35 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox36 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox37 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox38 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox39 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox40 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox9 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox12 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox13 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox14 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox22 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox28 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox8 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox7 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox6 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox5 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTerritComun As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblRegCuotas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferencia390B As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblVolumenOperaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblResultado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNavarra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblBizkaia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblGipuzkoa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAlava As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTerritComun As Cyrinex.Expertis.Engine.UI.Label

    ''' <summary>
    ''' Starts as Nothing, so a list must be assigned before anything is added to it or it is looped
    ''' over.
    ''' </summary>
    Private mProgramasModelo As List(Of DataFicherosModeloInfo)
    ''' <summary>
    ''' A class-level Dim gives a Private field, and it starts as False.
    ''' </summary>
    Dim BlnAplicarFormat As Boolean
    ''' <summary>
    ''' Stays Nothing until a table is assigned, so reading its rows or columns before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim DtFichParams As DataTable
    ''' <summary>
    ''' Public, so code outside the form can set or read this object directly. It is Nothing until
    ''' something assigns it.
    ''' </summary>
    Public MStDataForm As DataFrmDeclaDatos
    ''' <summary>
    ''' Public flag that stays False unless code sets it, so a caller reading it gets False by
    ''' default.
    ''' </summary>
    Public ResultOK As Boolean
End Class
