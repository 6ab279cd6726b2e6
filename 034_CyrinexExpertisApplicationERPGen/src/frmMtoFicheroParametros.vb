' Form for editing the parameter rows of one model in a grid. IDModelo must be set before the form
' loads, because Load passes it to ComponerDatos to fill the grid. Accept saves the edited rows
' through FicheroParametros, and both buttons close the form.
Option Compare Text
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.General

Public Class frmMtoFicheroParametros
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Dim MStrIDModelo As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMtoFicheroParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComponerDatos(MStrIDModelo, Me.GrdParametros)

        ' With no data or no rows there is nothing to edit, so a warning shows and Accept is
        ' disabled.
        If Me.GrdParametros.DataSource Is Nothing OrElse CType(Me.GrdParametros.DataSource, DataTable).Rows.Count = 0 Then
            Me.LblWarning.Visible = True
            Dim Fuente As New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
            Me.LblWarning.Font = Fuente
            Me.BtnAceptar.Enabled = False
        End If
    End Sub


    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim dt As DataTable
        dt = CType(Me.GrdParametros.DataSource, DataTable)

        ' GetChanges returns Nothing when no row was added, changed or deleted, so the update call
        ' is skipped.
        If Not dt.GetChanges() Is Nothing Then
            Dim Parametros As New FicheroParametros
            Parametros.Update(dt)
        End If
        Me.Close()

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Public WriteOnly Property IDModelo() As String
        Set(ByVal Value As String)
            MStrIDModelo = Value
        End Set
    End Property

End Class
