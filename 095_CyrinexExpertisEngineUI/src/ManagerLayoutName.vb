' Modal dialog that lets the user pick a general layout from a list supplied by the caller.
' OpenForm binds the given DataTable to the mccLayout list and blocks in ShowDialog while the OK
' and Cancel handlers set the shared cancel flag and close the form. It then returns that flag and
' the selected text through the ByRef arguments. OK keeps the form open while nothing is chosen.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

#End Region

Public Class ManagerLayoutName

#Region " Constructores de formulario "

  Public Sub New()
    MyBase.New()

    InitializeComponent()

    Me.Icon = Resources.ExpertisRelieveIcon


  End Sub

#End Region

#Region " Declaraciones "

  Private mblnCancel As Boolean = True

#End Region

#Region " Enumerados "

#End Region

#Region " Constructores "

  Public Sub OpenForm(ByRef key As String, ByRef cancel As Boolean, _
                      ByVal source As DataTable)
    ' The table must have Traduccion and IDLayout columns; the members are set before DataSource
    ' so the binding uses them from the start.
    Me.mccLayout.DisplayMember = "Traduccion"
    Me.mccLayout.ValueMember = "IDLayout"
    Me.mccLayout.DataSource = source
    Me.ShowDialog()

    cancel = mblnCancel

    ' Returns the displayed Traduccion text, not the IDLayout value.
    key = mccLayout.Text

  End Sub

#End Region

#Region " Destructores "


#End Region

#Region " Propiedades "


#End Region

#Region " Métodos públicos "


#End Region

#Region " Métodos privados "


#End Region

#Region " Eventos "

  Private Sub bttCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttCancel.Click

    mblnCancel = True
    Me.Close()

  End Sub

  Private Sub bttOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttOk.Click

    If [Global].Length(mccLayout.Text) = 0 Then
      ExpertisApp.GenerateMessage("Es necesario seleccionar un nombre para el diseño general.", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Else
      mblnCancel = False
      Me.Close()
    End If

  End Sub

  Private Sub ManagerLayoutName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ExpertisApp.TraslateForm(Me)

  End Sub

#End Region

#Region " Métodos de usuario "


#End Region

End Class
