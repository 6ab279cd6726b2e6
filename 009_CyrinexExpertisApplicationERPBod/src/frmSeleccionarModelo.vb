' Lets the user pick one model identifier, or a source and destination pair when copy mode is on.
' Callers set Copia and optionally TextoFrame, show the dialog, and on an OK result read IDModelo
' and IDModelo2. Loading hides the destination controls unless copy mode is set.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class frmSeleccionarModelo

    Protected mIDModelo As String
    Protected mIDModelo2 As String
    ''' <summary>
    ''' Defaults to False, so the dialog asks for a single model unless Copia is assigned before
    ''' loading.
    ''' </summary>
    Protected mCopia As Boolean

    Public Property IDModelo() As String
        Get
            Return mIDModelo
        End Get
        Set(ByVal value As String)
            mIDModelo = value
        End Set
    End Property

    Public Property IDModelo2() As String
        Get
            Return mIDModelo2
        End Get
        Set(ByVal value As String)
            mIDModelo2 = value
        End Set
    End Property

    Public WriteOnly Property TextoFrame() As String
        Set(ByVal value As String)
            FraMain.Text = value
        End Set
    End Property

    Public WriteOnly Property Copia() As Boolean
        Set(ByVal value As Boolean)
            mCopia = value
        End Set
    End Property

    Protected Overridable Sub frmSeleccionarModelo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then
            SettingForm()
        End If
    End Sub

    ''' <summary>
    ''' Runs only at runtime, from Load, so changing Copia after the form has loaded leaves control
    ''' visibility unchanged.
    ''' </summary>
    Protected Overridable Sub SettingForm()
        lblDestino.Visible = mCopia
        AdvIDModelo2.Visible = mCopia
        ulblDescModelo2.Visible = mCopia

        If mCopia Then
            lblOrigen.Text = ExpertisApp.Traslate("Origen")
        End If
    End Sub

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' In copy mode, mIDModelo is stored before the destination is checked. A missing
        ' destination shows a message and exits without setting DialogResult, so the form stays
        ' open.
        If Length(AdvIDModelo.Value) > 0 Then
            mIDModelo = CType(AdvIDModelo.Value, String)
            If mCopia Then
                If Length(AdvIDModelo2.Value) > 0 Then
                    mIDModelo2 = CType(AdvIDModelo2.Value, String)
                Else
                    ExpertisApp.GenerateMessage("Debe indicar un Modelo destino.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe indicar un Modelo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Cancel leaves IDModelo and IDModelo2 as they were, so they may still hold earlier
        ' values.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
