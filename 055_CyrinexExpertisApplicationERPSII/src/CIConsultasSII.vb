' Declares a designer-generated partial form deriving from CIMntoBase, where Option Compare Text
' makes string comparisons in this file case-insensitive. The constructor runs base setup before
' InitializeComponent, Dispose frees the components container before the base, and protected
' fields hold two action captions, a code table and a flag.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIConsultasSII
    Inherits CIMntoBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

#End Region

    Protected cnACCION_CONSULTA_COBROS As String = "Consulta SII Cobros"
    Protected cnACCION_CONSULTA_PAGOS As String = "Consulta SII Pagos"
    Protected mListaCodigos As DataTable
    Protected mblnContraparteVisible As Boolean
End Class
