' Declares a FormBase-derived form whose only shown member is a toolbar strip, with
' case-insensitive text comparisons.
Option Compare Text

Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Engine.BE.DataEngine
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Business.Negocio
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Business.BusinessEnum
Imports Cyrinex.Lornezo.Business.General

Imports Cyrinex.Lornezo.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Lornezo.Engine.UI.WinControls


Friend Class frmInfoPreFactura
    Inherits FormBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods handle this toolbar's events through Handles clauses.
    ''' </summary>
    Public WithEvents tbrTool As System.Windows.Forms.ToolStrip

#End Region

End Class
