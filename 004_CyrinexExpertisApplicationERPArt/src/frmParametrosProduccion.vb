' Shows two stored codes as checked options and writes the user's choice back into them. The
' caller sets ParametroMateriales (1 to 5) and ParametroTerminado (1 to 2) before the form loads.
' Load checks the matching fwi control for each code, and the OK click maps the checked controls
' back to codes, so the properties then hold the new selection.
Imports Cyrinex.Expertis.Engine.UI
Public Class frmParametrosProduccion
    Inherits FormBase

    Dim _ParametroMateriales As Long
    Dim _ParametroTerminado As Long

    Public Property ParametroMateriales() As Long
        Get
            Return Me._ParametroMateriales
        End Get
        Set(ByVal value As Long)
            Me._ParametroMateriales = value
        End Set
    End Property

    Public Property ParametroTerminado() As Long
        Get
            Return Me._ParametroTerminado
        End Get
        Set(ByVal value As Long)
            Me._ParametroTerminado = value
        End Set
    End Property

    Private Sub frmParametrosProduccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A code outside 1 to 5, such as the default 0, matches no case and leaves the materials
        ' options as the designer set them.
        Select Case Me._ParametroMateriales
            Case 1
                fwiPX0.Checked = True
            Case 2
                fwiPX1.Checked = True
            Case 3
                fwiPX2.Checked = True
            Case 4
                fwiPX3.Checked = True
            Case 5
                fwiPX4.Checked = True
        End Select

        Select Case Me._ParametroTerminado
            Case 1
                fwiXP0.Checked = True
            Case 2
                fwiXP1.Checked = True
        End Select

        Me.cmdOk.Focus()

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The checks run in order, so if several controls were checked the last one wins. If none
        ' is checked, the field keeps its earlier value.
        If Me.fwiPX0.Checked Then
            Me._ParametroMateriales = 1
        End If
        If Me.fwiPX1.Checked Then
            Me._ParametroMateriales = 2
        End If
        If Me.fwiPX2.Checked Then
            Me._ParametroMateriales = 3
        End If
        If Me.fwiPX3.Checked Then
            Me._ParametroMateriales = 4
        End If
        If Me.fwiPX4.Checked Then
            Me._ParametroMateriales = 5
        End If

        If Me.fwiXP0.Checked Then
            Me._ParametroTerminado = 1
        End If
        If Me.fwiXP1.Checked Then
            Me._ParametroTerminado = 2
        End If

    End Sub

End Class
