' Modal dialog that creates a new structure record tied to one article. The caller passes the
' article id to AbrirAddEstructura, which stores it before showing the form, because the Load
' handler and the route search filter both read it. On accept, the code and description are
' checked, the record is saved, and OK is returned so the caller can read IDEstructura.
#If PreApp_CD40 Then
Imports Cyrinex.Expertis.Engine.DatosInformes
#End If
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAddEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    Private mstrIDArticulo As String

    ' Funcionamiento del formulario
    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return Engine.RequeryMode.None
        End Get
    End Property

    Public ReadOnly Property IDEstructura() As String
        Get
            Return Me.txtIDEstructura.Text
        End Get
    End Property


    Public Function AbrirAddEstructura(ByVal strIDArticulo As String) As System.Windows.Forms.DialogResult
        Me.mstrIDArticulo = strIDArticulo
        ' ShowDialog blocks until the form closes, and Load runs inside it, after the article id
        ' has been stored.
        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub frmAddEstructura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AddNew()
        ' Stamps the new record in row 0 of CurrentData with the article, so the saved structure
        ' belongs to it.
        CurrentData.Rows(0)("IDArticulo") = Me.mstrIDArticulo
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click

        ' If either field is empty, a warning is shown and the form stays open.
        If (Length(txtIDEstructura.Text) > 0 AndAlso Length(txtDescEstructura.Text) > 0) Then
            ' Set after saving (Mono closes a modal form as soon as it is set) so that
            ' AbrirAddEstructura returns OK. Cancel comes from the button's own DialogResult.
            UpdateData(True)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ExpertisApp.GenerateMessage("El código y la descripción de la estructura son obligatorios.", _
                                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub advRuta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advRuta.SetPredefinedFilter

        ' Limits the route search to rows of the same article.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, mstrIDArticulo)

    End Sub

End Class
