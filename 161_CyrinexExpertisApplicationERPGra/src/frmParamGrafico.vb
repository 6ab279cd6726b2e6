' Edits the server name and database name parameters. Load copies the current ParamServerBDInfo
' values into the two text boxes. Aceptar checks that both are filled, saves them through
' ParamInfo and closes the form. Cancelar closes the form without saving.
Option Strict On
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class frmParamGrafico

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Dim ParamInfo As New Business.General.ParamServerBDInfo
    Dim BlnLoad As Boolean = True

    Private Sub LoadParams()
        Me.TxtServidor.Text = ParamInfo.Servidor
        Me.TxtBaseDatos.Text = ParamInfo.BaseDatos
        ' BlnLoad starts True and is cleared once the boxes hold the loaded values.
        Me.BlnLoad = False
    End Sub

    Private Sub SaveChanges()
        ' On an empty field a warning is shown and the form stays open, so nothing is saved until
        ' both fields have text.
        If Length(Me.TxtServidor.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Nombre del Servidor es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.TxtBaseDatos.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Base de Datos es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ParamInfo.SaveChanges(Me.TxtServidor.Text, Me.TxtBaseDatos.Text)
        Me.Close()

    End Sub

    Private Sub frmParamGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadParams()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        SaveChanges()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub
End Class
