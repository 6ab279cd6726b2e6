' Sets up a Windows form built on SimpleMnto by applying numeric display formats to its fields in
' the constructor and releasing designer components on disposal. Option Compare Text makes string
' comparisons in this file case-insensitive. The designer call must come first, because the format
' assignments need the controls it creates.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DO.Filter
Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI.Filter
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class frmDesgloseCostes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#Region " Declaraciones "

    Private Fdesde As Date
    Private Fhasta As Date

    Private Const cnDETALLEVINO As String = "Detalle Vinos"

#End Region
#Region " Constructores y finalizadores "
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Formatos para cantidades
        Dim format As String = "#,0.00000000"
        ' The cost and rate fields show eight decimals with thousands separators, so 1234.5
        ' displays as 1,234.50000000.
        ntCosteUnit.FormatString = format
        ntRTVino.FormatString = format
        ntRtElab.FormatString = format
        ntRTMat.FormatString = format
        ntRTMatMerma.FormatString = format
        ntRTMaq.FormatString = format
        ntRTMod.FormatString = format
        ntRTVar.FormatString = format
        ntRTUva.FormatString = format
        nTrtEstanciaNave.FormatString = format
        nTrtCosteInicial.FormatString = format
        ntRTFijo.FormatString = format
        ntRTVariable.FormatString = format
        ntRTFijoMasVariable.FormatString = format
        ntRTDirecto.FormatString = format
        ntRTIndirecto.FormatString = format
        ntRTDirectoMasIndirecto.FormatString = format
        ntRTFiscal.FormatString = format

        ' The same variable is reused for a two-decimal format, so 1234.567 displays as 1,234.57
        ' in the occupancy and current-amount fields.
        format = "#,0.00"

        FwiOcupacion.FormatString = format
        FwiImporteActual.FormatString = format

    End Sub
    'Limpiar los recursos que se estén utilizando.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components are released only on explicit disposal and not from the
        ' finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always asked to dispose, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub
#End Region

#Region "Propiedades"

#End Region

#Region "Métodos privados"

#End Region

End Class
