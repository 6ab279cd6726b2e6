' Modal dialog that adds one new record for a given article. The caller passes the article ID to
' AbrirAddRuta, then Load adds a blank row and stamps that ID on it. Accept saves and closes with
' OK only when both the code and the description are filled in.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAddRuta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Set by AbrirAddRuta before ShowDialog, so the value is ready when Load runs.
    ''' </summary>
    Dim mstrIDArticulo As String

#Region "Properties"
    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return RequeryMode.None
        End Get
    End Property

    Public ReadOnly Property IDRuta() As String
        Get
            Return Me.txtIDRuta.Text
        End Get
    End Property
#End Region

#Region "Functions"
    Public Function AbrirAddRuta(ByVal strIDArticulo As String) As DialogResult
        mstrIDArticulo = strIDArticulo
        ' ShowDialog blocks until the form closes; Accept sets OK only after saving.
        Me.ShowDialog()
        Return Me.DialogResult
    End Function
#End Region

#Region "Form."
    Private Sub frmAddRuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AddNew()
        ' Relies on AddNew leaving the new record at row 0 of CurrentData.
        Me.CurrentData.Rows(0)("IDArticulo") = mstrIDArticulo
    End Sub
#End Region

#Region "Buttons."
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Dim validacion As Integer
        If Engine.Global.Length(Me.txtIDRuta.Text) > 0 AndAlso Engine.Global.Length(Me.txtDescRuta.Text) > 0 Then
            validacion = 1
        Else
            validacion = 0
        End If

        If validacion = 1 Then
            ' Saving comes before OK, so a caller reading IDRuta after OK gets the code that was
            ' stored.
            Me.UpdateData(True)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' Falta algún dato obligatorio
            ExpertisApp.GenerateMessage("El código y la descripción de la Ruta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

End Class
