Partial Class GridConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboSortColumn1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSortColumn0 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSortColumn2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents btnSortClear As Janus.Windows.EditControls.UIButton
    Friend WithEvents optSortDescending4 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortAscending4 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortDescending3 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortAscending3 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortDescending1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortAscending1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortDescending0 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortAscending0 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortDescending2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSortAscending2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents grbSort5 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optDescending4 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optAscending4 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents lblHidden As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
