' Declares the state for this part of a form class derived from SimpleMnto: string constants,
' provider data descriptors, boolean flags, a security filter and a data table. No behaviour is
' defined here, so these members only matter as they are read and set by the class's other parts.
' Option Compare Text makes string comparisons with = or Like in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Data
Imports System.Enum
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH.Extensions
Imports Cyrinex.Expertis.Engine.Enumeration
Imports Cyrinex.Expertis.Business


Partial Public Class MntoFichaTrabajador
	Inherits SimpleMnto

#Region "Declarations"
	Private components As System.ComponentModel.IContainer

#End Region


	''' <summary>
	''' The constants are protected, so derived classes can reuse the same literal text.
	''' </summary>
	Protected Const cnCONTRATOS As String = "Contratos"
	Protected Const cnDELETEFOTO As String = "Borrar Foto Trabajador"
	Protected Const cnADDCONTRATO As String = "Alta Contrato"
	Protected Const cnADDIT As String = "Alta Parte IT"
	Protected Const cnFICHAALTA As String = "RHOPERALTA"
	Protected Const cnFICHABAJA As String = "RHOPERBAJA"
	Protected Const cnABRIRACCIONFORMATIVA As String = "Ver Acción Formativa"

	Protected ndContratos As ProviderNeededData
	Protected ndFoto As ProviderNeededData

	Protected blnCancelFilterCiteria As Boolean

	Protected mblnExcedencia As Boolean
	Protected mblnActivarVerTodos As Boolean

	Protected fSeguridad As Engine.Filter

	''' <summary>
	''' The four deny flags are independent, one each for read, insert, update and delete. Each
	''' starts as False until some code sets it.
	''' </summary>
	Protected mDenyRead As Boolean
	Protected mDenyInsert As Boolean
	Protected mDenyUpdate As Boolean
	Protected mDenyDelete As Boolean
	''' <summary>
	''' This table is Nothing until it is assigned, so code that reads it depends on that assignment
	''' having happened first.
	''' </summary>
	Protected mdtOperarios As DataTable

	' #Cambio 194: Creación de interfaz RECCLASE por Operario
	' A partir de esta propiedad valoraremos si hay que hacer binding o no
	Protected MakeBinding As Boolean
End Class
