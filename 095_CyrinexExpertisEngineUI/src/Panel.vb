Option Strict On

Imports System.ComponentModel

''' <summary>
''' Panel kept in the form background colour. Its BackColor setter discards assignments.
''' </summary>
<ToolboxBitmap(GetType(System.Windows.Forms.Panel))> _
Public Class Panel
    Inherits System.Windows.Forms.Panel

    Private oRsz As ResizeHelper
    ' Declaraciones Miembro
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'Este llamado es necesario en el Diseñador de Windows Forms.
        InitializeComponent()
        ' Set through MyBase because this class's BackColor setter ignores values.
        MyBase.BackColor = Settings.FormBackColor
        'Agregar inicialización a la siguiente lista después de la llamada a Inicializar componente

    End Sub

    '‘‘ SUGERENCIA: El procedimiento siguiente es necesario en el Diseñador Windows Forms.
    'Puede ser modificado usando el diseñador de Windows Forms.
    'No lo modifique usando el editor de código.
    'Dispose
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Procedimiento requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ' Al ocurrir una redimensión ajusta los controles del formulario
    ' el OnResize no funciona para realizar ajustes
    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        MyBase.OnResize(eventargs)

        ' oRsz exists only after ResumeLayout has run outside design mode. Until then a resize
        ' only does the base handling.
        If oRsz IsNot Nothing Then
            oRsz.OnResize()
        End If
    End Sub

    ' Sobrecarga el resume layout para calcular los proporcionadores
    ' automaticamente
    Public Overloads Sub ResumeLayout(ByVal performLayout As Boolean)
        MyBase.ResumeLayout(performLayout)

        ' Resumes the parent as well, matching suspendlayout, which suspends the parent first.
        If Parent IsNot Nothing Then
            Parent.ResumeLayout(performLayout)
        End If

        If Not DesignMode Then
            ' A new ResizeHelper is built on every call from the current layout and replaces
            ' the previous one.
            oRsz = New ResizeHelper(Me)
        End If
    End Sub

    ''' <summary>
    ''' VB names are case-insensitive, so this hides SuspendLayout() for calls made through this
    ''' type.
    ''' </summary>
    Public Overloads Sub suspendlayout()
        If Parent IsNot Nothing Then
            Parent.SuspendLayout()
        End If
        MyBase.SuspendLayout()
    End Sub

    ''' <summary>
    ''' The empty setter keeps the constructor's colour; designer and code assignments have no
    ''' effect.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
        End Set
    End Property

End Class
