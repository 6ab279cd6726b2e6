' Stand-in for Galvelor.EDN.Controles (WinForms controls of the Galvelor EDN library): plain
' System.Windows.Forms controls that keep the properties the callers set.
Namespace Galvelor.EDN.Controles

    Public Enum Estados
        Normal
        SoloLectura
        Deshabilitado
        Erroneo
    End Enum

End Namespace

Namespace Galvelor.EDN.Controles.Formulario

    ''' <summary>Base dialog: a plain Form; DeshabilitarCruz hides the close box.</summary>
    Public Class Formulario
        Inherits System.Windows.Forms.Form

        Public Property DeshabilitarCruz As Boolean
            Get
                Return Not Me.ControlBox
            End Get
            Set(value As Boolean)
                Me.ControlBox = Not value
            End Set
        End Property

    End Class

End Namespace

Namespace Galvelor.EDN.Controles.Botones

    Public Class Boton
        Inherits System.Windows.Forms.Button

        Public Enum TipologiaBoton
            Normal
            aceptar
            cancelar
            Cerrar
        End Enum

        Private _tipo As TipologiaBoton = TipologiaBoton.Normal

        Public Property Imagen As Image
            Get
                Return Me.Image
            End Get
            Set(value As Image)
                Me.Image = value
                Me.ImageAlign = ContentAlignment.MiddleLeft
                Me.TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property

        ''' <summary>The typed buttons carry their caption and dialog result.</summary>
        Public Property TipoBoton As TipologiaBoton
            Get
                Return _tipo
            End Get
            Set(value As TipologiaBoton)
                _tipo = value
                Select Case value
                    Case TipologiaBoton.aceptar
                        Me.Text = "&Aceptar"
                    Case TipologiaBoton.cancelar
                        Me.Text = "&Cancelar"
                    Case TipologiaBoton.Cerrar
                        Me.Text = "C&errar"
                End Select
            End Set
        End Property

    End Class

End Namespace

Namespace Galvelor.EDN.Controles.TextBoxes

    Public Class Etiqueta
        Inherits System.Windows.Forms.Label
    End Class

    ''' <summary>Text box with a title and a field name.</summary>
    Public Class TextoCadena
        Inherits System.Windows.Forms.TextBox

        Public Property Titulo As String
        Public Property NombreCampo As String
        Public Property Estado As Galvelor.EDN.Controles.Estados
        Public Property MostrarErrorProvider As Boolean

        Public Property Multilinea As Boolean
            Get
                Return Me.Multiline
            End Get
            Set(value As Boolean)
                Me.Multiline = value
            End Set
        End Property

        Public Property ColorFondoControl As Color
            Get
                Return Me.BackColor
            End Get
            Set(value As Color)
                Me.BackColor = value
            End Set
        End Property

    End Class

End Namespace

Namespace Galvelor.EDN.Controles.GestorMensajes

    ''' <summary>Message boxes of the library.</summary>
    Public NotInheritable Class Mensaje

        Public Shared Sub MostrarError(ByVal texto As String, ByVal owner As IWin32Window)
            MostrarError(texto, Nothing, "Error", owner)
        End Sub

        Public Shared Sub MostrarError(ByVal texto As String, ByVal ex As Exception, ByVal titulo As String, ByVal owner As IWin32Window)
            Dim msg As String = texto
            If ex IsNot Nothing Then msg &= Environment.NewLine & ex.Message
            MessageBox.Show(owner, msg, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Shared Sub MostrarExclamacion(ByVal texto As String, ByVal owner As IWin32Window)
            MostrarExclamacion(texto, "Atención", owner)
        End Sub

        Public Shared Sub MostrarExclamacion(ByVal texto As String, ByVal titulo As String, ByVal owner As IWin32Window)
            MessageBox.Show(owner, texto, titulo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Sub

        Public Shared Sub MostrarInformacion(ByVal texto As String, ByVal owner As IWin32Window)
            MessageBox.Show(owner, texto, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

    End Class

End Namespace
