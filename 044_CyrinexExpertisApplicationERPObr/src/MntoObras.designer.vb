Option Compare Text

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents GridVariosControl As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents rbtHitosTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtHitosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlVerHitos As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescTrabajoHitos As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoHitos As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoHitos As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GridVencimientos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents rbtTareasTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtTareasObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlVerTareas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescTrabajoTareas As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoTareas As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoTareas As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GridTareas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents rbtOperariosTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtOperariosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlVerOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescTrabajoOperarios As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoOperarios As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoOperarios As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GridOperariosTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents lblVerPrevistos As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblVerControl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblVerHitos As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblVerTareas As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblVerOperarios As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlConfigVerPrevistos As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlConfigVerControl As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlConfigVerHitos As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlConfigVerTareas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlConfigVerOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlVerTrabajosGrid As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescTrabajoGrid As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoGrid As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoGrid As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents pnlConfigVerTrabajos As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblVerTrabajos As Cyrinex.Expertis.Engine.UI.Label
End Class
