' A dialog that offers a state chosen from the enumpvlEstado enumeration list and reports through
' mblnCancel whether the user confirmed a choice; callers read the flag after the form closes.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmEstado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    ''' <summary>
    ''' Starts True, so closing through Cancel or the window leaves it True; only Accept with a
    ''' selected value sets it False.
    ''' </summary>
    Public mblnCancel As Boolean = True

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FwiEstado.DataSource = New EnumData("enumpvlEstado")
        ' The list must be bound before a default value is assigned.
        Me.FwiEstado.Value = 3
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' An empty selection keeps the form open and shows a message instead.
        If Length(Me.FwiEstado.Value) > 0 Then
            Me.mblnCancel = False
            Me.Close()
        Else
            ExpertisApp.GenerateMessage("El Estado se ha cambiado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

End Class
