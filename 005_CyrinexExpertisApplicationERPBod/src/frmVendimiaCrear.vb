' Dialog that creates a grape-harvest vintage (Vendimia) from an earlier one, taking per-hectare
' and percentage yields for red (T) and white (B) grapes. The caller sets Vendimia before the form
' loads, and Load copies it into the source-vintage field. Accept checks that every input is
' numeric, packs the values into a StCrearVendimia, and runs BdgVendimia.CrearVendimia through
' ExpertisApp.ExecuteTask.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosGlobales
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Public Class frmVendimiaCrear
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.fwiRdtoT.Value = 100
        Me.fwiRdtoB.Value = 100

    End Sub

    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown for the source field to be
    ''' prefilled.
    ''' </summary>
    Private _Vendimia As String
    Public Property Vendimia() As String
        Get
            Return _Vendimia
        End Get
        Set(ByVal Value As String)
            _Vendimia = Value

        End Set
    End Property

    Private Sub frmVendimiaCrear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The user can still overwrite the prefilled source vintage before accepting.
        Me.fwiVendimiaOrigen.Text = _Vendimia
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click


        ' Primer chequeo
        If (Not IsNumeric(Me.fwiVendimia.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca una Vendimia Destino", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf (Not IsNumeric(Me.fwiVendimiaOrigen.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca una Vendimia Origen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf (Not IsNumeric(Me.fwiRdtoxHaT.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca un rendimiento por Ha para la uva Tinta", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf (Not IsNumeric(Me.fwiRdtoxHaB.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca un rendimiento por Ha para la uva Blanca", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf (Not IsNumeric(Me.fwiRdtoT.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca un % rendimiento para la uva Tinta", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        ElseIf (Not IsNumeric(Me.fwiRdtoB.Text)) Then
            ExpertisApp.GenerateMessage("Introduzca un % rendimiento para la uva Blanca", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            Dim intVendimia, intVendimiaOrig As Integer
            Dim dblRdtoxHaT, dblRdtoxHaB, dblRdtoT, dblRdtoB As Double
            Dim stCrear As Business.Bodega.BdgVendimia.StCrearVendimia

            ' IsNumeric accepts decimals and exponents, so CInt rounds "2023.6" to 2024, and a
            ' value such as "1e20" throws an OverflowException.
            intVendimia = CInt(Me.fwiVendimia.Text)
            intVendimiaOrig = CInt(Me.fwiVendimiaOrigen.Text)

            dblRdtoxHaT = CDbl(Me.fwiRdtoxHaT.Text)
            dblRdtoxHaB = CDbl(Me.fwiRdtoxHaB.Text)

            dblRdtoT = CDbl(Me.fwiRdtoT.Text)
            dblRdtoB = CDbl(Me.fwiRdtoB.Text)

            stCrear = New Business.Bodega.BdgVendimia.StCrearVendimia(intVendimia, intVendimiaOrig, dblRdtoxHaT, dblRdtoxHaB, dblRdtoT, dblRdtoB)
            ' The task receives stCrear as its argument, and the form closes right after this
            ' call.
            ExpertisApp.ExecuteTask(New BE.BusinessProcesses.Task(Of Business.Bodega.BdgVendimia.StCrearVendimia)(AddressOf Business.Bodega.BdgVendimia.CrearVendimia), stCrear)
            Me.Close()

        End If

    End Sub

End Class
