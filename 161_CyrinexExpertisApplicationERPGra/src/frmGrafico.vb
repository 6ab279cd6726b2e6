Option Strict On
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' Window whose whole client area is filled by the docked CtrlGrafico control.
''' </summary>
Public Class FrmGrafico

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class    
