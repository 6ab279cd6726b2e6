' Modal dialog that asks the user for a layout name and hands it back to the caller. OpenForm
' blocks in ShowDialog while the OK and Cancel handlers set the shared cancel flag and close the
' form. It then copies that flag and the typed text into the caller's ByRef arguments. OK keeps
' the form open while the text box is empty.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE

#End Region

Public Class LayoutName

#Region " Constructores de formulario "

  Public Sub New()
    MyBase.New()

    InitializeComponent()
    Me.Icon = Resources.ExpertisRelieveIcon
  End Sub

#End Region

#Region " Declaraciones "

  ''' <summary>
  ''' Starts True, so closing the form any way other than a valid OK, such as the title-bar close
  ''' button, reports a cancel.
  ''' </summary>
  Private mblnCancel As Boolean = True

#End Region

#Region " Enumerados "

  Public Enum SourceLayout
    slGridLayout
    slGridDynamicFilter
  End Enum

#End Region

#Region " Constructores "

  Public Sub OpenForm(ByRef key As String, ByRef cancel As Boolean, _
                    Optional ByVal sourceLayout As SourceLayout = SourceLayout.slGridLayout)
    Me.ShowDialog()

    cancel = mblnCancel

    ' The text is copied even after a cancel, so callers should check the cancel flag first.
    key = txtLayoutName.Text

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

    If [Global].Length(txtLayoutName.Text) = 0 Then
      ExpertisApp.GenerateMessage("Es necesario seleccionar un nombre para el diseño.", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Else
      mblnCancel = False
      Me.Close()
    End If

  End Sub

  Private Sub LayoutName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ExpertisApp.TraslateForm(Me)

  End Sub

#End Region

#Region " Métodos de usuario "


#End Region

End Class
